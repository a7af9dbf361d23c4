Imports ShowMsg
Imports ACU_Controls
Imports System.Drawing.Imaging
Imports System.Media
Imports itextsharp.text
Imports itextsharp.text.pdf
Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_5
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

End Class
End Namespace
