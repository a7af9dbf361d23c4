Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_4
	Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents btn_DefineHS_DummyModuleUSI2 As System.Windows.Forms.Button
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedChCfg As System.Windows.Forms.Label
    Friend WithEvents btn_HighSpeedTransferChannel_USI1 As System.Windows.Forms.Button
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_dw As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_up As System.Windows.Forms.Label
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits As ACU_Controls.MuxControl
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits As ACU_Controls.MuxControl
    Friend WithEvents btn_WriteUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_adderSumOut As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_D As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_C As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_B As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_A As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    Friend WithEvents UserControl_DataLogger As uc_DataLogger
    Friend WithEvents tabpg_SPIHubCH1 As System.Windows.Forms.TabPage
    Friend WithEvents tabpg_SPIHubCH2 As System.Windows.Forms.TabPage
    Friend WithEvents tabpg_SPIHubCH3 As System.Windows.Forms.TabPage
    Friend WithEvents tabpg_SPIHubCH4 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_MiscHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_MiscRect As System.Windows.Forms.Label

    Friend WithEvents cbo_SelectConnectedModule_SPI_CH1 As ComboBox
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH2 As ComboBox
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH3 As ComboBox
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH4 As ComboBox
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

End Class
End Namespace
