Namespace Power_Config_Advanced
Partial Class frm_SR_InjSeptaPortA_7_0

    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage
        Me.lbl_Tripline1 = New System.Windows.Forms.Label
        Me.lbl_Tripline0 = New System.Windows.Forms.Label
        Me.lbl_TriplineMem1 = New System.Windows.Forms.Label
        Me.lbl_TriplineMem0 = New System.Windows.Forms.Label
        Me.lbl_USI_Tripline = New System.Windows.Forms.Label
        Me.lbl_ControllerEnabled = New System.Windows.Forms.Label
        Me.lbl_ModuleStatus = New System.Windows.Forms.Label
        Me.lbl_USI_Slave3_is_HS = New System.Windows.Forms.Label
        Me.lbl_USI_Slave1_is_HS = New System.Windows.Forms.Label
        Me.lbl_noInterlock = New System.Windows.Forms.Label
        Me.lbl_ParamCheckSumOK = New System.Windows.Forms.Label
        Me.tbo_ComparatorSetModuleID7 = New System.Windows.Forms.TextBox
        Me.lbl_ComparatorModuleSN7 = New System.Windows.Forms.Label
        Me.tbo_ComparatorSetModuleID6 = New System.Windows.Forms.TextBox
        Me.lbl_ComparatorModuleSN6 = New System.Windows.Forms.Label
        Me.tbo_SetSR_InjSeptaID = New System.Windows.Forms.TextBox
        Me.lbl_boardID = New System.Windows.Forms.Label
        Me.lbl_SR_InjSeptaReadSN = New System.Windows.Forms.Label
        Me.lbl_X28 = New System.Windows.Forms.Label
        Me.lbl_X25 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue7 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue6 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue7 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue6 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetNegThresholdValue6 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetNegThresholdValue5 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue6 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue5 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetPosThresholdValue7 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetPosThresholdValue6 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue7 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbl_LabelChannel7 = New System.Windows.Forms.Label
        Me.lbl_LabelChannel6 = New System.Windows.Forms.Label
        Me.lbl_HS_Ch1 = New System.Windows.Forms.Label
        Me.lbl_HS_Ch2 = New System.Windows.Forms.Label
        Me.lbl_CompCh1onLyOut = New System.Windows.Forms.Label
        Me.lbl_CompCh3onLyOut = New System.Windows.Forms.Label
        Me.lbl_CompCh5onLyOut = New System.Windows.Forms.Label
        Me.lbl_CompCh7onLyOut = New System.Windows.Forms.Label
        Me.lbl_CompCh6onLyOut = New System.Windows.Forms.Label
        Me.lbl_HS_Ch4 = New System.Windows.Forms.Label
        Me.lbl_CompCh4onLyOut = New System.Windows.Forms.Label
        Me.lbl_CompCh2onLyOut = New System.Windows.Forms.Label
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard = New System.Windows.Forms.Button
        Me.lbl_mV = New System.Windows.Forms.Label
        Me.tbo_FieldToleranceBand = New System.Windows.Forms.TextBox
        Me.lbl_Tolerance = New System.Windows.Forms.Label
        Me.tbo_SetExtesionModuleID_X28 = New System.Windows.Forms.TextBox
        Me.tbo_SetExtesionModuleID_X25 = New System.Windows.Forms.TextBox
        Me.lbl_ExtModID_X25 = New System.Windows.Forms.Label
        Me.lbl_ExtesionModuleID_X25 = New System.Windows.Forms.Label
        Me.lbl_ExtModID_X28 = New System.Windows.Forms.Label
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN = New System.Windows.Forms.Button
        Me.lbl_ExtesionModuleID_X28 = New System.Windows.Forms.Label
        Me.lbl_LabelChannel5 = New System.Windows.Forms.Label
        Me.lbl_LabelChannel4 = New System.Windows.Forms.Label
        Me.lbl_LabelChannel3 = New System.Windows.Forms.Label
        Me.lbl_LabelChannel2 = New System.Windows.Forms.Label
        Me.lbl_LabelChannel1 = New System.Windows.Forms.Label
        Me.lbl_CompCh5 = New System.Windows.Forms.Label
        Me.lbl_CompCh4 = New System.Windows.Forms.Label
        Me.lbl_CompCh3 = New System.Windows.Forms.Label
        Me.lbl_CompCh2 = New System.Windows.Forms.Label
        Me.lbl_CompCh1 = New System.Windows.Forms.Label
        Me.lbl_ExpectedNegThr = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetNegThresholdValue4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetNegThresholdValue3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetNegThresholdValue2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetNegThresholdValue1 = New System.Windows.Forms.Label
        Me.lbl_ExpectedPosThr = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetPosThresholdValue4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetPosThresholdValue3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetPosThresholdValue2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetPosThresholdValue1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSetPosThresholdValue5 = New System.Windows.Forms.Label
        Me.tbo_ComparatorSetModuleID5 = New System.Windows.Forms.TextBox
        Me.tbo_ComparatorSetModuleID4 = New System.Windows.Forms.TextBox
        Me.tbo_ComparatorSetModuleID3 = New System.Windows.Forms.TextBox
        Me.tbo_ComparatorSetModuleID2 = New System.Windows.Forms.TextBox
        Me.tbo_ComparatorSetModuleID1 = New System.Windows.Forms.TextBox
        Me.lbl_ExpSerialNumbers = New System.Windows.Forms.Label
        Me.lbl_ReadSerialNumbers = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSN4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSN2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSN3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSN1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleSN5 = New System.Windows.Forms.Label
        Me.lbl_FilteredVoltage = New System.Windows.Forms.Label
        Me.lbl_MeasVoltage = New System.Windows.Forms.Label
        Me.lbl_MeasNegThr = New System.Windows.Forms.Label
        Me.lbl_MeasPosThr = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue5 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue5 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue5 = New System.Windows.Forms.Label
        Me.lbl_X36 = New System.Windows.Forms.Label
        Me.lbl_X13 = New System.Windows.Forms.Label
        Me.lbl_HS_Ch3 = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos12_0V = New System.Windows.Forms.Label
        Me.lbl_12V_d = New System.Windows.Forms.Label
        Me.lbl_HS_Ch2_Value = New System.Windows.Forms.Label
        Me.lbl_HS_Ch1_Value = New System.Windows.Forms.Label
        Me.lbl_HS_Ch3_Value = New System.Windows.Forms.Label
        Me.lbl_HS_Ch4_Value = New System.Windows.Forms.Label
        Me.lbl_ModuleName = New System.Windows.Forms.Label
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox
        Me.lbl_X41 = New System.Windows.Forms.Label
        Me.lbl_X42 = New System.Windows.Forms.Label
        Me.lbl_X43 = New System.Windows.Forms.Label
        Me.lbl_X9 = New System.Windows.Forms.Label
        Me.lbl_X8 = New System.Windows.Forms.Label
        Me.lbl_X7 = New System.Windows.Forms.Label
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox
        Me.lbl_EnvirementTemperatureValue = New System.Windows.Forms.Label
        Me.lbl_RegulatorTemperatureValue = New System.Windows.Forms.Label
        Me.lbl_FPGATemperatureValue = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerPos2_75V = New System.Windows.Forms.Label
        Me.lbl_1_2V = New System.Windows.Forms.Label
        Me.lbl_2_5V = New System.Windows.Forms.Label
        Me.lbl_3_3V = New System.Windows.Forms.Label
        Me.lbl_5V = New System.Windows.Forms.Label
        Me.lbl_12V_a = New System.Windows.Forms.Label
        Me.lbl_n12V = New System.Windows.Forms.Label
        Me.lbl_2_75V = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pbx_CardLayout = New System.Windows.Forms.PictureBox
        Me.TabInterlockConfiguration = New System.Windows.Forms.TabPage
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII_7_1
        Me.lbl_DigitalFilterValue = New System.Windows.Forms.Label
        Me.cbo_DigFilterDelay = New System.Windows.Forms.ComboBox
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM = New System.Windows.Forms.Button
        Me.TabControllerConfiguration = New System.Windows.Forms.TabPage
        Me.MuxControl_SetVal_C4 = New ACU_Controls.MuxControl
        Me.MuxControl_SetVal_C3 = New ACU_Controls.MuxControl
        Me.MuxControl_SetVal_C2 = New ACU_Controls.MuxControl
        Me.MuxControl_SetVal_C1 = New ACU_Controls.MuxControl
        Me.MuxControlSetPWM_180_Value = New ACU_Controls.MuxControl
        Me.MuxControlSetPWM_270_Value = New ACU_Controls.MuxControl
        Me.MuxControlSetPWM_0_Value = New ACU_Controls.MuxControl
        Me.MuxControlSetPWM_90_Value = New ACU_Controls.MuxControl
        Me.MuxControl_ActVal_C2 = New ACU_Controls.MuxControl
        Me.MuxControl_ActVal_C3 = New ACU_Controls.MuxControl
        Me.MuxControlADC_ActVal_C2 = New ACU_Controls.MuxControl
        Me.MuxControlADC_SetVal_C2 = New ACU_Controls.MuxControl
        Me.MuxControl_ActVal_C4 = New ACU_Controls.MuxControl
        Me.MuxControlADC_ActVal_C4 = New ACU_Controls.MuxControl
        Me.MuxControlADC_SetVal_C4 = New ACU_Controls.MuxControl
        Me.MuxControlADC_ActVal_C3 = New ACU_Controls.MuxControl
        Me.MuxControlADC_SetVal_C3 = New ACU_Controls.MuxControl
        Me.MuxControlADC_SetVal_C1 = New ACU_Controls.MuxControl
        Me.MuxControl_ActVal_C1 = New ACU_Controls.MuxControl
        Me.MuxControlADC_ActVal_C1 = New ACU_Controls.MuxControl
        Me.lbl_Delta4 = New System.Windows.Forms.Label
        Me.lbl_Delta3 = New System.Windows.Forms.Label
        Me.lbl_Delta2 = New System.Windows.Forms.Label
        Me.lbl_Delta1 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.PWM_GeneratorInjSepta_7_2 = New ACU_Controls.PWMControlVariableFrequenz_7_2
        Me.lbl_270Degrees = New System.Windows.Forms.Label
        Me.lbl_180Degrees = New System.Windows.Forms.Label
        Me.lbl_90Degrees = New System.Windows.Forms.Label
        Me.lbl_ZeroDegrees = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.lbl_ToDAC_C4 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.lbl_ToDAC_C3 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.lbl_ADC_MuxActC4 = New System.Windows.Forms.Label
        Me.lbl_ActValue_C4 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.lbl_SetValue_C4 = New System.Windows.Forms.Label
        Me.lbl_ADC_MuxSetC4 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.lbl_ADC_MuxActC3 = New System.Windows.Forms.Label
        Me.lbl_ActValue_C3 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.lbl_SetValue_C3 = New System.Windows.Forms.Label
        Me.lbl_ADC_MuxSetC3 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lbl_ToDAC_C2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lbl_ADC_MuxActC2 = New System.Windows.Forms.Label
        Me.lbl_ActValue_C2 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lbl_SetValue_C2 = New System.Windows.Forms.Label
        Me.lbl_ADC_MuxSetC2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lbl_ToDAC_C1 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lbl_Timer2 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.lbl_ADC_MuxActC1 = New System.Windows.Forms.Label
        Me.lbl_ActValue_C1 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lbl_SetValue_C1 = New System.Windows.Forms.Label
        Me.lbl_ADC_MuxSetC1 = New System.Windows.Forms.Label
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.lbl_BlockingTimeForReclosing = New System.Windows.Forms.Label
        Me.lbl_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.Label
        Me.lbl_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.Label
        Me.tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox
        Me.tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox
        Me.tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox
        Me.tbo_WaitTime2Value = New System.Windows.Forms.TextBox
        Me.btn_WriteParamToRAM = New System.Windows.Forms.Button
        Me.btn_SendSetValueD = New System.Windows.Forms.Button
        Me.tbo_SetValueD = New System.Windows.Forms.TextBox
        Me.btn_SendSetValueC = New System.Windows.Forms.Button
        Me.tbo_SetValueC = New System.Windows.Forms.TextBox
        Me.btn_SendSetValueB = New System.Windows.Forms.Button
        Me.btn_SendSetValueA = New System.Windows.Forms.Button
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox
        Me.DifferenceMultiplierC2 = New ACU_Controls.DifferenceMultiplierControl
        Me.PiController_C4 = New ACU_Controls.PIControllerControl_7_1
        Me.PiController_C3 = New ACU_Controls.PIControllerControl_7_1
        Me.DifferenceMultiplierC3 = New ACU_Controls.DifferenceMultiplierControl
        Me.DifferenceMultiplierC4 = New ACU_Controls.DifferenceMultiplierControl
        Me.PiController_C2 = New ACU_Controls.PIControllerControl_7_1
        Me.PiController_C1 = New ACU_Controls.PIControllerControl_7_1
        Me.DifferenceMultiplierC1 = New ACU_Controls.DifferenceMultiplierControl
        Me.TabHighspeedConfiguartion = New System.Windows.Forms.TabPage
        Me.MuxControl_SendingHS_USI3_Dw = New ACU_Controls.MuxControl
        Me.MuxControl_SendingHS_USI3_Up = New ACU_Controls.MuxControl
        Me.MuxControl_SendingHS_USI1_Dw = New ACU_Controls.MuxControl
        Me.MuxControl_HighspeedInput_B = New ACU_Controls.MuxControl
        Me.MuxControl_HighspeedOutputADC_B = New ACU_Controls.MuxControl
        Me.MuxControl_HighspeedOutputADC_A = New ACU_Controls.MuxControl
        Me.MuxControl_SendingHS_USI1_Up = New ACU_Controls.MuxControl
        Me.MuxControl_HighspeedInput_A = New ACU_Controls.MuxControl
        Me.btn_WrHS_Param = New System.Windows.Forms.Button
        Me.Label107 = New System.Windows.Forms.Label
        Me.lbl_HS_DataConnectionSetting = New System.Windows.Forms.Label
        Me.Label196 = New System.Windows.Forms.Label
        Me.btn_DefineHS_DummyModuleUSI3 = New System.Windows.Forms.Button
        Me.lbl_ADC_SendingHS_B = New System.Windows.Forms.Label
        Me.lbl_SendingHighSpeedData = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.lbl_ReceivedHighSpeedData = New System.Windows.Forms.Label
        Me.lbl_USIHighSpeedChCfg = New System.Windows.Forms.Label
        Me.btn_SendingHS_USI1 = New System.Windows.Forms.Button
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.btn_SendingHS_USI3 = New System.Windows.Forms.Button
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.lbl_ADC_SendingHS_A = New System.Windows.Forms.Label
        Me.lbl_SendingHS_USI3_dw = New System.Windows.Forms.Label
        Me.lbl_SendingHS_USI3_up = New System.Windows.Forms.Label
        Me.lbl_SendingHS_USI1_dw = New System.Windows.Forms.Label
        Me.lbl_SendingHS_USI1_up = New System.Windows.Forms.Label
        Me.lbl_IncomingHS_B = New System.Windows.Forms.Label
        Me.lbl_IncomingHS_A = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.TabModuleConfiguration = New System.Windows.Forms.TabPage
        Me.MuxControlDAC3 = New ACU_Controls.MuxControl
        Me.MuxControlDAC2 = New ACU_Controls.MuxControl
        Me.MuxControlDAC1 = New ACU_Controls.MuxControl
        Me.MuxControlDAC4 = New ACU_Controls.MuxControl
        Me.btn_WriteDACConfiguartion = New System.Windows.Forms.Button
        Me.lbl_DAC_Conf = New System.Windows.Forms.Label
        Me.lbl_DAC_Gain = New System.Windows.Forms.Label
        Me.lbl_DACOffset = New System.Windows.Forms.Label
        Me.tbo_DACGain_4 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_3 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_1 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_2 = New System.Windows.Forms.TextBox
        Me.Label180 = New System.Windows.Forms.Label
        Me.Label181 = New System.Windows.Forms.Label
        Me.Label182 = New System.Windows.Forms.Label
        Me.Label183 = New System.Windows.Forms.Label
        Me.tbo_DACOffset_4 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_3 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_1 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_2 = New System.Windows.Forms.TextBox
        Me.Timer100ms = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip_SR_InjSepta = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl.SuspendLayout()
        Me.TabEnvironmentData.SuspendLayout()
        CType(Me.pbx_CardLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInterlockConfiguration.SuspendLayout()
        Me.TabControllerConfiguration.SuspendLayout()
        Me.TabHighspeedConfiguartion.SuspendLayout()
        Me.TabModuleConfiguration.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabEnvironmentData)
        Me.TabControl.Controls.Add(Me.TabInterlockConfiguration)
        Me.TabControl.Controls.Add(Me.TabControllerConfiguration)
        Me.TabControl.Controls.Add(Me.TabHighspeedConfiguartion)
        Me.TabControl.Controls.Add(Me.TabModuleConfiguration)
        Me.TabControl.Location = New System.Drawing.Point(12, 12)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1260, 627)
        Me.TabControl.TabIndex = 115
        '
        'TabEnvironmentData
        '
        Me.TabEnvironmentData.AutoScroll = True
        Me.TabEnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Tripline1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Tripline0)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_TriplineMem1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_TriplineMem0)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USI_Tripline)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ControllerEnabled)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleStatus)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USI_Slave3_is_HS)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USI_Slave1_is_HS)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_noInterlock)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ParamCheckSumOK)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ComparatorSetModuleID7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSN7)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ComparatorSetModuleID6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSN6)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_SetSR_InjSeptaID)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_boardID)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_SR_InjSeptaReadSN)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_X28)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_X25)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetNegThresholdValue6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetNegThresholdValue5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue6)
        Me.TabEnvironmentData.Controls.Add(Me.Label9)
        Me.TabEnvironmentData.Controls.Add(Me.Label7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_LabelChannel7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_LabelChannel6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HS_Ch1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HS_Ch2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh1onLyOut)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh3onLyOut)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh5onLyOut)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh7onLyOut)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh6onLyOut)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HS_Ch4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh4onLyOut)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh2onLyOut)
        Me.TabEnvironmentData.Controls.Add(Me.btn_CopySerialNumbersAndModuleMDSToClipboard)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_mV)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_FieldToleranceBand)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Tolerance)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_SetExtesionModuleID_X28)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_SetExtesionModuleID_X25)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtModID_X25)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtesionModuleID_X25)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtModID_X28)
        Me.TabEnvironmentData.Controls.Add(Me.btn_MigrateReadModuleSNIntoExpectedModuleSN)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtesionModuleID_X28)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_LabelChannel5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_LabelChannel4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_LabelChannel3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_LabelChannel2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_LabelChannel1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompCh1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExpectedNegThr)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetNegThresholdValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetNegThresholdValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetNegThresholdValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetNegThresholdValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExpectedPosThr)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue5)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ComparatorSetModuleID5)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ComparatorSetModuleID4)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ComparatorSetModuleID3)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ComparatorSetModuleID2)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ComparatorSetModuleID1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExpSerialNumbers)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ReadSerialNumbers)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSN4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSN2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSN3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSN1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSN5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FilteredVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_MeasVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_MeasNegThr)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_MeasPosThr)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_X36)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_X13)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HS_Ch3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_12V_d)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HS_Ch2_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HS_Ch1_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HS_Ch3_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HS_Ch4_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_X41)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_X42)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_X43)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_X9)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_X8)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_X7)
        Me.TabEnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_EnvirementTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_RegulatorTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FPGATemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_1_2V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_2_5V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_3_3V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_5V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_12V_a)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_n12V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_2_75V)
        Me.TabEnvironmentData.Controls.Add(Me.Label6)
        Me.TabEnvironmentData.Controls.Add(Me.Label3)
        Me.TabEnvironmentData.Controls.Add(Me.pbx_CardLayout)
        Me.TabEnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironmentData.Size = New System.Drawing.Size(1252, 601)
        Me.TabEnvironmentData.TabIndex = 0
        Me.TabEnvironmentData.Text = "Environment Data"
        '
        'lbl_Tripline1
        '
        Me.lbl_Tripline1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Tripline1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Tripline1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tripline1.Location = New System.Drawing.Point(988, 512)
        Me.lbl_Tripline1.Name = "lbl_Tripline1"
        Me.lbl_Tripline1.Size = New System.Drawing.Size(168, 15)
        Me.lbl_Tripline1.TabIndex = 408
        Me.lbl_Tripline1.Text = "- - -"
        Me.lbl_Tripline1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Tripline0
        '
        Me.lbl_Tripline0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Tripline0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Tripline0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tripline0.Location = New System.Drawing.Point(988, 497)
        Me.lbl_Tripline0.Name = "lbl_Tripline0"
        Me.lbl_Tripline0.Size = New System.Drawing.Size(168, 15)
        Me.lbl_Tripline0.TabIndex = 407
        Me.lbl_Tripline0.Text = "- - -"
        Me.lbl_Tripline0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TriplineMem1
        '
        Me.lbl_TriplineMem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_TriplineMem1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TriplineMem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TriplineMem1.Location = New System.Drawing.Point(988, 480)
        Me.lbl_TriplineMem1.Name = "lbl_TriplineMem1"
        Me.lbl_TriplineMem1.Size = New System.Drawing.Size(168, 15)
        Me.lbl_TriplineMem1.TabIndex = 406
        Me.lbl_TriplineMem1.Text = "- - -"
        Me.lbl_TriplineMem1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TriplineMem0
        '
        Me.lbl_TriplineMem0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_TriplineMem0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TriplineMem0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TriplineMem0.Location = New System.Drawing.Point(988, 464)
        Me.lbl_TriplineMem0.Name = "lbl_TriplineMem0"
        Me.lbl_TriplineMem0.Size = New System.Drawing.Size(168, 15)
        Me.lbl_TriplineMem0.TabIndex = 405
        Me.lbl_TriplineMem0.Text = "- - -"
        Me.lbl_TriplineMem0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USI_Tripline
        '
        Me.lbl_USI_Tripline.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USI_Tripline.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USI_Tripline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USI_Tripline.Location = New System.Drawing.Point(988, 448)
        Me.lbl_USI_Tripline.Name = "lbl_USI_Tripline"
        Me.lbl_USI_Tripline.Size = New System.Drawing.Size(168, 15)
        Me.lbl_USI_Tripline.TabIndex = 404
        Me.lbl_USI_Tripline.Text = "- - -"
        Me.lbl_USI_Tripline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerEnabled
        '
        Me.lbl_ControllerEnabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ControllerEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnabled.Location = New System.Drawing.Point(988, 433)
        Me.lbl_ControllerEnabled.Name = "lbl_ControllerEnabled"
        Me.lbl_ControllerEnabled.Size = New System.Drawing.Size(168, 15)
        Me.lbl_ControllerEnabled.TabIndex = 403
        Me.lbl_ControllerEnabled.Text = "- - -"
        Me.lbl_ControllerEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleStatus
        '
        Me.lbl_ModuleStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleStatus.Location = New System.Drawing.Point(988, 418)
        Me.lbl_ModuleStatus.Name = "lbl_ModuleStatus"
        Me.lbl_ModuleStatus.Size = New System.Drawing.Size(168, 15)
        Me.lbl_ModuleStatus.TabIndex = 402
        Me.lbl_ModuleStatus.Text = "- - -"
        Me.lbl_ModuleStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USI_Slave3_is_HS
        '
        Me.lbl_USI_Slave3_is_HS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USI_Slave3_is_HS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USI_Slave3_is_HS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USI_Slave3_is_HS.Location = New System.Drawing.Point(988, 403)
        Me.lbl_USI_Slave3_is_HS.Name = "lbl_USI_Slave3_is_HS"
        Me.lbl_USI_Slave3_is_HS.Size = New System.Drawing.Size(168, 15)
        Me.lbl_USI_Slave3_is_HS.TabIndex = 400
        Me.lbl_USI_Slave3_is_HS.Text = "- - -"
        Me.lbl_USI_Slave3_is_HS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USI_Slave1_is_HS
        '
        Me.lbl_USI_Slave1_is_HS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USI_Slave1_is_HS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USI_Slave1_is_HS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USI_Slave1_is_HS.Location = New System.Drawing.Point(988, 388)
        Me.lbl_USI_Slave1_is_HS.Name = "lbl_USI_Slave1_is_HS"
        Me.lbl_USI_Slave1_is_HS.Size = New System.Drawing.Size(168, 15)
        Me.lbl_USI_Slave1_is_HS.TabIndex = 399
        Me.lbl_USI_Slave1_is_HS.Text = "- - -"
        Me.lbl_USI_Slave1_is_HS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_noInterlock
        '
        Me.lbl_noInterlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_noInterlock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_noInterlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_noInterlock.Location = New System.Drawing.Point(988, 373)
        Me.lbl_noInterlock.Name = "lbl_noInterlock"
        Me.lbl_noInterlock.Size = New System.Drawing.Size(168, 15)
        Me.lbl_noInterlock.TabIndex = 398
        Me.lbl_noInterlock.Text = "- - -"
        Me.lbl_noInterlock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ParamCheckSumOK
        '
        Me.lbl_ParamCheckSumOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ParamCheckSumOK.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ParamCheckSumOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ParamCheckSumOK.Location = New System.Drawing.Point(989, 355)
        Me.lbl_ParamCheckSumOK.Name = "lbl_ParamCheckSumOK"
        Me.lbl_ParamCheckSumOK.Size = New System.Drawing.Size(168, 15)
        Me.lbl_ParamCheckSumOK.TabIndex = 397
        Me.lbl_ParamCheckSumOK.Text = "- - -"
        Me.lbl_ParamCheckSumOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_ComparatorSetModuleID7
        '
        Me.tbo_ComparatorSetModuleID7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ComparatorSetModuleID7.Location = New System.Drawing.Point(658, 552)
        Me.tbo_ComparatorSetModuleID7.Name = "tbo_ComparatorSetModuleID7"
        Me.tbo_ComparatorSetModuleID7.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ComparatorSetModuleID7.TabIndex = 396
        Me.tbo_ComparatorSetModuleID7.Text = "- - -"
        Me.tbo_ComparatorSetModuleID7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ComparatorModuleSN7
        '
        Me.lbl_ComparatorModuleSN7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleSN7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSN7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSN7.Location = New System.Drawing.Point(658, 529)
        Me.lbl_ComparatorModuleSN7.Name = "lbl_ComparatorModuleSN7"
        Me.lbl_ComparatorModuleSN7.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleSN7.TabIndex = 395
        Me.lbl_ComparatorModuleSN7.Text = " - - - "
        Me.lbl_ComparatorModuleSN7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_ComparatorSetModuleID6
        '
        Me.tbo_ComparatorSetModuleID6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ComparatorSetModuleID6.Location = New System.Drawing.Point(590, 552)
        Me.tbo_ComparatorSetModuleID6.Name = "tbo_ComparatorSetModuleID6"
        Me.tbo_ComparatorSetModuleID6.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ComparatorSetModuleID6.TabIndex = 394
        Me.tbo_ComparatorSetModuleID6.Text = "- - -"
        Me.tbo_ComparatorSetModuleID6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ComparatorModuleSN6
        '
        Me.lbl_ComparatorModuleSN6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleSN6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSN6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSN6.Location = New System.Drawing.Point(590, 529)
        Me.lbl_ComparatorModuleSN6.Name = "lbl_ComparatorModuleSN6"
        Me.lbl_ComparatorModuleSN6.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleSN6.TabIndex = 393
        Me.lbl_ComparatorModuleSN6.Text = " - - - "
        Me.lbl_ComparatorModuleSN6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_SetSR_InjSeptaID
        '
        Me.tbo_SetSR_InjSeptaID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetSR_InjSeptaID.Location = New System.Drawing.Point(863, 552)
        Me.tbo_SetSR_InjSeptaID.Name = "tbo_SetSR_InjSeptaID"
        Me.tbo_SetSR_InjSeptaID.Size = New System.Drawing.Size(65, 20)
        Me.tbo_SetSR_InjSeptaID.TabIndex = 392
        Me.tbo_SetSR_InjSeptaID.Text = "- - -"
        Me.tbo_SetSR_InjSeptaID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_boardID
        '
        Me.lbl_boardID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lbl_boardID.Location = New System.Drawing.Point(866, 507)
        Me.lbl_boardID.Name = "lbl_boardID"
        Me.lbl_boardID.Size = New System.Drawing.Size(60, 15)
        Me.lbl_boardID.TabIndex = 391
        Me.lbl_boardID.Text = "SRIngSepta ID"
        Me.lbl_boardID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_SR_InjSeptaReadSN
        '
        Me.lbl_SR_InjSeptaReadSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_SR_InjSeptaReadSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_SR_InjSeptaReadSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SR_InjSeptaReadSN.Location = New System.Drawing.Point(863, 529)
        Me.lbl_SR_InjSeptaReadSN.Name = "lbl_SR_InjSeptaReadSN"
        Me.lbl_SR_InjSeptaReadSN.Size = New System.Drawing.Size(65, 20)
        Me.lbl_SR_InjSeptaReadSN.TabIndex = 390
        Me.lbl_SR_InjSeptaReadSN.Text = " - - - "
        Me.lbl_SR_InjSeptaReadSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X28
        '
        Me.lbl_X28.Location = New System.Drawing.Point(-1, 237)
        Me.lbl_X28.Name = "lbl_X28"
        Me.lbl_X28.Size = New System.Drawing.Size(16, 47)
        Me.lbl_X28.TabIndex = 389
        Me.lbl_X28.Text = "X28"
        Me.lbl_X28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X25
        '
        Me.lbl_X25.Location = New System.Drawing.Point(1094, 213)
        Me.lbl_X25.Name = "lbl_X25"
        Me.lbl_X25.Size = New System.Drawing.Size(16, 47)
        Me.lbl_X25.TabIndex = 388
        Me.lbl_X25.Text = "X25"
        Me.lbl_X25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue7
        '
        Me.lbl_ComparatorModuleFilterValue7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue7.Location = New System.Drawing.Point(658, 497)
        Me.lbl_ComparatorModuleFilterValue7.Name = "lbl_ComparatorModuleFilterValue7"
        Me.lbl_ComparatorModuleFilterValue7.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue7.TabIndex = 387
        Me.lbl_ComparatorModuleFilterValue7.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue6
        '
        Me.lbl_ComparatorModuleFilterValue6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue6.Location = New System.Drawing.Point(590, 497)
        Me.lbl_ComparatorModuleFilterValue6.Name = "lbl_ComparatorModuleFilterValue6"
        Me.lbl_ComparatorModuleFilterValue6.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue6.TabIndex = 386
        Me.lbl_ComparatorModuleFilterValue6.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue7
        '
        Me.lbl_ComparatorModuleDirectValue7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue7.Location = New System.Drawing.Point(658, 466)
        Me.lbl_ComparatorModuleDirectValue7.Name = "lbl_ComparatorModuleDirectValue7"
        Me.lbl_ComparatorModuleDirectValue7.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue7.TabIndex = 385
        Me.lbl_ComparatorModuleDirectValue7.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue6
        '
        Me.lbl_ComparatorModuleDirectValue6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue6.Location = New System.Drawing.Point(590, 466)
        Me.lbl_ComparatorModuleDirectValue6.Name = "lbl_ComparatorModuleDirectValue6"
        Me.lbl_ComparatorModuleDirectValue6.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue6.TabIndex = 384
        Me.lbl_ComparatorModuleDirectValue6.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetNegThresholdValue6
        '
        Me.lbl_ComparatorModuleSetNegThresholdValue6.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetNegThresholdValue6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetNegThresholdValue6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetNegThresholdValue6.Location = New System.Drawing.Point(590, 438)
        Me.lbl_ComparatorModuleSetNegThresholdValue6.Name = "lbl_ComparatorModuleSetNegThresholdValue6"
        Me.lbl_ComparatorModuleSetNegThresholdValue6.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetNegThresholdValue6.TabIndex = 339
        Me.lbl_ComparatorModuleSetNegThresholdValue6.Text = " - - - "
        Me.lbl_ComparatorModuleSetNegThresholdValue6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetNegThresholdValue5
        '
        Me.lbl_ComparatorModuleSetNegThresholdValue5.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetNegThresholdValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetNegThresholdValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetNegThresholdValue5.Location = New System.Drawing.Point(522, 438)
        Me.lbl_ComparatorModuleSetNegThresholdValue5.Name = "lbl_ComparatorModuleSetNegThresholdValue5"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
End Namespace
