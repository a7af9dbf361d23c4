Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_4
    Inherits System.Windows.Forms.Form

    Friend WithEvents MuxControl_SendingHS_USI1_Dw As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_B As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI1_Up As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_A As ACU_Controls.MuxControl
    Friend WithEvents ToolTip_ZFC As System.Windows.Forms.ToolTip
    Friend WithEvents tab_DigitalComp As System.Windows.Forms.TabPage
    Friend WithEvents lbl_ComparatorName4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorName3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorName2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorName1 As System.Windows.Forms.Label
    Friend WithEvents chk_ComparatorEnable4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnable3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnable2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnable1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_NegThresholdSetValueXn As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorXnName As System.Windows.Forms.Label
    Friend WithEvents lbl_PosThresholdSetValueXn As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueV4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueV3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueV4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueV3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueV2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueV1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueV1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueV2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator1 As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorPosThresholdSetValue4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValue3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValue2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValue4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValue3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValue2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValue1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValue1 As System.Windows.Forms.TextBox
    Friend WithEvents chk_FieldActVal_RemOut As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_FieldActVal_AverageSel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ZeroFieldActVal_AverageCfg As System.Windows.Forms.Label
    Friend WithEvents chk_I_Load_RemOut As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_I_Load_AverageSel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_I_Load_AverageCfg As System.Windows.Forms.Label
    Friend WithEvents chk_ExtADC_RemOut As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_ExtADC_AverageSel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ExtADC_AverageCfg As System.Windows.Forms.Label
    Friend WithEvents chk_U_ZW_RemOut As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_U_ZW_AverageSel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_U_ZW_AverageCfg As System.Windows.Forms.Label
    Friend WithEvents lbl_GenericADC_averageCfg As System.Windows.Forms.Label
    Friend WithEvents btn_WR_genericADCAvCfg As System.Windows.Forms.Button
    Friend WithEvents lbl_DACConfiguration As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueB As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueA As System.Windows.Forms.Label
End Class
End Namespace
