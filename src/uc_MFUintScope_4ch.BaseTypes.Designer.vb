Namespace Power_Config_Advanced
Partial Class uc_MFUintScope_4ch
    Inherits System.Windows.Forms.UserControl

End Class
End Namespace
