Namespace Power_Config_Advanced
Partial Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    Friend WithEvents Timer600ms As System.Windows.Forms.Timer
    Friend WithEvents tabpg_InterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents tabpg_EnvironmentData As System.Windows.Forms.TabPage
    Friend WithEvents tabctl_FunctionalityCollection As System.Windows.Forms.TabControl
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue5 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_posMeas As System.Windows.Forms.Label
    Friend WithEvents tabpg_ControllerConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Adder1SumOut As System.Windows.Forms.Label
    Friend WithEvents lbl_Adder1Summand1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Adder1Summand1_2 As System.Windows.Forms.Label
    Friend WithEvents mmc_Adder1 As ACU_Controls.MinMaxControl
    Friend WithEvents picc_PIController1 As ACU_Controls.PIControllerControl
    Friend WithEvents picc_PIController2 As ACU_Controls.PIControllerControl
    Friend WithEvents muxc_Adder1Summand2 As ACU_Controls.MuxControl
    Friend WithEvents muxc_Adder1Summand1 As ACU_Controls.MuxControl
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents muxc_PWMSetValue_0 As ACU_Controls.MuxControl
    Friend WithEvents btn_WriteControllerConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
    Friend WithEvents lcl_ChargingTimeForTheCapacitorBankSec As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeForReclosingSec As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnablesSec As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersRead As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue5 As System.Windows.Forms.Label
    Friend WithEvents muxc_UdCorrection_0_CtrlValue As ACU_Controls.MuxControl
    Friend WithEvents muxc_UdCorrection_0_ActualValue As ACU_Controls.MuxControl
    Friend WithEvents lbl_lUdCorrection_0_ActualValue_1 As System.Windows.Forms.Label
    Friend WithEvents udcc_UdCorrectionControl0 As ACU_Controls.UdCorrectionControl
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents tabpg_USIHighspeedConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents tabpg_WaterFlowConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName02 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName01 As System.Windows.Forms.TextBox
End Class
End Namespace
