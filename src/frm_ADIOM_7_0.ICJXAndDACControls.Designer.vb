Namespace Power_Config_Advanced
Partial Class frm_ADIOM_7_0
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TabFunctiongenerator As System.Windows.Forms.TabPage
    Friend WithEvents TabModule_Parameter As System.Windows.Forms.TabPage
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
    Friend WithEvents ctr_ICJXIOBitsNibble3 As ACU_Controls.BitControl
    Friend WithEvents chk_ICJXIOModeNibble0 As System.Windows.Forms.CheckBox
    Friend WithEvents ctr_ICJXIOBitsNibble0 As ACU_Controls.BitControl
    Friend WithEvents chk_ICJXIOModeNibble1 As System.Windows.Forms.CheckBox
    Friend WithEvents ctr_ICJXIOBitsNibble1 As ACU_Controls.BitControl
    Friend WithEvents chk_ICJXIOModeNibble2 As System.Windows.Forms.CheckBox
    Friend WithEvents ctr_ICJXIOBitsNibble2 As ACU_Controls.BitControl
    Friend WithEvents chk_ICJXIOModeNibble3 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Read_IO_StageValuesFromInputPorts As System.Windows.Forms.Button
    Friend WithEvents btn_WriteICJXConfiguartionIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents chk_FlashingLEDs As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ICJXRunsIndependently As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_HighSpeedTransferChannel As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeed_ReturnChannel_Lower_14Bits As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeed_ReturnChannel_Higher_14Bits As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents lbl_PreMux1 As System.Windows.Forms.Label
    Friend WithEvents HighspeedOutputMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents HighSpeedReturnChannelPreMuxOut2 As ACU_Controls.MuxControl
    Friend WithEvents HighSpeedReturnChannelPreMuxOut1 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedOutputMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents chk_UseMultiplexer As System.Windows.Forms.CheckBox
    Friend WithEvents tbo_NmbOfIgnoredADCResultOutputs As System.Windows.Forms.TextBox
    Friend WithEvents chk_ADCMuxChannel4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ADCMuxChannel1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ADCMuxChannel3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ADCMuxChannel2 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_SendUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_PreMux2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCMultiplexerOnExtensionBorad As System.Windows.Forms.Label

End Class
End Namespace
