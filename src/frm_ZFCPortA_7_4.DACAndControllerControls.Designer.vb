Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_4
    Inherits System.Windows.Forms.Form

    Friend WithEvents TimerXXXms As System.Windows.Forms.Timer
    Friend WithEvents TabModule_Parameter As System.Windows.Forms.TabPage
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    Friend WithEvents tbo_DAC_Gain_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Gain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Gain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Gain_2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Offset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Offset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Offset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Offset_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents TabUSI_Highspeed_Configuration As System.Windows.Forms.TabPage
    Friend WithEvents btn_SendUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents TabController_Configuration As System.Windows.Forms.TabPage
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents mxc_SetValue As ACU_Controls.MuxControl
    Friend WithEvents mxc_lActualValue As ACU_Controls.MuxControl
    Friend WithEvents mxc_Adder2 As ACU_Controls.MuxControl
    Friend WithEvents mxc_Adder1 As ACU_Controls.MuxControl
    Friend WithEvents AdderControl As ACU_Controls.MinMaxControl
    Friend WithEvents DifferenceMultiplierControl As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiControllerControl As ACU_Controls.PIControllerControl
    Friend WithEvents TabInterlock_Configuration As System.Windows.Forms.TabPage
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents TabCalibrate As System.Windows.Forms.TabPage
    Friend WithEvents tabctl_ZFCModule As System.Windows.Forms.TabControl
    Friend WithEvents btn_WriteDACConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_DAC4Configuration As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC3Configuration As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC2Configuration As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC1Configuration As System.Windows.Forms.Label
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_FeedForward As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHighSpeedData As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents lbl_ReceivedHighSpeedData As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedChCfg As System.Windows.Forms.Label
    Friend WithEvents btn_SendingHS_USI1 As System.Windows.Forms.Button
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_dw As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_up As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_B As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_A As System.Windows.Forms.Label

End Class
End Namespace
