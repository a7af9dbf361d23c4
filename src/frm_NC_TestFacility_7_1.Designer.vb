Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1000ms = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip_ICMIII = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue = New System.Windows.Forms.TextBox()
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue = New System.Windows.Forms.TextBox()
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit = New System.Windows.Forms.ComboBox()
        Me.tabpg_SPIHubCH4 = New System.Windows.Forms.TabPage()
        Me.lbl_ConnectionStatus_SPI_CH4Desc = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH4 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH4 = New System.Windows.Forms.ComboBox()
        Me.lbl_SelectConnectedModule_SPI_CH4 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH4 = New System.Windows.Forms.Label()
        Me.cbo_SelectConnectedModule_SPI_CH4 = New System.Windows.Forms.ComboBox()
        Me.tabpg_SPIHubCH3 = New System.Windows.Forms.TabPage()
        Me.lbl_ConnectionStatus_SPI_CH3Desc = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH3 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH3 = New System.Windows.Forms.ComboBox()
        Me.lbl_SelectConnectedModule_SPI_CH3 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH3 = New System.Windows.Forms.Label()
        Me.cbo_SelectConnectedModule_SPI_CH3 = New System.Windows.Forms.ComboBox()
        Me.tabpg_SPIHubCH2 = New System.Windows.Forms.TabPage()
        Me.lbl_ConnectionStatus_SPI_CH2Desc = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH2 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH2 = New System.Windows.Forms.ComboBox()
        Me.lbl_SelectConnectedModule_SPI_CH2 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH2 = New System.Windows.Forms.Label()
        Me.cbo_SelectConnectedModule_SPI_CH2 = New System.Windows.Forms.ComboBox()
        Me.tabpg_SPIHubCH1 = New System.Windows.Forms.TabPage()
        Me.lbl_ConnectionStatus_SPI_CH1Desc = New System.Windows.Forms.Label()
        Me.lbl_ModuleVersion_SPI_CH1 = New System.Windows.Forms.Label()
        Me.lbl_SelectConnectedModule_SPI_CH1 = New System.Windows.Forms.Label()
        Me.lbl_ConnectionStatus_SPI_CH1 = New System.Windows.Forms.Label()
        Me.cbo_ModuleVersion_SPI_CH1 = New System.Windows.Forms.ComboBox()
        Me.cbo_SelectConnectedModule_SPI_CH1 = New System.Windows.Forms.ComboBox()
        Me.tabpg_Datalogger = New System.Windows.Forms.TabPage()
        Me.UserControl_DataLogger = New Power_Config_Advanced.uc_DataLogger()
        Me.tabpg_WaterFlowConfiguration = New System.Windows.Forms.TabPage()
        Me.chk_WaterFlowLiveView = New System.Windows.Forms.CheckBox()
        Me.tbo_WaterMeasurementFlowMeterName02 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.lbl_NameFlowMeter2 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName01 = New System.Windows.Forms.TextBox()
        Me.lbl_NameFlowMeter1 = New System.Windows.Forms.Label()
        Me.lbl_FlowMeterSettingsHeadline = New System.Windows.Forms.Label()
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.WaterMeasurementControl02 = New ACU_Controls.WaterMeasurementControl_7_0()
        Me.WaterMeasurementControl01 = New ACU_Controls.WaterMeasurementControl_7_0()
        Me.lbl_FlowMeterSettingsRect = New System.Windows.Forms.Label()
        Me.tabpg_ControllerConfiguration = New System.Windows.Forms.TabPage()
        Me.MuxControlSetValuePWM1 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValuePWM3 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValuePWM2 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValueC1 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValueC2 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValueC3 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValueC1 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValueC2 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValueC3 = New ACU_Controls.MuxControl()
        Me.lbl_MinMaxAdderSettingsJunction_2 = New System.Windows.Forms.Label()
        Me.lbl_MinMaxAdderSettingsJunction_1 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lbl_MinMaxAdderSettings_5 = New System.Windows.Forms.Label()
        Me.lbl_MinMaxAdderSettings_4 = New System.Windows.Forms.Label()
        Me.lbl_MinMaxAdderSettings_3 = New System.Windows.Forms.Label()
        Me.lbl_OutputAdderC3_1 = New System.Windows.Forms.Label()
        Me.lbl_OutputAdderC2_1 = New System.Windows.Forms.Label()
        Me.lbl_OutputAdderC1_1 = New System.Windows.Forms.Label()
        Me.lbl_AdderSumOutC3 = New System.Windows.Forms.Label()
        Me.lbl_AdderSumOutC2 = New System.Windows.Forms.Label()
        Me.lbl_AdderSumOutC1 = New System.Windows.Forms.Label()
        Me.lbl_InputC3 = New System.Windows.Forms.Label()
        Me.lbl_DeltaC3 = New System.Windows.Forms.Label()
        Me.lbl_DeltaC2 = New System.Windows.Forms.Label()
        Me.lbl_DeltaC1 = New System.Windows.Forms.Label()
        Me.lbl_USI2HighSpeedRcvdAddr3 = New System.Windows.Forms.Label()
        Me.lbl_USI2_Addr3 = New System.Windows.Forms.Label()
        Me.lbl_GreekSumSignAdder3 = New System.Windows.Forms.Label()
        Me.lbl_USI2HighSpeedRcvdAddr2 = New System.Windows.Forms.Label()
        Me.lbl_USI2_Addr2 = New System.Windows.Forms.Label()
        Me.lbl_GreekSumSignAdder2 = New System.Windows.Forms.Label()
        Me.lbl_USI2HighSpeedRcvdAddr1 = New System.Windows.Forms.Label()
        Me.lbl_USI2_Addr1 = New System.Windows.Forms.Label()
        Me.lbl_GreekSumSignAdder1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl_ActValueSPICH4ADCScaled4 = New System.Windows.Forms.Label()
        Me.lbl_ActValueSPICH4ADCScaled3 = New System.Windows.Forms.Label()
        Me.lbl_ActValueSPICH4ADCScaled2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbl_PWMSetValue3 = New System.Windows.Forms.Label()
        Me.lbl_PWMSetValue2 = New System.Windows.Forms.Label()
        Me.lbl_PWMSetValue1 = New System.Windows.Forms.Label()
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox()
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox()
        Me.tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox()
        Me.tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox()
        Me.tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox()
        Me.lbl_CtrlValUdCorrC3 = New System.Windows.Forms.Label()
        Me.lbl_CtrlValUdCorrC2 = New System.Windows.Forms.Label()
        Me.lbl_ActualValUdCorrC3 = New System.Windows.Forms.Label()
        Me.lbl_ActualValUdCorrC2 = New System.Windows.Forms.Label()
        Me.lbl_CtrlValUdCorrC1 = New System.Windows.Forms.Label()
        Me.lbl_ActualValUdCorrC1 = New System.Windows.Forms.Label()
        Me.lbl_SetValDegPWM3 = New System.Windows.Forms.Label()
        Me.lbl_PWMSetValueLine3 = New System.Windows.Forms.Label()
        Me.lbl_SetValDegPWM1 = New System.Windows.Forms.Label()
        Me.lbl_SetValDegPWM2 = New System.Windows.Forms.Label()
        Me.lbl_PWMSetValueLine2 = New System.Windows.Forms.Label()
        Me.lbl_PWMSetValueLine1 = New System.Windows.Forms.Label()
        Me.lbl_UdCorrCtrlValue_C1 = New System.Windows.Forms.Label()
        Me.lbl_OutputAdderC3_2 = New System.Windows.Forms.Label()
        Me.lbl_MinMaxAdderSettings_2 = New System.Windows.Forms.Label()
        Me.lbl_OutputAdderC2_2 = New System.Windows.Forms.Label()
        Me.lbl_OutPutC3_1 = New System.Windows.Forms.Label()
        Me.lbl_OutPutC2_1 = New System.Windows.Forms.Label()
        Me.lbl_ToFSP129_71_48_2 = New System.Windows.Forms.Label()
        Me.lbl_ToFSP089_71_48_2 = New System.Windows.Forms.Label()
        Me.lbl_ToFSP129_71_48_1 = New System.Windows.Forms.Label()
        Me.lbl_ToFSP089_71_48_1 = New System.Windows.Forms.Label()
        Me.lbl_DiffC3 = New System.Windows.Forms.Label()
        Me.lbl_DiffC2 = New System.Windows.Forms.Label()
        Me.lbl_CurValC3 = New System.Windows.Forms.Label()
        Me.lbl_CurValC2 = New System.Windows.Forms.Label()
        Me.lbl_SetValC3_2 = New System.Windows.Forms.Label()
        Me.lbl_SetValC3_1 = New System.Windows.Forms.Label()
        Me.lbl_InputC2 = New System.Windows.Forms.Label()
        Me.lbl_SetValC2_2 = New System.Windows.Forms.Label()
        Me.lbl_SetValC2_1 = New System.Windows.Forms.Label()
        Me.lbl_ToFSP079_71_48_2 = New System.Windows.Forms.Label()
        Me.lbl_ToFSP079_71_48_1 = New System.Windows.Forms.Label()
        Me.lbl_DiffC1 = New System.Windows.Forms.Label()
        Me.lbl_InputC1 = New System.Windows.Forms.Label()
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox()
        Me.lvl_SetValue_B_V = New System.Windows.Forms.Label()
        Me.lbl_SetValue_A_V = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeForReclosing = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.Label()
        Me.lbl_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeForReclosingSec = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeBeforeControllerEnablesSec = New System.Windows.Forms.Label()
        Me.lcl_ChargingTimeForTheCapacitorBankSec = New System.Windows.Forms.Label()
        Me.btn_SendSetValueB = New System.Windows.Forms.Button()
        Me.btn_SendSetValueA = New System.Windows.Forms.Button()
        Me.btn_WriteControllerConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_SetValC1_2 = New System.Windows.Forms.Label()
        Me.lbl_CurValC1 = New System.Windows.Forms.Label()
        Me.lbl_OutputAdderC1_2 = New System.Windows.Forms.Label()
        Me.lbl_SetValC1_1 = New System.Windows.Forms.Label()
        Me.lbl_OutPutC1_1 = New System.Windows.Forms.Label()
        Me.lbl_UdCorrActualValueInputC1_1 = New System.Windows.Forms.Label()
        Me.lbl_UdCorrActualValueInputC2_1 = New System.Windows.Forms.Label()
        Me.lbl_UdCorrActualValueInputC3_1 = New System.Windows.Forms.Label()
        Me.lbl_UdCorrCtrlValue_C3 = New System.Windows.Forms.Label()
        Me.lbl_UdCorrCtrlValue_C2 = New System.Windows.Forms.Label()
        Me.lbl_UdCorrOutputC3 = New System.Windows.Forms.Label()
        Me.lbl_UdCorrOutputC2 = New System.Windows.Forms.Label()
        Me.lbl_UdCorrOutputC1 = New System.Windows.Forms.Label()
        Me.lbl_TimeSettingsHeadline = New System.Windows.Forms.Label()
        Me.lbl_TimeSettingsRect = New System.Windows.Forms.Label()
        Me.lbl_SetValueSettingsHeadline = New System.Windows.Forms.Label()
        Me.lbl_SetValueSettingsRect = New System.Windows.Forms.Label()
        Me.DifferenceMultiplierControlC3 = New ACU_Controls.DifferenceMultiplierControl()
        Me.PiControllerControl2 = New ACU_Controls.PIControllerControl()
        Me.UdCorrectionControlC2 = New ACU_Controls.UdCorrectionControl()
        Me.PiControllerControl3 = New ACU_Controls.PIControllerControl()
        Me.UdCorrectionControlC3 = New ACU_Controls.UdCorrectionControl()
        Me.DifferenceMultiplierControlC1 = New ACU_Controls.DifferenceMultiplierControl()
        Me.DifferenceMultiplierControlC2 = New ACU_Controls.DifferenceMultiplierControl()
        Me.MinMaxControlAdder = New ACU_Controls.MinMaxControl()
        Me.UdCorrectionControlC1 = New ACU_Controls.UdCorrectionControl()
        Me.PiControllerControl1 = New ACU_Controls.PIControllerControl()
        Me.PwmControlVariableFrequenz_7_1 = New ACU_Controls.PWMControlVariableFrequenz_7_1()
        Me.tabpg_InterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.lbl_ExtensionModulesHeadline = New System.Windows.Forms.Label()
        Me.lbl_WaterFlowInterlocksDigitalFilter = New System.Windows.Forms.Label()
        Me.lbl_ElectricalInterlocksDigitalFilter = New System.Windows.Forms.Label()
        Me.lbl_DigitalFilterValueHeadline = New System.Windows.Forms.Label()
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit = New System.Windows.Forms.ComboBox()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII_7_1()
        Me.lbl_ConditionalInterlockInfo = New System.Windows.Forms.Label()
        Me.btn_WriteInterlockConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.chk_OptoExtensionModuleConnected = New System.Windows.Forms.CheckBox()
        Me.lbl_DigitalFilterValueRect = New System.Windows.Forms.Label()
        Me.lbl_ExtensionModulesRect = New System.Windows.Forms.Label()
        Me.tabpg_EnvironmentData = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbo_FieldToleranceBand = New System.Windows.Forms.TextBox()
        Me.lbl_ToleranceLine2 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceLine1 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceLine5 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceLine4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue5 = New System.Windows.Forms.Label()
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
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
        Me.lbl_SerialNumbersHeadline = New System.Windows.Forms.Label()
        Me.tbo_ExpectedModule_SN = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedExtensionModuleSN = New System.Windows.Forms.TextBox()
        Me.lbl_ExtensionModuleSN_Desc = New System.Windows.Forms.Label()
        Me.lbl_ExtensionModuleReadSN = New System.Windows.Forms.Label()
        Me.lbl_ICM_SN_Desc = New System.Windows.Forms.Label()
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN = New System.Windows.Forms.Button()
        Me.lbl_ReadSN = New System.Windows.Forms.Label()
        Me.lbl_SerialNumbersExpected = New System.Windows.Forms.Label()
        Me.lbl_SerialNumbersRead = New System.Windows.Forms.Label()
        Me.lbl_SerialNumbersRect = New System.Windows.Forms.Label()
        Me.lbl_CrowbarFiringSig = New System.Windows.Forms.Label()
        Me.chk_AddTemperatureThresholdsToParameters = New System.Windows.Forms.CheckBox()
        Me.btn_ReadTemperatureThresholds = New System.Windows.Forms.Button()
        Me.btn_WriteTemperatureThresholds = New System.Windows.Forms.Button()
        Me.tbo_RegulatorTemperatureValueThreshold = New System.Windows.Forms.TextBox()
        Me.tbo_FPGATemperatureValueThreshold = New System.Windows.Forms.TextBox()
        Me.tbo_EnvironmentTemperatureValueThreshold = New System.Windows.Forms.TextBox()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.lbl_TempHeadline = New System.Windows.Forms.Label()
        Me.lbl_MiscHeadline = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard = New System.Windows.Forms.Button()
        Me.lbl_ModuleStatus = New System.Windows.Forms.Label()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_D = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_C = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_B = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_A = New System.Windows.Forms.Label()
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
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_RegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_FPGATemperatureValue = New System.Windows.Forms.Label()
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_MiscRect = New System.Windows.Forms.Label()
        Me.lbl_TempRect = New System.Windows.Forms.Label()
        Me.tabctl_FunctionalityCollection = New System.Windows.Forms.TabControl()
        Me.tabpg_CrowBar = New System.Windows.Forms.TabPage()
        Me.lbl_CrowBarHeadline = New System.Windows.Forms.Label()
        Me.cbo_CrowBarT_OnValueTimeUnit = New System.Windows.Forms.ComboBox()
        Me.cbo_CrowBarPulsePeriodValueTimeUnit = New System.Windows.Forms.ComboBox()
        Me.bnt_WriteCrowBarSettingsIntoModuleRAM = New System.Windows.Forms.Button()
        Me.tbo_CrowBarBurstLengthValue = New System.Windows.Forms.TextBox()
        Me.lbl_CrowBarBurstLength = New System.Windows.Forms.Label()
        Me.tbo_CrowBarT_OnValue = New System.Windows.Forms.TextBox()
        Me.lbl_CrowBarT_On = New System.Windows.Forms.Label()
        Me.tbo_CrowBarPulsePeriodValue = New System.Windows.Forms.TextBox()
        Me.lbl_CrowBarPulsePeriod = New System.Windows.Forms.Label()
        Me.lbl_CrowBarRect = New System.Windows.Forms.Label()
        Me.tabpg_USIHighSpeedConfiguration = New System.Windows.Forms.TabPage()
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits = New ACU_Controls.MuxControl()
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits = New ACU_Controls.MuxControl()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.lbl_HighSpeedReturnChannels = New System.Windows.Forms.Label()
        Me.btn_HighSpeedTransferChannel_USI1 = New System.Windows.Forms.Button()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.lbl_SendingHS_USI1_dw = New System.Windows.Forms.Label()
        Me.lbl_SendingHS_USI1_up = New System.Windows.Forms.Label()
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_HighSpeedTransferChannel_Frame = New System.Windows.Forms.Label()
        Me.lbl_HS_DataConnectionSetting = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.btn_DefineHS_DummyModuleUSI2 = New System.Windows.Forms.Button()
        Me.lbl_USI2HighSpeedChCfg = New System.Windows.Forms.Label()
        Me.tabpg_SPIHubCH4.SuspendLayout()
        Me.tabpg_SPIHubCH3.SuspendLayout()
        Me.tabpg_SPIHubCH2.SuspendLayout()
        Me.tabpg_SPIHubCH1.SuspendLayout()
        Me.tabpg_Datalogger.SuspendLayout()
        Me.tabpg_WaterFlowConfiguration.SuspendLayout()
        Me.tabpg_ControllerConfiguration.SuspendLayout()
        Me.tabpg_InterlockConfiguration.SuspendLayout()
        Me.tabpg_EnvironmentData.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabctl_FunctionalityCollection.SuspendLayout()
        Me.tabpg_CrowBar.SuspendLayout()
        Me.tabpg_USIHighSpeedConfiguration.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1000ms
        '
        Me.Timer1000ms.Interval = 1000
        '
        'tbo_ElectricalInterlockDigitalFilterDelayValue
        '
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue.Location = New System.Drawing.Point(917, 112)
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue.Name = "tbo_ElectricalInterlockDigitalFilterDelayValue"
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue.TabIndex = 7
        Me.ToolTip_ICMIII.SetToolTip(Me.tbo_ElectricalInterlockDigitalFilterDelayValue, "It defines the digital filter time value for electrical inputs")
        '
        'tbo_WaterFlowInterlockDigitalFilterDelayValue
        '
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue.Location = New System.Drawing.Point(917, 134)
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue.Name = "tbo_WaterFlowInterlockDigitalFilterDelayValue"
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue.Size = New System.Drawing.Size(100, 20)
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue.TabIndex = 7
        Me.ToolTip_ICMIII.SetToolTip(Me.tbo_WaterFlowInterlockDigitalFilterDelayValue, "It defines the digital filter time value for water flow measuremen")
        '
        'cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit
        '
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.FormattingEnabled = True
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.Items.AddRange(New Object() {"µs", "ms"})
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.Location = New System.Drawing.Point(1023, 112)
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.Name = "cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit"
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.Size = New System.Drawing.Size(61, 21)
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.TabIndex = 5
        '
        'tabpg_SPIHubCH4
        '
        Me.tabpg_SPIHubCH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH4Desc)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ModuleVersion_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.cbo_ModuleVersion_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH4)
        Me.tabpg_SPIHubCH4.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH4.Name = "tabpg_SPIHubCH4"
        Me.tabpg_SPIHubCH4.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_SPIHubCH4.TabIndex = 9
        Me.tabpg_SPIHubCH4.Text = "SPI CH4"
        '
        'lbl_ConnectionStatus_SPI_CH4Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH4Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Name = "lbl_ConnectionStatus_SPI_CH4Desc"
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH4Desc.TabIndex = 8
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH4
        '
        Me.lbl_ModuleVersion_SPI_CH4.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH4.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH4.Name = "lbl_ModuleVersion_SPI_CH4"
        Me.lbl_ModuleVersion_SPI_CH4.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH4.TabIndex = 8
        Me.lbl_ModuleVersion_SPI_CH4.Text = "Version"
        '
        'cbo_ModuleVersion_SPI_CH4
        '
        Me.cbo_ModuleVersion_SPI_CH4.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH4.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH4.Name = "cbo_ModuleVersion_SPI_CH4"
        Me.cbo_ModuleVersion_SPI_CH4.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH4.TabIndex = 7
        '
        'lbl_SelectConnectedModule_SPI_CH4
        '
        Me.lbl_SelectConnectedModule_SPI_CH4.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH4.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH4.Name = "lbl_SelectConnectedModule_SPI_CH4"
        Me.lbl_SelectConnectedModule_SPI_CH4.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH4.TabIndex = 6
        Me.lbl_SelectConnectedModule_SPI_CH4.Text = "Select connected module on SPI CH4"
        '
        'lbl_ConnectionStatus_SPI_CH4
        '
        Me.lbl_ConnectionStatus_SPI_CH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH4.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH4.Name = "lbl_ConnectionStatus_SPI_CH4"
        Me.lbl_ConnectionStatus_SPI_CH4.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH4.TabIndex = 4
        Me.lbl_ConnectionStatus_SPI_CH4.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_SelectConnectedModule_SPI_CH4
        '
        Me.cbo_SelectConnectedModule_SPI_CH4.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH4.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH4.Name = "cbo_SelectConnectedModule_SPI_CH4"
        Me.cbo_SelectConnectedModule_SPI_CH4.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH4.TabIndex = 3
        '
        'tabpg_SPIHubCH3
        '
        Me.tabpg_SPIHubCH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH3Desc)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ModuleVersion_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.cbo_ModuleVersion_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH3)
        Me.tabpg_SPIHubCH3.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH3.Name = "tabpg_SPIHubCH3"
        Me.tabpg_SPIHubCH3.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_SPIHubCH3.TabIndex = 8
        Me.tabpg_SPIHubCH3.Text = "SPI CH3"
        '
        'lbl_ConnectionStatus_SPI_CH3Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH3Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Name = "lbl_ConnectionStatus_SPI_CH3Desc"
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH3Desc.TabIndex = 9
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH3
        '
        Me.lbl_ModuleVersion_SPI_CH3.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH3.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH3.Name = "lbl_ModuleVersion_SPI_CH3"
        Me.lbl_ModuleVersion_SPI_CH3.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH3.TabIndex = 8
        Me.lbl_ModuleVersion_SPI_CH3.Text = "Version"
        '
        'cbo_ModuleVersion_SPI_CH3
        '
        Me.cbo_ModuleVersion_SPI_CH3.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH3.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH3.Name = "cbo_ModuleVersion_SPI_CH3"
        Me.cbo_ModuleVersion_SPI_CH3.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH3.TabIndex = 7
        '
        'lbl_SelectConnectedModule_SPI_CH3
        '
        Me.lbl_SelectConnectedModule_SPI_CH3.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH3.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH3.Name = "lbl_SelectConnectedModule_SPI_CH3"
        Me.lbl_SelectConnectedModule_SPI_CH3.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH3.TabIndex = 6
        Me.lbl_SelectConnectedModule_SPI_CH3.Text = "Select connected module on SPI CH3"
        '
        'lbl_ConnectionStatus_SPI_CH3
        '
        Me.lbl_ConnectionStatus_SPI_CH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH3.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH3.Name = "lbl_ConnectionStatus_SPI_CH3"
        Me.lbl_ConnectionStatus_SPI_CH3.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH3.TabIndex = 4
        Me.lbl_ConnectionStatus_SPI_CH3.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_SelectConnectedModule_SPI_CH3
        '
        Me.cbo_SelectConnectedModule_SPI_CH3.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH3.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH3.Name = "cbo_SelectConnectedModule_SPI_CH3"
        Me.cbo_SelectConnectedModule_SPI_CH3.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH3.TabIndex = 3
        '
        'tabpg_SPIHubCH2
        '
        Me.tabpg_SPIHubCH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH2Desc)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ModuleVersion_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.cbo_ModuleVersion_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH2)
        Me.tabpg_SPIHubCH2.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH2.Name = "tabpg_SPIHubCH2"
        Me.tabpg_SPIHubCH2.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_SPIHubCH2.TabIndex = 7
        Me.tabpg_SPIHubCH2.Text = "SPI CH2"
        '
        'lbl_ConnectionStatus_SPI_CH2Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH2Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Name = "lbl_ConnectionStatus_SPI_CH2Desc"
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH2Desc.TabIndex = 9
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH2
        '
        Me.lbl_ModuleVersion_SPI_CH2.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH2.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH2.Name = "lbl_ModuleVersion_SPI_CH2"
        Me.lbl_ModuleVersion_SPI_CH2.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH2.TabIndex = 8
        Me.lbl_ModuleVersion_SPI_CH2.Text = "Version"
        '
        'cbo_ModuleVersion_SPI_CH2
        '
        Me.cbo_ModuleVersion_SPI_CH2.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH2.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH2.Name = "cbo_ModuleVersion_SPI_CH2"
        Me.cbo_ModuleVersion_SPI_CH2.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH2.TabIndex = 7
        '
        'lbl_SelectConnectedModule_SPI_CH2
        '
        Me.lbl_SelectConnectedModule_SPI_CH2.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH2.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH2.Name = "lbl_SelectConnectedModule_SPI_CH2"
        Me.lbl_SelectConnectedModule_SPI_CH2.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH2.TabIndex = 6
        Me.lbl_SelectConnectedModule_SPI_CH2.Text = "Select connected module on SPI CH2"
        '
        'lbl_ConnectionStatus_SPI_CH2
        '
        Me.lbl_ConnectionStatus_SPI_CH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH2.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH2.Name = "lbl_ConnectionStatus_SPI_CH2"
        Me.lbl_ConnectionStatus_SPI_CH2.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH2.TabIndex = 4
        Me.lbl_ConnectionStatus_SPI_CH2.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_SelectConnectedModule_SPI_CH2
        '
        Me.cbo_SelectConnectedModule_SPI_CH2.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH2.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH2.Name = "cbo_SelectConnectedModule_SPI_CH2"
        Me.cbo_SelectConnectedModule_SPI_CH2.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH2.TabIndex = 3
        '
        'tabpg_SPIHubCH1
        '
        Me.tabpg_SPIHubCH1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH1Desc)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ModuleVersion_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.cbo_ModuleVersion_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH1)
        Me.tabpg_SPIHubCH1.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH1.Name = "tabpg_SPIHubCH1"
        Me.tabpg_SPIHubCH1.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_SPIHubCH1.TabIndex = 6
        Me.tabpg_SPIHubCH1.Text = "SPI CH1"
        '
        'lbl_ConnectionStatus_SPI_CH1Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH1Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Name = "lbl_ConnectionStatus_SPI_CH1Desc"
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH1Desc.TabIndex = 9
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH1
        '
        Me.lbl_ModuleVersion_SPI_CH1.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH1.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH1.Name = "lbl_ModuleVersion_SPI_CH1"
        Me.lbl_ModuleVersion_SPI_CH1.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH1.TabIndex = 4
        Me.lbl_ModuleVersion_SPI_CH1.Text = "Version"
        '
        'lbl_SelectConnectedModule_SPI_CH1
        '
        Me.lbl_SelectConnectedModule_SPI_CH1.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH1.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH1.Name = "lbl_SelectConnectedModule_SPI_CH1"
        Me.lbl_SelectConnectedModule_SPI_CH1.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH1.TabIndex = 4
        Me.lbl_SelectConnectedModule_SPI_CH1.Text = "Select connected module on SPI CH1"
        '
        'lbl_ConnectionStatus_SPI_CH1
        '
        Me.lbl_ConnectionStatus_SPI_CH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH1.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH1.Name = "lbl_ConnectionStatus_SPI_CH1"
        Me.lbl_ConnectionStatus_SPI_CH1.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH1.TabIndex = 3
        Me.lbl_ConnectionStatus_SPI_CH1.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_ModuleVersion_SPI_CH1
        '
        Me.cbo_ModuleVersion_SPI_CH1.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH1.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH1.Name = "cbo_ModuleVersion_SPI_CH1"
        Me.cbo_ModuleVersion_SPI_CH1.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH1.TabIndex = 2
        '
        'cbo_SelectConnectedModule_SPI_CH1
        '
        Me.cbo_SelectConnectedModule_SPI_CH1.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH1.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH1.Name = "cbo_SelectConnectedModule_SPI_CH1"
        Me.cbo_SelectConnectedModule_SPI_CH1.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH1.TabIndex = 2
        '
        'tabpg_Datalogger
        '
        Me.tabpg_Datalogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_Datalogger.Controls.Add(Me.UserControl_DataLogger)
        Me.tabpg_Datalogger.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_Datalogger.Name = "tabpg_Datalogger"
        Me.tabpg_Datalogger.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_Datalogger.TabIndex = 5
        Me.tabpg_Datalogger.Text = "Data logger"
        '
        'UserControl_DataLogger
        '
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(190, 30)
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.UserControl_DataLogger.Size = New System.Drawing.Size(585, 584)
        Me.UserControl_DataLogger.TabIndex = 0
        '
        'tabpg_WaterFlowConfiguration
        '
        Me.tabpg_WaterFlowConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.chk_WaterFlowLiveView)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName02)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.Label69)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.lbl_NameFlowMeter2)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.Label70)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName01)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.lbl_NameFlowMeter1)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.lbl_FlowMeterSettingsHeadline)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.btn_WriteWaterflowConfigurationIntoModuleRAM)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.WaterMeasurementControl02)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.WaterMeasurementControl01)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.lbl_FlowMeterSettingsRect)
        Me.tabpg_WaterFlowConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_WaterFlowConfiguration.Name = "tabpg_WaterFlowConfiguration"
        Me.tabpg_WaterFlowConfiguration.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_WaterFlowConfiguration.TabIndex = 4
        Me.tabpg_WaterFlowConfiguration.Text = "Waterflow configuration"
        '
        'chk_WaterFlowLiveView
        '
        Me.chk_WaterFlowLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_WaterFlowLiveView.Location = New System.Drawing.Point(718, 588)
        Me.chk_WaterFlowLiveView.Name = "chk_WaterFlowLiveView"
        Me.chk_WaterFlowLiveView.Size = New System.Drawing.Size(130, 44)
        Me.chk_WaterFlowLiveView.TabIndex = 285
        Me.chk_WaterFlowLiveView.Text = "Live View"
        Me.chk_WaterFlowLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_WaterFlowLiveView.UseVisualStyleBackColor = True
        '
        'tbo_WaterMeasurementFlowMeterName02
        '
        Me.tbo_WaterMeasurementFlowMeterName02.Location = New System.Drawing.Point(84, 242)
        Me.tbo_WaterMeasurementFlowMeterName02.Name = "tbo_WaterMeasurementFlowMeterName02"
        Me.tbo_WaterMeasurementFlowMeterName02.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName02.TabIndex = 288
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(43, 245)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(35, 13)
        Me.Label69.TabIndex = 289
        Me.Label69.Text = "X30.6"
        '
        'lbl_NameFlowMeter2
        '
        Me.lbl_NameFlowMeter2.AutoSize = True
        Me.lbl_NameFlowMeter2.Location = New System.Drawing.Point(81, 226)
        Me.lbl_NameFlowMeter2.Name = "lbl_NameFlowMeter2"
        Me.lbl_NameFlowMeter2.Size = New System.Drawing.Size(84, 13)
        Me.lbl_NameFlowMeter2.TabIndex = 290
        Me.lbl_NameFlowMeter2.Text = "Flowmeter name"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(43, 68)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(35, 13)
        Me.Label70.TabIndex = 287
        Me.Label70.Text = "X30.5"
        '
        'tbo_WaterMeasurementFlowMeterName01
        '
        Me.tbo_WaterMeasurementFlowMeterName01.Location = New System.Drawing.Point(84, 65)
        Me.tbo_WaterMeasurementFlowMeterName01.Name = "tbo_WaterMeasurementFlowMeterName01"
        Me.tbo_WaterMeasurementFlowMeterName01.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName01.TabIndex = 286
        '
        'lbl_NameFlowMeter1
        '
        Me.lbl_NameFlowMeter1.AutoSize = True
        Me.lbl_NameFlowMeter1.Location = New System.Drawing.Point(81, 49)
        Me.lbl_NameFlowMeter1.Name = "lbl_NameFlowMeter1"
        Me.lbl_NameFlowMeter1.Size = New System.Drawing.Size(84, 13)
        Me.lbl_NameFlowMeter1.TabIndex = 290
        Me.lbl_NameFlowMeter1.Text = "Flowmeter name"
        '
        'lbl_FlowMeterSettingsHeadline
        '
        Me.lbl_FlowMeterSettingsHeadline.AutoSize = True
        Me.lbl_FlowMeterSettingsHeadline.Location = New System.Drawing.Point(43, 25)
        Me.lbl_FlowMeterSettingsHeadline.Name = "lbl_FlowMeterSettingsHeadline"
        Me.lbl_FlowMeterSettingsHeadline.Size = New System.Drawing.Size(94, 13)
        Me.lbl_FlowMeterSettingsHeadline.TabIndex = 659
        Me.lbl_FlowMeterSettingsHeadline.Text = "Flowmeter settings"
        '
        'btn_WriteWaterflowConfigurationIntoModuleRAM
        '
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Location = New System.Drawing.Point(933, 588)
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Name = "btn_WriteWaterflowConfigurationIntoModuleRAM"
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Size = New System.Drawing.Size(170, 44)
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.TabIndex = 284
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Text = "Write Waterflow Configuration into module RAM"
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'WaterMeasurementControl02
        '
        Me.WaterMeasurementControl02.Location = New System.Drawing.Point(226, 242)
        Me.WaterMeasurementControl02.Name = "WaterMeasurementControl02"
        Me.WaterMeasurementControl02.pbchk_ExpandControl = False
        Me.WaterMeasurementControl02.pbExpandControlPossible = True
        Me.WaterMeasurementControl02.pbLiveViewEnabled = False
        Me.WaterMeasurementControl02.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl02.pdFlowRate_LitersPerMin_MaxVal = 0.0R
        Me.WaterMeasurementControl02.pdFlowRate_LitersPerMin_MinVal = 0.0R
        Me.WaterMeasurementControl02.pdLSBValue = 5.122274161577754E-09R
        Me.WaterMeasurementControl02.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl02.pdValueToBeShownInLiveView = 0.0R
        Me.WaterMeasurementControl02.piWaterFlowMeterType = 0
        Me.WaterMeasurementControl02.psControlName = "Water meassurement 2"
        Me.WaterMeasurementControl02.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl02.TabIndex = 291
        '
        'WaterMeasurementControl01
        '
        Me.WaterMeasurementControl01.Location = New System.Drawing.Point(226, 65)
        Me.WaterMeasurementControl01.Name = "WaterMeasurementControl01"
        Me.WaterMeasurementControl01.pbchk_ExpandControl = False
        Me.WaterMeasurementControl01.pbExpandControlPossible = True
        Me.WaterMeasurementControl01.pbLiveViewEnabled = False
        Me.WaterMeasurementControl01.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl01.pdFlowRate_LitersPerMin_MaxVal = 0.0R
        Me.WaterMeasurementControl01.pdFlowRate_LitersPerMin_MinVal = 0.0R
        Me.WaterMeasurementControl01.pdLSBValue = 5.122274161577754E-09R
        Me.WaterMeasurementControl01.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl01.pdValueToBeShownInLiveView = 0.0R
        Me.WaterMeasurementControl01.piWaterFlowMeterType = 0
        Me.WaterMeasurementControl01.psControlName = "Water meassurement 1"
        Me.WaterMeasurementControl01.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl01.TabIndex = 291
        '
        'lbl_FlowMeterSettingsRect
        '
        Me.lbl_FlowMeterSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_FlowMeterSettingsRect.Location = New System.Drawing.Point(40, 33)
        Me.lbl_FlowMeterSettingsRect.Name = "lbl_FlowMeterSettingsRect"
        Me.lbl_FlowMeterSettingsRect.Size = New System.Drawing.Size(416, 424)
        Me.lbl_FlowMeterSettingsRect.TabIndex = 658
        '
        'tabpg_ControllerConfiguration
        '
        Me.tabpg_ControllerConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlActualValueC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlActualValueC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlActualValueC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlSetValueC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlSetValueC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlSetValueC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlSetValuePWM2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlSetValuePWM3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlSetValuePWM1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_MinMaxAdderSettingsJunction_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_MinMaxAdderSettingsJunction_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label18)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_MinMaxAdderSettings_5)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_MinMaxAdderSettings_4)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_MinMaxAdderSettings_3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutputAdderC3_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutputAdderC2_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_OutputAdderC1_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_AdderSumOutC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_AdderSumOutC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_AdderSumOutC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_InputC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DeltaC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DeltaC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DeltaC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_USI2HighSpeedRcvdAddr3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_USI2_Addr3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_GreekSumSignAdder3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_USI2HighSpeedRcvdAddr2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_USI2_Addr2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_GreekSumSignAdder2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_USI2HighSpeedRcvdAddr1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_USI2_Addr1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_GreekSumSignAdder1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label14)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label13)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label11)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ActValueSPICH4ADCScaled4)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ActValueSPICH4ADCScaled3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ActValueSPICH4ADCScaled2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label12)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_PWMSetValue3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_PWMSetValue2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_PWMSetValue1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_SetValueA)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_SetValueB)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_CtrlValUdCorrC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_CtrlValUdCorrC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ActualValUdCorrC3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ActualValUdCorrC2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_CtrlValUdCorrC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ActualValUdCorrC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValDegPWM3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_PWMSetValueLine3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValDegPWM1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValDegPWM2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_PWMSetValueLine2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_PWMSetValueLine1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_UdCorrCtrlValue_C1)
        Call Me.InitializeComponentPart2()
        Call Me.InitializeComponentPart3()
        Call Me.InitializeComponentPart4()
        Call Me.InitializeComponentPart5()
    End Sub
End Class
End Namespace
