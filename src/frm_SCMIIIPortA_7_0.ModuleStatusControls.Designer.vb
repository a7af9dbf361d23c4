Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form

    Private WithEvents lbl_ComparatorModuleNegThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue6 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue6 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue6 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue7 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue7 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Adder2Controller1Control As ACU_Controls.MinMaxControl
    Friend WithEvents MuxControlController1Adder2Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController1Adder2Mux2 As ACU_Controls.MuxControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents StaticConverterControl1 As ACU_Controls.StaticConverterControl
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    Friend WithEvents btn_ControllerConfiguration_SendSetValueD As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueD As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueC As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueC As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_ControllerConfiguration_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents btn_WriteParametersIntoRAM As System.Windows.Forms.Button
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents tbo_WaitTime2Value As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents chk_SourceThreePhaseSync As CheckBox
    Friend WithEvents lbl_Parameter As Label
    Friend WithEvents lbl_ModuleReady As Label
    Friend WithEvents lbl_Warnings As Label
    Friend WithEvents lbl_Errors As Label
    Friend WithEvents lbl_ControllerEnable As Label
    Friend WithEvents lbl_CheckSumm As Label
    Friend WithEvents lbl_NoInterlock As Label
    Friend WithEvents lbl_PowerSupplyStatus As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents chk_EnvironmentLiveView As CheckBox
    Friend WithEvents lbl_BlockingTimeForReclosing As Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As Label
    Friend WithEvents TabHighspeedConfiguartion As TabPage
    Friend WithEvents Label110 As Label
    Friend WithEvents Label115 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents Label113 As Label
    Friend WithEvents Label112 As Label
End Class
End Namespace
