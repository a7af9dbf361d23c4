Option Explicit On
Imports System
Imports System.Windows.Forms
Imports System.IO.Ports

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

End Class
End Namespace
