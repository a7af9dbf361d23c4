Namespace Power_Config_Advanced
Partial Class frm_AIM_7_0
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
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_TripLine As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    Friend WithEvents lbl_ADT7410ExternalTemperatureSensors As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_NegThresholdSetValueXn As System.Windows.Forms.Label
    Friend WithEvents lbl_PosThresholdSetValueXn As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX5 As System.Windows.Forms.Label
End Class
End Namespace
