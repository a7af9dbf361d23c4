Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_USIHighSpeedReturnChannel_Line_USI1 As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    Friend WithEvents muxc_USIHighSpeedReturnChannel_USI2 As ACU_Controls.MuxControl
    Friend WithEvents muxc_USIHighSpeedReturnChannel_USI1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_USIHighSpeedReturnChannel_USI2 As System.Windows.Forms.Label
    Friend WithEvents lbl_User As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnBoardADC_UserOffsetGainCH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnBoardADC_UserOffsetGainCH3 As System.Windows.Forms.Label
    Friend WithEvents Label88lbl_OnBoardADC_UserOffsetGainCH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnBoardADC_UserOffsetGainCH1 As System.Windows.Forms.Label
    Friend WithEvents tbo_OnBoardADC_UserOffsetCH4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_OnBoardADC_UserOffsetCH3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_OnBoardADC_UserOffsetCH2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_OnBoardADC_UserOffsetCH1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_UserOffset As System.Windows.Forms.Label
    Friend WithEvents lbl_UserGain As System.Windows.Forms.Label
    Friend WithEvents btn_WriteOnBoardADCUserOffsetGain As System.Windows.Forms.Button
    Friend WithEvents tbo_OnBoardADC_UserGainCH4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_OnBoardADC_UserGainCH3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_OnBoardADC_UserGainCH2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_OnBoardADC_UserGainCH1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_UserOffsetAndGainCompansationRect As System.Windows.Forms.Label
    Friend WithEvents btn_ReadOnBoardADCUserOffsetGain As System.Windows.Forms.Button
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lbl_SuppliesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogSuppliesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalSuppliesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lbl_SuppliesRect As System.Windows.Forms.Label
    Friend WithEvents pb_ModuleImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4 As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersRect As System.Windows.Forms.Label
    Friend WithEvents lbl_MiscHeadline As System.Windows.Forms.Label
    Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
    Friend WithEvents lbl_ModuleStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_PSSActive As System.Windows.Forms.Label
End Class
End Namespace
