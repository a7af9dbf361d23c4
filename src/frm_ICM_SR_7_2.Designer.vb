Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer600ms = New System.Windows.Forms.Timer(Me.components)
        Me.tabpg_InterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.lbl_ExtensionModulesHeadline = New System.Windows.Forms.Label()
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue = New System.Windows.Forms.TextBox()
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue = New System.Windows.Forms.TextBox()
        Me.lbl_WaterFlowInterlocksDigitalFilter = New System.Windows.Forms.Label()
        Me.lbl_ElectricalInterlocksDigitalFilter = New System.Windows.Forms.Label()
        Me.lbl_DigitalFilterValueHeadline = New System.Windows.Forms.Label()
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit = New System.Windows.Forms.ComboBox()
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit = New System.Windows.Forms.ComboBox()
        Me.lbl_ConditionalInterlockInfo = New System.Windows.Forms.Label()
        Me.btn_WriteInterlockConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.chk_OptoExtensionModuleConnected = New System.Windows.Forms.CheckBox()
        Me.lbl_DigitalFilterValueRect = New System.Windows.Forms.Label()
        Me.lbl_ExtensionModulesRect = New System.Windows.Forms.Label()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII_7_1()
        Me.tabpg_EnvironmentData = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbo_FieldToleranceBand = New System.Windows.Forms.TextBox()
        Me.lbl_ToleranceLine2 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceLine1 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceLine5 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceLine4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.lbl_ = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceLine3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorsHeadline = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceHeadline = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameCH5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameCH4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameCH3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameCH2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameCH1 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdSetValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdSetValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdSetValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdSetValue1 = New System.Windows.Forms.Label()
        Me.lbl_Info = New System.Windows.Forms.Label()
        Me.lbl_VoltagesHeadline = New System.Windows.Forms.Label()
        Me.lbl_ThresholdHeadline = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdSetValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdSetValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdSetValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdSetValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdSetValue5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.lbl_posMeas = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectMeasValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectMeasValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectMeasValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectMeasValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectMeasValue5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterMeasValue5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorsRect = New System.Windows.Forms.Label()
        Me.tbo_ExpectedModule_SN = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedExtensionModuleSN = New System.Windows.Forms.TextBox()
        Me.lbl_ExtensionModuleSN_Desc = New System.Windows.Forms.Label()
        Me.lbl_ExtensionModuleReadSN = New System.Windows.Forms.Label()
        Me.lbl_ICM_SR_SN_Desc = New System.Windows.Forms.Label()
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN = New System.Windows.Forms.Button()
        Me.lbl_ReadSN = New System.Windows.Forms.Label()
        Me.lbl_SerialNumbersExpected = New System.Windows.Forms.Label()
        Me.lbl_SerialNumbersRead = New System.Windows.Forms.Label()
        Me.lbl_SerialNumbersRect = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btn_ReadOnBoardADCUserOffsetGain = New System.Windows.Forms.Button()
        Me.lbl_User = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.lbl_OnBoardADC_UserOffsetGainCH4 = New System.Windows.Forms.Label()
        Me.lbl_OnBoardADC_UserOffsetGainCH3 = New System.Windows.Forms.Label()
        Me.lbl_OnBoardADC_UserOffsetGainCH2 = New System.Windows.Forms.Label()
        Me.lbl_OnBoardADC_UserOffsetGainCH1 = New System.Windows.Forms.Label()
        Me.tbo_OnBoardADC_UserOffsetCH4 = New System.Windows.Forms.TextBox()
        Me.tbo_OnBoardADC_UserOffsetCH3 = New System.Windows.Forms.TextBox()
        Me.tbo_OnBoardADC_UserOffsetCH2 = New System.Windows.Forms.TextBox()
        Me.tbo_OnBoardADC_UserOffsetCH1 = New System.Windows.Forms.TextBox()
        Me.lbl_UserOffset = New System.Windows.Forms.Label()
        Me.lbl_UserGain = New System.Windows.Forms.Label()
        Me.btn_WriteOnBoardADCUserOffsetGain = New System.Windows.Forms.Button()
        Me.tbo_OnBoardADC_UserGainCH4 = New System.Windows.Forms.TextBox()
        Me.tbo_OnBoardADC_UserGainCH3 = New System.Windows.Forms.TextBox()
        Me.tbo_OnBoardADC_UserGainCH2 = New System.Windows.Forms.TextBox()
        Me.tbo_OnBoardADC_UserGainCH1 = New System.Windows.Forms.TextBox()
        Me.lbl_UserOffsetAndGainCompansationRect = New System.Windows.Forms.Label()
        Me.lbl_V5_H_V6_L = New System.Windows.Forms.Label()
        Me.lbl_MiscHeadline = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard = New System.Windows.Forms.Button()
        Me.lbl_ModuleStatus = New System.Windows.Forms.Label()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_SuppliesHeadline = New System.Windows.Forms.Label()
        Me.lbl_AnalogSuppliesHeadline = New System.Windows.Forms.Label()
        Me.lbl_DigitalSuppliesHeadline = New System.Windows.Forms.Label()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_ModuleReady = New System.Windows.Forms.Label()
        Me.lbl_PSSActive = New System.Windows.Forms.Label()
        Me.lbl_ExtControllerLock = New System.Windows.Forms.Label()
        Me.lbl_MainContactorClosed = New System.Windows.Forms.Label()
        Me.lbl_ControllerEnable = New System.Windows.Forms.Label()
        Me.lbl_CheckSum = New System.Windows.Forms.Label()
        Me.lbl_NoInterlock = New System.Windows.Forms.Label()
        Me.lbl_PowerSupplyStatus = New System.Windows.Forms.Label()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos2_75V = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.pb_ModuleImage = New System.Windows.Forms.PictureBox()
        Me.lbl_MiscRect = New System.Windows.Forms.Label()
        Me.lbl_SuppliesRect = New System.Windows.Forms.Label()
        Me.tabctl_FunctionalityCollection = New System.Windows.Forms.TabControl()
        Me.tabpg_ControllerConfiguration = New System.Windows.Forms.TabPage()
        Me.MuxControlAdder2_2 = New ACU_Controls.MuxControl()
        Me.MuxControlAdder2_1 = New ACU_Controls.MuxControl()
        Me.MuxControlAdder1_2 = New ACU_Controls.MuxControl()
        Me.MuxControlAdder1_1 = New ACU_Controls.MuxControl()
        Me.muxc_ICM_SR_D63_OptSigSel = New ACU_Controls.MuxControl()
        Me.MuxControlBalanceCtrl_2_2 = New ACU_Controls.MuxControl()
        Me.MuxControlBalanceCtrl_2_1 = New ACU_Controls.MuxControl()
        Me.MuxControlBalanceCtrl_1_2 = New ACU_Controls.MuxControl()
        Me.MuxControlBalanceCtrl_1_1 = New ACU_Controls.MuxControl()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chk_EnDelay = New System.Windows.Forms.CheckBox()
        Me.lbl_10ns = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbo_USI1HS_DelayVal = New System.Windows.Forms.TextBox()
        Me.lbl_ICM_D63_OptSigSel = New System.Windows.Forms.Label()
        Me.lbl_Misc = New System.Windows.Forms.Label()
        Me.lbl_ControllerConfiguration_Misc = New System.Windows.Forms.Label()
        Me.lvl_SetValue_B_V = New System.Windows.Forms.Label()
        Me.lbl_SetValue_A_V = New System.Windows.Forms.Label()
        Me.btn_SendSetValueB = New System.Windows.Forms.Button()
        Me.btn_SendSetValueA = New System.Windows.Forms.Button()
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox()
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox()
        Me.lbl_SetValueSettingsHeadline = New System.Windows.Forms.Label()
        Me.lbl_SetValueSettingsRect = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeForReclosing = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.Label()
        Me.lbl_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeForReclosingSec = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeBeforeControllerEnablesSec = New System.Windows.Forms.Label()
        Me.lcl_ChargingTimeForTheCapacitorBankSec = New System.Windows.Forms.Label()
        Me.tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox()
        Me.tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox()
        Me.tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox()
        Me.lbl_TimeSettingsHeadline = New System.Windows.Forms.Label()
        Me.lbl_TimeSettingsRect = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.tbo_MainSyncMaxPeriod = New System.Windows.Forms.TextBox()
        Me.lbl_Adder2SumOut = New System.Windows.Forms.Label()
        Me.lbl_Adder1SumOut = New System.Windows.Forms.Label()
        Me.lbl_balanceAdder1_out = New System.Windows.Forms.Label()
        Me.lbl_balanceAdder2_out = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.chk_SourceThreePhaseSyncIsInternal = New System.Windows.Forms.CheckBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.lbl_USI2HighSpeedRcvdAddr1 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.tbo_SlopeActTime = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl_DeltaC1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbl_MinMaxAdderSettingsJunction_1 = New System.Windows.Forms.Label()
        Me.lbl_MinMaxAdderSettings_3 = New System.Windows.Forms.Label()
        Me.lbl_MinMaxAdderSettings_2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_GreekSumSignAdder1 = New System.Windows.Forms.Label()
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.btn_WriteControllerConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.DifferenceMultiplierControl1 = New ACU_Controls.DifferenceMultiplierControl()
        Me.PiControllerControl1 = New ACU_Controls.PIControllerControl()
        Me.SlopeLimiterControl_C1 = New ACU_Controls.SlopeLimiterControl_7_1()
        Me.MinMaxCtrlAdder = New ACU_Controls.MinMaxControl()
        Me.MinMaxCtrlBalancelAdder = New ACU_Controls.MinMaxControl()
        Me.SR_Control_PWM_Gen = New ACU_Controls.StaticConverterControl()
        Me.tabpg_USIHighspeedConfiguration = New System.Windows.Forms.TabPage()
        Me.MuxControlUSIHighSpeedTransferChannel_USI1_Dw = New ACU_Controls.MuxControl()
        Me.MuxControlUSIHighSpeedTransferChannel_USI1_Up = New ACU_Controls.MuxControl()
        Me.MuxControlUSIHighSpeedTransferChannel_USI1 = New ACU_Controls.MuxControl()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lbl_HighSpeedTransferChannels = New System.Windows.Forms.Label()
        Me.btn_HighSpeedTransferChannel_USI1 = New System.Windows.Forms.Button()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.lbl_HighSpeedTransferChannel_Frame = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.lbl_USIHighSpeedChCfg = New System.Windows.Forms.Label()
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.tabpg_WaterFlowConfiguration = New System.Windows.Forms.TabPage()
        Me.lbl_NameFlowMeter2 = New System.Windows.Forms.Label()
        Me.lbl_NameFlowMeter1 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName02 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName01 = New System.Windows.Forms.TextBox()
        Me.chk_WaterFlowLiveView = New System.Windows.Forms.CheckBox()
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_FlowMeterSettingsHeadline = New System.Windows.Forms.Label()
        Me.WaterMeasurementControl01 = New ACU_Controls.WaterMeasurementControl_7_0()
        Me.WaterMeasurementControl02 = New ACU_Controls.WaterMeasurementControl_7_0()
        Me.lbl_FlowMeterSettingsRect = New System.Windows.Forms.Label()
        Me.tabpg_Datalogger = New System.Windows.Forms.TabPage()
        Me.UserControl_DataLogger = New Power_Config_Advanced.uc_DataLogger()
        Me.tabpg_DataStorage = New System.Windows.Forms.TabPage()
        Me.UserControl_DataStorage = New Power_Config_Advanced.uc_DataStorage()
        Me.tabpg_SPIHubCH1 = New System.Windows.Forms.TabPage()
        Me.lbl_ConnectionStatus_SPI_CH1Desc = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH1 = New System.Windows.Forms.Label()
        Me.lbl_SelectConnectedModule_SPI_CH1 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH1 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH1 = New System.Windows.Forms.ComboBox()
        Me.cbo_SelectConnectedModule_SPI_CH1 = New System.Windows.Forms.ComboBox()
        Me.tabpg_SPIHubCH2 = New System.Windows.Forms.TabPage()
        Me.lbl_ConnectionStatus_SPI_CH2Desc = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH2 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH2 = New System.Windows.Forms.ComboBox()
        Me.lbl_SelectConnectedModule_SPI_CH2 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH2 = New System.Windows.Forms.Label()
        Me.cbo_SelectConnectedModule_SPI_CH2 = New System.Windows.Forms.ComboBox()
        Me.tabpg_SPIHubCH3 = New System.Windows.Forms.TabPage()
        Me.lbl_ConnectionStatus_SPI_CH3Desc = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH3 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH3 = New System.Windows.Forms.ComboBox()
        Me.lbl_SelectConnectedModule_SPI_CH3 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH3 = New System.Windows.Forms.Label()
        Me.cbo_SelectConnectedModule_SPI_CH3 = New System.Windows.Forms.ComboBox()
        Me.tabpg_SPIHubCH4 = New System.Windows.Forms.TabPage()
        Me.lbl_ConnectionStatus_SPI_CH4Desc = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH4 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH4 = New System.Windows.Forms.ComboBox()
        Me.lbl_SelectConnectedModule_SPI_CH4 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH4 = New System.Windows.Forms.Label()
        Me.cbo_SelectConnectedModule_SPI_CH4 = New System.Windows.Forms.ComboBox()
        Me.ToolTip_ICMIII = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabpg_InterlockConfiguration.SuspendLayout()
        Me.tabpg_EnvironmentData.SuspendLayout()
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabctl_FunctionalityCollection.SuspendLayout()
        Me.tabpg_ControllerConfiguration.SuspendLayout()
        Me.tabpg_USIHighspeedConfiguration.SuspendLayout()
        Me.tabpg_WaterFlowConfiguration.SuspendLayout()
        Me.tabpg_Datalogger.SuspendLayout()
        Me.tabpg_DataStorage.SuspendLayout()
        Me.tabpg_SPIHubCH1.SuspendLayout()
        Me.tabpg_SPIHubCH2.SuspendLayout()
        Me.tabpg_SPIHubCH3.SuspendLayout()
        Me.tabpg_SPIHubCH4.SuspendLayout()
        Me.SuspendLayout()
        'Timer600ms
        Me.Timer600ms.Interval = 600
        'tabpg_InterlockConfiguration
        Me.tabpg_InterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_ExtensionModulesHeadline)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.tbo_WaterFlowInterlockDigitalFilterDelayValue)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.tbo_ElectricalInterlockDigitalFilterDelayValue)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_WaterFlowInterlocksDigitalFilter)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_ElectricalInterlocksDigitalFilter)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_DigitalFilterValueHeadline)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_ConditionalInterlockInfo)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.btn_WriteInterlockConfigurationIntoModuleRAM)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.chk_OptoExtensionModuleConnected)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_DigitalFilterValueRect)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.lbl_ExtensionModulesRect)
        Me.tabpg_InterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.tabpg_InterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_InterlockConfiguration.Name = "tabpg_InterlockConfiguration"
        Me.tabpg_InterlockConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpg_InterlockConfiguration.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_InterlockConfiguration.TabIndex = 1
        Me.tabpg_InterlockConfiguration.Text = "Interlock configuration"
        'lbl_ExtensionModulesHeadline
        Me.lbl_ExtensionModulesHeadline.AutoSize = True
        Me.lbl_ExtensionModulesHeadline.Location = New System.Drawing.Point(850, 11)
        Me.lbl_ExtensionModulesHeadline.Name = "lbl_ExtensionModulesHeadline"
        Me.lbl_ExtensionModulesHeadline.Size = New System.Drawing.Size(95, 13)
        Me.lbl_ExtensionModulesHeadline.TabIndex = 668
        Me.lbl_ExtensionModulesHeadline.Text = "Extension modules"
        'tbo_WaterFlowInterlockDigitalFilterDelayValue
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue.Location = New System.Drawing.Point(917, 134)
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue.Name = "tbo_WaterFlowInterlockDigitalFilterDelayValue"
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue.Size = New System.Drawing.Size(100, 20)
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue.TabIndex = 664
        Me.ToolTip_ICMIII.SetToolTip(Me.tbo_WaterFlowInterlockDigitalFilterDelayValue, "It defines the digital filter time value for water flow measuremen")
        'tbo_ElectricalInterlockDigitalFilterDelayValue
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue.Location = New System.Drawing.Point(917, 112)
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue.Name = "tbo_ElectricalInterlockDigitalFilterDelayValue"
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue.TabIndex = 665
        Me.ToolTip_ICMIII.SetToolTip(Me.tbo_ElectricalInterlockDigitalFilterDelayValue, "It defines the digital filter time value for electrical inputs")
        'lbl_WaterFlowInterlocksDigitalFilter
        Me.lbl_WaterFlowInterlocksDigitalFilter.AutoSize = True
        Me.lbl_WaterFlowInterlocksDigitalFilter.Location = New System.Drawing.Point(850, 137)
        Me.lbl_WaterFlowInterlocksDigitalFilter.Name = "lbl_WaterFlowInterlocksDigitalFilter"
        Me.lbl_WaterFlowInterlocksDigitalFilter.Size = New System.Drawing.Size(61, 13)
        Me.lbl_WaterFlowInterlocksDigitalFilter.TabIndex = 661
        Me.lbl_WaterFlowInterlocksDigitalFilter.Text = "Water Flow"
        'lbl_ElectricalInterlocksDigitalFilter
        Me.lbl_ElectricalInterlocksDigitalFilter.AutoSize = True
        Me.lbl_ElectricalInterlocksDigitalFilter.Location = New System.Drawing.Point(850, 115)
        Me.lbl_ElectricalInterlocksDigitalFilter.Name = "lbl_ElectricalInterlocksDigitalFilter"
        Me.lbl_ElectricalInterlocksDigitalFilter.Size = New System.Drawing.Size(50, 13)
        Me.lbl_ElectricalInterlocksDigitalFilter.TabIndex = 663
        Me.lbl_ElectricalInterlocksDigitalFilter.Text = "Electrical"
        'lbl_DigitalFilterValueHeadline
        Me.lbl_DigitalFilterValueHeadline.AutoSize = True
        Me.lbl_DigitalFilterValueHeadline.Location = New System.Drawing.Point(850, 91)
        Me.lbl_DigitalFilterValueHeadline.Name = "lbl_DigitalFilterValueHeadline"
        Me.lbl_DigitalFilterValueHeadline.Size = New System.Drawing.Size(87, 13)
        Me.lbl_DigitalFilterValueHeadline.TabIndex = 662
        Me.lbl_DigitalFilterValueHeadline.Text = "Digital filter value"
        'cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.FormattingEnabled = True
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.Items.AddRange(New Object() {"µs", "ms", "s"})
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.Location = New System.Drawing.Point(1023, 134)
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.Name = "cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit"
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.Size = New System.Drawing.Size(61, 21)
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.TabIndex = 659
        'cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.FormattingEnabled = True
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.Items.AddRange(New Object() {"µs", "ms"})
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.Location = New System.Drawing.Point(1023, 112)
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.Name = "cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit"
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.Size = New System.Drawing.Size(61, 21)
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.TabIndex = 660
        Me.ToolTip_ICMIII.SetToolTip(Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit, "it defines the digital filter time value")
        'lbl_ConditionalInterlockInfo
        Me.lbl_ConditionalInterlockInfo.AutoSize = True
        Me.lbl_ConditionalInterlockInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConditionalInterlockInfo.Location = New System.Drawing.Point(6, 589)
        Me.lbl_ConditionalInterlockInfo.Name = "lbl_ConditionalInterlockInfo"
        Me.lbl_ConditionalInterlockInfo.Size = New System.Drawing.Size(408, 15)
        Me.lbl_ConditionalInterlockInfo.TabIndex = 658
        Me.lbl_ConditionalInterlockInfo.Text = "A ""conditional"" interlock is not activated until the controller enable has been " & _
            "granted."
        'btn_WriteInterlockConfigurationIntoModuleRAM
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Location = New System.Drawing.Point(847, 255)
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Name = "btn_WriteInterlockConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Size = New System.Drawing.Size(247, 62)
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.TabIndex = 657
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Text = "Write Interlock Configuration into module RAM"
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        'chk_OptoExtensionModuleConnected
        Me.chk_OptoExtensionModuleConnected.Location = New System.Drawing.Point(853, 28)
        Me.chk_OptoExtensionModuleConnected.Name = "chk_OptoExtensionModuleConnected"
        Me.chk_OptoExtensionModuleConnected.Size = New System.Drawing.Size(231, 42)
        Me.chk_OptoExtensionModuleConnected.TabIndex = 656
        Me.chk_OptoExtensionModuleConnected.Text = "Opto (FG660.13x) or electrical (FG66.77x) Extension Module  connected."
        Me.chk_OptoExtensionModuleConnected.UseVisualStyleBackColor = True
        'lbl_DigitalFilterValueRect
        Me.lbl_DigitalFilterValueRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DigitalFilterValueRect.Location = New System.Drawing.Point(847, 98)
        Me.lbl_DigitalFilterValueRect.Name = "lbl_DigitalFilterValueRect"
        Me.lbl_DigitalFilterValueRect.Size = New System.Drawing.Size(244, 62)
        Me.lbl_DigitalFilterValueRect.TabIndex = 666
        'lbl_ExtensionModulesRect
        Me.lbl_ExtensionModulesRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtensionModulesRect.Location = New System.Drawing.Point(847, 17)
        Me.lbl_ExtensionModulesRect.Name = "lbl_ExtensionModulesRect"
        Me.lbl_ExtensionModulesRect.Size = New System.Drawing.Size(247, 59)
        Me.lbl_ExtensionModulesRect.TabIndex = 667
        'InterlocklistControl
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(3, 5)
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.pbCaptureMemorizedInterlock = False
        Me.InterlocklistControl.pbCapturePendingInterlock = False
        Me.InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        Me.InterlocklistControl.pbInterlockComparatorValuePositive = False
        Me.InterlocklistControl.pbInterlockConnectedToTripline1 = False
        Me.InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
        Me.InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        Me.InterlocklistControl.pbInterlockNotMemorized = False
        Me.InterlocklistControl.pbInterlockNotPending = False
        Me.InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        Me.InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        Me.InterlocklistControl.pbThisModuleHasDigitalFilters = False
        Me.InterlocklistControl.pbUserChangedControlSettings = False
        Me.InterlocklistControl.piInterlockBitNumberForExternalControllerLock = -1
        Me.InterlocklistControl.piInterlockBitNumberForMainContactor = -1
        Me.InterlocklistControl.piInterlockBitNumberForModuleControllerLock = -1
        Me.InterlocklistControl.piInterlockBitNumberForPSS = -1
        Me.InterlocklistControl.piInterlockType = 0
        Me.InterlocklistControl.piMaxNumberOfTripLines = 1
        Me.InterlocklistControl.plInterlockComparatorFilterModuleID = CType(0, Long)
        Me.InterlocklistControl.psInterlockName = Nothing
        Me.InterlocklistControl.psInterlockNamePreFix = ""
        Me.InterlocklistControl.psInterlockTFTDisplayedName = Nothing
        Me.InterlocklistControl.Size = New System.Drawing.Size(844, 571)
        Me.InterlocklistControl.TabIndex = 4
        'tabpg_EnvironmentData
        Me.tabpg_EnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label7)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_FieldToleranceBand)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label85)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorsHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label58)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ToleranceHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorNameCH1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label67)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label66)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label65)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label62)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label61)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label64)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_Info)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_VoltagesHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ThresholdHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label8)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_Name)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_posMeas)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectMeasValue5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterMeasValue5)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ComparatorsRect)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedModule_SN)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ExpectedExtensionModuleSN)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtensionModuleSN_Desc)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtensionModuleReadSN)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ICM_SR_SN_Desc)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_MigrateReadModuleSNIntoExpectedModuleSN)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ReadSN)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_SerialNumbersExpected)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_SerialNumbersRead)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_SerialNumbersRect)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label22)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label23)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label24)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label25)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_ReadOnBoardADCUserOffsetGain)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_User)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label94)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_OnBoardADC_UserOffsetGainCH4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_OnBoardADC_UserOffsetGainCH3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_OnBoardADC_UserOffsetGainCH2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_OnBoardADC_UserOffsetGainCH1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_OnBoardADC_UserOffsetCH4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_OnBoardADC_UserOffsetCH3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_OnBoardADC_UserOffsetCH2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_OnBoardADC_UserOffsetCH1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_UserOffset)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_UserGain)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_WriteOnBoardADCUserOffsetGain)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_OnBoardADC_UserGainCH4)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_OnBoardADC_UserGainCH3)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_OnBoardADC_UserGainCH2)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_OnBoardADC_UserGainCH1)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_UserOffsetAndGainCompansationRect)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_V5_H_V6_L)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_MiscHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label84)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label83)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label82)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label81)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label80)
        Me.tabpg_EnvironmentData.Controls.Add(Me.btn_CopySerialNumbersAndModuleMDSToClipboard)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleStatus)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleName)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_SuppliesHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_AnalogSuppliesHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_DigitalSuppliesHeadline)
        Me.tabpg_EnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.tabpg_EnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_PSSActive)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ExtControllerLock)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_MainContactorClosed)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ControllerEnable)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_CheckSum)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_NoInterlock)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_PowerSupplyStatus)
        Me.tabpg_EnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label27)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label28)
        Me.tabpg_EnvironmentData.Controls.Add(Me.Label29)
        Me.tabpg_EnvironmentData.Controls.Add(Me.pb_ModuleImage)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_MiscRect)
        Me.tabpg_EnvironmentData.Controls.Add(Me.lbl_SuppliesRect)
        Me.tabpg_EnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_EnvironmentData.Name = "tabpg_EnvironmentData"
        Me.tabpg_EnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpg_EnvironmentData.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_EnvironmentData.TabIndex = 0
        Me.tabpg_EnvironmentData.Text = "Environment data"
        'Label7
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(713, 414)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 1)
        Me.Label7.TabIndex = 891
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label1
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(713, 401)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 28)
        Me.Label1.TabIndex = 890
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'tbo_FieldToleranceBand
        Me.tbo_FieldToleranceBand.Location = New System.Drawing.Point(772, 406)
        Me.tbo_FieldToleranceBand.Name = "tbo_FieldToleranceBand"
        Me.tbo_FieldToleranceBand.Size = New System.Drawing.Size(37, 20)
        Me.tbo_FieldToleranceBand.TabIndex = 864
        Me.tbo_FieldToleranceBand.Text = "50"
        Me.tbo_FieldToleranceBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lbl_ToleranceLine2
        Me.lbl_ToleranceLine2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine2.Location = New System.Drawing.Point(790, 345)
        Me.lbl_ToleranceLine2.Name = "lbl_ToleranceLine2"
        Me.lbl_ToleranceLine2.Size = New System.Drawing.Size(1, 62)
        Me.lbl_ToleranceLine2.TabIndex = 889
        Me.lbl_ToleranceLine2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lbl_ToleranceLine1
        Me.lbl_ToleranceLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine1.Location = New System.Drawing.Point(704, 428)
        Me.lbl_ToleranceLine1.Name = "lbl_ToleranceLine1"
        Me.lbl_ToleranceLine1.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine1.TabIndex = 888
        Me.lbl_ToleranceLine1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lbl_ToleranceLine5
        Me.lbl_ToleranceLine5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine5.Location = New System.Drawing.Point(704, 401)
        Me.lbl_ToleranceLine5.Name = "lbl_ToleranceLine5"
        Me.lbl_ToleranceLine5.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine5.TabIndex = 887
        Me.lbl_ToleranceLine5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lbl_ToleranceLine4
        Me.lbl_ToleranceLine4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine4.Location = New System.Drawing.Point(780, 372)
        Me.lbl_ToleranceLine4.Name = "lbl_ToleranceLine4"
        Me.lbl_ToleranceLine4.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine4.TabIndex = 886
        Me.lbl_ToleranceLine4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(338, 478)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 849
        Me.Label5.Text = "RC filtered"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label85
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(279, 500)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(115, 26)
        Me.Label85.TabIndex = 884
        Me.Label85.Text = "Offset/Gain comp." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and 16 times averaged"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl_
        Me.lbl_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_.Location = New System.Drawing.Point(364, 489)
        Me.lbl_.Name = "lbl_"
        Me.lbl_.Size = New System.Drawing.Size(1, 20)
        Me.lbl_.TabIndex = 885
        Me.lbl_.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lbl_ComparatorModuleMeasPosThresholdValue5
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Location = New System.Drawing.Point(704, 360)
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Name = "lbl_ComparatorModuleMeasPosThresholdValue5"
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.TabIndex = 826
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.Location = New System.Drawing.Point(396, 500)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.Name = "lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1"
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.TabIndex = 883
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.Location = New System.Drawing.Point(473, 500)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.Name = "lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2"
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.TabIndex = 882
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.Location = New System.Drawing.Point(550, 500)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.Name = "lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3"
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.TabIndex = 881
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
End Namespace
