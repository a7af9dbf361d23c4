Namespace Power_Config_Advanced
Partial Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V_Desc As System.Windows.Forms.Label

    Friend WithEvents btn_SetMFURealTimeClock As System.Windows.Forms.Button
    Friend WithEvents TabFunctionsgenerator As System.Windows.Forms.TabPage
    Friend WithEvents TabRemoteControl As System.Windows.Forms.TabPage
    Friend WithEvents TabUSIHighSpeedConfiguraton As System.Windows.Forms.TabPage
    Friend WithEvents MFULocalTime As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock05 As System.Windows.Forms.Label
    Friend WithEvents ToolTip_MFUModule As System.Windows.Forms.ToolTip
    Friend WithEvents TabSystemconfiguration As System.Windows.Forms.TabPage
    Friend WithEvents TabDatalogger As System.Windows.Forms.TabPage
    Friend WithEvents DegaussTreshholdComparatorControl As ACU_Controls.ComparatorControl
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_2_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_2_1 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfigurationRemoteLocalPSUStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_ControllerLock As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_ControllerLockInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_V5V6ComparatorOutput2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ERLOut As System.Windows.Forms.Label
    Friend WithEvents lbl_Controller1_PI_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchOutput_1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbl_Controller2_PI_Part As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents SlopeLimiterControl_C2 As ACU_Controls.SlopeLimiterControl_7_1
    Friend WithEvents lbl_ControllerLock06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock11 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock09 As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalSetValue_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalSetValue_2 As System.Windows.Forms.Label
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents UserControl_MFULogbook As uc_MFULogbook
    Friend WithEvents lbl_EnvironmentRTC As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentAnalogSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentDigitalSupplies As System.Windows.Forms.Label
    Friend WithEvents UserControl_intFunctionGenerator As uc_intFunctionGenerator
    Friend WithEvents UserControl_MFURemoteControl As uc_MFURemoteControl
    Friend WithEvents UserControl_MFUConfigurationDiagnosis As uc_MFUConfigurationDiagnosis
    Friend WithEvents UserControl_MFUPSUData As uc_MFUPSUData

    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
End Class
End Namespace
