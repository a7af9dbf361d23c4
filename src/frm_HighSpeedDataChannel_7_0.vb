Namespace Power_Config_Advanced
''' <summary>
''' Form of the high speed data channel 7.0 module: like frm_SER_7_0 it only names itself as the dispatch expects and answers the interfaces
''' the program asks every module form.
''' </summary>
Friend Class frm_HighSpeedDataChannel_7_0
    Inherits frm_SER_7_0

    Public Sub New()
        Label1.Text = "High speed data channel 7.0 module: PCA shows no values of this module."
    End Sub
End Class
End Namespace
