Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_0
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName01 As System.Windows.Forms.TextBox
    Friend WithEvents chk_WaterFlowLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteWaterflowConfiguration As System.Windows.Forms.Button
    Friend WithEvents WaterMeasurementControl02 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl01 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue5 As System.Windows.Forms.Label
    Friend WithEvents tbo_ExpectedComparatorModuleSN5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbo_FieldToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel5 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel4 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel3 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel2 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel1 As System.Windows.Forms.Label
    Friend WithEvents btn_MigrateReadModuleSNIntoExpectedModuleSN As System.Windows.Forms.Button
    Friend WithEvents tbo_ExpectedICM_SN As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedExtensionModuleSN As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModuleSN As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_SN As System.Windows.Forms.Label
    Friend WithEvents TabDatalogger As System.Windows.Forms.TabPage

    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents pwmc_PWM1 As ACU_Controls.PWMControlVariableFrequenz
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents chk_OptoExtensionModuleConnected As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents ToolTip_ICMIII As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_ConditionalInterlockInfo As Label
    Friend WithEvents lbl_ExtTempSensor_D As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_C As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_B As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_A As System.Windows.Forms.Label
End Class
End Namespace
