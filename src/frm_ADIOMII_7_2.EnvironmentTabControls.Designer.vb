Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_2
    Inherits System.Windows.Forms.Form

    Friend WithEvents HighSpeedReturnChannelPreMuxOut1 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedOutputMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TabInterlock_Configuration As System.Windows.Forms.TabPage
    Friend WithEvents btn_WriteInterlockSettingsIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents TabCalibrate As System.Windows.Forms.TabPage
    Friend WithEvents TabEnvironment_data As System.Windows.Forms.TabPage
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos15_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg15_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
    Friend WithEvents lbl_SupplyAnalog As System.Windows.Forms.Label
    Friend WithEvents lbl_SuppliesDigital As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValues As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegative As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPositive As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueD As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueC As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueB As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueA As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValueADC As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThresholdPositive As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorInputPositive As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThresholdNegative As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorInputNegative As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumberHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_PSSActive As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtControllerLock As System.Windows.Forms.Label
    Friend WithEvents lbl_MainContactorClosed As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_Interlocks As System.Windows.Forms.Label
    Friend WithEvents lbl_PSUStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Environment_ADCValue As System.Windows.Forms.Label

End Class
End Namespace
