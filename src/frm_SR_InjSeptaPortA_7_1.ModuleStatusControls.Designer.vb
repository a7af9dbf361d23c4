Namespace Power_Config_Advanced
Partial Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_HS_Ch1 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_LabelChannel7 As System.Windows.Forms.Label
    Friend WithEvents lbl_LabelChannel6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue6 As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorSetModuleID7 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ComparatorModuleSN7 As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorSetModuleID6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ComparatorModuleSN6 As System.Windows.Forms.Label
    Friend WithEvents tbo_SetSR_InjSeptaID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_boardID As System.Windows.Forms.Label
    Friend WithEvents lbl_SR_InjSeptaReadSN As System.Windows.Forms.Label
    Friend WithEvents lbl_X28 As System.Windows.Forms.Label
    Friend WithEvents lbl_X25 As System.Windows.Forms.Label
    Friend WithEvents lbl_noInterlock As System.Windows.Forms.Label
    Friend WithEvents lbl_ParamCheckSumOK As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_Slave3_is_HS As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_Slave1_is_HS As System.Windows.Forms.Label
    Friend WithEvents lbl_Tripline1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Tripline0 As System.Windows.Forms.Label
    Friend WithEvents lbl_TriplineMem1 As System.Windows.Forms.Label
    Friend WithEvents lbl_TriplineMem0 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_Tripline As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnabled As System.Windows.Forms.Label
    Friend WithEvents btn_WriteDACConfiguartion As System.Windows.Forms.Button
    Friend WithEvents lbl_DAC_Conf As System.Windows.Forms.Label
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents btn_WriteParamToRAM As System.Windows.Forms.Button
    Friend WithEvents MuxControl_SetVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ADC_MuxSetC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_C1 As System.Windows.Forms.Label
    Friend WithEvents MuxControl_ActVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlADC_ActVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ToDAC_C1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents MuxControlSetPWM_0_Value As ACU_Controls.MuxControl
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_MuxActC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValue_C1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_SendingHS_B As System.Windows.Forms.Label
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents ToolTip_SR_InjSepta As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_HS_Ch2_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch1_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch3_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch4_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Timer2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label

End Class
End Namespace
