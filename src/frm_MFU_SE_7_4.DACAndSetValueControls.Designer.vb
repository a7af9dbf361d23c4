Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_4
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_EnvironmentDigitalSupplies As System.Windows.Forms.Label
    Friend WithEvents UserControl_intFunctionGenerator As uc_intFunctionGenerator
    Friend WithEvents UserControl_MFURemoteControl As uc_MFURemoteControl
    Friend WithEvents UserControl_MFUintScope As uc_MFUintScope
    Friend WithEvents UserControl_MFUConfigurationDiagnosis As uc_MFUConfigurationDiagnosis
    Friend WithEvents UserControl_MFUPSUData As uc_MFUPSUData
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
    Friend WithEvents tbo_ControllerSetValueB As System.Windows.Forms.TextBox
    Friend WithEvents btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM As System.Windows.Forms.Button
    Friend WithEvents btn_MFUModuleWriteDACConfiguartionIntoMFURAM As System.Windows.Forms.Button
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_1_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_4_4 As System.Windows.Forms.Label
    Friend WithEvents UserControl_MFUUSIHighSpeedConfiguration As uc_MFUUSIHighSpeedConfiguration
    Friend WithEvents UserControl_DataLogger As uc_DataLogger
    Friend WithEvents lbl_DifferenceC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC1 As System.Windows.Forms.Label
End Class
End Namespace
