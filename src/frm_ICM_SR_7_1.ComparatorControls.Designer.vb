Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents lbl_VoltagesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdHeadline As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_posMeas As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_FlowMeterSettingsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_FlowMeterSettingsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_NameFlowMeter2 As System.Windows.Forms.Label
    Friend WithEvents lbl_NameFlowMeter1 As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeForReclosingSec As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnablesSec As System.Windows.Forms.Label
    Friend WithEvents lcl_ChargingTimeForTheCapacitorBankSec As System.Windows.Forms.Label
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TimeSettingsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_TimeSettingsRect As System.Windows.Forms.Label
    Friend WithEvents lvl_SetValue_B_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_A_V As System.Windows.Forms.Label
    Friend WithEvents btn_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SetValueSettingsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueSettingsRect As System.Windows.Forms.Label
    Friend WithEvents muxc_ICM_SR_D63_OptSigSel As ACU_Controls.MuxControl
    Friend WithEvents lbl_ICM_D63_OptSigSel As System.Windows.Forms.Label
    Friend WithEvents lbl_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_Misc As System.Windows.Forms.Label

End Class
End Namespace
