Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbo_OnBoardADC_UserOffsetCH1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_UserOffset As System.Windows.Forms.Label
    Friend WithEvents lbl_UserGain As System.Windows.Forms.Label
    Friend WithEvents btn_WriteOnBoardADCUserOffsetGain As System.Windows.Forms.Button
    Friend WithEvents tbo_OnBoardADC_UserGainCH4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_OnBoardADC_UserGainCH3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_OnBoardADC_UserGainCH2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_OnBoardADC_UserGainCH1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_UserOffsetAndGainCompansationRect As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents tbo_MainSyncMaxPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents lbl_User As System.Windows.Forms.Label
    Friend WithEvents btn_ReadOnBoardADCUserOffsetGain As System.Windows.Forms.Button
    Friend WithEvents pb_ModuleImage As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_SuppliesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogSuppliesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalSuppliesHeadline As System.Windows.Forms.Label
    Friend WithEvents tbo_ExpectedModule_SN As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedExtensionModuleSN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExtensionModuleSN_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModuleReadSN As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_SR_SN_Desc As System.Windows.Forms.Label
    Friend WithEvents btn_MigrateReadModuleSNIntoExpectedModuleSN As System.Windows.Forms.Button
    Friend WithEvents lbl_ReadSN As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersExpected As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersRead As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersRect As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbo_FieldToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ToleranceLine2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents lbl_ As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorsHeadline As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH1 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue3 As System.Windows.Forms.Label
End Class
End Namespace
