Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_4
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_SetValueA_V As Label
    Friend WithEvents lbl_SetValueB_V As Label
    Friend WithEvents btn_WriteSetValueB As Button
    Friend WithEvents tbo_SetValueA As TextBox
    Friend WithEvents tbo_SetValueB As TextBox
    Friend WithEvents btn_WriteSetValueA As Button
    Friend WithEvents lbl_ControllerConfiguration_SetValues As Label
    Friend WithEvents lbl_DigComparators As Label
    Friend WithEvents btn_WriteComparatorSettingsIntoModuleRAM As Button
    Friend WithEvents lbl_DigComparartors_DigComparators As Label
    Friend WithEvents chk_ControllerLiveView As CheckBox
    Friend WithEvents btn_WriteConfigurationIntoModuleRAM As Button
    Friend WithEvents lbl_HS_DataConnectionSetting As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btn_DefineHS_DummyModuleUSI2 As Button
    Friend WithEvents Label107 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents UserControl_ADCCalibration As uc_ADCCalibration
    Friend WithEvents InterlocklistControl As InterlocklistControlVII_7_1
    Friend WithEvents lbl_DigitalFilterValue As Label
    Friend WithEvents cbo_DigFilterDelay As ComboBox
    Friend WithEvents ZfcCmdGenControl As ZFCCmdGenControl_7_1
    Friend WithEvents Label7 As Label
    Friend WithEvents lbl_Hint As Label
    Friend WithEvents lbl_HintHeadline As Label
    Friend WithEvents lbl_HintRect As Label
    Friend WithEvents chk_DigitalComparatorsLiveView As CheckBox
    Friend WithEvents lbl_VerticalLine As Label
    Friend WithEvents lbl_ComparatorNegThresholdCurValue4 As Label
    Friend WithEvents lbl_ComparatorNegThresholdCurValue3 As Label
    Friend WithEvents lbl_ComparatorNegThresholdCurValue2 As Label
    Friend WithEvents lbl_ComparatorNegThresholdCurValue1 As Label
    Friend WithEvents lbl_ComparatorPosThresholdCurValue4 As Label
    Friend WithEvents lbl_ComparatorPosThresholdCurValue3 As Label
    Friend WithEvents lbl_ComparatorPosThresholdCurValue2 As Label
    Friend WithEvents lbl_ComparatorPosThresholdCurValue1 As Label
    Friend WithEvents lbl_NegThresholdCurValueXn As Label
    Friend WithEvents lbl_PosThresholdCurValueXn As Label
    Friend WithEvents TabEnvironment_data As TabPage
    Friend WithEvents lbl_AnalogInputA As Label
    Friend WithEvents lbl_AnalogInputB As Label
    Friend WithEvents lbl_AnalogInputD As Label
    Friend WithEvents lbl_AnalogInputC As Label
    Friend WithEvents tbo_AnalogInputValueD As TextBox
    Friend WithEvents tbo_AnalogInputValueD_CorFac As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents tbo_AnalogInputValueC As TextBox
    Friend WithEvents tbo_AnalogInputValueC_CorFac As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents tbo_AnalogInputValueB As TextBox
    Friend WithEvents tbo_AnalogInputValueB_CorFac As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox2 As TextBox
End Class
End Namespace
