Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_0
    Inherits System.Windows.Forms.Form

    Friend WithEvents TimerXXXms As System.Windows.Forms.Timer
    Friend WithEvents TabInterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents TabTemperatureControl As System.Windows.Forms.TabPage
    Friend WithEvents zgc As ZedGraph.ZedGraphControl
    Friend WithEvents lbl_Display_PI_Controller_PI_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_PI_Controller_I_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_PI_Controller_P_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_DisplayDifferenceInV As System.Windows.Forms.Label
    Friend WithEvents lbl_DisplayDifferenceInC As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_Set_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_Actual_Value As System.Windows.Forms.Label
    Friend WithEvents tbo_SetValue_A As System.Windows.Forms.TextBox
    Friend WithEvents PiControllerControl As ACU_Controls.PIControllerControl
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btn_ReadTempContrConfig As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btn_SendTempContrConfig As System.Windows.Forms.Button
    Friend WithEvents lbl_SetValueA_C As System.Windows.Forms.Label
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TabCalibration As System.Windows.Forms.TabPage
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    Friend WithEvents lbl_MeasuredADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValueADC As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdPosUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_InputVoltagePosUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdPosFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos15_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_InputValuePosFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdNegUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg15_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_InputValueNegUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdNegFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_InputValueNegFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorInputVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos15_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg15_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
    Friend WithEvents lbl_SuppliesAnalog As System.Windows.Forms.Label
    Friend WithEvents lbl_SuppliesDigital As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThreshold As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ADCTabControl As System.Windows.Forms.TabControl
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents chk_TemperaturesLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox

End Class
End Namespace
