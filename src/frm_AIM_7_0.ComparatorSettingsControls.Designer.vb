Namespace Power_Config_Advanced
Partial Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_ComparatorX4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX1 As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX6 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX6 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX1 As System.Windows.Forms.TextBox
    Friend WithEvents chk_ComparatorEnableX6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnableX5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnableX4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnableX3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnableX2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnableX1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorXnName As System.Windows.Forms.Label
    Friend WithEvents lbl_ADT7410_ExtTempSensor_D As System.Windows.Forms.Label
    Friend WithEvents lbl_ADT7410_ExtTempSensor_C As System.Windows.Forms.Label
    Friend WithEvents lbl_ADT7410_ExtTempSensor_B As System.Windows.Forms.Label
    Friend WithEvents lbl_ADT7410_ExtTempSensor_A As System.Windows.Forms.Label
    Friend WithEvents btn_WriteComparatorSettingsIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents btn_WriteDACSettingsIntoModuleRAM As System.Windows.Forms.Button

End Class
End Namespace
