Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    Friend WithEvents chk_WaterFlowLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteWaterflowConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersExpected As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceHeadline As System.Windows.Forms.Label
    Friend WithEvents tbo_FieldToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH1 As System.Windows.Forms.Label
    Friend WithEvents btn_MigrateReadModuleSNIntoExpectedModuleSN As System.Windows.Forms.Button
    Friend WithEvents tbo_ExpectedICM_SN As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedExtensionModuleSN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExtensionModuleSN_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModuleReadSN As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_SN_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ICMReadSN As System.Windows.Forms.Label
    Friend WithEvents tabpg_Datalogger As System.Windows.Forms.TabPage
    Friend WithEvents pwmc_PWM1 As ACU_Controls.PWMControlVariableFrequenz_7_1
    Friend WithEvents lbl_UdCorrection_0_InValue As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents muxc_ICM_D63_OptSigSel As ACU_Controls.MuxControl
    Friend WithEvents muxc_OptExtD14_OptSigSel As ACU_Controls.MuxControl
    Friend WithEvents ToolTip_ICMIII As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_OptExtD14_OptSigSel As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_D63_OptSigSel As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents btn_USIHighSpeedReturnChannel_USI2 As System.Windows.Forms.Button
    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHSLine2 As System.Windows.Forms.Label
    Friend WithEvents btn_DefineHS_DummyModuleUSI2 As System.Windows.Forms.Button
    Friend WithEvents lbl_USIHS_Line1 As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedChCfg As System.Windows.Forms.Label
    Friend WithEvents btn_USIHighSpeedReturnChannel_USI1 As System.Windows.Forms.Button
    Friend WithEvents lbl_USIHighSpeedReturnChannel_USI1 As System.Windows.Forms.Label
    Friend WithEvents btn_WriteUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_Adder1Desc As System.Windows.Forms.Label
    Friend WithEvents tabpg_SPIHubCH1 As System.Windows.Forms.TabPage
    Friend WithEvents tabpg_SPIHubCH2 As System.Windows.Forms.TabPage
    Friend WithEvents tabpg_SPIHubCH3 As System.Windows.Forms.TabPage
    Friend WithEvents tabpg_SPIHubCH4 As System.Windows.Forms.TabPage
End Class
End Namespace
