Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_0
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_10 As System.Windows.Forms.Label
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
    Friend WithEvents UserControl_MFUintScope As uc_MFUintScope
    Friend WithEvents UserControl_MFUConfigurationDiagnosis As uc_MFUConfigurationDiagnosis
    Friend WithEvents UserControl_MFUPSUData As uc_MFUPSUData
    Friend WithEvents lbl_ControllerConfig_DAC_4_4 As System.Windows.Forms.Label
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox
    Friend WithEvents btn_WriteTabParam As System.Windows.Forms.Button
    Friend WithEvents lbl_ControllerConfig_DAC_3_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_2_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACMultiplexerSettings As System.Windows.Forms.Label
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueSettings As System.Windows.Forms.Label
    Friend WithEvents btn_ControllerConfiguration_SendSetValueD As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueD As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueC As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueC As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_ControllerConfiguration_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueA As System.Windows.Forms.TextBox
End Class
End Namespace
