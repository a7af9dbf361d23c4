Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    Friend WithEvents lbl_ToFSP089_71_48_2 As Label
    Friend WithEvents lbl_DiffC3 As Label
    Friend WithEvents lbl_DiffC2 As Label
    Friend WithEvents lbl_CurValC3 As Label
    Friend WithEvents lbl_CurValC2 As Label
    Friend WithEvents lbl_SetValC3_2 As Label
    Friend WithEvents lbl_SetValC3_1 As Label
    Friend WithEvents lbl_InputC2 As Label
    Friend WithEvents lbl_SetValC2_2 As Label
    Friend WithEvents lbl_SetValC2_1 As Label
    Friend WithEvents lbl_ToFSP079_71_48_2 As Label
    Friend WithEvents lbl_DiffC1 As Label
    Friend WithEvents lbl_InputC1 As Label
    Friend WithEvents lbl_SetValC1_2 As Label
    Friend WithEvents lbl_CurValC1 As Label
    Friend WithEvents lbl_SetValC1_1 As Label
    Friend WithEvents dmc_DifferenceMultiplierControl3 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents dmc_DifferenceMultiplierControl1 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents dmc_DifferenceMultiplierControl2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents lbl_ADCSelectActualValueC1_2 As Label
    Friend WithEvents lbl_ADCSelectActualValueC1_1 As Label
    Friend WithEvents muxc_ADCSelectActualValueC3 As ACU_Controls.MuxControl
    Friend WithEvents muxc_ADCSelectActualValueC2 As ACU_Controls.MuxControl
    Friend WithEvents muxc_ADCSelectActualValueC1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ADCSelectActualValueC3_2 As Label
    Friend WithEvents lbl_ADCSelectActualValueC3_1 As Label
    Friend WithEvents lbl_ADCSelectActualValueC2_2 As Label
    Friend WithEvents lbl_ADCSelectActualValueC2_1 As Label
    Friend WithEvents picc_PIController3 As ACU_Controls.PIControllerControl
    Friend WithEvents lbl_OutputC3 As Label
    Friend WithEvents lbl_OutputC2 As Label
    Friend WithEvents lbl_OutputC1 As Label
    Friend WithEvents lbl_Adder2Summand2_1 As Label
    Friend WithEvents lbl_Adder1Summand2_1 As Label
    Friend WithEvents lbl_Adder2Summand2_2 As Label
    Friend WithEvents lbl_Adder1Summand2_2 As Label
    Friend WithEvents muxc_Adder2Summand2 As ACU_Controls.MuxControl
    Friend WithEvents lbl_GreekSumSignAdder2 As Label
    Friend WithEvents lbl_Adder2Summand1_1 As Label
    Friend WithEvents lbl_Adder2Summand1_2 As Label
    Friend WithEvents mmc_Adder2 As ACU_Controls.MinMaxControl
    Friend WithEvents muxc_Adder2Summand1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_Adder2Desc As Label
    Friend WithEvents lbl_Adder2SumOut As Label
    Friend WithEvents muxc_UdCorrection_90_CtrlValue As ACU_Controls.MuxControl
    Friend WithEvents muxc_UdCorrection_90_ActualValue As ACU_Controls.MuxControl
    Friend WithEvents lbl_lUdCorrection_90_ActualValue_1 As Label
    Friend WithEvents lbl_lUdCorrection_90_ActualValue_2 As Label
    Friend WithEvents lbl_UdCorrection_90_InValue As Label
    Friend WithEvents udcc_UdCorrectionControl90 As ACU_Controls.UdCorrectionControl
    Friend WithEvents bl_UdCorrection_0_OutDesc As Label
    Friend WithEvents bl_UdCorrection_0_Out As Label
    Friend WithEvents bl_UdCorrection_90_OutDesc As Label
    Friend WithEvents bl_UdCorrection_90_Out As Label
    Friend WithEvents muxc_PWMSetValue_90 As ACU_Controls.MuxControl
    Friend WithEvents lbl_PWMSetValue_90_1 As Label
    Friend WithEvents lbl_PWMSetValue_90_2 As Label
    Friend WithEvents lbl_PWMOutDesc As Label
    Friend WithEvents lbl_PWMOut As Label
    Friend WithEvents lbl_TimeSettingsHeadline As Label
    Friend WithEvents lbl_TimeSettingsRect As Label
    Friend WithEvents lbl_Misc As Label
    Friend WithEvents lbl_ControllerConfiguration_Misc As Label
    Friend WithEvents lbl_FlowMeterSettingsHeadline As Label
    Friend WithEvents muxc_ZeroCrossModulation_ActivationValue As ACU_Controls.MuxControl
    Friend WithEvents cc_ZeroCrossingModulation As ACU_Controls.ComparatorControl
    Friend WithEvents lbl_ZeroCrossModulation_Line1 As Label
    Friend WithEvents lbl_ZeroCrossingModulationV As Label
    Friend WithEvents tbo_ZeroCrossingModulation As TextBox
    Friend WithEvents lbl_USIHighSpeedReturnChannel_Line_USI2 As Label
End Class
End Namespace
