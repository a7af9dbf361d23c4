Namespace Power_Config_Advanced
Partial Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents tab_InterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents tab_EnvironmentData As System.Windows.Forms.TabPage
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentTemperature As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_FPGATemperature As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogRegulatorTemperature As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogSupply As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalSupply As System.Windows.Forms.Label
    Friend WithEvents tabctl_AnalogInterlockModule As System.Windows.Forms.TabControl
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents pb_ModuleImage As System.Windows.Forms.PictureBox
    Friend WithEvents tab_ComparatorSettings As System.Windows.Forms.TabPage
    Friend WithEvents tab_DACs As System.Windows.Forms.TabPage
    Friend WithEvents lbl_DACGain As System.Windows.Forms.Label
    Friend WithEvents lbl_DACSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    Friend WithEvents tbo_DACGain4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DACOffsetV2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffsetV3 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffsetV4 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffsetV1 As System.Windows.Forms.Label
    Friend WithEvents tbo_DACOffset4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DAC4 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_TripLine As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorToleranceBand_mV As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ComparatorToleranceBand As System.Windows.Forms.Label
    Friend WithEvents tbo_AIMExpectedModuleSN As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExtesionExpectedModuleSN As System.Windows.Forms.TextBox
End Class
End Namespace
