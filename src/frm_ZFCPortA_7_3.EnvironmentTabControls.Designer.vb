Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_3
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AnalogInputValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AnalogInputValueA_CorFac As System.Windows.Forms.TextBox
    Friend WithEvents chk_MainPC_IPM As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ZFC_IPM_MainPC As System.Windows.Forms.Label
    Friend WithEvents lbl_ZFC_MultiLoadSwitch As System.Windows.Forms.Label
    Friend WithEvents lbl_ZFCCmdGenIn_3_ExtActVal As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lbl_ZFC_Tripline As System.Windows.Forms.Label
    Friend WithEvents lbl_ZFC_CmdGen As System.Windows.Forms.Label
    Friend WithEvents lbl_ZFCCmdGenIn_1_SetVal As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumberHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueA_raw As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueC_raw As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueA_real As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueB_raw As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueC_real As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueD_raw As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueB_real As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputValueD_real As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC16bChannels_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC16bChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegative As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPositive As System.Windows.Forms.Label
    Friend WithEvents lbl_FieldActValueADC_18b As System.Windows.Forms.Label
    Friend WithEvents lbl_FieldActualValueADC_18b As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThresholdPositive As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorInputPositive As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThresholdNegative As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorInputNegative As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorMeassuredInputalue As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThreshold As System.Windows.Forms.Label
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ThyristorFiringSignal As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_ZFCCmdGenIn_2_ActVal As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_ParamCheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_Interlocks As System.Windows.Forms.Label
    Friend WithEvents lbl_MainPC_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos15_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg15_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label

End Class
End Namespace
