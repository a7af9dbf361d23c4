' The layout of frm_ICMIII_7_4, whose designer part is missing: the plainest one that creates the controls
' the form declares, names them, puts each on the tab page its code reads it from and gives buttons, check
' boxes and labels the texts the sibling versions give them (the filter delay choices too).
Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_HS_DataConnectionSetting = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.btn_DefineHS_DummyModuleUSI2 = New System.Windows.Forms.Button()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.lbl_HighSpeedTransferChannels = New System.Windows.Forms.Label()
        Me.lbl_USIHighSpeedChCfg = New System.Windows.Forms.Label()
        Me.btn_HighSpeedTransferChannel_USI1 = New System.Windows.Forms.Button()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.lbl_SendingHS_USI1_dw = New System.Windows.Forms.Label()
        Me.lbl_SendingHS_USI1_up = New System.Windows.Forms.Label()
        Me.MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits = New ACU_Controls.MuxControl()
        Me.MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits = New ACU_Controls.MuxControl()
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_adderSumOut = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_D = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_C = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_B = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_A = New System.Windows.Forms.Label()
        Me.lbl_HighSpeedTransferChannel_Frame = New System.Windows.Forms.Label()
        Me.UserControl_DataLogger = New uc_DataLogger()
        Me.tabpg_SPIHubCH1 = New System.Windows.Forms.TabPage()
        Me.tabpg_SPIHubCH2 = New System.Windows.Forms.TabPage()
        Me.tabpg_SPIHubCH3 = New System.Windows.Forms.TabPage()
        Me.tabpg_SPIHubCH4 = New System.Windows.Forms.TabPage()
        Me.lbl_MiscHeadline = New System.Windows.Forms.Label()
        Me.lbl_ComparatorsHeadline = New System.Windows.Forms.Label()
        Me.lbl_ModuleStatus = New System.Windows.Forms.Label()
        Me.lbl_ComparatorsRect = New System.Windows.Forms.Label()
        Me.lbl_MiscRect = New System.Windows.Forms.Label()
        Me.cbo_SelectConnectedModule_SPI_CH1 = New ComboBox()
        Me.cbo_SelectConnectedModule_SPI_CH2 = New ComboBox()
        Me.cbo_SelectConnectedModule_SPI_CH3 = New ComboBox()
        Me.cbo_SelectConnectedModule_SPI_CH4 = New ComboBox()
        Me.lbl_ConnectionStatus_SPI_CH1 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH2 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH3 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH4 = New System.Windows.Forms.Label()
        Me.lbl_SelectConnectedModule_SPI_CH1 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH1 = New System.Windows.Forms.ComboBox()
        Me.lbl_ModuleVersion_SPI_CH1 = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH2 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH2 = New System.Windows.Forms.ComboBox()
        Me.lbl_SelectConnectedModule_SPI_CH2 = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH3 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH3 = New System.Windows.Forms.ComboBox()
        Me.lbl_SelectConnectedModule_SPI_CH3 = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH4 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH4 = New System.Windows.Forms.ComboBox()
        Me.lbl_SelectConnectedModule_SPI_CH4 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH1Desc = New System.Windows.Forms.Label()
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.tabpg_InterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.tabpg_EnvironmentData = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tabctl_FunctionalityCollection = New System.Windows.Forms.TabControl()
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos2_75V = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_RegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_FPGATemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectMeasValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectMeasValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectMeasValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectMeasValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectMeasValue5 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabpg_ControllerConfiguration = New System.Windows.Forms.TabPage()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.mmc_Adder1 = New ACU_Controls.MinMaxControl()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.picc_PIController1 = New ACU_Controls.PIControllerControl()
        Me.picc_PIController2 = New ACU_Controls.PIControllerControl()
        Me.muxc_ActualValueC1 = New ACU_Controls.MuxControl()
        Me.muxc_Adder1Summand2 = New ACU_Controls.MuxControl()
        Me.muxc_Adder1Summand1 = New ACU_Controls.MuxControl()
        Me.muxc_ActualValueC2 = New ACU_Controls.MuxControl()
        Me.muxc_SetValueC1 = New ACU_Controls.MuxControl()
        Me.muxc_SetValueC2 = New ACU_Controls.MuxControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.muxc_PWMSetValue_0 = New ACU_Controls.MuxControl()
        Me.muxc_WaterValve = New ACU_Controls.MuxControl()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.wvc_WaterValveControl = New ACU_Controls.WaterValveControl()
        Me.btn_WriteControllerConfigurationIntoRAM = New System.Windows.Forms.Button()
        Me.tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox()
        Me.tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox()
        Me.tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox()
        Me.btn_SendSetValueB = New System.Windows.Forms.Button()
        Me.btn_SendSetValueA = New System.Windows.Forms.Button()
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox()
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox()
        Me.lvl_SetValue_B_V = New System.Windows.Forms.Label()
        Me.lbl_SetValue_A_V = New System.Windows.Forms.Label()
        Me.lbl_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.Label()
        Me.lcl_ChargingTimeForTheCapacitorBankSec = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeForReclosing = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeForReclosingSec = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeBeforeControllerEnablesSec = New System.Windows.Forms.Label()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_ModuleReady = New System.Windows.Forms.Label()
        Me.lbl_PSSActive = New System.Windows.Forms.Label()
        Me.lbl_ExtControllerLock = New System.Windows.Forms.Label()
        Me.lbl_MainContactorClosed = New System.Windows.Forms.Label()
        Me.lbl_ControllerEnable = New System.Windows.Forms.Label()
        Me.lbl_CheckSum = New System.Windows.Forms.Label()
        Me.lbl_NoInterlock = New System.Windows.Forms.Label()
        Me.lbl_PowerSupplyStatus = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValue5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleReadSN4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleReadSN2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleReadSN3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleReadSN1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleReadSN5 = New System.Windows.Forms.Label()
        Me.muxc_UdCorrection_0_CtrlValue = New ACU_Controls.MuxControl()
        Me.muxc_UdCorrection_0_ActualValue = New ACU_Controls.MuxControl()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.dmc_DifferenceMultiplierControl2 = New ACU_Controls.DifferenceMultiplierControl()
        Me.dmc_DifferenceMultiplierControl1 = New ACU_Controls.DifferenceMultiplierControl()
        Me.udcc_UdCorrectionControl0 = New ACU_Controls.UdCorrectionControl()
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox()
        Me.tabpg_USIHighspeedConfiguration = New System.Windows.Forms.TabPage()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.tabpg_WaterFlowConfiguration = New System.Windows.Forms.TabPage()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName02 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName01 = New System.Windows.Forms.TextBox()
        Me.chk_WaterFlowLiveView = New System.Windows.Forms.CheckBox()
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.WaterMeasurementControl02 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl01 = New ACU_Controls.WaterMeasurementControl()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleAdjNegThresholdValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleAdjNegThresholdValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleAdjNegThresholdValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleAdjNegThresholdValue1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleAdjPosThresholdValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleAdjPosThresholdValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleAdjPosThresholdValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleAdjPosThresholdValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleAdjPosThresholdValue5 = New System.Windows.Forms.Label()
        Me.tbo_ExpectedComparatorModuleSN5 = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedComparatorModuleSN4 = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedComparatorModuleSN3 = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedComparatorModuleSN2 = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedComparatorModuleSN1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbo_FieldToleranceBand = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameCH5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameCH4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameCH3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameCH2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameCH1 = New System.Windows.Forms.Label()
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN = New System.Windows.Forms.Button()
        Me.tbo_ExpectedICM_SN = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedExtensionModuleSN = New System.Windows.Forms.TextBox()
        Me.lbl_ExtensionModuleSN_Desc = New System.Windows.Forms.Label()
        Me.lbl_ExtensionModuleReadSN = New System.Windows.Forms.Label()
        Me.lbl_ICM_SN_Desc = New System.Windows.Forms.Label()
        Me.lbl_ICMReadSN = New System.Windows.Forms.Label()
        Me.tabpg_Datalogger = New System.Windows.Forms.TabPage()
        Me.pwmc_PWM1 = New ACU_Controls.PWMControlVariableFrequenz_7_1()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard = New System.Windows.Forms.Button()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.chk_OptoExtensionModuleConnected = New System.Windows.Forms.CheckBox()
        Me.btn_WriteInterlockConfigurationsIntoModuleRAM = New System.Windows.Forms.Button()
        Me.muxc_ICM_D63_OptSigSel = New ACU_Controls.MuxControl()
        Me.muxc_OptExtD14_OptSigSel = New ACU_Controls.MuxControl()
        Me.ToolTip_ICMIII = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_OptExtD14_LstOpt = New System.Windows.Forms.Label()
        Me.lbl_ICM_LstOpt = New System.Windows.Forms.Label()
        Me.lbl_ConditionalInterlockInfo = New System.Windows.Forms.Label()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII_7_1()
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue = New System.Windows.Forms.ComboBox()
        Me.lbl_DigitalFilterValue_Headline = New System.Windows.Forms.Label()
        Me.btn_SHighSpeedTransferChannel_USI2 = New System.Windows.Forms.Button()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits = New ACU_Controls.MuxControl()
        Me.MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits = New ACU_Controls.MuxControl()
        Me.lbl_ConnectionStatus_SPI_CH2Desc = New Label()
        Me.lbl_ConnectionStatus_SPI_CH3Desc = New Label()
        Me.lbl_ConnectionStatus_SPI_CH4Desc = New Label()
        Me.btn_WriteTemperatureThresholds = New Button()
        Me.tbo_RegulatorTemperatureValueThreshold = New TextBox()
        Me.tbo_FPGATemperatureValueThreshold = New TextBox()
        Me.tbo_EnvironmentTemperatureValueThreshold = New TextBox()
        Me.lbl_ElectricalInterlocksDigitalFilter = New Label()
        Me.lbl_TempRect = New Label()
        Me.lbl_TempHeadline = New Label()
        Me.btn_ReadTemperatureThresholds = New Button()
        Me.chk_AddTemperatureThresholdsToParameters = New CheckBox()
        Me.SuspendLayout()
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.Label68.Name = "Label68"
        Me.btn_DefineHS_DummyModuleUSI2.Name = "btn_DefineHS_DummyModuleUSI2"
        Me.Label107.Name = "Label107"
        Me.lbl_HighSpeedTransferChannels.Name = "lbl_HighSpeedTransferChannels"
        Me.lbl_USIHighSpeedChCfg.Name = "lbl_USIHighSpeedChCfg"
        Me.btn_HighSpeedTransferChannel_USI1.Name = "btn_HighSpeedTransferChannel_USI1"
        Me.Label71.Name = "Label71"
        Me.Label73.Name = "Label73"
        Me.Label74.Name = "Label74"
        Me.Label86.Name = "Label86"
        Me.Label87.Name = "Label87"
        Me.lbl_SendingHS_USI1_dw.Name = "lbl_SendingHS_USI1_dw"
        Me.lbl_SendingHS_USI1_up.Name = "lbl_SendingHS_USI1_up"
        Me.MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.Name = "MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits"
        Me.MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.Name = "MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM"
        Me.lbl_adderSumOut.Name = "lbl_adderSumOut"
        Me.Label41.Name = "Label41"
        Me.Label42.Name = "Label42"
        Me.Label43.Name = "Label43"
        Me.Label44.Name = "Label44"
        Me.Label45.Name = "Label45"
        Me.Label72.Name = "Label72"
        Me.Label40.Name = "Label40"
        Me.lbl_ExtTempSensor_D.Name = "lbl_ExtTempSensor_D"
        Me.lbl_ExtTempSensor_C.Name = "lbl_ExtTempSensor_C"
        Me.lbl_ExtTempSensor_B.Name = "lbl_ExtTempSensor_B"
        Me.lbl_ExtTempSensor_A.Name = "lbl_ExtTempSensor_A"
        Me.lbl_HighSpeedTransferChannel_Frame.Name = "lbl_HighSpeedTransferChannel_Frame"
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.tabpg_SPIHubCH1.Name = "tabpg_SPIHubCH1"
        Me.tabpg_SPIHubCH2.Name = "tabpg_SPIHubCH2"
        Me.tabpg_SPIHubCH3.Name = "tabpg_SPIHubCH3"
        Me.tabpg_SPIHubCH4.Name = "tabpg_SPIHubCH4"
        Me.lbl_MiscHeadline.Name = "lbl_MiscHeadline"
        Me.lbl_ComparatorsHeadline.Name = "lbl_ComparatorsHeadline"
        Me.lbl_ModuleStatus.Name = "lbl_ModuleStatus"
        Me.lbl_ComparatorsRect.Name = "lbl_ComparatorsRect"
        Me.lbl_MiscRect.Name = "lbl_MiscRect"
        Me.cbo_SelectConnectedModule_SPI_CH1.Name = "cbo_SelectConnectedModule_SPI_CH1"
        Me.cbo_SelectConnectedModule_SPI_CH2.Name = "cbo_SelectConnectedModule_SPI_CH2"
        Me.cbo_SelectConnectedModule_SPI_CH3.Name = "cbo_SelectConnectedModule_SPI_CH3"
        Me.cbo_SelectConnectedModule_SPI_CH4.Name = "cbo_SelectConnectedModule_SPI_CH4"
        Me.lbl_ConnectionStatus_SPI_CH1.Name = "lbl_ConnectionStatus_SPI_CH1"
        Me.lbl_ConnectionStatus_SPI_CH2.Name = "lbl_ConnectionStatus_SPI_CH2"
        Me.lbl_ConnectionStatus_SPI_CH3.Name = "lbl_ConnectionStatus_SPI_CH3"
        Me.lbl_ConnectionStatus_SPI_CH4.Name = "lbl_ConnectionStatus_SPI_CH4"
        Me.lbl_SelectConnectedModule_SPI_CH1.Name = "lbl_SelectConnectedModule_SPI_CH1"
        Me.cbo_ModuleVersion_SPI_CH1.Name = "cbo_ModuleVersion_SPI_CH1"
        Me.lbl_ModuleVersion_SPI_CH1.Name = "lbl_ModuleVersion_SPI_CH1"
        Me.lbl_ModuleVersion_SPI_CH2.Name = "lbl_ModuleVersion_SPI_CH2"
        Me.cbo_ModuleVersion_SPI_CH2.Name = "cbo_ModuleVersion_SPI_CH2"
        Me.lbl_SelectConnectedModule_SPI_CH2.Name = "lbl_SelectConnectedModule_SPI_CH2"
        Me.lbl_ModuleVersion_SPI_CH3.Name = "lbl_ModuleVersion_SPI_CH3"
        Me.cbo_ModuleVersion_SPI_CH3.Name = "cbo_ModuleVersion_SPI_CH3"
        Me.lbl_SelectConnectedModule_SPI_CH3.Name = "lbl_SelectConnectedModule_SPI_CH3"
        Me.lbl_ModuleVersion_SPI_CH4.Name = "lbl_ModuleVersion_SPI_CH4"
        Me.cbo_ModuleVersion_SPI_CH4.Name = "cbo_ModuleVersion_SPI_CH4"
        Me.lbl_SelectConnectedModule_SPI_CH4.Name = "lbl_SelectConnectedModule_SPI_CH4"
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Name = "lbl_ConnectionStatus_SPI_CH1Desc"
        Me.tabpg_InterlockConfiguration.Name = "tabpg_InterlockConfiguration"
        Me.tabpg_EnvironmentData.Name = "tabpg_EnvironmentData"
        Me.PictureBox1.Name = "PictureBox1"
        Me.tabctl_FunctionalityCollection.Name = "tabctl_FunctionalityCollection"
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.Label22.Name = "Label22"
        Me.Label23.Name = "Label23"
        Me.Label24.Name = "Label24"
        Me.Label25.Name = "Label25"
        Me.Label27.Name = "Label27"
        Me.Label28.Name = "Label28"
        Me.Label29.Name = "Label29"
        Me.Label6.Name = "Label6"
        Me.Label3.Name = "Label3"
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_RegulatorTemperatureValue.Name = "lbl_RegulatorTemperatureValue"
        Me.lbl_FPGATemperatureValue.Name = "lbl_FPGATemperatureValue"
        Me.lbl_ComparatorModuleDirectMeasValue4.Name = "lbl_ComparatorModuleDirectMeasValue4"
        Me.lbl_ComparatorModuleDirectMeasValue3.Name = "lbl_ComparatorModuleDirectMeasValue3"
        Me.lbl_ComparatorModuleDirectMeasValue2.Name = "lbl_ComparatorModuleDirectMeasValue2"
        Me.lbl_ComparatorModuleDirectMeasValue1.Name = "lbl_ComparatorModuleDirectMeasValue1"
        Me.lbl_ComparatorModuleDirectMeasValue5.Name = "lbl_ComparatorModuleDirectMeasValue5"
        Me.Label5.Name = "Label5"
        Me.Label4.Name = "Label4"
        Me.Label2.Name = "Label2"
        Me.Label1.Name = "Label1"
        Me.tabpg_ControllerConfiguration.Name = "tabpg_ControllerConfiguration"
        Me.Label38.Name = "Label38"
        Me.Label35.Name = "Label35"
        Me.Label36.Name = "Label36"
        Me.Label37.Name = "Label37"
        Me.Label32.Name = "Label32"
        Me.Label33.Name = "Label33"
        Me.Label34.Name = "Label34"
        Me.mmc_Adder1.Name = "mmc_Adder1"
        Me.Label15.Name = "Label15"
        Me.Label16.Name = "Label16"
        Me.Label20.Name = "Label20"
        Me.Label52.Name = "Label52"
        Me.Label53.Name = "Label53"
        Me.Label54.Name = "Label54"
        Me.Label55.Name = "Label55"
        Me.Label56.Name = "Label56"
        Me.Label60.Name = "Label60"
        Me.Label63.Name = "Label63"
        Me.picc_PIController1.Name = "picc_PIController1"
        Me.picc_PIController2.Name = "picc_PIController2"
        Me.muxc_ActualValueC1.Name = "muxc_ActualValueC1"
        Me.muxc_Adder1Summand2.Name = "muxc_Adder1Summand2"
        Me.muxc_Adder1Summand1.Name = "muxc_Adder1Summand1"
        Me.muxc_ActualValueC2.Name = "muxc_ActualValueC2"
        Me.muxc_SetValueC1.Name = "muxc_SetValueC1"
        Me.muxc_SetValueC2.Name = "muxc_SetValueC2"
        Me.Label11.Name = "Label11"
        Me.Label12.Name = "Label12"
        Me.Label13.Name = "Label13"
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.muxc_PWMSetValue_0.Name = "muxc_PWMSetValue_0"
        Me.muxc_WaterValve.Name = "muxc_WaterValve"
        Me.Label14.Name = "Label14"
        Me.wvc_WaterValveControl.Name = "wvc_WaterValveControl"
        Me.btn_WriteControllerConfigurationIntoRAM.Name = "btn_WriteControllerConfigurationIntoRAM"
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.btn_SendSetValueB.Name = "btn_SendSetValueB"
        Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.lvl_SetValue_B_V.Name = "lvl_SetValue_B_V"
        Me.lbl_SetValue_A_V.Name = "lbl_SetValue_A_V"
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Name = "lcl_ChargingTimeForTheCapacitorBankSec"
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeForReclosingSec.Name = "lbl_BlockingTimeForReclosingSec"
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Name = "lbl_BlockingTimeBeforeControllerEnablesSec"
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_PSSActive.Name = "lbl_PSSActive"
        Me.lbl_ExtControllerLock.Name = "lbl_ExtControllerLock"
        Me.lbl_MainContactorClosed.Name = "lbl_MainContactorClosed"
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_NoInterlock.Name = "lbl_NoInterlock"
        Me.lbl_PowerSupplyStatus.Name = "lbl_PowerSupplyStatus"
        Me.Label46.Name = "Label46"
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.Label59.Name = "Label59"
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Name = "lbl_ComparatorModuleMeasNegThresholdValue4"
        Me.lbl_ComparatorModuleFilterMeasValue4.Name = "lbl_ComparatorModuleFilterMeasValue4"
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Name = "lbl_ComparatorModuleMeasPosThresholdValue4"
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Name = "lbl_ComparatorModuleMeasNegThresholdValue3"
        Me.lbl_ComparatorModuleFilterMeasValue3.Name = "lbl_ComparatorModuleFilterMeasValue3"
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Name = "lbl_ComparatorModuleMeasPosThresholdValue3"
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Name = "lbl_ComparatorModuleMeasNegThresholdValue2"
        Me.lbl_ComparatorModuleFilterMeasValue2.Name = "lbl_ComparatorModuleFilterMeasValue2"
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Name = "lbl_ComparatorModuleMeasPosThresholdValue2"
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Name = "lbl_ComparatorModuleMeasNegThresholdValue1"
        Me.lbl_ComparatorModuleFilterMeasValue1.Name = "lbl_ComparatorModuleFilterMeasValue1"
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Name = "lbl_ComparatorModuleMeasPosThresholdValue1"
        Me.lbl_ComparatorModuleFilterMeasValue5.Name = "lbl_ComparatorModuleFilterMeasValue5"
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Name = "lbl_ComparatorModuleMeasPosThresholdValue5"
        Me.lbl_ComparatorModuleReadSN4.Name = "lbl_ComparatorModuleReadSN4"
        Me.lbl_ComparatorModuleReadSN2.Name = "lbl_ComparatorModuleReadSN2"
        Me.lbl_ComparatorModuleReadSN3.Name = "lbl_ComparatorModuleReadSN3"
        Me.lbl_ComparatorModuleReadSN1.Name = "lbl_ComparatorModuleReadSN1"
        Me.lbl_ComparatorModuleReadSN5.Name = "lbl_ComparatorModuleReadSN5"
        Me.muxc_UdCorrection_0_CtrlValue.Name = "muxc_UdCorrection_0_CtrlValue"
        Me.muxc_UdCorrection_0_ActualValue.Name = "muxc_UdCorrection_0_ActualValue"
        Me.Label51.Name = "Label51"
        Me.Label50.Name = "Label50"
        Me.dmc_DifferenceMultiplierControl2.Name = "dmc_DifferenceMultiplierControl2"
        Me.dmc_DifferenceMultiplierControl1.Name = "dmc_DifferenceMultiplierControl1"
        Me.udcc_UdCorrectionControl0.Name = "udcc_UdCorrectionControl0"
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.tabpg_USIHighspeedConfiguration.Name = "tabpg_USIHighspeedConfiguration"
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.tabpg_WaterFlowConfiguration.Name = "tabpg_WaterFlowConfiguration"
        Me.Label69.Name = "Label69"
        Me.tbo_WaterMeasurementFlowMeterName02.Name = "tbo_WaterMeasurementFlowMeterName02"
        Me.Label70.Name = "Label70"
        Me.tbo_WaterMeasurementFlowMeterName01.Name = "tbo_WaterMeasurementFlowMeterName01"
        Me.chk_WaterFlowLiveView.Name = "chk_WaterFlowLiveView"
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Name = "btn_WriteWaterflowConfigurationIntoModuleRAM"
        Me.WaterMeasurementControl02.Name = "WaterMeasurementControl02"
        Me.WaterMeasurementControl01.Name = "WaterMeasurementControl01"
        Me.Label57.Name = "Label57"
        Me.Label9.Name = "Label9"
        Me.Label64.Name = "Label64"
        Me.lbl_ComparatorModuleAdjNegThresholdValue4.Name = "lbl_ComparatorModuleAdjNegThresholdValue4"
        Me.lbl_ComparatorModuleAdjNegThresholdValue3.Name = "lbl_ComparatorModuleAdjNegThresholdValue3"
        Me.lbl_ComparatorModuleAdjNegThresholdValue2.Name = "lbl_ComparatorModuleAdjNegThresholdValue2"
        Me.lbl_ComparatorModuleAdjNegThresholdValue1.Name = "lbl_ComparatorModuleAdjNegThresholdValue1"
        Me.Label8.Name = "Label8"
        Me.lbl_ComparatorModuleAdjPosThresholdValue4.Name = "lbl_ComparatorModuleAdjPosThresholdValue4"
        Me.lbl_ComparatorModuleAdjPosThresholdValue3.Name = "lbl_ComparatorModuleAdjPosThresholdValue3"
        Me.lbl_ComparatorModuleAdjPosThresholdValue2.Name = "lbl_ComparatorModuleAdjPosThresholdValue2"
        Me.lbl_ComparatorModuleAdjPosThresholdValue1.Name = "lbl_ComparatorModuleAdjPosThresholdValue1"
        Me.lbl_ComparatorModuleAdjPosThresholdValue5.Name = "lbl_ComparatorModuleAdjPosThresholdValue5"
        Me.tbo_ExpectedComparatorModuleSN5.Name = "tbo_ExpectedComparatorModuleSN5"
        Me.tbo_ExpectedComparatorModuleSN4.Name = "tbo_ExpectedComparatorModuleSN4"
        Me.tbo_ExpectedComparatorModuleSN3.Name = "tbo_ExpectedComparatorModuleSN3"
        Me.tbo_ExpectedComparatorModuleSN2.Name = "tbo_ExpectedComparatorModuleSN2"
        Me.tbo_ExpectedComparatorModuleSN1.Name = "tbo_ExpectedComparatorModuleSN1"
        Me.Label7.Name = "Label7"
        Me.Label10.Name = "Label10"
        Me.tbo_FieldToleranceBand.Name = "tbo_FieldToleranceBand"
        Me.Label58.Name = "Label58"
        Me.Label67.Name = "Label67"
        Me.Label66.Name = "Label66"
        Me.Label65.Name = "Label65"
        Me.Label62.Name = "Label62"
        Me.Label61.Name = "Label61"
        Me.lbl_ComparatorNameCH5.Name = "lbl_ComparatorNameCH5"
        Me.lbl_ComparatorNameCH4.Name = "lbl_ComparatorNameCH4"
        Me.lbl_ComparatorNameCH3.Name = "lbl_ComparatorNameCH3"
        Me.lbl_ComparatorNameCH2.Name = "lbl_ComparatorNameCH2"
        Me.lbl_ComparatorNameCH1.Name = "lbl_ComparatorNameCH1"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Name = "btn_MigrateReadModuleSNIntoExpectedModuleSN"
        Me.tbo_ExpectedICM_SN.Name = "tbo_ExpectedICM_SN"
        Me.tbo_ExpectedExtensionModuleSN.Name = "tbo_ExpectedExtensionModuleSN"
        Me.lbl_ExtensionModuleSN_Desc.Name = "lbl_ExtensionModuleSN_Desc"
        Me.lbl_ExtensionModuleReadSN.Name = "lbl_ExtensionModuleReadSN"
        Me.lbl_ICM_SN_Desc.Name = "lbl_ICM_SN_Desc"
        Me.lbl_ICMReadSN.Name = "lbl_ICMReadSN"
        Me.tabpg_Datalogger.Name = "tabpg_Datalogger"
        Me.pwmc_PWM1.Name = "pwmc_PWM1"
        Me.Label79.Name = "Label79"
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Name = "btn_CopySerialNumbersAndModuleMDSToClipboard"
        Me.Label84.Name = "Label84"
        Me.Label83.Name = "Label83"
        Me.Label82.Name = "Label82"
        Me.Label81.Name = "Label81"
        Me.Label80.Name = "Label80"
        Me.chk_OptoExtensionModuleConnected.Name = "chk_OptoExtensionModuleConnected"
        Me.btn_WriteInterlockConfigurationsIntoModuleRAM.Name = "btn_WriteInterlockConfigurationsIntoModuleRAM"
        Me.muxc_ICM_D63_OptSigSel.Name = "muxc_ICM_D63_OptSigSel"
        Me.muxc_OptExtD14_OptSigSel.Name = "muxc_OptExtD14_OptSigSel"
        Me.lbl_OptExtD14_LstOpt.Name = "lbl_OptExtD14_LstOpt"
        Me.lbl_ICM_LstOpt.Name = "lbl_ICM_LstOpt"
        Me.lbl_ConditionalInterlockInfo.Name = "lbl_ConditionalInterlockInfo"
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.Name = "cbo_ElectricalInterlockDigitalFilterDelayValue"
        Me.lbl_DigitalFilterValue_Headline.Name = "lbl_DigitalFilterValue_Headline"
        Me.btn_SHighSpeedTransferChannel_USI2.Name = "btn_SHighSpeedTransferChannel_USI2"
        Me.Label93.Name = "Label93"
        Me.Label94.Name = "Label94"
        Me.MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.Name = "MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits"
        Me.MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.Name = "MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits"
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Name = "lbl_ConnectionStatus_SPI_CH2Desc"
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Name = "lbl_ConnectionStatus_SPI_CH3Desc"
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Name = "lbl_ConnectionStatus_SPI_CH4Desc"
        Me.btn_WriteTemperatureThresholds.Name = "btn_WriteTemperatureThresholds"
        Me.tbo_RegulatorTemperatureValueThreshold.Name = "tbo_RegulatorTemperatureValueThreshold"
        Me.tbo_FPGATemperatureValueThreshold.Name = "tbo_FPGATemperatureValueThreshold"
        Me.tbo_EnvironmentTemperatureValueThreshold.Name = "tbo_EnvironmentTemperatureValueThreshold"
        Me.lbl_ElectricalInterlocksDigitalFilter.Name = "lbl_ElectricalInterlocksDigitalFilter"
        Me.lbl_TempRect.Name = "lbl_TempRect"
        Me.lbl_TempHeadline.Name = "lbl_TempHeadline"
        Me.btn_ReadTemperatureThresholds.Name = "btn_ReadTemperatureThresholds"
        Me.chk_AddTemperatureThresholdsToParameters.Name = "chk_AddTemperatureThresholdsToParameters"
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the HighSpeed data channel to the USI number"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(205, 24)
        Me.Label68.Text = "Label60"
        Me.Label68.Size = New System.Drawing.Size(205, 24)
        Me.btn_DefineHS_DummyModuleUSI2.Text = "Slave USI 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI2.AutoSize = True
        Me.Label107.Text = "Label33"
        Me.Label107.Size = New System.Drawing.Size(205, 24)
        Me.lbl_HighSpeedTransferChannels.Size = New System.Drawing.Size(205, 24)
        Me.lbl_USIHighSpeedChCfg.Text = "USI High Speed Channels Configuration"
        Me.lbl_USIHighSpeedChCfg.Size = New System.Drawing.Size(205, 24)
        Me.btn_HighSpeedTransferChannel_USI1.Text = "Slave USI 1"
        Me.btn_HighSpeedTransferChannel_USI1.AutoSize = True
        Me.Label71.Text = "Label71"
        Me.Label71.Size = New System.Drawing.Size(205, 24)
        Me.Label73.Text = "Label36"
        Me.Label73.Size = New System.Drawing.Size(205, 24)
        Me.Label74.Text = "Label37"
        Me.Label74.Size = New System.Drawing.Size(205, 24)
        Me.Label86.Text = "Label33"
        Me.Label86.Size = New System.Drawing.Size(205, 24)
        Me.Label87.Text = "Label34"
        Me.Label87.Size = New System.Drawing.Size(205, 24)
        Me.lbl_SendingHS_USI1_dw.Text = "Highspeed Output Mux Lower 14 Bits"
        Me.lbl_SendingHS_USI1_dw.Size = New System.Drawing.Size(205, 24)
        Me.lbl_SendingHS_USI1_up.Text = "Highspeed Output Mux Upper 14 Bits"
        Me.lbl_SendingHS_USI1_up.Size = New System.Drawing.Size(205, 24)
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Text = "Write USI high speed configuration into module RAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.AutoSize = True
        Me.lbl_adderSumOut.Text = "AdderSumOut"
        Me.lbl_adderSumOut.Size = New System.Drawing.Size(205, 24)
        Me.Label41.Text = "Label41"
        Me.Label41.Size = New System.Drawing.Size(205, 24)
        Me.Label42.Text = "Label42"
        Me.Label42.Size = New System.Drawing.Size(205, 24)
        Me.Label43.Text = "Label36"
        Me.Label43.Size = New System.Drawing.Size(205, 24)
        Me.Label44.Text = "Label37"
        Me.Label44.Size = New System.Drawing.Size(205, 24)
        Me.Label45.Text = "Label33"
        Me.Label45.Size = New System.Drawing.Size(205, 24)
        Me.Label72.Text = "Label34"
        Me.Label72.Size = New System.Drawing.Size(205, 24)
        Me.Label40.Text = "Label40"
        Me.Label40.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ExtTempSensor_D.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ExtTempSensor_C.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ExtTempSensor_B.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ExtTempSensor_A.Size = New System.Drawing.Size(205, 24)
        Me.lbl_HighSpeedTransferChannel_Frame.Size = New System.Drawing.Size(205, 24)
        Me.lbl_MiscHeadline.Text = "Misc"
        Me.lbl_MiscHeadline.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorsHeadline.Text = "Comparators"
        Me.lbl_ComparatorsHeadline.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleStatus.Text = "--- Module status ---"
        Me.lbl_ModuleStatus.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorsRect.Size = New System.Drawing.Size(205, 24)
        Me.lbl_MiscRect.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ConnectionStatus_SPI_CH1.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH1.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ConnectionStatus_SPI_CH2.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ConnectionStatus_SPI_CH3.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ConnectionStatus_SPI_CH4.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_SelectConnectedModule_SPI_CH1.Text = "Select connected module on SPI CH1"
        Me.lbl_SelectConnectedModule_SPI_CH1.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleVersion_SPI_CH1.Text = "Version"
        Me.lbl_ModuleVersion_SPI_CH1.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleVersion_SPI_CH2.Text = "Version"
        Me.lbl_ModuleVersion_SPI_CH2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_SelectConnectedModule_SPI_CH2.Text = "Select connected module on SPI CH2"
        Me.lbl_SelectConnectedModule_SPI_CH2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleVersion_SPI_CH3.Text = "Version"
        Me.lbl_ModuleVersion_SPI_CH3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_SelectConnectedModule_SPI_CH3.Text = "Select connected module on SPI CH3"
        Me.lbl_SelectConnectedModule_SPI_CH3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleVersion_SPI_CH4.Text = "Version"
        Me.lbl_ModuleVersion_SPI_CH4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_SelectConnectedModule_SPI_CH4.Text = "Select connected module on SPI CH4"
        Me.lbl_SelectConnectedModule_SPI_CH4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Text = "Status"
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(205, 24)
        Me.Label22.Text = "+1,2V"
        Me.Label22.Size = New System.Drawing.Size(205, 24)
        Me.Label23.Text = "+2,5V"
        Me.Label23.Size = New System.Drawing.Size(205, 24)
        Me.Label24.Text = "+3,3V"
        Me.Label24.Size = New System.Drawing.Size(205, 24)
        Me.Label25.Text = "+5,0V"
        Me.Label25.Size = New System.Drawing.Size(205, 24)
        Me.Label27.Text = "+12,0V"
        Me.Label27.Size = New System.Drawing.Size(205, 24)
        Me.Label28.Text = "-12,0V"
        Me.Label28.Size = New System.Drawing.Size(205, 24)
        Me.Label29.Text = "+2,75V"
        Me.Label29.Size = New System.Drawing.Size(205, 24)
        Me.Label6.Text = "Analog power supplies"
        Me.Label6.Size = New System.Drawing.Size(205, 24)
        Me.Label3.Text = "Digital power supplies"
        Me.Label3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(205, 24)
        Me.lbl_RegulatorTemperatureValue.Size = New System.Drawing.Size(205, 24)
        Me.lbl_FPGATemperatureValue.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleDirectMeasValue4.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleDirectMeasValue3.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleDirectMeasValue2.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleDirectMeasValue1.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue1.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleDirectMeasValue5.Text = " - - - "
        Me.lbl_ComparatorModuleDirectMeasValue5.Size = New System.Drawing.Size(205, 24)
        Me.Label5.Text = "Filtered voltage"
        Me.Label5.Size = New System.Drawing.Size(205, 24)
        Me.Label4.Text = "Measured voltage"
        Me.Label4.Size = New System.Drawing.Size(205, 24)
        Me.Label2.Text = "Meas. neg. threshold"
        Me.Label2.Size = New System.Drawing.Size(205, 24)
        Me.Label1.Text = "Meas. pos. threshold"
        Me.Label1.Size = New System.Drawing.Size(205, 24)
        Me.Label38.Text = "Label38"
        Me.Label38.Size = New System.Drawing.Size(205, 24)
        Me.Label35.Text = "Label35"
        Me.Label35.Size = New System.Drawing.Size(205, 24)
        Me.Label36.Text = "Label36"
        Me.Label36.Size = New System.Drawing.Size(205, 24)
        Me.Label37.Text = "Label37"
        Me.Label37.Size = New System.Drawing.Size(205, 24)
        Me.Label32.Text = "Label32"
        Me.Label32.Size = New System.Drawing.Size(205, 24)
        Me.Label33.Text = "Label33"
        Me.Label33.Size = New System.Drawing.Size(205, 24)
        Me.Label34.Text = "Label34"
        Me.Label34.Size = New System.Drawing.Size(205, 24)
        Me.Label15.Text = "Label15"
        Me.Label15.Size = New System.Drawing.Size(205, 24)
        Me.Label16.Text = "Label16"
        Me.Label16.Size = New System.Drawing.Size(205, 24)
        Me.Label20.Text = "Label20"
        Me.Label20.Size = New System.Drawing.Size(205, 24)
        Me.Label52.Text = "Label52"
        Me.Label52.Size = New System.Drawing.Size(205, 24)
        Me.Label53.Text = "Label53"
        Me.Label53.Size = New System.Drawing.Size(205, 24)
        Me.Label54.Text = "Label15"
        Me.Label54.Size = New System.Drawing.Size(205, 24)
        Me.Label55.Text = "Label55"
        Me.Label55.Size = New System.Drawing.Size(205, 24)
        Me.Label56.Text = "Label56"
        Me.Label56.Size = New System.Drawing.Size(205, 24)
        Me.Label60.Text = "Label60"
        Me.Label60.Size = New System.Drawing.Size(205, 24)
        Me.Label63.Text = "Label63"
        Me.Label63.Size = New System.Drawing.Size(205, 24)
        Me.Label11.Text = "Label11"
        Me.Label11.Size = New System.Drawing.Size(205, 24)
        Me.Label12.Text = "Label12"
        Me.Label12.Size = New System.Drawing.Size(205, 24)
        Me.Label13.Text = "Label13"
        Me.Label13.Size = New System.Drawing.Size(205, 24)
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.AutoSize = True
        Me.Label14.Text = "Label15"
        Me.Label14.Size = New System.Drawing.Size(205, 24)
        Me.btn_WriteControllerConfigurationIntoRAM.Text = "Write Controller Configuration Into RAM"
        Me.btn_WriteControllerConfigurationIntoRAM.AutoSize = True
        Me.btn_SendSetValueB.Text = "Send Value B"
        Me.btn_SendSetValueB.AutoSize = True
        Me.btn_SendSetValueA.Text = "Send Value A"
        Me.btn_SendSetValueA.AutoSize = True
        Me.lvl_SetValue_B_V.Text = "V"
        Me.lvl_SetValue_B_V.Size = New System.Drawing.Size(205, 24)
        Me.lbl_SetValue_A_V.Text = "V"
        Me.lbl_SetValue_A_V.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "Charging time for the capacitor bank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(205, 24)
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Text = "sec."
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Size = New System.Drawing.Size(205, 24)
        Me.lbl_BlockingTimeForReclosing.Text = "Blocking time for reclosing"
        Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(205, 24)
        Me.lbl_BlockingTimeBeforeControllerEnables.Text = "Blocking time before controller enables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(205, 24)
        Me.lbl_BlockingTimeForReclosingSec.Text = "sec."
        Me.lbl_BlockingTimeForReclosingSec.Size = New System.Drawing.Size(205, 24)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Text = "sec."
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Size = New System.Drawing.Size(205, 24)
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(205, 24)
        Me.lbl_PSSActive.Text = "- - -"
        Me.lbl_PSSActive.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ExtControllerLock.Text = "- - -"
        Me.lbl_ExtControllerLock.Size = New System.Drawing.Size(205, 24)
        Me.lbl_MainContactorClosed.Text = "- - -"
        Me.lbl_MainContactorClosed.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ControllerEnable.Text = "- - -"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(205, 24)
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(205, 24)
        Me.lbl_NoInterlock.Text = "- - -"
        Me.lbl_NoInterlock.Size = New System.Drawing.Size(205, 24)
        Me.lbl_PowerSupplyStatus.Text = "- - -"
        Me.lbl_PowerSupplyStatus.Size = New System.Drawing.Size(205, 24)
        Me.Label46.Text = "Label46"
        Me.Label46.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ModuleName.Text = "--- Module name ---"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(205, 24)
        Me.Label59.Text = "Read module s/n"
        Me.Label59.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleFilterMeasValue4.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleFilterMeasValue3.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleFilterMeasValue2.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleFilterMeasValue1.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue1.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleFilterMeasValue5.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValue5.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleReadSN4.Text = " - - - "
        Me.lbl_ComparatorModuleReadSN4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleReadSN2.Text = " - - - "
        Me.lbl_ComparatorModuleReadSN2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleReadSN3.Text = " - - - "
        Me.lbl_ComparatorModuleReadSN3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleReadSN1.Text = " - - - "
        Me.lbl_ComparatorModuleReadSN1.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleReadSN5.Text = " - - - "
        Me.lbl_ComparatorModuleReadSN5.Size = New System.Drawing.Size(205, 24)
        Me.Label51.Text = "Label51"
        Me.Label51.Size = New System.Drawing.Size(205, 24)
        Me.Label50.Text = "Label50"
        Me.Label50.Size = New System.Drawing.Size(205, 24)
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.AutoSize = True
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.AutoSize = True
        Me.Label69.Text = "X30.6"
        Me.Label69.Size = New System.Drawing.Size(205, 24)
        Me.Label70.Text = "X30.5"
        Me.Label70.Size = New System.Drawing.Size(205, 24)
        Me.chk_WaterFlowLiveView.Text = "Live View"
        Me.chk_WaterFlowLiveView.AutoSize = True
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Text = "Write Waterflow Configuration into module RAM"
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.AutoSize = True
        Me.Label57.Text = "Flowmeter name"
        Me.Label57.Size = New System.Drawing.Size(205, 24)
        Me.Label9.Text = "Temperature sensors"
        Me.Label9.Size = New System.Drawing.Size(205, 24)
        Me.Label64.Text = "Adj. neg. threshold"
        Me.Label64.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleAdjNegThresholdValue4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleAdjNegThresholdValue3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleAdjNegThresholdValue2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleAdjNegThresholdValue1.Size = New System.Drawing.Size(205, 24)
        Me.Label8.Text = "Adj. pos. threshold"
        Me.Label8.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleAdjPosThresholdValue4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleAdjPosThresholdValue3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleAdjPosThresholdValue2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleAdjPosThresholdValue1.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorModuleAdjPosThresholdValue5.Size = New System.Drawing.Size(205, 24)
        Me.Label7.Text = "Exp. module s/n"
        Me.Label7.Size = New System.Drawing.Size(205, 24)
        Me.Label10.Text = "Tolerance + -"
        Me.Label10.Size = New System.Drawing.Size(205, 24)
        Me.Label58.Text = "mV"
        Me.Label58.Size = New System.Drawing.Size(205, 24)
        Me.Label67.Text = "CH 5"
        Me.Label67.Size = New System.Drawing.Size(205, 24)
        Me.Label66.Text = "CH 4"
        Me.Label66.Size = New System.Drawing.Size(205, 24)
        Me.Label65.Text = "CH 3"
        Me.Label65.Size = New System.Drawing.Size(205, 24)
        Me.Label62.Text = "CH 2"
        Me.Label62.Size = New System.Drawing.Size(205, 24)
        Me.Label61.Text = "CH 1"
        Me.Label61.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorNameCH5.Text = "- - -"
        Me.lbl_ComparatorNameCH5.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorNameCH4.Text = "- - -"
        Me.lbl_ComparatorNameCH4.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorNameCH3.Text = "- - -"
        Me.lbl_ComparatorNameCH3.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorNameCH2.Text = "- - -"
        Me.lbl_ComparatorNameCH2.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ComparatorNameCH1.Text = "- - -"
        Me.lbl_ComparatorNameCH1.Size = New System.Drawing.Size(205, 24)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Text = "Migrate read module s/n into expected module s/n"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.AutoSize = True
        Me.lbl_ExtensionModuleSN_Desc.Text = "- External Module -"
        Me.lbl_ExtensionModuleSN_Desc.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ExtensionModuleReadSN.Text = " - - - "
        Me.lbl_ExtensionModuleReadSN.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ICM_SN_Desc.Text = "----- ICM -----"
        Me.lbl_ICM_SN_Desc.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ICMReadSN.Text = " - - - "
        Me.lbl_ICMReadSN.Size = New System.Drawing.Size(205, 24)
        Me.Label79.Text = "Label79"
        Me.Label79.Size = New System.Drawing.Size(205, 24)
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Text = "Copy serial numbers and module MDS to clipboard"
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.AutoSize = True
        Me.Label84.Text = "CH 4"
        Me.Label84.Size = New System.Drawing.Size(205, 24)
        Me.Label83.Text = "CH 2"
        Me.Label83.Size = New System.Drawing.Size(205, 24)
        Me.Label82.Text = "CH 3"
        Me.Label82.Size = New System.Drawing.Size(205, 24)
        Me.Label81.Text = "CH 1"
        Me.Label81.Size = New System.Drawing.Size(205, 24)
        Me.Label80.Text = "CH 5"
        Me.Label80.Size = New System.Drawing.Size(205, 24)
        Me.chk_OptoExtensionModuleConnected.Text = "Opto (FG660.13x) or electrical (FG66.77x) Extension Module  connected."
        Me.chk_OptoExtensionModuleConnected.AutoSize = True
        Me.btn_WriteInterlockConfigurationsIntoModuleRAM.Text = "Write Interlock Configurations Into Module RAM"
        Me.btn_WriteInterlockConfigurationsIntoModuleRAM.AutoSize = True
        Me.lbl_OptExtD14_LstOpt.Text = "Opt Ext D14 Optic Signal Selector"
        Me.lbl_OptExtD14_LstOpt.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ICM_LstOpt.Text = "ICM D63 Optic Signal Selector"
        Me.lbl_ICM_LstOpt.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ConditionalInterlockInfo.Size = New System.Drawing.Size(205, 24)
        Me.lbl_DigitalFilterValue_Headline.Size = New System.Drawing.Size(205, 24)
        Me.btn_SHighSpeedTransferChannel_USI2.Text = "Slave USI 2"
        Me.btn_SHighSpeedTransferChannel_USI2.AutoSize = True
        Me.Label93.Text = "Highspeed Output Mux Lower 14 Bits"
        Me.Label93.Size = New System.Drawing.Size(205, 24)
        Me.Label94.Text = "Highspeed Output Mux Upper 14 Bits"
        Me.Label94.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Text = "Status"
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Text = "Status"
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Size = New System.Drawing.Size(205, 24)
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Text = "Status"
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Size = New System.Drawing.Size(205, 24)
        Me.btn_WriteTemperatureThresholds.Text = "Write Temperature Thresholds"
        Me.btn_WriteTemperatureThresholds.AutoSize = True
        Me.lbl_ElectricalInterlocksDigitalFilter.Text = "Electrical"
        Me.lbl_ElectricalInterlocksDigitalFilter.Size = New System.Drawing.Size(205, 24)
        Me.lbl_TempRect.Size = New System.Drawing.Size(205, 24)
        Me.lbl_TempHeadline.Text = "Module Temperatures"
        Me.lbl_TempHeadline.Size = New System.Drawing.Size(205, 24)
        Me.btn_ReadTemperatureThresholds.Text = "Read Temperature Thresholds"
        Me.btn_ReadTemperatureThresholds.AutoSize = True
        Me.chk_AddTemperatureThresholdsToParameters.Text = "Add Temperature Thresholds to parameters"
        Me.chk_AddTemperatureThresholdsToParameters.AutoSize = True
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.Items.AddRange(New Object() {"0", "10   µs", "100 µs", "1     ms", "10   ms", "100 ms", "344 ms"})
        Me.TimerXXXms.Interval = 600
        Me.tabctl_FunctionalityCollection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpg_EnvironmentData.Text = "EnvironmentData"
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_EnvironmentData)
        Me.tabpg_InterlockConfiguration.Text = "InterlockConfiguration"
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_InterlockConfiguration)
        Me.tabpg_ControllerConfiguration.Text = "ControllerConfiguration"
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_ControllerConfiguration)
        Me.tabpg_USIHighspeedConfiguration.Text = "USIHighspeedConfiguration"
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_USIHighspeedConfiguration)
        Me.tabpg_WaterFlowConfiguration.Text = "WaterFlowConfiguration"
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_WaterFlowConfiguration)
        Me.tabpg_Datalogger.Text = "Datalogger"
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_Datalogger)
        Me.tabpg_SPIHubCH1.Text = "SPIHubCH1"
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH1)
        Me.tabpg_SPIHubCH2.Text = "SPIHubCH2"
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH2)
        Me.tabpg_SPIHubCH3.Text = "SPIHubCH3"
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH3)
        Me.tabpg_SPIHubCH4.Text = "SPIHubCH4"
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH4)
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(8, 8)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_HS_DataConnectionSetting)
        Me.Label68.Location = New System.Drawing.Point(223, 8)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label68)
        Me.btn_DefineHS_DummyModuleUSI2.Location = New System.Drawing.Point(438, 8)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.btn_DefineHS_DummyModuleUSI2)
        Me.Label107.Location = New System.Drawing.Point(868, 8)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label107)
        Me.lbl_HighSpeedTransferChannels.Location = New System.Drawing.Point(8, 34)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_HighSpeedTransferChannels)
        Me.lbl_USIHighSpeedChCfg.Location = New System.Drawing.Point(223, 34)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_USIHighSpeedChCfg)
        Me.btn_HighSpeedTransferChannel_USI1.Location = New System.Drawing.Point(438, 34)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.btn_HighSpeedTransferChannel_USI1)
        Me.Label71.Location = New System.Drawing.Point(653, 34)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label71)
        Me.Label73.Location = New System.Drawing.Point(868, 34)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label73)
        Me.Label74.Location = New System.Drawing.Point(8, 60)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label74)
        Me.Label86.Location = New System.Drawing.Point(223, 60)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label86)
        Me.Label87.Location = New System.Drawing.Point(438, 60)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label87)
        Me.lbl_SendingHS_USI1_dw.Location = New System.Drawing.Point(653, 60)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_SendingHS_USI1_dw)
        Me.lbl_SendingHS_USI1_up.Location = New System.Drawing.Point(868, 60)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_SendingHS_USI1_up)
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(8, 86)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM)
        Me.Label41.Location = New System.Drawing.Point(438, 86)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label41)
        Me.Label42.Location = New System.Drawing.Point(653, 86)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label42)
        Me.Label43.Location = New System.Drawing.Point(868, 86)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label43)
        Me.Label44.Location = New System.Drawing.Point(8, 112)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label44)
        Me.Label45.Location = New System.Drawing.Point(223, 112)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label45)
        Me.Label72.Location = New System.Drawing.Point(438, 112)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label72)
        Me.Label40.Location = New System.Drawing.Point(653, 112)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label40)
        Me.lbl_HighSpeedTransferChannel_Frame.Location = New System.Drawing.Point(868, 112)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_HighSpeedTransferChannel_Frame)
        Me.btn_SHighSpeedTransferChannel_USI2.Location = New System.Drawing.Point(8, 138)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.btn_SHighSpeedTransferChannel_USI2)
        Me.Label93.Location = New System.Drawing.Point(223, 138)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label93)
        Me.MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.Location = New System.Drawing.Point(8, 172)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits)
        Me.MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.Location = New System.Drawing.Point(223, 172)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits)
        Me.MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.Location = New System.Drawing.Point(438, 172)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits)
        Me.MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.Location = New System.Drawing.Point(653, 172)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits)
        Me.lbl_adderSumOut.Location = New System.Drawing.Point(8, 8)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_adderSumOut)
        Me.Label6.Location = New System.Drawing.Point(223, 8)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label6)
        Me.Label3.Location = New System.Drawing.Point(438, 8)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label3)
        Me.Label38.Location = New System.Drawing.Point(653, 8)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label38)
        Me.Label35.Location = New System.Drawing.Point(868, 8)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label35)
        Me.Label36.Location = New System.Drawing.Point(8, 34)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label36)
        Me.Label37.Location = New System.Drawing.Point(223, 34)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label37)
        Me.Label32.Location = New System.Drawing.Point(438, 34)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label32)
        Me.Label33.Location = New System.Drawing.Point(653, 34)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label33)
        Me.Label34.Location = New System.Drawing.Point(868, 34)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label34)
        Me.Label15.Location = New System.Drawing.Point(8, 60)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label15)
        Me.Label16.Location = New System.Drawing.Point(223, 60)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label16)
        Me.Label20.Location = New System.Drawing.Point(438, 60)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label20)
        Me.Label52.Location = New System.Drawing.Point(653, 60)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label52)
        Me.Label53.Location = New System.Drawing.Point(868, 60)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label53)
        Me.Label54.Location = New System.Drawing.Point(8, 86)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label54)
        Me.Label55.Location = New System.Drawing.Point(223, 86)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label55)
        Me.Label56.Location = New System.Drawing.Point(438, 86)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label56)
        Me.Label60.Location = New System.Drawing.Point(653, 86)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label60)
        Me.Label63.Location = New System.Drawing.Point(868, 86)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label63)
        Me.Label11.Location = New System.Drawing.Point(8, 112)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label11)
        Me.Label12.Location = New System.Drawing.Point(223, 112)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label12)
        Me.Label13.Location = New System.Drawing.Point(438, 112)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label13)
        Me.Label14.Location = New System.Drawing.Point(653, 112)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label14)
        Me.btn_WriteControllerConfigurationIntoRAM.Location = New System.Drawing.Point(8, 138)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_WriteControllerConfigurationIntoRAM)
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(438, 138)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(653, 138)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(868, 138)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.btn_SendSetValueB.Location = New System.Drawing.Point(8, 164)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_SendSetValueB)
        Me.btn_SendSetValueA.Location = New System.Drawing.Point(223, 164)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_SendSetValueA)
        Me.tbo_SetValueA.Location = New System.Drawing.Point(438, 164)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_SetValueA)
        Me.tbo_SetValueB.Location = New System.Drawing.Point(653, 164)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_SetValueB)
        Me.lvl_SetValue_B_V.Location = New System.Drawing.Point(868, 164)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lvl_SetValue_B_V)
        Me.lbl_SetValue_A_V.Location = New System.Drawing.Point(8, 190)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValue_A_V)
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(223, 190)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ChargingTimeForTheCapacitorBank)
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Location = New System.Drawing.Point(438, 190)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lcl_ChargingTimeForTheCapacitorBankSec)
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(653, 190)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosing)
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(868, 190)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnables)
        Me.lbl_BlockingTimeForReclosingSec.Location = New System.Drawing.Point(8, 216)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosingSec)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Location = New System.Drawing.Point(223, 216)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnablesSec)
        Me.Label51.Location = New System.Drawing.Point(438, 216)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label51)
        Me.Label50.Location = New System.Drawing.Point(653, 216)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label50)
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(868, 216)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.chk_ControllerLiveView)
        Me.Label79.Location = New System.Drawing.Point(8, 242)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label79)
        Me.lbl_OptExtD14_LstOpt.Location = New System.Drawing.Point(223, 242)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OptExtD14_LstOpt)
        Me.lbl_ICM_LstOpt.Location = New System.Drawing.Point(438, 242)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ICM_LstOpt)
        Me.mmc_Adder1.Location = New System.Drawing.Point(8, 276)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.mmc_Adder1)
        Me.picc_PIController1.Location = New System.Drawing.Point(223, 276)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.picc_PIController1)
        Me.picc_PIController2.Location = New System.Drawing.Point(438, 276)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.picc_PIController2)
        Me.muxc_ActualValueC1.Location = New System.Drawing.Point(653, 276)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ActualValueC1)
        Me.muxc_Adder1Summand2.Location = New System.Drawing.Point(868, 276)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_Adder1Summand2)
        Me.muxc_Adder1Summand1.Location = New System.Drawing.Point(8, 456)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_Adder1Summand1)
        Me.muxc_ActualValueC2.Location = New System.Drawing.Point(223, 456)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ActualValueC2)
        Me.muxc_SetValueC1.Location = New System.Drawing.Point(438, 456)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_SetValueC1)
        Me.muxc_SetValueC2.Location = New System.Drawing.Point(653, 456)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_SetValueC2)
        Me.muxc_PWMSetValue_0.Location = New System.Drawing.Point(868, 456)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_PWMSetValue_0)
        Me.muxc_WaterValve.Location = New System.Drawing.Point(8, 636)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_WaterValve)
        Me.wvc_WaterValveControl.Location = New System.Drawing.Point(223, 636)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.wvc_WaterValveControl)
        Me.muxc_UdCorrection_0_CtrlValue.Location = New System.Drawing.Point(438, 636)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_UdCorrection_0_CtrlValue)
        Me.muxc_UdCorrection_0_ActualValue.Location = New System.Drawing.Point(653, 636)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_UdCorrection_0_ActualValue)
        Me.dmc_DifferenceMultiplierControl2.Location = New System.Drawing.Point(868, 636)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.dmc_DifferenceMultiplierControl2)
        Me.dmc_DifferenceMultiplierControl1.Location = New System.Drawing.Point(8, 816)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.dmc_DifferenceMultiplierControl1)
        Me.udcc_UdCorrectionControl0.Location = New System.Drawing.Point(223, 816)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.udcc_UdCorrectionControl0)
        Me.pwmc_PWM1.Location = New System.Drawing.Point(438, 816)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.pwmc_PWM1)
        Me.muxc_ICM_D63_OptSigSel.Location = New System.Drawing.Point(653, 816)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ICM_D63_OptSigSel)
        Me.muxc_OptExtD14_OptSigSel.Location = New System.Drawing.Point(868, 816)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_OptExtD14_OptSigSel)
        Me.lbl_ExtTempSensor_D.Location = New System.Drawing.Point(8, 8)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_D)
        Me.lbl_ExtTempSensor_C.Location = New System.Drawing.Point(223, 8)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_C)
        Me.lbl_ExtTempSensor_B.Location = New System.Drawing.Point(438, 8)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_B)
        Me.lbl_ExtTempSensor_A.Location = New System.Drawing.Point(653, 8)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_A)
        Me.lbl_MiscHeadline.Location = New System.Drawing.Point(868, 8)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_MiscHeadline)
        Me.lbl_ComparatorsHeadline.Location = New System.Drawing.Point(8, 34)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorsHeadline)
        Me.lbl_ModuleStatus.Location = New System.Drawing.Point(223, 34)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleStatus)
        Me.lbl_ComparatorsRect.Location = New System.Drawing.Point(438, 34)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorsRect)
        Me.lbl_MiscRect.Location = New System.Drawing.Point(653, 34)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_MiscRect)
        Me.PictureBox1.Location = New System.Drawing.Point(868, 34)
        Me.tabpg_EnvironmentData.Controls.Add(Me.PictureBox1)
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(8, 60)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(223, 60)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(438, 60)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(653, 60)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(868, 60)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(8, 86)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(223, 86)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V)
        Me.Label22.Location = New System.Drawing.Point(438, 86)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label22)
        Me.Label23.Location = New System.Drawing.Point(653, 86)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label23)
        Me.Label24.Location = New System.Drawing.Point(868, 86)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label24)
        Me.Label25.Location = New System.Drawing.Point(8, 112)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label25)
        Me.Label27.Location = New System.Drawing.Point(223, 112)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label27)
        Me.Label28.Location = New System.Drawing.Point(438, 112)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label28)
        Me.Label29.Location = New System.Drawing.Point(653, 112)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label29)
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(868, 112)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.lbl_RegulatorTemperatureValue.Location = New System.Drawing.Point(8, 138)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_RegulatorTemperatureValue)
        Me.lbl_FPGATemperatureValue.Location = New System.Drawing.Point(223, 138)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_FPGATemperatureValue)
        Me.lbl_ComparatorModuleDirectMeasValue4.Location = New System.Drawing.Point(438, 138)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue4)
        Me.lbl_ComparatorModuleDirectMeasValue3.Location = New System.Drawing.Point(653, 138)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue3)
        Me.lbl_ComparatorModuleDirectMeasValue2.Location = New System.Drawing.Point(868, 138)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue2)
        Me.lbl_ComparatorModuleDirectMeasValue1.Location = New System.Drawing.Point(8, 164)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue1)
        Me.lbl_ComparatorModuleDirectMeasValue5.Location = New System.Drawing.Point(223, 164)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue5)
        Me.Label5.Location = New System.Drawing.Point(438, 164)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label5)
        Me.Label4.Location = New System.Drawing.Point(653, 164)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label4)
        Me.Label2.Location = New System.Drawing.Point(868, 164)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label2)
        Me.Label1.Location = New System.Drawing.Point(8, 190)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label1)
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(223, 190)
        Me.tabpg_EnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(438, 190)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(653, 190)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.lbl_PSSActive.Location = New System.Drawing.Point(868, 190)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_PSSActive)
        Me.lbl_ExtControllerLock.Location = New System.Drawing.Point(8, 216)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtControllerLock)
        Me.lbl_MainContactorClosed.Location = New System.Drawing.Point(223, 216)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_MainContactorClosed)
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(438, 216)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ControllerEnable)
        Me.lbl_CheckSum.Location = New System.Drawing.Point(653, 216)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_CheckSum)
        Me.lbl_NoInterlock.Location = New System.Drawing.Point(868, 216)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_NoInterlock)
        Me.lbl_PowerSupplyStatus.Location = New System.Drawing.Point(8, 242)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_PowerSupplyStatus)
        Me.Label46.Location = New System.Drawing.Point(223, 242)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label46)
        Me.lbl_ModuleName.Location = New System.Drawing.Point(438, 242)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleName)
        Me.tbo_ModuleName.Location = New System.Drawing.Point(653, 242)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.Label59.Location = New System.Drawing.Point(868, 242)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label59)
        Me.lbl_ComparatorModuleMeasNegThresholdValue4.Location = New System.Drawing.Point(8, 268)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue4)
        Me.lbl_ComparatorModuleFilterMeasValue4.Location = New System.Drawing.Point(223, 268)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue4)
        Me.lbl_ComparatorModuleMeasPosThresholdValue4.Location = New System.Drawing.Point(438, 268)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue4)
        Me.lbl_ComparatorModuleMeasNegThresholdValue3.Location = New System.Drawing.Point(653, 268)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue3)
        Me.lbl_ComparatorModuleFilterMeasValue3.Location = New System.Drawing.Point(868, 268)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue3)
        Me.lbl_ComparatorModuleMeasPosThresholdValue3.Location = New System.Drawing.Point(8, 294)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue3)
        Me.lbl_ComparatorModuleMeasNegThresholdValue2.Location = New System.Drawing.Point(223, 294)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue2)
        Me.lbl_ComparatorModuleFilterMeasValue2.Location = New System.Drawing.Point(438, 294)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue2)
        Me.lbl_ComparatorModuleMeasPosThresholdValue2.Location = New System.Drawing.Point(653, 294)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue2)
        Me.lbl_ComparatorModuleMeasNegThresholdValue1.Location = New System.Drawing.Point(868, 294)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue1)
        Me.lbl_ComparatorModuleFilterMeasValue1.Location = New System.Drawing.Point(8, 320)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue1)
        Me.lbl_ComparatorModuleMeasPosThresholdValue1.Location = New System.Drawing.Point(223, 320)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue1)
        Me.lbl_ComparatorModuleFilterMeasValue5.Location = New System.Drawing.Point(438, 320)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue5)
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Location = New System.Drawing.Point(653, 320)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue5)
        Me.lbl_ComparatorModuleReadSN4.Location = New System.Drawing.Point(868, 320)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleReadSN4)
        Me.lbl_ComparatorModuleReadSN2.Location = New System.Drawing.Point(8, 346)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleReadSN2)
        Me.lbl_ComparatorModuleReadSN3.Location = New System.Drawing.Point(223, 346)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleReadSN3)
        Me.lbl_ComparatorModuleReadSN1.Location = New System.Drawing.Point(438, 346)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleReadSN1)
        Me.lbl_ComparatorModuleReadSN5.Location = New System.Drawing.Point(653, 346)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleReadSN5)
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(868, 346)
        Me.tabpg_EnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.Label9.Location = New System.Drawing.Point(8, 372)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label9)
        Me.Label64.Location = New System.Drawing.Point(223, 372)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label64)
        Me.lbl_ComparatorModuleAdjNegThresholdValue4.Location = New System.Drawing.Point(438, 372)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleAdjNegThresholdValue4)
        Me.lbl_ComparatorModuleAdjNegThresholdValue3.Location = New System.Drawing.Point(653, 372)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleAdjNegThresholdValue3)
        Me.lbl_ComparatorModuleAdjNegThresholdValue2.Location = New System.Drawing.Point(868, 372)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleAdjNegThresholdValue2)
        Me.lbl_ComparatorModuleAdjNegThresholdValue1.Location = New System.Drawing.Point(8, 398)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleAdjNegThresholdValue1)
        Me.Label8.Location = New System.Drawing.Point(223, 398)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label8)
        Me.lbl_ComparatorModuleAdjPosThresholdValue4.Location = New System.Drawing.Point(438, 398)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleAdjPosThresholdValue4)
        Me.lbl_ComparatorModuleAdjPosThresholdValue3.Location = New System.Drawing.Point(653, 398)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleAdjPosThresholdValue3)
        Me.lbl_ComparatorModuleAdjPosThresholdValue2.Location = New System.Drawing.Point(868, 398)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleAdjPosThresholdValue2)
        Me.lbl_ComparatorModuleAdjPosThresholdValue1.Location = New System.Drawing.Point(8, 424)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleAdjPosThresholdValue1)
        Me.lbl_ComparatorModuleAdjPosThresholdValue5.Location = New System.Drawing.Point(223, 424)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleAdjPosThresholdValue5)
        Me.tbo_ExpectedComparatorModuleSN5.Location = New System.Drawing.Point(438, 424)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedComparatorModuleSN5)
        Me.tbo_ExpectedComparatorModuleSN4.Location = New System.Drawing.Point(653, 424)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedComparatorModuleSN4)
        Me.tbo_ExpectedComparatorModuleSN3.Location = New System.Drawing.Point(868, 424)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedComparatorModuleSN3)
        Me.tbo_ExpectedComparatorModuleSN2.Location = New System.Drawing.Point(8, 450)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedComparatorModuleSN2)
        Me.tbo_ExpectedComparatorModuleSN1.Location = New System.Drawing.Point(223, 450)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedComparatorModuleSN1)
        Me.Label7.Location = New System.Drawing.Point(438, 450)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label7)
        Me.Label10.Location = New System.Drawing.Point(653, 450)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label10)
        Me.tbo_FieldToleranceBand.Location = New System.Drawing.Point(868, 450)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_FieldToleranceBand)
        Me.Label58.Location = New System.Drawing.Point(8, 476)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label58)
        Me.Label67.Location = New System.Drawing.Point(223, 476)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label67)
        Me.Label66.Location = New System.Drawing.Point(438, 476)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label66)
        Me.Label65.Location = New System.Drawing.Point(653, 476)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label65)
        Me.Label62.Location = New System.Drawing.Point(868, 476)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label62)
        Me.Label61.Location = New System.Drawing.Point(8, 502)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label61)
        Me.lbl_ComparatorNameCH5.Location = New System.Drawing.Point(223, 502)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH5)
        Me.lbl_ComparatorNameCH4.Location = New System.Drawing.Point(438, 502)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH4)
        Me.lbl_ComparatorNameCH3.Location = New System.Drawing.Point(653, 502)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH3)
        Me.lbl_ComparatorNameCH2.Location = New System.Drawing.Point(868, 502)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH2)
        Me.lbl_ComparatorNameCH1.Location = New System.Drawing.Point(8, 528)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH1)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Location = New System.Drawing.Point(223, 528)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_MigrateReadModuleSNIntoExpectedModuleSN)
        Me.tbo_ExpectedICM_SN.Location = New System.Drawing.Point(653, 528)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedICM_SN)
        Me.tbo_ExpectedExtensionModuleSN.Location = New System.Drawing.Point(868, 528)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedExtensionModuleSN)
        Me.lbl_ExtensionModuleSN_Desc.Location = New System.Drawing.Point(8, 554)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtensionModuleSN_Desc)
        Me.lbl_ExtensionModuleReadSN.Location = New System.Drawing.Point(223, 554)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtensionModuleReadSN)
        Me.lbl_ICM_SN_Desc.Location = New System.Drawing.Point(438, 554)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ICM_SN_Desc)
        Me.lbl_ICMReadSN.Location = New System.Drawing.Point(653, 554)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ICMReadSN)
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Location = New System.Drawing.Point(8, 580)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_CopySerialNumbersAndModuleMDSToClipboard)
        Me.Label84.Location = New System.Drawing.Point(438, 580)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label84)
        Me.Label83.Location = New System.Drawing.Point(653, 580)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label83)
        Me.Label82.Location = New System.Drawing.Point(868, 580)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label82)
        Me.Label81.Location = New System.Drawing.Point(8, 606)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label81)
        Me.Label80.Location = New System.Drawing.Point(223, 606)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label80)
        Me.Label94.Location = New System.Drawing.Point(438, 606)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label94)
        Me.btn_WriteTemperatureThresholds.Location = New System.Drawing.Point(653, 606)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_WriteTemperatureThresholds)
        Me.tbo_RegulatorTemperatureValueThreshold.Location = New System.Drawing.Point(868, 606)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_RegulatorTemperatureValueThreshold)
        Me.tbo_FPGATemperatureValueThreshold.Location = New System.Drawing.Point(8, 632)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_FPGATemperatureValueThreshold)
        Me.tbo_EnvironmentTemperatureValueThreshold.Location = New System.Drawing.Point(223, 632)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_EnvironmentTemperatureValueThreshold)
        Me.lbl_TempRect.Location = New System.Drawing.Point(438, 632)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_TempRect)
        Me.lbl_TempHeadline.Location = New System.Drawing.Point(653, 632)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_TempHeadline)
        Me.btn_ReadTemperatureThresholds.Location = New System.Drawing.Point(868, 632)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_ReadTemperatureThresholds)
        Me.chk_AddTemperatureThresholdsToParameters.Location = New System.Drawing.Point(8, 658)
        Me.tabpg_EnvironmentData.Controls.Add(Me.chk_AddTemperatureThresholdsToParameters)
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(8, 16)
        Me.tabpg_Datalogger.Controls.Add(Me.UserControl_DataLogger)
        Me.cbo_SelectConnectedModule_SPI_CH1.Location = New System.Drawing.Point(8, 8)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH1)
        Me.lbl_ConnectionStatus_SPI_CH1.Location = New System.Drawing.Point(223, 8)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH1)
        Me.lbl_SelectConnectedModule_SPI_CH1.Location = New System.Drawing.Point(438, 8)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH1)
        Me.cbo_ModuleVersion_SPI_CH1.Location = New System.Drawing.Point(653, 8)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.cbo_ModuleVersion_SPI_CH1)
        Me.lbl_ModuleVersion_SPI_CH1.Location = New System.Drawing.Point(868, 8)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ModuleVersion_SPI_CH1)
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Location = New System.Drawing.Point(8, 34)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH1Desc)
        Me.cbo_SelectConnectedModule_SPI_CH2.Location = New System.Drawing.Point(8, 8)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH2)
        Me.lbl_ConnectionStatus_SPI_CH2.Location = New System.Drawing.Point(223, 8)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH2)
        Me.lbl_ModuleVersion_SPI_CH2.Location = New System.Drawing.Point(438, 8)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ModuleVersion_SPI_CH2)
        Me.cbo_ModuleVersion_SPI_CH2.Location = New System.Drawing.Point(653, 8)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.cbo_ModuleVersion_SPI_CH2)
        Me.lbl_SelectConnectedModule_SPI_CH2.Location = New System.Drawing.Point(868, 8)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH2)
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Location = New System.Drawing.Point(8, 34)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH2Desc)
        Me.cbo_SelectConnectedModule_SPI_CH3.Location = New System.Drawing.Point(8, 8)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH3)
        Me.lbl_ConnectionStatus_SPI_CH3.Location = New System.Drawing.Point(223, 8)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH3)
        Me.lbl_ModuleVersion_SPI_CH3.Location = New System.Drawing.Point(438, 8)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ModuleVersion_SPI_CH3)
        Me.cbo_ModuleVersion_SPI_CH3.Location = New System.Drawing.Point(653, 8)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.cbo_ModuleVersion_SPI_CH3)
        Me.lbl_SelectConnectedModule_SPI_CH3.Location = New System.Drawing.Point(868, 8)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH3)
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Location = New System.Drawing.Point(8, 34)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH3Desc)
        Me.cbo_SelectConnectedModule_SPI_CH4.Location = New System.Drawing.Point(8, 8)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH4)
        Me.lbl_ConnectionStatus_SPI_CH4.Location = New System.Drawing.Point(223, 8)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH4)
        Me.lbl_ModuleVersion_SPI_CH4.Location = New System.Drawing.Point(438, 8)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ModuleVersion_SPI_CH4)
        Me.cbo_ModuleVersion_SPI_CH4.Location = New System.Drawing.Point(653, 8)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.cbo_ModuleVersion_SPI_CH4)
        Me.lbl_SelectConnectedModule_SPI_CH4.Location = New System.Drawing.Point(868, 8)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH4)
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Location = New System.Drawing.Point(8, 34)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH4Desc)
        Me.Label69.Location = New System.Drawing.Point(8, 8)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.Label69)
        Me.tbo_WaterMeasurementFlowMeterName02.Location = New System.Drawing.Point(223, 8)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName02)
        Me.Label70.Location = New System.Drawing.Point(438, 8)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.Label70)
        Me.tbo_WaterMeasurementFlowMeterName01.Location = New System.Drawing.Point(653, 8)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName01)
        Me.chk_WaterFlowLiveView.Location = New System.Drawing.Point(868, 8)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.chk_WaterFlowLiveView)
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Location = New System.Drawing.Point(8, 34)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.btn_WriteWaterflowConfigurationIntoModuleRAM)
        Me.Label57.Location = New System.Drawing.Point(438, 34)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.Label57)
        Me.WaterMeasurementControl02.Location = New System.Drawing.Point(8, 68)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.WaterMeasurementControl02)
        Me.WaterMeasurementControl01.Location = New System.Drawing.Point(223, 68)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.WaterMeasurementControl01)
        Me.chk_OptoExtensionModuleConnected.Location = New System.Drawing.Point(8, 8)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.chk_OptoExtensionModuleConnected)
        Me.btn_WriteInterlockConfigurationsIntoModuleRAM.Location = New System.Drawing.Point(438, 8)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.btn_WriteInterlockConfigurationsIntoModuleRAM)
        Me.lbl_ConditionalInterlockInfo.Location = New System.Drawing.Point(868, 8)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_ConditionalInterlockInfo)
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.Location = New System.Drawing.Point(8, 34)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.cbo_ElectricalInterlockDigitalFilterDelayValue)
        Me.lbl_DigitalFilterValue_Headline.Location = New System.Drawing.Point(223, 34)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_DigitalFilterValue_Headline)
        Me.lbl_ElectricalInterlocksDigitalFilter.Location = New System.Drawing.Point(438, 34)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_ElectricalInterlocksDigitalFilter)
        Me.InterlocklistControl.Location = New System.Drawing.Point(8, 68)
        Me.InterlocklistControl.Size = New System.Drawing.Size(1100, 620)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.tabpg_EnvironmentData.AutoScroll = True
        Me.tabpg_InterlockConfiguration.AutoScroll = True
        Me.tabpg_ControllerConfiguration.AutoScroll = True
        Me.tabpg_USIHighspeedConfiguration.AutoScroll = True
        Me.tabpg_WaterFlowConfiguration.AutoScroll = True
        Me.tabpg_Datalogger.AutoScroll = True
        Me.tabpg_SPIHubCH1.AutoScroll = True
        Me.tabpg_SPIHubCH2.AutoScroll = True
        Me.tabpg_SPIHubCH3.AutoScroll = True
        Me.tabpg_SPIHubCH4.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1120, 760)
        Me.Controls.Add(Me.tabctl_FunctionalityCollection)
        Me.ResumeLayout(False)
    End Sub

End Class
End Namespace
