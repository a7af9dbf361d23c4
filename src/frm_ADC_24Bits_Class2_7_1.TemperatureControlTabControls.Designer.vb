Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    ' Declaration der Steuer-Elemente mit WithEvents
    Friend WithEvents lbl_Parameters As System.Windows.Forms.Label
    Friend WithEvents mux_CorrFactorSelector As ACU_Controls.MuxControl
    Friend WithEvents tltp_ADC_7_1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_CorrFator As System.Windows.Forms.Label
    Friend WithEvents lbl_TabEnvironment_SelectedCorrFactor As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_PI_Controller_PI_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_PI_Controller_I_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_PI_Controller_P_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_Difference As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_SetValue As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_ActValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Values_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerOutputs_Headline As System.Windows.Forms.Label
    Friend WithEvents btn_ReadTempContrPIConfiguration As System.Windows.Forms.Button
    Friend WithEvents lbl_PI As System.Windows.Forms.Label
    Friend WithEvents lbl_I As System.Windows.Forms.Label
    Friend WithEvents lbl_Difference As System.Windows.Forms.Label
    Friend WithEvents lbl_P As System.Windows.Forms.Label
    Friend WithEvents btn_SetTempContrPIConfiguration As System.Windows.Forms.Button
    Friend WithEvents lbl_Settings_Headline As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Values_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerOutputs_Rect As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Settings_Rect As System.Windows.Forms.Label
    Friend WithEvents TabSerialCom As System.Windows.Forms.TabPage
    Friend WithEvents InterlocklistControlVII_7_1 As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents lbl_SetValueA As System.Windows.Forms.Label
    Friend WithEvents TabDataStorage As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_DataStorage As Power_Config_Advanced.uc_DataStorage
    Friend WithEvents lbl_CorrFatorRect As System.Windows.Forms.Label
    Friend WithEvents UserControl_ADCCalibration_24Bits As Power_Config_Advanced.uc_ADCCalibration_24Bits
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger
    Friend WithEvents UserControl_SerialCom_2x As Power_Config_Advanced.uc_SerialCom_2x
    Friend WithEvents TabRedundantDCCT As System.Windows.Forms.TabPage
    Friend WithEvents rdo_RedundantDCCT As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_DeltaAct As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaAct_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_DataSource_Difference_Calculator_Redundant_Check As System.Windows.Forms.Label
    Friend WithEvents lbl_Redundant_DCCT_Status_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Redundant_DCCT_Status_Rect As System.Windows.Forms.Label
    Friend WithEvents cc_Redundant_DCCT_Thrs As ACU_Controls.ComparatorControl
    Friend WithEvents lbl_RedundantDCCTSettings_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_RedundantDCCTSettings_Rect As System.Windows.Forms.Label
    Friend WithEvents btn_WriteRedundantDCCTSettingsIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents chk_RedundantDCCTLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_DataSource_Difference_Calculator_Redundant As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_FSP084 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP085 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_FSP083 As System.Windows.Forms.Label
    Friend WithEvents lbl_INA237TempSensorMeasValue As Label
    Friend WithEvents chk_INA237TempSensEnable As CheckBox
    Friend WithEvents lbl_INA237TempSensSettings As Label
    Friend WithEvents lbl_INA237TempSensThresholdValueUnit As Label
    Friend WithEvents lbl_INA237TempSensThresholdValue As Label
    Friend WithEvents tbo_INA237TempSensThresholdValue As TextBox
    Friend WithEvents lbl_INA237TempSensSettings_Line As Label
    Friend WithEvents btn_INA237TempSensSetThreshold As Button
    Friend WithEvents lbl_INA237TempSensorMeasAlarm As Label
    Friend WithEvents Label3 As Label

#End Region

End Class
End Namespace
