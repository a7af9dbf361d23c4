Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents ToolTip_ICMIII As System.Windows.Forms.ToolTip
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedChCfg As System.Windows.Forms.Label
    Friend WithEvents btn_WriteUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger
    Friend WithEvents tabpg_SPIHubCH1 As System.Windows.Forms.TabPage
    Friend WithEvents tabpg_SPIHubCH2 As System.Windows.Forms.TabPage
    Friend WithEvents tabpg_SPIHubCH3 As System.Windows.Forms.TabPage
    Friend WithEvents tabpg_SPIHubCH4 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_MiscHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_MiscRect As System.Windows.Forms.Label
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ConnectionStatus_SPI_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH1 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ModuleVersion_SPI_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleVersion_SPI_CH2 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleVersion_SPI_CH3 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH3 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleVersion_SPI_CH4 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH1Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH2Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH3Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH4Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModulesHeadline As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterFlowInterlockDigitalFilterDelayValue As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ElectricalInterlockDigitalFilterDelayValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_WaterFlowInterlocksDigitalFilter As System.Windows.Forms.Label
    Friend WithEvents lbl_ElectricalInterlocksDigitalFilter As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalFilterValueHeadline As System.Windows.Forms.Label
    Friend WithEvents cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ConditionalInterlockInfo As System.Windows.Forms.Label
    Friend WithEvents btn_WriteInterlockConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents chk_OptoExtensionModuleConnected As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_DigitalFilterValueRect As System.Windows.Forms.Label
End Class
End Namespace
