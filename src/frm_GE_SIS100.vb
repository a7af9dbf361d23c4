Namespace Power_Config_Advanced
''' <summary>
''' Form of the GE SIS100 module: like frm_SER_7_0 it only names itself as the dispatch expects and answers the interfaces
''' the program asks every module form.
''' </summary>
Friend Class frm_GE_SIS100
    Inherits frm_SER_7_0

    Public Sub New()
        Label1.Text = "GE SIS100 module: PCA shows no values of this module."
    End Sub
End Class
End Namespace
