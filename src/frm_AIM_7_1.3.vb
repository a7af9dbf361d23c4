Namespace Power_Config_Advanced
Partial Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form

End Class
End Namespace
