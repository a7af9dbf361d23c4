Namespace Power_Config_Advanced
Partial Friend Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Form Events"
#End Region

End Class
End Namespace
