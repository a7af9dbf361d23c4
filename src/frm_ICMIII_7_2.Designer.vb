Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_2
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ICMIII_7_2))
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.TabInterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.lbl_DigitalFilterValue = New System.Windows.Forms.Label()
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue = New System.Windows.Forms.ComboBox()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII_7_1()
        Me.lbl_ConditionalInterlockInfo = New System.Windows.Forms.Label()
        Me.btn_WriteInterlockSettingsIntoRAM = New System.Windows.Forms.Button()
        Me.chk_OptoExtensionModuleConnected = New System.Windows.Forms.CheckBox()
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage()
        Me.lbl_ExtTempSensor_D = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_C = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_B = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_A = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.tbo_FieldToleranceBand = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedICM_SN = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedExtensionModuleSN = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.lbl_ExtensionModuleSN = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN = New System.Windows.Forms.Button()
        Me.lbl_ICM_SN = New System.Windows.Forms.Label()
        Me.LabelChannel5 = New System.Windows.Forms.Label()
        Me.LabelChannel4 = New System.Windows.Forms.Label()
        Me.LabelChannel3 = New System.Windows.Forms.Label()
        Me.LabelChannel2 = New System.Windows.Forms.Label()
        Me.LabelChannel1 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleSetNegThresholdValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleSetNegThresholdValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleSetNegThresholdValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleSetNegThresholdValue1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleSetPosThresholdValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleSetPosThresholdValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleSetPosThresholdValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleSetPosThresholdValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleSetPosThresholdValue5 = New System.Windows.Forms.Label()
        Me.tbo_ExpectedComparatorModuleSN5 = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedComparatorModuleSN4 = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedComparatorModuleSN3 = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedComparatorModuleSN2 = New System.Windows.Forms.TextBox()
        Me.tbo_ExpectedComparatorModuleSN1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleReadSN4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleReadSN2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleReadSN3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleReadSN1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleReadSN5 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdValue4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdValue3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdValue2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdValue1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleDirectValue5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleFilterValue5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdValue5 = New System.Windows.Forms.Label()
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
        Me.Tab_Control_Select = New System.Windows.Forms.TabControl()
        Me.TabControllerConfiguration = New System.Windows.Forms.TabPage()
        Me.muxc_UdCorrection_0_ActualValue = New ACU_Controls.MuxControl()
        Me.muxc_UdCorrection_0_CtrlValue = New ACU_Controls.MuxControl()
        Me.muxc_ActualValueC2 = New ACU_Controls.MuxControl()
        Me.muxc_SetValueC2 = New ACU_Controls.MuxControl()
        Me.muxc_SetValueC1 = New ACU_Controls.MuxControl()
        Me.muxc_ActualValueC1 = New ACU_Controls.MuxControl()
        Me.muxc_PWMSetValue_0 = New ACU_Controls.MuxControl()
        Me.muxc_WaterValve = New ACU_Controls.MuxControl()
        Me.muxc_Adder1Summand2 = New ACU_Controls.MuxControl()
        Me.muxc_Adder1Summand1 = New ACU_Controls.MuxControl()
        Me.muxc_OptExtD14_OptSigSel = New ACU_Controls.MuxControl()
        Me.muxc_ICM_D63_OptSigSel = New ACU_Controls.MuxControl()
        Me.lbl_OptExt_LstOpt = New System.Windows.Forms.Label()
        Me.lbl_ICM_LstOpt = New System.Windows.Forms.Label()
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btn_WriteSetValueB = New System.Windows.Forms.Button()
        Me.btn_WriteSetValueA = New System.Windows.Forms.Button()
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox()
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox()
        Me.tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox()
        Me.tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox()
        Me.tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox()
        Me.btn_WriteConfigurationIntoRAM = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.dmc_DifferenceMultiplierControl2 = New ACU_Controls.DifferenceMultiplierControl()
        Me.dmc_DifferenceMultiplierControl1 = New ACU_Controls.DifferenceMultiplierControl()
        Me.picc_PIController1 = New ACU_Controls.PIControllerControl()
        Me.picc_PIController2 = New ACU_Controls.PIControllerControl()
        Me.pwmc_PWM1 = New ACU_Controls.PWMControlVariableFrequenz_7_1()
        Me.udcc_UdCorrectionControl0 = New ACU_Controls.UdCorrectionControl()
        Me.mmc_Adder1 = New ACU_Controls.MinMaxControl()
        Me.wvc_WaterValveControl = New ACU_Controls.WaterValveControl()
        Me.TabUSIHighspeedConfiguration = New System.Windows.Forms.TabPage()
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits = New ACU_Controls.MuxControl()
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits = New ACU_Controls.MuxControl()
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.btn_SendingHS_USI = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lbl_HighSpeedTransferChannel_Frame = New System.Windows.Forms.Label()
        Me.TabWaterFlowConfiguration = New System.Windows.Forms.TabPage()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName02 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName01 = New System.Windows.Forms.TextBox()
        Me.chk_WaterFlowLiveView = New System.Windows.Forms.CheckBox()
        Me.btn_WriteWaterflowConfiguration = New System.Windows.Forms.Button()
        Me.WaterMeasurementControl02 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl01 = New ACU_Controls.WaterMeasurementControl()
        Me.TabDatalogger = New System.Windows.Forms.TabPage()
        Me.UserControl_DataLogger = New uc_DataLogger()
        Me.ToolTip_ICMIII = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabInterlockConfiguration.SuspendLayout()
        Me.TabEnvironmentData.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Control_Select.SuspendLayout()
        Me.TabControllerConfiguration.SuspendLayout()
        Me.TabUSIHighspeedConfiguration.SuspendLayout()
        Me.TabWaterFlowConfiguration.SuspendLayout()
        Me.TabDatalogger.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerXXXms
        '
        Me.TimerXXXms.Interval = 600
        '
        'TabInterlockConfiguration
        '
        Me.TabInterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabInterlockConfiguration.Controls.Add(Me.lbl_DigitalFilterValue)
        Me.TabInterlockConfiguration.Controls.Add(Me.cbo_ElectricalInterlockDigitalFilterDelayValue)
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.TabInterlockConfiguration.Controls.Add(Me.lbl_ConditionalInterlockInfo)
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_WriteInterlockSettingsIntoRAM)
        Me.TabInterlockConfiguration.Controls.Add(Me.chk_OptoExtensionModuleConnected)
        Me.TabInterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInterlockConfiguration.Size = New System.Drawing.Size(963, 649)
        Me.TabInterlockConfiguration.TabIndex = 1
        Me.TabInterlockConfiguration.Text = "Interlock configuration"
        '
        'lbl_DigitalFilterValue
        '
        Me.lbl_DigitalFilterValue.AutoSize = True
        Me.lbl_DigitalFilterValue.Location = New System.Drawing.Point(869, 120)
        Me.lbl_DigitalFilterValue.Name = "lbl_DigitalFilterValue"
        Me.lbl_DigitalFilterValue.Size = New System.Drawing.Size(87, 13)
        Me.lbl_DigitalFilterValue.TabIndex = 6
        Me.lbl_DigitalFilterValue.Text = "Digital filter value"
        '
        'cbo_ElectricalInterlockDigitalFilterDelayValue
        '
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.FormattingEnabled = True
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.Items.AddRange(New Object() {"0", "10   µs", "100 µs", "1     ms", "10   ms", "100 ms", "344 ms"})
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.Location = New System.Drawing.Point(872, 136)
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.Name = "cbo_ElectricalInterlockDigitalFilterDelayValue"
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.Size = New System.Drawing.Size(79, 21)
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.TabIndex = 5
        Me.ToolTip_ICMIII.SetToolTip(Me.cbo_ElectricalInterlockDigitalFilterDelayValue, "it defines the digital filter time value")
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(27, 5)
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
        '
        'lbl_ConditionalInterlockInfo
        '
        Me.lbl_ConditionalInterlockInfo.AutoSize = True
        Me.lbl_ConditionalInterlockInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConditionalInterlockInfo.Location = New System.Drawing.Point(27, 579)
        Me.lbl_ConditionalInterlockInfo.Name = "lbl_ConditionalInterlockInfo"
        Me.lbl_ConditionalInterlockInfo.Size = New System.Drawing.Size(408, 15)
        Me.lbl_ConditionalInterlockInfo.TabIndex = 3
        Me.lbl_ConditionalInterlockInfo.Text = "A ""conditional"" interlock is not activated until the controller enable has been " & _
            "granted."
        '
        'btn_WriteInterlockSettingsIntoRAM
        '
        Me.btn_WriteInterlockSettingsIntoRAM.Location = New System.Drawing.Point(872, 249)
        Me.btn_WriteInterlockSettingsIntoRAM.Name = "btn_WriteInterlockSettingsIntoRAM"
        Me.btn_WriteInterlockSettingsIntoRAM.Size = New System.Drawing.Size(79, 65)
        Me.btn_WriteInterlockSettingsIntoRAM.TabIndex = 2
        Me.btn_WriteInterlockSettingsIntoRAM.Text = "Write interlock settings into RAM"
        Me.btn_WriteInterlockSettingsIntoRAM.UseVisualStyleBackColor = True
        '
        'chk_OptoExtensionModuleConnected
        '
        Me.chk_OptoExtensionModuleConnected.Location = New System.Drawing.Point(872, 6)
        Me.chk_OptoExtensionModuleConnected.Name = "chk_OptoExtensionModuleConnected"
        Me.chk_OptoExtensionModuleConnected.Size = New System.Drawing.Size(85, 95)
        Me.chk_OptoExtensionModuleConnected.TabIndex = 1
        Me.chk_OptoExtensionModuleConnected.Text = "Opto (FG660.13x) or electrical (FG66.77x) Extension Module  connected."
        Me.chk_OptoExtensionModuleConnected.UseVisualStyleBackColor = True
        '
        'TabEnvironmentData
        '
        Me.TabEnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_D)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_C)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_B)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_A)
        Me.TabEnvironmentData.Controls.Add(Me.Label84)
        Me.TabEnvironmentData.Controls.Add(Me.Label83)
        Me.TabEnvironmentData.Controls.Add(Me.Label82)
        Me.TabEnvironmentData.Controls.Add(Me.Label81)
        Me.TabEnvironmentData.Controls.Add(Me.Label80)
        Me.TabEnvironmentData.Controls.Add(Me.btn_CopySerialNumbersAndModuleMDSToClipboard)
        Me.TabEnvironmentData.Controls.Add(Me.Label47)
        Me.TabEnvironmentData.Controls.Add(Me.Label58)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_FieldToleranceBand)
        Me.TabEnvironmentData.Controls.Add(Me.Label10)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ExpectedICM_SN)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ExpectedExtensionModuleSN)
        Me.TabEnvironmentData.Controls.Add(Me.Label77)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtensionModuleSN)
        Me.TabEnvironmentData.Controls.Add(Me.Label75)
        Me.TabEnvironmentData.Controls.Add(Me.btn_MigrateReadModuleSNIntoExpectedModuleSN)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ICM_SN)
        Me.TabEnvironmentData.Controls.Add(Me.LabelChannel5)
        Me.TabEnvironmentData.Controls.Add(Me.LabelChannel4)
        Me.TabEnvironmentData.Controls.Add(Me.LabelChannel3)
        Me.TabEnvironmentData.Controls.Add(Me.LabelChannel2)
        Me.TabEnvironmentData.Controls.Add(Me.LabelChannel1)
        Me.TabEnvironmentData.Controls.Add(Me.Label67)
        Me.TabEnvironmentData.Controls.Add(Me.Label66)
        Me.TabEnvironmentData.Controls.Add(Me.Label65)
        Me.TabEnvironmentData.Controls.Add(Me.Label62)
        Me.TabEnvironmentData.Controls.Add(Me.Label61)
        Me.TabEnvironmentData.Controls.Add(Me.Label9)
        Me.TabEnvironmentData.Controls.Add(Me.Label64)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetNegThresholdValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetNegThresholdValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetNegThresholdValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetNegThresholdValue1)
        Me.TabEnvironmentData.Controls.Add(Me.Label8)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleSetPosThresholdValue5)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ExpectedComparatorModuleSN5)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ExpectedComparatorModuleSN4)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ExpectedComparatorModuleSN3)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ExpectedComparatorModuleSN2)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ExpectedComparatorModuleSN1)
        Me.TabEnvironmentData.Controls.Add(Me.Label7)
        Me.TabEnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.Label59)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleReadSN4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleReadSN2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleReadSN3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleReadSN1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleReadSN5)
        Me.TabEnvironmentData.Controls.Add(Me.Label46)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_PSSActive)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtControllerLock)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_MainContactorClosed)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ControllerEnable)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CheckSum)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_NoInterlock)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_PowerSupplyStatus)
        Me.TabEnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironmentData.Controls.Add(Me.Label5)
        Me.TabEnvironmentData.Controls.Add(Me.Label4)
        Me.TabEnvironmentData.Controls.Add(Me.Label2)
        Me.TabEnvironmentData.Controls.Add(Me.Label1)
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
        Me.TabEnvironmentData.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_RegulatorTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FPGATemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V)
        Me.TabEnvironmentData.Controls.Add(Me.Label22)
        Me.TabEnvironmentData.Controls.Add(Me.Label23)
        Me.TabEnvironmentData.Controls.Add(Me.Label24)
        Me.TabEnvironmentData.Controls.Add(Me.Label25)
        Me.TabEnvironmentData.Controls.Add(Me.Label27)
        Me.TabEnvironmentData.Controls.Add(Me.Label28)
        Me.TabEnvironmentData.Controls.Add(Me.Label29)
        Me.TabEnvironmentData.Controls.Add(Me.Label6)
        Me.TabEnvironmentData.Controls.Add(Me.Label3)
        Me.TabEnvironmentData.Controls.Add(Me.PictureBox1)
        Me.TabEnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironmentData.Size = New System.Drawing.Size(963, 649)
        Me.TabEnvironmentData.TabIndex = 0
        Me.TabEnvironmentData.Text = "Environment data"
        '
        'lbl_ExtTempSensor_D
        '
        Me.lbl_ExtTempSensor_D.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_D.Location = New System.Drawing.Point(707, 250)
        Me.lbl_ExtTempSensor_D.Name = "lbl_ExtTempSensor_D"
        Me.lbl_ExtTempSensor_D.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_D.TabIndex = 301
        Me.lbl_ExtTempSensor_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_C
        '
        Me.lbl_ExtTempSensor_C.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_C.Location = New System.Drawing.Point(707, 229)
        Me.lbl_ExtTempSensor_C.Name = "lbl_ExtTempSensor_C"
        Me.lbl_ExtTempSensor_C.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_C.TabIndex = 302
        Me.lbl_ExtTempSensor_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_B
        '
        Me.lbl_ExtTempSensor_B.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_B.Location = New System.Drawing.Point(707, 208)
        Me.lbl_ExtTempSensor_B.Name = "lbl_ExtTempSensor_B"
        Me.lbl_ExtTempSensor_B.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_B.TabIndex = 299
        Me.lbl_ExtTempSensor_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_A
        '
        Me.lbl_ExtTempSensor_A.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_A.Location = New System.Drawing.Point(707, 187)
        Me.lbl_ExtTempSensor_A.Name = "lbl_ExtTempSensor_A"
        Me.lbl_ExtTempSensor_A.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_A.TabIndex = 300
        Me.lbl_ExtTempSensor_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.Location = New System.Drawing.Point(843, 221)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(50, 15)
        Me.Label84.TabIndex = 298
        Me.Label84.Text = "CH 4"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Location = New System.Drawing.Point(779, 221)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(50, 15)
        Me.Label83.TabIndex = 297
        Me.Label83.Text = "CH 2"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.Location = New System.Drawing.Point(819, 96)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(50, 15)
        Me.Label82.TabIndex = 296
        Me.Label82.Text = "CH 3"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.Location = New System.Drawing.Point(756, 96)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(50, 15)
        Me.Label81.TabIndex = 295
        Me.Label81.Text = "CH 1"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.Location = New System.Drawing.Point(696, 96)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(50, 15)
        Me.Label80.TabIndex = 294
        Me.Label80.Text = "CH 5"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_CopySerialNumbersAndModuleMDSToClipboard
        '
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Location = New System.Drawing.Point(757, 571)
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Name = "btn_CopySerialNumbersAndModuleMDSToClipboard"
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Size = New System.Drawing.Size(157, 42)
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.TabIndex = 293
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Text = "Copy serial numbers and module MDS to clipboard"
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(756, 323)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(150, 13)
        Me.Label47.TabIndex = 240
        Me.Label47.Text = "Module name"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(716, 374)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(22, 13)
        Me.Label58.TabIndex = 275
        Me.Label58.Text = "mV"
        '
        'tbo_FieldToleranceBand
        '
        Me.tbo_FieldToleranceBand.Location = New System.Drawing.Point(678, 371)
        Me.tbo_FieldToleranceBand.Name = "tbo_FieldToleranceBand"
        Me.tbo_FieldToleranceBand.Size = New System.Drawing.Size(37, 20)
        Me.tbo_FieldToleranceBand.TabIndex = 273
        Me.tbo_FieldToleranceBand.Text = "50"
        Me.tbo_FieldToleranceBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(608, 374)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 274
        Me.Label10.Text = "Tolerance + -"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(759, 359)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(150, 20)
        Me.tbo_ModuleName.TabIndex = 239
        '
        'tbo_ExpectedICM_SN
        '
        Me.tbo_ExpectedICM_SN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedICM_SN.Location = New System.Drawing.Point(675, 568)
        Me.tbo_ExpectedICM_SN.Name = "tbo_ExpectedICM_SN"
        Me.tbo_ExpectedICM_SN.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedICM_SN.TabIndex = 292
        Me.tbo_ExpectedICM_SN.Text = "- - -"
        Me.tbo_ExpectedICM_SN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedExtensionModuleSN
        '
        Me.tbo_ExpectedExtensionModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedExtensionModuleSN.Location = New System.Drawing.Point(607, 568)
        Me.tbo_ExpectedExtensionModuleSN.Name = "tbo_ExpectedExtensionModuleSN"
        Me.tbo_ExpectedExtensionModuleSN.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedExtensionModuleSN.TabIndex = 291
        Me.tbo_ExpectedExtensionModuleSN.Text = "- - -"
        Me.tbo_ExpectedExtensionModuleSN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label77.Location = New System.Drawing.Point(610, 520)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(60, 15)
        Me.Label77.TabIndex = 290
        Me.Label77.Text = "ExtM ID"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtensionModuleSN
        '
        Me.lbl_ExtensionModuleSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtensionModuleSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtensionModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtensionModuleSN.Location = New System.Drawing.Point(607, 539)
        Me.lbl_ExtensionModuleSN.Name = "lbl_ExtensionModuleSN"
        Me.lbl_ExtensionModuleSN.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ExtensionModuleSN.TabIndex = 289
        Me.lbl_ExtensionModuleSN.Text = " - - - "
        Me.lbl_ExtensionModuleSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(675, 520)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(60, 15)
        Me.Label75.TabIndex = 288
        Me.Label75.Text = "ICM ID"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_MigrateReadModuleSNIntoExpectedModuleSN
        '
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Location = New System.Drawing.Point(267, 592)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Name = "btn_MigrateReadModuleSNIntoExpectedModuleSN"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Size = New System.Drawing.Size(473, 21)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.TabIndex = 286
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Text = "Migrate read module s/n into expected module s/n"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.UseVisualStyleBackColor = True
        '
        'lbl_ICM_SN
        '
        Me.lbl_ICM_SN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ICM_SN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ICM_SN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ICM_SN.Location = New System.Drawing.Point(675, 539)
        Me.lbl_ICM_SN.Name = "lbl_ICM_SN"
        Me.lbl_ICM_SN.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ICM_SN.TabIndex = 287
        Me.lbl_ICM_SN.Text = " - - - "
        Me.lbl_ICM_SN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelChannel5
        '
        Me.LabelChannel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelChannel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelChannel5.Location = New System.Drawing.Point(539, 317)
        Me.LabelChannel5.Name = "LabelChannel5"
        Me.LabelChannel5.Size = New System.Drawing.Size(65, 30)
        Me.LabelChannel5.TabIndex = 285
        Me.LabelChannel5.Text = "- - -"
        Me.LabelChannel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelChannel4
        '
        Me.LabelChannel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelChannel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelChannel4.Location = New System.Drawing.Point(471, 317)
        Me.LabelChannel4.Name = "LabelChannel4"
        Me.LabelChannel4.Size = New System.Drawing.Size(65, 30)
        Me.LabelChannel4.TabIndex = 284
        Me.LabelChannel4.Text = "- - -"
        Me.LabelChannel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelChannel3
        '
        Me.LabelChannel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelChannel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelChannel3.Location = New System.Drawing.Point(403, 317)
        Me.LabelChannel3.Name = "LabelChannel3"
        Me.LabelChannel3.Size = New System.Drawing.Size(65, 30)
        Me.LabelChannel3.TabIndex = 283
        Me.LabelChannel3.Text = "- - -"
        Me.LabelChannel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelChannel2
        '
        Me.LabelChannel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelChannel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelChannel2.Location = New System.Drawing.Point(335, 317)
        Me.LabelChannel2.Name = "LabelChannel2"
        Me.LabelChannel2.Size = New System.Drawing.Size(65, 30)
        Me.LabelChannel2.TabIndex = 282
        Me.LabelChannel2.Text = "- - -"
        Me.LabelChannel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelChannel1
        '
        Me.LabelChannel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelChannel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelChannel1.Location = New System.Drawing.Point(267, 317)
        Me.LabelChannel1.Name = "LabelChannel1"
        Me.LabelChannel1.Size = New System.Drawing.Size(65, 30)
        Me.LabelChannel1.TabIndex = 281
        Me.LabelChannel1.Text = "- - -"
        Me.LabelChannel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Location = New System.Drawing.Point(539, 350)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(65, 16)
        Me.Label67.TabIndex = 280
        Me.Label67.Text = "CH 5"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Location = New System.Drawing.Point(471, 350)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(65, 16)
        Me.Label66.TabIndex = 279
        Me.Label66.Text = "CH 4"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Location = New System.Drawing.Point(403, 350)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(65, 16)
        Me.Label65.TabIndex = 278
        Me.Label65.Text = "CH 3"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Location = New System.Drawing.Point(335, 350)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(65, 16)
        Me.Label62.TabIndex = 277
        Me.Label62.Text = "CH 2"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(267, 350)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(64, 16)
        Me.Label61.TabIndex = 276
        Me.Label61.Text = "CH 1"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(697, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 35)
        Me.Label9.TabIndex = 272
        Me.Label9.Text = "Temperature sensors"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(160, 461)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(106, 16)
        Me.Label64.TabIndex = 271
        Me.Label64.Text = "Adj. neg. threshold"
        '
        'lbl_ComparatorModuleSetNegThresholdValue4
        '
        Me.lbl_ComparatorModuleSetNegThresholdValue4.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetNegThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetNegThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetNegThresholdValue4.Location = New System.Drawing.Point(471, 454)
        Me.lbl_ComparatorModuleSetNegThresholdValue4.Name = "lbl_ComparatorModuleSetNegThresholdValue4"
        Me.lbl_ComparatorModuleSetNegThresholdValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetNegThresholdValue4.TabIndex = 270
        Me.lbl_ComparatorModuleSetNegThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleSetNegThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetNegThresholdValue3
        '
        Me.lbl_ComparatorModuleSetNegThresholdValue3.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetNegThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetNegThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetNegThresholdValue3.Location = New System.Drawing.Point(403, 454)
        Me.lbl_ComparatorModuleSetNegThresholdValue3.Name = "lbl_ComparatorModuleSetNegThresholdValue3"
        Me.lbl_ComparatorModuleSetNegThresholdValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetNegThresholdValue3.TabIndex = 269
        Me.lbl_ComparatorModuleSetNegThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleSetNegThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetNegThresholdValue2
        '
        Me.lbl_ComparatorModuleSetNegThresholdValue2.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetNegThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetNegThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetNegThresholdValue2.Location = New System.Drawing.Point(335, 454)
        Me.lbl_ComparatorModuleSetNegThresholdValue2.Name = "lbl_ComparatorModuleSetNegThresholdValue2"
        Me.lbl_ComparatorModuleSetNegThresholdValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetNegThresholdValue2.TabIndex = 268
        Me.lbl_ComparatorModuleSetNegThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleSetNegThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetNegThresholdValue1
        '
        Me.lbl_ComparatorModuleSetNegThresholdValue1.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetNegThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetNegThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetNegThresholdValue1.Location = New System.Drawing.Point(267, 454)
        Me.lbl_ComparatorModuleSetNegThresholdValue1.Name = "lbl_ComparatorModuleSetNegThresholdValue1"
        Me.lbl_ComparatorModuleSetNegThresholdValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetNegThresholdValue1.TabIndex = 267
        Me.lbl_ComparatorModuleSetNegThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleSetNegThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(160, 404)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 16)
        Me.Label8.TabIndex = 265
        Me.Label8.Text = "Adj. pos. threshold"
        '
        'lbl_ComparatorModuleSetPosThresholdValue4
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue4.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue4.Location = New System.Drawing.Point(471, 397)
        Me.lbl_ComparatorModuleSetPosThresholdValue4.Name = "lbl_ComparatorModuleSetPosThresholdValue4"
        Me.lbl_ComparatorModuleSetPosThresholdValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue4.TabIndex = 264
        Me.lbl_ComparatorModuleSetPosThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetPosThresholdValue3
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue3.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue3.Location = New System.Drawing.Point(403, 397)
        Me.lbl_ComparatorModuleSetPosThresholdValue3.Name = "lbl_ComparatorModuleSetPosThresholdValue3"
        Me.lbl_ComparatorModuleSetPosThresholdValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue3.TabIndex = 263
        Me.lbl_ComparatorModuleSetPosThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetPosThresholdValue2
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue2.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue2.Location = New System.Drawing.Point(335, 397)
        Me.lbl_ComparatorModuleSetPosThresholdValue2.Name = "lbl_ComparatorModuleSetPosThresholdValue2"
        Me.lbl_ComparatorModuleSetPosThresholdValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue2.TabIndex = 262
        Me.lbl_ComparatorModuleSetPosThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetPosThresholdValue1
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue1.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue1.Location = New System.Drawing.Point(267, 397)
        Me.lbl_ComparatorModuleSetPosThresholdValue1.Name = "lbl_ComparatorModuleSetPosThresholdValue1"
        Me.lbl_ComparatorModuleSetPosThresholdValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue1.TabIndex = 261
        Me.lbl_ComparatorModuleSetPosThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetPosThresholdValue5
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue5.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue5.Location = New System.Drawing.Point(539, 397)
        Me.lbl_ComparatorModuleSetPosThresholdValue5.Name = "lbl_ComparatorModuleSetPosThresholdValue5"
        Me.lbl_ComparatorModuleSetPosThresholdValue5.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue5.TabIndex = 260
        Me.lbl_ComparatorModuleSetPosThresholdValue5.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_ExpectedComparatorModuleSN5
        '
        Me.tbo_ExpectedComparatorModuleSN5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedComparatorModuleSN5.Location = New System.Drawing.Point(539, 568)
        Me.tbo_ExpectedComparatorModuleSN5.Name = "tbo_ExpectedComparatorModuleSN5"
        Me.tbo_ExpectedComparatorModuleSN5.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedComparatorModuleSN5.TabIndex = 259
        Me.tbo_ExpectedComparatorModuleSN5.Text = "- - -"
        Me.tbo_ExpectedComparatorModuleSN5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedComparatorModuleSN4
        '
        Me.tbo_ExpectedComparatorModuleSN4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedComparatorModuleSN4.Location = New System.Drawing.Point(471, 568)
        Me.tbo_ExpectedComparatorModuleSN4.Name = "tbo_ExpectedComparatorModuleSN4"
        Me.tbo_ExpectedComparatorModuleSN4.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedComparatorModuleSN4.TabIndex = 258
        Me.tbo_ExpectedComparatorModuleSN4.Text = "- - -"
        Me.tbo_ExpectedComparatorModuleSN4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedComparatorModuleSN3
        '
        Me.tbo_ExpectedComparatorModuleSN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedComparatorModuleSN3.Location = New System.Drawing.Point(403, 568)
        Me.tbo_ExpectedComparatorModuleSN3.Name = "tbo_ExpectedComparatorModuleSN3"
        Me.tbo_ExpectedComparatorModuleSN3.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedComparatorModuleSN3.TabIndex = 257
        Me.tbo_ExpectedComparatorModuleSN3.Text = "- - -"
        Me.tbo_ExpectedComparatorModuleSN3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedComparatorModuleSN2
        '
        Me.tbo_ExpectedComparatorModuleSN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedComparatorModuleSN2.Location = New System.Drawing.Point(335, 568)
        Me.tbo_ExpectedComparatorModuleSN2.Name = "tbo_ExpectedComparatorModuleSN2"
        Me.tbo_ExpectedComparatorModuleSN2.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedComparatorModuleSN2.TabIndex = 256
        Me.tbo_ExpectedComparatorModuleSN2.Text = "- - -"
        Me.tbo_ExpectedComparatorModuleSN2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedComparatorModuleSN1
        '
        Me.tbo_ExpectedComparatorModuleSN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedComparatorModuleSN1.Location = New System.Drawing.Point(267, 568)
        Me.tbo_ExpectedComparatorModuleSN1.Name = "tbo_ExpectedComparatorModuleSN1"
        Me.tbo_ExpectedComparatorModuleSN1.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedComparatorModuleSN1.TabIndex = 255
        Me.tbo_ExpectedComparatorModuleSN1.Text = "- - -"
        Me.tbo_ExpectedComparatorModuleSN1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(160, 571)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 16)
        Me.Label7.TabIndex = 254
        Me.Label7.Text = "Exp. module s/n"
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(18, 569)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 44)
        Me.chk_EnvironmentLiveView.TabIndex = 248
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(160, 543)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(106, 16)
        Me.Label59.TabIndex = 247
        Me.Label59.Text = "Read module s/n"
        '
        'lbl_ComparatorModuleReadSN4
        '
        Me.lbl_ComparatorModuleReadSN4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleReadSN4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleReadSN4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleReadSN4.Location = New System.Drawing.Point(471, 539)
        Me.lbl_ComparatorModuleReadSN4.Name = "lbl_ComparatorModuleReadSN4"
        Me.lbl_ComparatorModuleReadSN4.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleReadSN4.TabIndex = 245
        Me.lbl_ComparatorModuleReadSN4.Text = " - - - "
        Me.lbl_ComparatorModuleReadSN4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleReadSN2
        '
        Me.lbl_ComparatorModuleReadSN2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleReadSN2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleReadSN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleReadSN2.Location = New System.Drawing.Point(335, 539)
        Me.lbl_ComparatorModuleReadSN2.Name = "lbl_ComparatorModuleReadSN2"
        Me.lbl_ComparatorModuleReadSN2.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleReadSN2.TabIndex = 244
        Me.lbl_ComparatorModuleReadSN2.Text = " - - - "
        Me.lbl_ComparatorModuleReadSN2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleReadSN3
        '
        Me.lbl_ComparatorModuleReadSN3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleReadSN3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleReadSN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleReadSN3.Location = New System.Drawing.Point(403, 539)
        Me.lbl_ComparatorModuleReadSN3.Name = "lbl_ComparatorModuleReadSN3"
        Me.lbl_ComparatorModuleReadSN3.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleReadSN3.TabIndex = 243
        Me.lbl_ComparatorModuleReadSN3.Text = " - - - "
        Me.lbl_ComparatorModuleReadSN3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleReadSN1
        '
        Me.lbl_ComparatorModuleReadSN1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleReadSN1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleReadSN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleReadSN1.Location = New System.Drawing.Point(267, 539)
        Me.lbl_ComparatorModuleReadSN1.Name = "lbl_ComparatorModuleReadSN1"
        Me.lbl_ComparatorModuleReadSN1.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleReadSN1.TabIndex = 242
        Me.lbl_ComparatorModuleReadSN1.Text = " - - - "
        Me.lbl_ComparatorModuleReadSN1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleReadSN5
        '
        Me.lbl_ComparatorModuleReadSN5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleReadSN5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleReadSN5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleReadSN5.Location = New System.Drawing.Point(539, 539)
        Me.lbl_ComparatorModuleReadSN5.Name = "lbl_ComparatorModuleReadSN5"
        Me.lbl_ComparatorModuleReadSN5.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleReadSN5.TabIndex = 241
        Me.lbl_ComparatorModuleReadSN5.Text = " - - - "
        Me.lbl_ComparatorModuleReadSN5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Black
        Me.Label46.Enabled = False
        Me.Label46.Location = New System.Drawing.Point(463, 299)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(10, 2)
        Me.Label46.TabIndex = 238
        Me.Label46.Text = "Label46"
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(759, 457)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_USIInHighspeed.TabIndex = 237
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(759, 442)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ModuleReady.TabIndex = 236
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PSSActive
        '
        Me.lbl_PSSActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PSSActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PSSActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSSActive.Location = New System.Drawing.Point(759, 510)
        Me.lbl_PSSActive.Name = "lbl_PSSActive"
        Me.lbl_PSSActive.Size = New System.Drawing.Size(150, 15)
        Me.lbl_PSSActive.TabIndex = 235
        Me.lbl_PSSActive.Text = "- - -"
        Me.lbl_PSSActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtControllerLock
        '
        Me.lbl_ExtControllerLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtControllerLock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtControllerLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtControllerLock.Location = New System.Drawing.Point(759, 495)
        Me.lbl_ExtControllerLock.Name = "lbl_ExtControllerLock"
        Me.lbl_ExtControllerLock.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ExtControllerLock.TabIndex = 235
        Me.lbl_ExtControllerLock.Text = "- - -"
        Me.lbl_ExtControllerLock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MainContactorClosed
        '
        Me.lbl_MainContactorClosed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_MainContactorClosed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MainContactorClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MainContactorClosed.Location = New System.Drawing.Point(759, 480)
        Me.lbl_MainContactorClosed.Name = "lbl_MainContactorClosed"
        Me.lbl_MainContactorClosed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_MainContactorClosed.TabIndex = 234
        Me.lbl_MainContactorClosed.Text = "- - -"
        Me.lbl_MainContactorClosed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerEnable
        '
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(759, 427)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ControllerEnable.TabIndex = 233
        Me.lbl_ControllerEnable.Text = "- - -"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSum
        '
        Me.lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSum.Location = New System.Drawing.Point(759, 412)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(150, 15)
        Me.lbl_CheckSum.TabIndex = 232
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_NoInterlock
        '
        Me.lbl_NoInterlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_NoInterlock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NoInterlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NoInterlock.Location = New System.Drawing.Point(759, 397)
        Me.lbl_NoInterlock.Name = "lbl_NoInterlock"
        Me.lbl_NoInterlock.Size = New System.Drawing.Size(150, 15)
        Me.lbl_NoInterlock.TabIndex = 231
        Me.lbl_NoInterlock.Text = "- - -"
        Me.lbl_NoInterlock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PowerSupplyStatus
        '
        Me.lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PowerSupplyStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PowerSupplyStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PowerSupplyStatus.Location = New System.Drawing.Point(759, 382)
        Me.lbl_PowerSupplyStatus.Name = "lbl_PowerSupplyStatus"
        Me.lbl_PowerSupplyStatus.Size = New System.Drawing.Size(150, 15)
        Me.lbl_PowerSupplyStatus.TabIndex = 230
        Me.lbl_PowerSupplyStatus.Text = "- - -"
        Me.lbl_PowerSupplyStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(18, 496)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(131, 66)
        Me.chk_AddConfigurationToParameters.TabIndex = 93
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(160, 517)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 16)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Filtered voltage"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(160, 489)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 16)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "Measured voltage"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(160, 433)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 16)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Meas. neg. threshold"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(160, 374)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 16)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Meas. pos. threshold"
        '
        'lbl_ComparatorModuleNegThresholdValue4
        '
        Me.lbl_ComparatorModuleNegThresholdValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleNegThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdValue4.Location = New System.Drawing.Point(471, 426)
        Me.lbl_ComparatorModuleNegThresholdValue4.Name = "lbl_ComparatorModuleNegThresholdValue4"
        Me.lbl_ComparatorModuleNegThresholdValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleNegThresholdValue4.TabIndex = 84
        Me.lbl_ComparatorModuleNegThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue4
        '
        Me.lbl_ComparatorModuleDirectValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue4.Location = New System.Drawing.Point(471, 482)
        Me.lbl_ComparatorModuleDirectValue4.Name = "lbl_ComparatorModuleDirectValue4"
        Me.lbl_ComparatorModuleDirectValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue4.TabIndex = 83
        Me.lbl_ComparatorModuleDirectValue4.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue4
        '
        Me.lbl_ComparatorModuleFilterValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue4.Location = New System.Drawing.Point(471, 510)
        Me.lbl_ComparatorModuleFilterValue4.Name = "lbl_ComparatorModuleFilterValue4"
        Me.lbl_ComparatorModuleFilterValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue4.TabIndex = 82
        Me.lbl_ComparatorModuleFilterValue4.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue4
        '
        Me.lbl_ComparatorModulePosThresholdValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue4.Location = New System.Drawing.Point(471, 369)
        Me.lbl_ComparatorModulePosThresholdValue4.Name = "lbl_ComparatorModulePosThresholdValue4"
        Me.lbl_ComparatorModulePosThresholdValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue4.TabIndex = 81
        Me.lbl_ComparatorModulePosThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdValue3
        '
        Me.lbl_ComparatorModuleNegThresholdValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleNegThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdValue3.Location = New System.Drawing.Point(403, 426)
        Me.lbl_ComparatorModuleNegThresholdValue3.Name = "lbl_ComparatorModuleNegThresholdValue3"
        Me.lbl_ComparatorModuleNegThresholdValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleNegThresholdValue3.TabIndex = 80
        Me.lbl_ComparatorModuleNegThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue3
        '
        Me.lbl_ComparatorModuleDirectValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue3.Location = New System.Drawing.Point(403, 482)
        Me.lbl_ComparatorModuleDirectValue3.Name = "lbl_ComparatorModuleDirectValue3"
        Me.lbl_ComparatorModuleDirectValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue3.TabIndex = 79
        Me.lbl_ComparatorModuleDirectValue3.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue3
        '
        Me.lbl_ComparatorModuleFilterValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue3.Location = New System.Drawing.Point(403, 510)
        Me.lbl_ComparatorModuleFilterValue3.Name = "lbl_ComparatorModuleFilterValue3"
        Me.lbl_ComparatorModuleFilterValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue3.TabIndex = 78
        Me.lbl_ComparatorModuleFilterValue3.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue3
        '
        Me.lbl_ComparatorModulePosThresholdValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue3.Location = New System.Drawing.Point(403, 369)
        Me.lbl_ComparatorModulePosThresholdValue3.Name = "lbl_ComparatorModulePosThresholdValue3"
        Me.lbl_ComparatorModulePosThresholdValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue3.TabIndex = 77
        Me.lbl_ComparatorModulePosThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdValue2
        '
        Me.lbl_ComparatorModuleNegThresholdValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleNegThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdValue2.Location = New System.Drawing.Point(335, 426)
        Me.lbl_ComparatorModuleNegThresholdValue2.Name = "lbl_ComparatorModuleNegThresholdValue2"
        Me.lbl_ComparatorModuleNegThresholdValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleNegThresholdValue2.TabIndex = 76
        Me.lbl_ComparatorModuleNegThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue2
        '
        Me.lbl_ComparatorModuleDirectValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue2.Location = New System.Drawing.Point(335, 482)
        Me.lbl_ComparatorModuleDirectValue2.Name = "lbl_ComparatorModuleDirectValue2"
        Me.lbl_ComparatorModuleDirectValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue2.TabIndex = 75
        Me.lbl_ComparatorModuleDirectValue2.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue2
        '
        Me.lbl_ComparatorModuleFilterValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue2.Location = New System.Drawing.Point(335, 510)
        Me.lbl_ComparatorModuleFilterValue2.Name = "lbl_ComparatorModuleFilterValue2"
        Me.lbl_ComparatorModuleFilterValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue2.TabIndex = 74
        Me.lbl_ComparatorModuleFilterValue2.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue2
        '
        Me.lbl_ComparatorModulePosThresholdValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue2.Location = New System.Drawing.Point(335, 369)
        Me.lbl_ComparatorModulePosThresholdValue2.Name = "lbl_ComparatorModulePosThresholdValue2"
        Me.lbl_ComparatorModulePosThresholdValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue2.TabIndex = 73
        Me.lbl_ComparatorModulePosThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdValue1
        '
        Me.lbl_ComparatorModuleNegThresholdValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleNegThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdValue1.Location = New System.Drawing.Point(267, 426)
        Me.lbl_ComparatorModuleNegThresholdValue1.Name = "lbl_ComparatorModuleNegThresholdValue1"
        Me.lbl_ComparatorModuleNegThresholdValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleNegThresholdValue1.TabIndex = 72
        Me.lbl_ComparatorModuleNegThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue1
        '
        Me.lbl_ComparatorModuleDirectValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue1.Location = New System.Drawing.Point(267, 482)
        Me.lbl_ComparatorModuleDirectValue1.Name = "lbl_ComparatorModuleDirectValue1"
        Me.lbl_ComparatorModuleDirectValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue1.TabIndex = 71
        Me.lbl_ComparatorModuleDirectValue1.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue1
        '
        Me.lbl_ComparatorModuleFilterValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue1.Location = New System.Drawing.Point(267, 510)
        Me.lbl_ComparatorModuleFilterValue1.Name = "lbl_ComparatorModuleFilterValue1"
        Me.lbl_ComparatorModuleFilterValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue1.TabIndex = 70
        Me.lbl_ComparatorModuleFilterValue1.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue1
        '
        Me.lbl_ComparatorModulePosThresholdValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue1.Location = New System.Drawing.Point(267, 369)
        Me.lbl_ComparatorModulePosThresholdValue1.Name = "lbl_ComparatorModulePosThresholdValue1"
        Me.lbl_ComparatorModulePosThresholdValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue1.TabIndex = 69
        Me.lbl_ComparatorModulePosThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue5
        '
        Me.lbl_ComparatorModuleDirectValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue5.Location = New System.Drawing.Point(539, 482)
        Me.lbl_ComparatorModuleDirectValue5.Name = "lbl_ComparatorModuleDirectValue5"
        Me.lbl_ComparatorModuleDirectValue5.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue5.TabIndex = 67
        Me.lbl_ComparatorModuleDirectValue5.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue5
        '
        Me.lbl_ComparatorModuleFilterValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue5.Location = New System.Drawing.Point(539, 510)
        Me.lbl_ComparatorModuleFilterValue5.Name = "lbl_ComparatorModuleFilterValue5"
        Me.lbl_ComparatorModuleFilterValue5.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue5.TabIndex = 66
        Me.lbl_ComparatorModuleFilterValue5.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue5
        '
        Me.lbl_ComparatorModulePosThresholdValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue5.Location = New System.Drawing.Point(539, 369)
        Me.lbl_ComparatorModulePosThresholdValue5.Name = "lbl_ComparatorModulePosThresholdValue5"
        Me.lbl_ComparatorModulePosThresholdValue5.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue5.TabIndex = 65
        Me.lbl_ComparatorModulePosThresholdValue5.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_EnvironmentTemperatureValue
        '
        Me.lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_EnvironmentTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(886, 289)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_EnvironmentTemperatureValue.TabIndex = 64
        Me.lbl_EnvironmentTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RegulatorTemperatureValue
        '
        Me.lbl_RegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RegulatorTemperatureValue.Location = New System.Drawing.Point(157, 176)
        Me.lbl_RegulatorTemperatureValue.Name = "lbl_RegulatorTemperatureValue"
        Me.lbl_RegulatorTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_RegulatorTemperatureValue.TabIndex = 63
        Me.lbl_RegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FPGATemperatureValue
        '
        Me.lbl_FPGATemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FPGATemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FPGATemperatureValue.Location = New System.Drawing.Point(640, 200)
        Me.lbl_FPGATemperatureValue.Name = "lbl_FPGATemperatureValue"
        Me.lbl_FPGATemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_FPGATemperatureValue.TabIndex = 62
        Me.lbl_FPGATemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(267, 141)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 49
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(267, 166)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 51
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(463, 141)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 50
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(358, 141)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 45
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(560, 140)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 44
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(358, 166)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 47
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerPos2_75V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(560, 165)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 46
        Me.lbl_ModuleAnalogPowerPos2_75V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Location = New System.Drawing.Point(230, 145)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 15)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "+1,2V"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Location = New System.Drawing.Point(230, 170)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 15)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "+2,5V"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Location = New System.Drawing.Point(321, 145)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 15)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "+3,3V"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Location = New System.Drawing.Point(321, 171)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(37, 15)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "+5,0V"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Location = New System.Drawing.Point(417, 146)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 15)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "+12,0V"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Location = New System.Drawing.Point(519, 145)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 15)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "-12,0V"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Location = New System.Drawing.Point(516, 170)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(43, 15)
        Me.Label29.TabIndex = 54
        Me.Label29.Text = "+2,75V"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(417, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(193, 18)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Analog power supplies"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(230, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(178, 18)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Digital power supplies"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(18, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(891, 286)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Tab_Control_Select
        '
        Me.Tab_Control_Select.Controls.Add(Me.TabEnvironmentData)
        Me.Tab_Control_Select.Controls.Add(Me.TabInterlockConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabControllerConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabUSIHighspeedConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabWaterFlowConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabDatalogger)
        Me.Tab_Control_Select.Location = New System.Drawing.Point(12, 12)
        Me.Tab_Control_Select.Name = "Tab_Control_Select"
        Me.Tab_Control_Select.SelectedIndex = 0
        Me.Tab_Control_Select.Size = New System.Drawing.Size(971, 675)
        Me.Tab_Control_Select.TabIndex = 114
        '
        'TabControllerConfiguration
        '
        Me.TabControllerConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_ICM_D63_OptSigSel)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_OptExtD14_OptSigSel)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_Adder1Summand1)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_Adder1Summand2)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_WaterValve)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_PWMSetValue_0)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_ActualValueC1)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_SetValueC1)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_SetValueC2)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_ActualValueC2)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_UdCorrection_0_CtrlValue)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_UdCorrection_0_ActualValue)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_OptExt_LstOpt)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ICM_LstOpt)
        Me.TabControllerConfiguration.Controls.Add(Me.chk_ControllerLiveView)
        Me.TabControllerConfiguration.Controls.Add(Me.Label51)
        Me.TabControllerConfiguration.Controls.Add(Me.Label21)
        Me.TabControllerConfiguration.Controls.Add(Me.Label19)
        Me.TabControllerConfiguration.Controls.Add(Me.Label39)
        Me.TabControllerConfiguration.Controls.Add(Me.Label31)
        Me.TabControllerConfiguration.Controls.Add(Me.Label18)
        Me.TabControllerConfiguration.Controls.Add(Me.Label30)
        Me.TabControllerConfiguration.Controls.Add(Me.Label26)
        Me.TabControllerConfiguration.Controls.Add(Me.Label17)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_WriteSetValueB)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_WriteSetValueA)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueA)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueB)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_WriteConfigurationIntoRAM)
        Me.TabControllerConfiguration.Controls.Add(Me.Label11)
        Me.TabControllerConfiguration.Controls.Add(Me.Label12)
        Me.TabControllerConfiguration.Controls.Add(Me.Label13)
        Me.TabControllerConfiguration.Controls.Add(Me.Label38)
        Me.TabControllerConfiguration.Controls.Add(Me.Label35)
        Me.TabControllerConfiguration.Controls.Add(Me.Label36)
        Me.TabControllerConfiguration.Controls.Add(Me.Label37)
        Me.TabControllerConfiguration.Controls.Add(Me.Label32)
        Me.TabControllerConfiguration.Controls.Add(Me.Label33)
        Me.TabControllerConfiguration.Controls.Add(Me.Label34)
        Me.TabControllerConfiguration.Controls.Add(Me.Label15)
        Me.TabControllerConfiguration.Controls.Add(Me.Label16)
        Me.TabControllerConfiguration.Controls.Add(Me.Label20)
        Me.TabControllerConfiguration.Controls.Add(Me.Label52)
        Me.TabControllerConfiguration.Controls.Add(Me.Label55)
        Me.TabControllerConfiguration.Controls.Add(Me.Label56)
        Me.TabControllerConfiguration.Controls.Add(Me.Label60)
        Me.TabControllerConfiguration.Controls.Add(Me.Label63)
        Me.TabControllerConfiguration.Controls.Add(Me.Label50)
        Me.TabControllerConfiguration.Controls.Add(Me.Label53)
        Me.TabControllerConfiguration.Controls.Add(Me.Label54)
        Me.TabControllerConfiguration.Controls.Add(Me.Label49)
        Me.TabControllerConfiguration.Controls.Add(Me.Label14)
        Me.TabControllerConfiguration.Controls.Add(Me.Label79)
        Me.TabControllerConfiguration.Controls.Add(Me.dmc_DifferenceMultiplierControl2)
        Me.TabControllerConfiguration.Controls.Add(Me.dmc_DifferenceMultiplierControl1)
        Me.TabControllerConfiguration.Controls.Add(Me.picc_PIController1)
        Me.TabControllerConfiguration.Controls.Add(Me.picc_PIController2)
        Me.TabControllerConfiguration.Controls.Add(Me.pwmc_PWM1)
        Me.TabControllerConfiguration.Controls.Add(Me.udcc_UdCorrectionControl0)
        Me.TabControllerConfiguration.Controls.Add(Me.mmc_Adder1)
        Me.TabControllerConfiguration.Controls.Add(Me.wvc_WaterValveControl)
        Me.TabControllerConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabControllerConfiguration.Name = "TabControllerConfiguration"
        Me.TabControllerConfiguration.Size = New System.Drawing.Size(963, 649)
        Me.TabControllerConfiguration.TabIndex = 2
        Me.TabControllerConfiguration.Text = "Controller configuration"
        '
        'muxc_UdCorrection_0_ActualValue
        '
        Me.muxc_UdCorrection_0_ActualValue.Location = New System.Drawing.Point(17, 348)
        Me.muxc_UdCorrection_0_ActualValue.Name = "muxc_UdCorrection_0_ActualValue"
        Me.muxc_UdCorrection_0_ActualValue.pbExpandControlButtonVisible = False
        Me.muxc_UdCorrection_0_ActualValue.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_UdCorrection_0_ActualValue.pbUserChangedControlSettings = False
        Me.muxc_UdCorrection_0_ActualValue.piControlLargeWidth = 190
        Me.muxc_UdCorrection_0_ActualValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_UdCorrection_0_ActualValue.psControlName = "Multiplexer"
        Me.muxc_UdCorrection_0_ActualValue.Size = New System.Drawing.Size(190, 25)
        Me.muxc_UdCorrection_0_ActualValue.TabIndex = 276
        '
        'muxc_UdCorrection_0_CtrlValue
        '
        Me.muxc_UdCorrection_0_CtrlValue.Location = New System.Drawing.Point(17, 312)
        Me.muxc_UdCorrection_0_CtrlValue.Name = "muxc_UdCorrection_0_CtrlValue"
        Me.muxc_UdCorrection_0_CtrlValue.pbExpandControlButtonVisible = False
        Me.muxc_UdCorrection_0_CtrlValue.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_UdCorrection_0_CtrlValue.pbUserChangedControlSettings = False
        Me.muxc_UdCorrection_0_CtrlValue.piControlLargeWidth = 190
        Me.muxc_UdCorrection_0_CtrlValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_UdCorrection_0_CtrlValue.psControlName = "Multiplexer"
        Me.muxc_UdCorrection_0_CtrlValue.Size = New System.Drawing.Size(190, 25)
        Me.muxc_UdCorrection_0_CtrlValue.TabIndex = 277
        '
        'muxc_ActualValueC2
        '
        Me.muxc_ActualValueC2.Location = New System.Drawing.Point(13, 225)
        Me.muxc_ActualValueC2.Name = "muxc_ActualValueC2"
        Me.muxc_ActualValueC2.pbExpandControlButtonVisible = False
        Me.muxc_ActualValueC2.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ActualValueC2.pbUserChangedControlSettings = False
        Me.muxc_ActualValueC2.piControlLargeWidth = 190
        Me.muxc_ActualValueC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_ActualValueC2.psControlName = "Multiplexer"
        Me.muxc_ActualValueC2.Size = New System.Drawing.Size(190, 25)
        Me.muxc_ActualValueC2.TabIndex = 141
        '
        'muxc_SetValueC2
        '
        Me.muxc_SetValueC2.Location = New System.Drawing.Point(13, 165)
        Me.muxc_SetValueC2.Name = "muxc_SetValueC2"
        Me.muxc_SetValueC2.pbExpandControlButtonVisible = False
        Me.muxc_SetValueC2.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_SetValueC2.pbUserChangedControlSettings = False
        Me.muxc_SetValueC2.piControlLargeWidth = 190
        Me.muxc_SetValueC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_SetValueC2.psControlName = "Multiplexer"
        Me.muxc_SetValueC2.Size = New System.Drawing.Size(190, 25)
        Me.muxc_SetValueC2.TabIndex = 140
        '
        'muxc_SetValueC1
        '
        Me.muxc_SetValueC1.Location = New System.Drawing.Point(13, 13)
        Me.muxc_SetValueC1.Name = "muxc_SetValueC1"
        Me.muxc_SetValueC1.pbExpandControlButtonVisible = False
        Me.muxc_SetValueC1.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_SetValueC1.pbUserChangedControlSettings = False
        Me.muxc_SetValueC1.piControlLargeWidth = 190
        Me.muxc_SetValueC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_SetValueC1.psControlName = "Multiplexer"
        Me.muxc_SetValueC1.Size = New System.Drawing.Size(190, 25)
        Me.muxc_SetValueC1.TabIndex = 142
        '
        'muxc_ActualValueC1
        '
        Me.muxc_ActualValueC1.Location = New System.Drawing.Point(13, 73)
        Me.muxc_ActualValueC1.Name = "muxc_ActualValueC1"
        Me.muxc_ActualValueC1.pbExpandControlButtonVisible = False
        Me.muxc_ActualValueC1.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ActualValueC1.pbUserChangedControlSettings = False
        Me.muxc_ActualValueC1.piControlLargeWidth = 190
        Me.muxc_ActualValueC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_ActualValueC1.psControlName = "Multiplexer"
        Me.muxc_ActualValueC1.Size = New System.Drawing.Size(190, 25)
        Me.muxc_ActualValueC1.TabIndex = 192
        '
        'muxc_PWMSetValue_0
        '
        Me.muxc_PWMSetValue_0.Location = New System.Drawing.Point(290, 312)
        Me.muxc_PWMSetValue_0.Name = "muxc_PWMSetValue_0"
        Me.muxc_PWMSetValue_0.pbExpandControlButtonVisible = False
        Me.muxc_PWMSetValue_0.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_PWMSetValue_0.pbUserChangedControlSettings = False
        Me.muxc_PWMSetValue_0.piControlLargeWidth = 200
        Me.muxc_PWMSetValue_0.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_PWMSetValue_0.psControlName = "Multiplexer"
        Me.muxc_PWMSetValue_0.Size = New System.Drawing.Size(200, 25)
        Me.muxc_PWMSetValue_0.TabIndex = 209
        '
        'muxc_WaterValve
        '
        Me.muxc_WaterValve.Location = New System.Drawing.Point(290, 348)
        Me.muxc_WaterValve.Name = "muxc_WaterValve"
        Me.muxc_WaterValve.pbExpandControlButtonVisible = False
        Me.muxc_WaterValve.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_WaterValve.pbUserChangedControlSettings = False
        Me.muxc_WaterValve.piControlLargeWidth = 200
        Me.muxc_WaterValve.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_WaterValve.psControlName = "Multiplexer"
        Me.muxc_WaterValve.Size = New System.Drawing.Size(200, 25)
        Me.muxc_WaterValve.TabIndex = 209
        '
        'muxc_Adder1Summand2
        '
        Me.muxc_Adder1Summand2.Location = New System.Drawing.Point(600, 225)
        Me.muxc_Adder1Summand2.Name = "muxc_Adder1Summand2"
        Me.muxc_Adder1Summand2.pbExpandControlButtonVisible = False
        Me.muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_Adder1Summand2.pbUserChangedControlSettings = False
        Me.muxc_Adder1Summand2.piControlLargeWidth = 190
        Me.muxc_Adder1Summand2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_Adder1Summand2.psControlName = "Multiplexer"
        Me.muxc_Adder1Summand2.Size = New System.Drawing.Size(190, 25)
        Me.muxc_Adder1Summand2.TabIndex = 165
        '
        'muxc_Adder1Summand1
        '
        Me.muxc_Adder1Summand1.Location = New System.Drawing.Point(600, 72)
        Me.muxc_Adder1Summand1.Name = "muxc_Adder1Summand1"
        Me.muxc_Adder1Summand1.pbExpandControlButtonVisible = False
        Me.muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_Adder1Summand1.pbUserChangedControlSettings = False
        Me.muxc_Adder1Summand1.piControlLargeWidth = 190
        Me.muxc_Adder1Summand1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_Adder1Summand1.psControlName = "Multiplexer"
        Me.muxc_Adder1Summand1.Size = New System.Drawing.Size(190, 25)
        Me.muxc_Adder1Summand1.TabIndex = 164
        '
        'muxc_OptExtD14_OptSigSel
        '
        Me.muxc_OptExtD14_OptSigSel.Location = New System.Drawing.Point(731, 381)
        Me.muxc_OptExtD14_OptSigSel.Name = "muxc_OptExtD14_OptSigSel"
        Me.muxc_OptExtD14_OptSigSel.pbExpandControlButtonVisible = False
        Me.muxc_OptExtD14_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_OptExtD14_OptSigSel.pbUserChangedControlSettings = False
        Me.muxc_OptExtD14_OptSigSel.piControlLargeWidth = 190
        Me.muxc_OptExtD14_OptSigSel.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_OptExtD14_OptSigSel.psControlName = "Mux_OptExtension_LastOptOut"
        Me.muxc_OptExtD14_OptSigSel.Size = New System.Drawing.Size(190, 25)
        Me.muxc_OptExtD14_OptSigSel.TabIndex = 405
        '
        'muxc_ICM_D63_OptSigSel
        '
        Me.muxc_ICM_D63_OptSigSel.Location = New System.Drawing.Point(731, 298)
        Me.muxc_ICM_D63_OptSigSel.Name = "muxc_ICM_D63_OptSigSel"
        Me.muxc_ICM_D63_OptSigSel.pbExpandControlButtonVisible = False
        Me.muxc_ICM_D63_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ICM_D63_OptSigSel.pbUserChangedControlSettings = False
        Me.muxc_ICM_D63_OptSigSel.piControlLargeWidth = 190
        Me.muxc_ICM_D63_OptSigSel.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_ICM_D63_OptSigSel.psControlName = "Mux_ICM_LastOptOut"
        Me.muxc_ICM_D63_OptSigSel.Size = New System.Drawing.Size(190, 25)
        Me.muxc_ICM_D63_OptSigSel.TabIndex = 404
        '
        'lbl_OptExt_LstOpt
        '
        Me.lbl_OptExt_LstOpt.AutoSize = True
        Me.lbl_OptExt_LstOpt.Location = New System.Drawing.Point(728, 365)
        Me.lbl_OptExt_LstOpt.Name = "lbl_OptExt_LstOpt"
        Me.lbl_OptExt_LstOpt.Size = New System.Drawing.Size(167, 13)
        Me.lbl_OptExt_LstOpt.TabIndex = 409
        Me.lbl_OptExt_LstOpt.Text = "Opt Ext D14 Optic Signal Selector"
        '
        'lbl_ICM_LstOpt
        '
        Me.lbl_ICM_LstOpt.AutoSize = True
        Me.lbl_ICM_LstOpt.Location = New System.Drawing.Point(728, 282)
        Me.lbl_ICM_LstOpt.Name = "lbl_ICM_LstOpt"
        Me.lbl_ICM_LstOpt.Size = New System.Drawing.Size(151, 13)
        Me.lbl_ICM_LstOpt.TabIndex = 1
        Me.lbl_ICM_LstOpt.Text = "ICM D63 Optic Signal Selector"
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(569, 515)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(103, 44)
        Me.chk_ControllerLiveView.TabIndex = 394
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Black
        Me.Label51.Enabled = False
        Me.Label51.Location = New System.Drawing.Point(178, 179)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(2, 57)
        Me.Label51.TabIndex = 282
        Me.Label51.Text = "Label51"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(779, 481)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(14, 13)
        Me.Label21.TabIndex = 270
        Me.Label21.Text = "V"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(779, 457)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(14, 13)
        Me.Label19.TabIndex = 269
        Me.Label19.Text = "V"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(37, 542)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(130, 13)
        Me.Label39.TabIndex = 268
        Me.Label39.Text = "Blocking time for reclosing"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(37, 518)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(189, 13)
        Me.Label31.TabIndex = 268
        Me.Label31.Text = "Blocking time before controller enables"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(37, 494)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(178, 13)
        Me.Label18.TabIndex = 268
        Me.Label18.Text = "Charging time for the capacitor bank"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(299, 542)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(27, 13)
        Me.Label30.TabIndex = 268
        Me.Label30.Text = "sec."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(299, 518)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 13)
        Me.Label26.TabIndex = 268
        Me.Label26.Text = "sec."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(299, 494)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 13)
        Me.Label17.TabIndex = 268
        Me.Label17.Text = "sec."
        '
        'btn_WriteSetValueB
        '
        Me.btn_WriteSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueB.Location = New System.Drawing.Point(800, 476)
        Me.btn_WriteSetValueB.Name = "btn_WriteSetValueB"
        Me.btn_WriteSetValueB.Size = New System.Drawing.Size(89, 21)
        Me.btn_WriteSetValueB.TabIndex = 265
        Me.btn_WriteSetValueB.Text = "Write Value B"
        Me.btn_WriteSetValueB.UseVisualStyleBackColor = True
        '
        'btn_WriteSetValueA
        '
        Me.btn_WriteSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueA.Location = New System.Drawing.Point(800, 453)
        Me.btn_WriteSetValueA.Name = "btn_WriteSetValueA"
        Me.btn_WriteSetValueA.Size = New System.Drawing.Size(89, 20)
        Me.btn_WriteSetValueA.TabIndex = 263
        Me.btn_WriteSetValueA.Text = "Write Value A"
        Me.btn_WriteSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(710, 453)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(63, 20)
        Me.tbo_SetValueA.TabIndex = 262
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(710, 477)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(63, 20)
        Me.tbo_SetValueB.TabIndex = 264
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(231, 539)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 257
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(231, 515)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 256
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(231, 491)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 254
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteConfigurationIntoRAM
        '
        Me.btn_WriteConfigurationIntoRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteConfigurationIntoRAM.Location = New System.Drawing.Point(710, 515)
        Me.btn_WriteConfigurationIntoRAM.Name = "btn_WriteConfigurationIntoRAM"
        Me.btn_WriteConfigurationIntoRAM.Size = New System.Drawing.Size(179, 44)
        Me.btn_WriteConfigurationIntoRAM.TabIndex = 249
        Me.btn_WriteConfigurationIntoRAM.Text = "Write configuration into module RAM"
        Me.btn_WriteConfigurationIntoRAM.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(141, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 2)
        Me.Label11.TabIndex = 208
        Me.Label11.Text = "Label11"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(177, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(2, 57)
        Me.Label12.TabIndex = 207
        Me.Label12.Text = "Label12"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(177, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 2)
        Me.Label13.TabIndex = 206
        Me.Label13.Text = "Label13"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(884, 156)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 2)
        Me.Label38.TabIndex = 186
        Me.Label38.Text = "Label38"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(728, 237)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(10, 2)
        Me.Label35.TabIndex = 184
        Me.Label35.Text = "Label35"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(737, 163)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(2, 75)
        Me.Label36.TabIndex = 183
        Me.Label36.Text = "Label36"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(737, 161)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 2)
        Me.Label37.TabIndex = 182
        Me.Label37.Text = "Label37"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(729, 83)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 2)
        Me.Label32.TabIndex = 181
        Me.Label32.Text = "Label32"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(737, 85)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 68)
        Me.Label33.TabIndex = 180
        Me.Label33.Text = "Label33"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(738, 151)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 2)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "Label34"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(317, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 2)
        Me.Label15.TabIndex = 151
        Me.Label15.Text = "Label15"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(142, 87)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 2)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Label16"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Black
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(318, 237)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(25, 2)
        Me.Label20.TabIndex = 172
        Me.Label20.Text = "Label20"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Black
        Me.Label52.Enabled = False
        Me.Label52.Location = New System.Drawing.Point(142, 178)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(37, 2)
        Me.Label52.TabIndex = 158
        Me.Label52.Text = "Label52"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Black
        Me.Label55.Enabled = False
        Me.Label55.Location = New System.Drawing.Point(178, 234)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(23, 2)
        Me.Label55.TabIndex = 156
        Me.Label55.Text = "Label55"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Black
        Me.Label56.Enabled = False
        Me.Label56.Location = New System.Drawing.Point(141, 242)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(60, 2)
        Me.Label56.TabIndex = 152
        Me.Label56.Text = "Label56"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(521, 237)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(80, 2)
        Me.Label60.TabIndex = 167
        Me.Label60.Text = "Label60"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Black
        Me.Label63.Enabled = False
        Me.Label63.Location = New System.Drawing.Point(521, 85)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(80, 2)
        Me.Label63.TabIndex = 166
        Me.Label63.Text = "Label63"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Black
        Me.Label50.Enabled = False
        Me.Label50.Location = New System.Drawing.Point(145, 360)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(37, 2)
        Me.Label50.TabIndex = 281
        Me.Label50.Text = "Label50"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Black
        Me.Label53.Enabled = False
        Me.Label53.Location = New System.Drawing.Point(182, 336)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(2, 26)
        Me.Label53.TabIndex = 157
        Me.Label53.Text = "Label53"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Black
        Me.Label54.Enabled = False
        Me.Label54.Location = New System.Drawing.Point(419, 322)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(16, 2)
        Me.Label54.TabIndex = 155
        Me.Label54.Text = "Label15"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Black
        Me.Label49.Enabled = False
        Me.Label49.Location = New System.Drawing.Point(281, 322)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(10, 2)
        Me.Label49.TabIndex = 280
        Me.Label49.Text = "Label49"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(419, 360)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 2)
        Me.Label14.TabIndex = 211
        Me.Label14.Text = "Label15"
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Black
        Me.Label79.Enabled = False
        Me.Label79.Location = New System.Drawing.Point(145, 322)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(10, 2)
        Me.Label79.TabIndex = 403
        Me.Label79.Text = "Label79"
        '
        'dmc_DifferenceMultiplierControl2
        '
        Me.dmc_DifferenceMultiplierControl2.Location = New System.Drawing.Point(199, 227)
        Me.dmc_DifferenceMultiplierControl2.Name = "dmc_DifferenceMultiplierControl2"
        Me.dmc_DifferenceMultiplierControl2.pbUserChangedControlSettings = False
        Me.dmc_DifferenceMultiplierControl2.piMultiplierSelectedIndex = 0
        Me.dmc_DifferenceMultiplierControl2.piMultiplierSelectedValue = 1
        Me.dmc_DifferenceMultiplierControl2.psControlName = "Multiplier"
        Me.dmc_DifferenceMultiplierControl2.Size = New System.Drawing.Size(120, 25)
        Me.dmc_DifferenceMultiplierControl2.TabIndex = 283
        '
        'dmc_DifferenceMultiplierControl1
        '
        Me.dmc_DifferenceMultiplierControl1.Location = New System.Drawing.Point(199, 73)
        Me.dmc_DifferenceMultiplierControl1.Name = "dmc_DifferenceMultiplierControl1"
        Me.dmc_DifferenceMultiplierControl1.pbUserChangedControlSettings = False
        Me.dmc_DifferenceMultiplierControl1.piMultiplierSelectedIndex = 0
        Me.dmc_DifferenceMultiplierControl1.piMultiplierSelectedValue = 1
        Me.dmc_DifferenceMultiplierControl1.psControlName = "Multiplier"
        Me.dmc_DifferenceMultiplierControl1.Size = New System.Drawing.Size(120, 25)
        Me.dmc_DifferenceMultiplierControl1.TabIndex = 284
        '
        'picc_PIController1
        '
        Me.picc_PIController1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picc_PIController1.Location = New System.Drawing.Point(343, 13)
        Me.picc_PIController1.Name = "picc_PIController1"
        Me.picc_PIController1.pbIPartDisableComparatorActive = True
        Me.picc_PIController1.pbP2PartComparatorActive = True
        Me.picc_PIController1.pbStaticValueOutActive = True
        Me.picc_PIController1.pbStaticValueOutComparatorEnable = True
        Me.picc_PIController1.pbUserChangedControlSettings = False
        Me.picc_PIController1.pdMaxVoltValue = 11.0R
        Me.picc_PIController1.pdMinVoltValue = -11.0R
        Me.picc_PIController1.pdUoMaxValue = 10.0R
        Me.picc_PIController1.pdUoMinValue = -10.0R
        Me.picc_PIController1.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.picc_PIController1.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.picc_PIController1.psControlName = Nothing
        Me.picc_PIController1.Size = New System.Drawing.Size(170, 140)
        Me.picc_PIController1.TabIndex = 204
        '
        'picc_PIController2
        '
        Me.picc_PIController2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picc_PIController2.Location = New System.Drawing.Point(343, 165)
        Me.picc_PIController2.Name = "picc_PIController2"
        Me.picc_PIController2.pbIPartDisableComparatorActive = True
        Me.picc_PIController2.pbP2PartComparatorActive = True
        Me.picc_PIController2.pbStaticValueOutActive = True
        Me.picc_PIController2.pbStaticValueOutComparatorEnable = True
        Me.picc_PIController2.pbUserChangedControlSettings = False
        Me.picc_PIController2.pdMaxVoltValue = 11.0R
        Me.picc_PIController2.pdMinVoltValue = -11.0R
        Me.picc_PIController2.pdUoMaxValue = 10.0R
        Me.picc_PIController2.pdUoMinValue = -10.0R
        Me.picc_PIController2.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.picc_PIController2.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.picc_PIController2.psControlName = Nothing
        Me.picc_PIController2.Size = New System.Drawing.Size(170, 140)
        Me.picc_PIController2.TabIndex = 202
        '
        'pwmc_PWM1
        '
        Me.pwmc_PWM1.Location = New System.Drawing.Point(434, 312)
        Me.pwmc_PWM1.Name = "pwmc_PWM1"
        Me.pwmc_PWM1.pbHighPresicionModeActive = False
        Me.pwmc_PWM1.pbModeEnable = True
        Me.pwmc_PWM1.pbUserChangedControlSettings = False
        Me.pwmc_PWM1.pdDeltaIThrOff = 0.0R
        Me.pwmc_PWM1.pdDeltaIThrOn = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOffResistorV1V4 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOffResistorV5 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOffResistorV6 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOffResistorV9V12 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOnResistorV1V4 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOnResistorV5 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOnResistorV6 = 0.0R
        Me.pwmc_PWM1.pdIGBTGateOnResistorV9V12 = 0.0R
        Me.pwmc_PWM1.pdIGBTResistorMaxValue = 100.0R
        Me.pwmc_PWM1.pdMaxVoltValue = 11.0R
        Me.pwmc_PWM1.pdMinVoltValue = -11.0R
        Me.pwmc_PWM1.pdOutputFrequency = 0.0R
        Me.pwmc_PWM1.pdUoControllerBlockValue = 0.0R
        Me.pwmc_PWM1.pdUoMaxValue = 0.0R
        Me.pwmc_PWM1.pdUoMinValue = 0.0R
        Me.pwmc_PWM1.pdV5OnThreshold = 0.0R
        Me.pwmc_PWM1.pdV6OnThreshold = 0.0R
        Me.pwmc_PWM1.piBlockModeSelectedIndex = 0
        Me.pwmc_PWM1.piDeadtimeV1V4SelectedIndex = 3
        Me.pwmc_PWM1.piDeadtimeV5SelectedIndex = 3
        Me.pwmc_PWM1.piDeadtimeV6SelectedIndex = 3
        Me.pwmc_PWM1.piDeadtimeV9V12SelectedIndex = 3
        Me.pwmc_PWM1.piMco_Delta_I_CompInputMuxSelectedIndex = 0
        Me.pwmc_PWM1.piModeSelectedIndex = 0
        Me.pwmc_PWM1.piV5V6BlocktimeSelectedIndex = 0
        Me.pwmc_PWM1.psControlName = "PWM"
        Me.pwmc_PWM1.psDeadtimeV1V4SelectedItem = "1,0µSec"
        Me.pwmc_PWM1.psMco_Delta_I_CompInputMuxSelectedItem = "Disabled"
        Me.pwmc_PWM1.Size = New System.Drawing.Size(180, 25)
        Me.pwmc_PWM1.TabIndex = 402
        '
        'udcc_UdCorrectionControl0
        '
        Me.udcc_UdCorrectionControl0.Location = New System.Drawing.Point(152, 312)
        Me.udcc_UdCorrectionControl0.Name = "udcc_UdCorrectionControl0"
        Me.udcc_UdCorrectionControl0.pbUdCorrectionActive = True
        Me.udcc_UdCorrectionControl0.pbUserChangedControlSettings = False
        Me.udcc_UdCorrectionControl0.pdMaxVoltValue = 11.0R
        Me.udcc_UdCorrectionControl0.pdMinVoltValue = -11.0R
        Me.udcc_UdCorrectionControl0.pdUdModuleValue = 0.0R
        Me.udcc_UdCorrectionControl0.pdUdNominalValue = 0.0R
        Me.udcc_UdCorrectionControl0.pdUoMaxValue = 0.0R
        Me.udcc_UdCorrectionControl0.pdUoMinValue = 0.0R
        Me.udcc_UdCorrectionControl0.psControlName = "UD correction"
        Me.udcc_UdCorrectionControl0.pUdNominalValueLabelText = "Ud nominal voltage"
        Me.udcc_UdCorrectionControl0.Size = New System.Drawing.Size(130, 25)
        Me.udcc_UdCorrectionControl0.TabIndex = 285
        '
        'mmc_Adder1
        '
        Me.mmc_Adder1.Location = New System.Drawing.Point(756, 145)
        Me.mmc_Adder1.Name = "mmc_Adder1"
        Me.mmc_Adder1.pbUserChangedControlSettings = False
        Me.mmc_Adder1.pdMaxVoltValue = 11.0R
        Me.mmc_Adder1.pdMinVoltValue = -11.0R
        Me.mmc_Adder1.pdUoMaxValue = 10.0R
        Me.mmc_Adder1.pdUoMinValue = -10.0R
        Me.mmc_Adder1.psControlName = "Adder"
        Me.mmc_Adder1.psMaxValueLabelText = "Max. value"
        Me.mmc_Adder1.psMinValueLabelText = "Min. value"
        Me.mmc_Adder1.Size = New System.Drawing.Size(130, 25)
        Me.mmc_Adder1.TabIndex = 178
        '
        'wvc_WaterValveControl
        '
        Me.wvc_WaterValveControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.wvc_WaterValveControl.Location = New System.Drawing.Point(434, 348)
        Me.wvc_WaterValveControl.Name = "wvc_WaterValveControl"
        Me.wvc_WaterValveControl.pbOut2_Mode = False
        Me.wvc_WaterValveControl.pbPWMModeActive = False
        Me.wvc_WaterValveControl.pbUserChangedControlSettings = False
        Me.wvc_WaterValveControl.pdHysteresis = 0.0R
        Me.wvc_WaterValveControl.pdMaxVoltValue = 11.0R
        Me.wvc_WaterValveControl.pdMinVoltValue = -11.0R
        Me.wvc_WaterValveControl.pdMotorStartValue = 0.0R
        Me.wvc_WaterValveControl.pdUoMaxValue = 0.0R
        Me.wvc_WaterValveControl.pdUoMinValue = 0.0R
        Me.wvc_WaterValveControl.psMaxValueLabelText = "Max. value"
        Me.wvc_WaterValveControl.psMinValueLabelText = "Min. value"
        Me.wvc_WaterValveControl.psMotorStartValueLabel = "Motor slip value"
        Me.wvc_WaterValveControl.Size = New System.Drawing.Size(180, 25)
        Me.wvc_WaterValveControl.TabIndex = 210
        '
        'TabUSIHighspeedConfiguration
        '
        Me.TabUSIHighspeedConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedTransferChannelLower14Bits)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.Label166)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.Label78)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.Label76)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.Label45)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.Label44)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.btn_SendingHS_USI)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.Label43)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.Label42)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.Label41)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.Label40)
        Me.TabUSIHighspeedConfiguration.Controls.Add(Me.lbl_HighSpeedTransferChannel_Frame)
        Me.TabUSIHighspeedConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabUSIHighspeedConfiguration.Name = "TabUSIHighspeedConfiguration"
        Me.TabUSIHighspeedConfiguration.Size = New System.Drawing.Size(963, 649)
        Me.TabUSIHighspeedConfiguration.TabIndex = 3
        Me.TabUSIHighspeedConfiguration.Text = "USI highspeed configuration"
        '
        'MuxControlUSIHighSpeedTransferChannelUpper14Bits
        '
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.Location = New System.Drawing.Point(345, 258)
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.Name = "MuxControlUSIHighSpeedTransferChannelUpper14Bits"
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbExpandControlButtonVisible = False
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbUserChangedControlSettings = False
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.piControlLargeWidth = 190
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.psControlName = "Multiplexer"
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.TabIndex = 280
        '
        'MuxControlUSIHighSpeedTransferChannelLower14Bits
        '
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.Location = New System.Drawing.Point(345, 330)
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.Name = "MuxControlUSIHighSpeedTransferChannelLower14Bits"
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.pbExpandControlButtonVisible = False
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.pbUserChangedControlSettings = False
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.piControlLargeWidth = 190
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.psControlName = "Multiplexer"
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.TabIndex = 281
        '
        'btn_SendUSIHighSpeedConfigurationIntoModuleRAM
        '
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(792, 583)
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_SendUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Size = New System.Drawing.Size(158, 48)
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.TabIndex = 605
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Text = "Send USI high speed configuration into module RAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'Label166
        '
        Me.Label166.Location = New System.Drawing.Point(100, 185)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(579, 35)
        Me.Label166.TabIndex = 286
        Me.Label166.Text = resources.GetString("Label166.Text")
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(100, 335)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(239, 13)
        Me.Label78.TabIndex = 285
        Me.Label78.Text = "Lower 14 Bits of USI HighSpeed transfer channel"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(100, 263)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(239, 13)
        Me.Label76.TabIndex = 285
        Me.Label76.Text = "Upper 14 Bits of USI HighSpeed transfer channel"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Black
        Me.Label45.Enabled = False
        Me.Label45.Location = New System.Drawing.Point(474, 342)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(10, 2)
        Me.Label45.TabIndex = 284
        Me.Label45.Text = "Label45"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(474, 273)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(10, 2)
        Me.Label44.TabIndex = 283
        Me.Label44.Text = "Label44"
        '
        'btn_SendingHS_USI
        '
        Me.btn_SendingHS_USI.Enabled = False
        Me.btn_SendingHS_USI.Location = New System.Drawing.Point(501, 294)
        Me.btn_SendingHS_USI.Name = "btn_SendingHS_USI"
        Me.btn_SendingHS_USI.Size = New System.Drawing.Size(213, 25)
        Me.btn_SendingHS_USI.TabIndex = 282
        Me.btn_SendingHS_USI.Text = "USI HighSpeed transfer channel from ICM "
        Me.btn_SendingHS_USI.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(482, 313)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(2, 30)
        Me.Label43.TabIndex = 279
        Me.Label43.Text = "Label36"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(482, 311)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(20, 2)
        Me.Label42.TabIndex = 278
        Me.Label42.Text = "Label37"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(483, 273)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(2, 30)
        Me.Label41.TabIndex = 277
        Me.Label41.Text = "Label33"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(483, 301)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 2)
        Me.Label40.TabIndex = 276
        Me.Label40.Text = "Label34"
        '
        'lbl_HighSpeedTransferChannel_Frame
        '
        Me.lbl_HighSpeedTransferChannel_Frame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_HighSpeedTransferChannel_Frame.Location = New System.Drawing.Point(93, 197)
        Me.lbl_HighSpeedTransferChannel_Frame.Name = "lbl_HighSpeedTransferChannel_Frame"
        Me.lbl_HighSpeedTransferChannel_Frame.Size = New System.Drawing.Size(633, 167)
        Me.lbl_HighSpeedTransferChannel_Frame.TabIndex = 607
        '
        'TabWaterFlowConfiguration
        '
        Me.TabWaterFlowConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabWaterFlowConfiguration.Controls.Add(Me.Label57)
        Me.TabWaterFlowConfiguration.Controls.Add(Me.Label69)
        Me.TabWaterFlowConfiguration.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName02)
        Me.TabWaterFlowConfiguration.Controls.Add(Me.Label70)
        Me.TabWaterFlowConfiguration.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName01)
        Me.TabWaterFlowConfiguration.Controls.Add(Me.chk_WaterFlowLiveView)
        Me.TabWaterFlowConfiguration.Controls.Add(Me.btn_WriteWaterflowConfiguration)
        Me.TabWaterFlowConfiguration.Controls.Add(Me.WaterMeasurementControl02)
        Me.TabWaterFlowConfiguration.Controls.Add(Me.WaterMeasurementControl01)
        Me.TabWaterFlowConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabWaterFlowConfiguration.Name = "TabWaterFlowConfiguration"
        Me.TabWaterFlowConfiguration.Size = New System.Drawing.Size(963, 649)
        Me.TabWaterFlowConfiguration.TabIndex = 4
        Me.TabWaterFlowConfiguration.Text = "Waterflow configuration"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(48, 13)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(84, 13)
        Me.Label57.TabIndex = 290
        Me.Label57.Text = "Flowmeter name"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(10, 209)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(35, 13)
        Me.Label69.TabIndex = 289
        Me.Label69.Text = "X30.6"
        '
        'tbo_WaterMeasurementFlowMeterName02
        '
        Me.tbo_WaterMeasurementFlowMeterName02.Location = New System.Drawing.Point(51, 206)
        Me.tbo_WaterMeasurementFlowMeterName02.Name = "tbo_WaterMeasurementFlowMeterName02"
        Me.tbo_WaterMeasurementFlowMeterName02.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName02.TabIndex = 288
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(10, 32)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(35, 13)
        Me.Label70.TabIndex = 287
        Me.Label70.Text = "X30.5"
        '
        'tbo_WaterMeasurementFlowMeterName01
        '
        Me.tbo_WaterMeasurementFlowMeterName01.Location = New System.Drawing.Point(51, 29)
        Me.tbo_WaterMeasurementFlowMeterName01.Name = "tbo_WaterMeasurementFlowMeterName01"
        Me.tbo_WaterMeasurementFlowMeterName01.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName01.TabIndex = 286
        '
        'chk_WaterFlowLiveView
        '
        Me.chk_WaterFlowLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_WaterFlowLiveView.Location = New System.Drawing.Point(539, 185)
        Me.chk_WaterFlowLiveView.Name = "chk_WaterFlowLiveView"
        Me.chk_WaterFlowLiveView.Size = New System.Drawing.Size(194, 44)
        Me.chk_WaterFlowLiveView.TabIndex = 285
        Me.chk_WaterFlowLiveView.Text = "Live View"
        Me.chk_WaterFlowLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_WaterFlowLiveView.UseVisualStyleBackColor = True
        '
        'btn_WriteWaterflowConfiguration
        '
        Me.btn_WriteWaterflowConfiguration.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteWaterflowConfiguration.Location = New System.Drawing.Point(749, 185)
        Me.btn_WriteWaterflowConfiguration.Name = "btn_WriteWaterflowConfiguration"
        Me.btn_WriteWaterflowConfiguration.Size = New System.Drawing.Size(166, 44)
        Me.btn_WriteWaterflowConfiguration.TabIndex = 284
        Me.btn_WriteWaterflowConfiguration.Text = "Write configuration into module RAM"
        Me.btn_WriteWaterflowConfiguration.UseVisualStyleBackColor = True
        '
        'WaterMeasurementControl02
        '
        Me.WaterMeasurementControl02.Location = New System.Drawing.Point(193, 204)
        Me.WaterMeasurementControl02.Name = "WaterMeasurementControl02"
        Me.WaterMeasurementControl02.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl02.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl02.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl02.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl02.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl02.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl02.psControlName = "Waterflow Control 2"
        Me.WaterMeasurementControl02.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl02.TabIndex = 275
        '
        'WaterMeasurementControl01
        '
        Me.WaterMeasurementControl01.Location = New System.Drawing.Point(193, 27)
        Me.WaterMeasurementControl01.Name = "WaterMeasurementControl01"
        Me.WaterMeasurementControl01.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl01.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl01.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl01.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl01.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl01.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl01.psControlName = "Waterflow Control 1"
        Me.WaterMeasurementControl01.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl01.TabIndex = 274
        '
        'TabDatalogger
        '
        Me.TabDatalogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabDatalogger.Controls.Add(Me.UserControl_DataLogger)
        Me.TabDatalogger.Location = New System.Drawing.Point(4, 22)
        Me.TabDatalogger.Name = "TabDatalogger"
        Me.TabDatalogger.Size = New System.Drawing.Size(963, 649)
        Me.TabDatalogger.TabIndex = 5
        Me.TabDatalogger.Text = "Data logger"
        '
        'UserControl_DataLogger
        '
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.UserControl_DataLogger.Size = New System.Drawing.Size(585, 584)
        Me.UserControl_DataLogger.TabIndex = 0
        '
        'frm_ICMIII_7_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(995, 696)
        Me.Controls.Add(Me.Tab_Control_Select)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_ICMIII_7_2"
        Me.ShowInTaskbar = False
        Me.Text = "Interlock & Control Module Version III"
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabInterlockConfiguration.PerformLayout()
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Control_Select.ResumeLayout(False)
        Me.TabControllerConfiguration.ResumeLayout(False)
        Me.TabControllerConfiguration.PerformLayout()
        Me.TabUSIHighspeedConfiguration.ResumeLayout(False)
        Me.TabUSIHighspeedConfiguration.PerformLayout()
        Me.TabWaterFlowConfiguration.ResumeLayout(False)
        Me.TabWaterFlowConfiguration.PerformLayout()
        Me.TabDatalogger.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
