Namespace Power_Config_Advanced
Partial Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents btn_SendingHS_USI3 As System.Windows.Forms.Button
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_SendingHS_A As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI3_dw As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI3_up As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_dw As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_up As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_B As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_A As System.Windows.Forms.Label
    Friend WithEvents MuxControl_SendingHS_USI3_Dw As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI3_Up As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI1_Dw As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_B As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedOutputADC_B As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedOutputADC_A As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI1_Up As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_A As ACU_Controls.MuxControl
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TabModuleConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents lbl_DAC_Gain As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ModuleDigitalPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_12V_d As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch3 As System.Windows.Forms.Label
    Friend WithEvents lbl_X13 As System.Windows.Forms.Label
    Friend WithEvents lbl_X36 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedChCfg As System.Windows.Forms.Label
    Friend WithEvents lbl_ReceivedHighSpeedData As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHighSpeedData As System.Windows.Forms.Label
    Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
    Friend WithEvents lbl_mV As System.Windows.Forms.Label
    Friend WithEvents tbo_FieldToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tolerance As System.Windows.Forms.Label
    Friend WithEvents tbo_SetExtesionModuleID_X28 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetExtesionModuleID_X25 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExtModID_X25 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtesionModuleID_X25 As System.Windows.Forms.Label

End Class
End Namespace
