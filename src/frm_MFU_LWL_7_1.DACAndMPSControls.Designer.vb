Namespace Power_Config_Advanced
Partial Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents btn_ControllerConfiguration_SendTabParam As System.Windows.Forms.Button
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueSettings As System.Windows.Forms.Label
    Friend WithEvents btn_ControllerConfiguration_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_ControllerConfiguration_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ControllerSetValueB As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM As System.Windows.Forms.Button
    Friend WithEvents btn_MFUModuleWriteDACConfiguartionIntoMFURAM As System.Windows.Forms.Button
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_SetValues As System.Windows.Forms.Label
    Friend WithEvents TabMPS As System.Windows.Forms.TabPage
    Friend WithEvents lbl_MPS_OutSel As System.Windows.Forms.Label
    Friend WithEvents muxc_MPS_OutSel As ACU_Controls.MuxControl
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cc_MPS_Comparator As ACU_Controls.ComparatorControl
    Friend WithEvents lbl_MPS_DeltaSel As System.Windows.Forms.Label
    Friend WithEvents muxc_MPS_DeltaSel As ACU_Controls.MuxControl
    Friend WithEvents lbl_MPS_Status As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lbl_MPS_StatusDisplayed As System.Windows.Forms.Label
    Friend WithEvents btn_MPS_SendTabParam As System.Windows.Forms.Button
    Friend WithEvents chk_MPSLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents UserControl_MFUintScope_4ch As Power_Config_Advanced.uc_MFUintScope_4ch
    Friend WithEvents lbl_DAC As System.Windows.Forms.Label
    Friend WithEvents lbl_DACLine As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOutput_intScopeInputMultiplexerSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC As System.Windows.Forms.Label
    Friend WithEvents UserControl_MFUUSIHighSpeedConfiguration As Power_Config_Advanced.uc_MFUUSIHighSpeedConfiguration
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger
    Friend WithEvents btn_ConvenientDACSetting As System.Windows.Forms.Button
End Class
End Namespace
