Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_4
    Inherits System.Windows.Forms.Form

    Friend WithEvents MuxControl1 As MuxControl
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    Friend WithEvents TabPSUData As System.Windows.Forms.TabPage
    Friend WithEvents TabControllerConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents V5V6ComparatorControl As ComparatorControl
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ERLControl As ComparatorControl
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchInput1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchOutput_2 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents mmc_Adder As MinMaxControl
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteSetValue As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents SlopeLimiterControl_C1 As SlopeLimiterControl_7_1
    Friend WithEvents PiControllerControl1 As PIControllerControl_7_1
    Friend WithEvents PiControllerControl2 As PIControllerControl_7_1
    Friend WithEvents MuxControlActualValue1 As MuxControl
    Friend WithEvents muxc_Adder1Summand2 As MuxControl
    Friend WithEvents muxc_Adder1Summand1 As MuxControl
    Friend WithEvents MuxControlActualValue2 As MuxControl
    Friend WithEvents UStaticValueControl As ValueControl
    Friend WithEvents DifferenceMultiplierControl2 As DifferenceMultiplierControl
    Friend WithEvents MuxControlSetValue1 As MuxControl
    Friend WithEvents MuxControlSetValue2 As MuxControl
    Friend WithEvents DifferenceMultiplierControl1 As DifferenceMultiplierControl
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabInternalScope As System.Windows.Forms.TabPage
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    Friend WithEvents TabLogBook As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents ModulePowerPad1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_RegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_DCDCConverterTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents ModulePowerPad2 As System.Windows.Forms.Label
End Class
End Namespace
