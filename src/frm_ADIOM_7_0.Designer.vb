Namespace Power_Config_Advanced
Partial Class frm_ADIOM_7_0
    Inherits System.Windows.Forms.Form

    'This method is required for Windows Forms designer support.
    'Do not change the method contents inside the source code editor. The Forms designer might
    'not be able to load this method if it was changed manually.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADIOM_7_0))
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.TabInterlock_Configuration = New System.Windows.Forms.TabPage()
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII()
        Me.TabIC_HAUS_Configuration = New System.Windows.Forms.TabPage()
        Me.lbl_NmbOfIgnoredADCResultOutputs = New System.Windows.Forms.Label()
        Me.lbl_HintHeadline = New System.Windows.Forms.Label()
        Me.lbl_HintContent = New System.Windows.Forms.Label()
        Me.chk_UseMultiplexer = New System.Windows.Forms.CheckBox()
        Me.tbo_NmbOfIgnoredADCResultOutputs = New System.Windows.Forms.TextBox()
        Me.chk_ADCMuxChannel4 = New System.Windows.Forms.CheckBox()
        Me.chk_ADCMuxChannel1 = New System.Windows.Forms.CheckBox()
        Me.chk_ADCMuxChannel2 = New System.Windows.Forms.CheckBox()
        Me.chk_ADCMuxChannel3 = New System.Windows.Forms.CheckBox()
        Me.btn_WriteICJXConfiguartionIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_frequenzy = New System.Windows.Forms.Label()
        Me.lbl_Nibble0LEDs = New System.Windows.Forms.Label()
        Me.lbl_Nibble1LEDs = New System.Windows.Forms.Label()
        Me.lbl_Nibble2LEDs = New System.Windows.Forms.Label()
        Me.lbl_Nibble0Bits = New System.Windows.Forms.Label()
        Me.lbl_Nibble1Bits = New System.Windows.Forms.Label()
        Me.lbl_Nibble2Bits = New System.Windows.Forms.Label()
        Me.ctr_ICJXIOBitsNibble0 = New ACU_Controls.BitControl()
        Me.ctr_ICJXIOBitsNibble1 = New ACU_Controls.BitControl()
        Me.ctr_ICJXIOBitsNibble2 = New ACU_Controls.BitControl()
        Me.lbl_Nibble0 = New System.Windows.Forms.Label()
        Me.lbl_Nibble1 = New System.Windows.Forms.Label()
        Me.lbl_Nibble2 = New System.Windows.Forms.Label()
        Me.ctr_ICJXIOBitsNibble3 = New ACU_Controls.BitControl()
        Me.lbl_Nibble3LEDs = New System.Windows.Forms.Label()
        Me.lbl_Nibble3Bits = New System.Windows.Forms.Label()
        Me.lbl_Nibble3 = New System.Windows.Forms.Label()
        Me.chk_ICJXIOModeNibble1 = New System.Windows.Forms.CheckBox()
        Me.chk_ICJXIOModeNibble3 = New System.Windows.Forms.CheckBox()
        Me.chk_ICJXIOModeNibble2 = New System.Windows.Forms.CheckBox()
        Me.chk_ICJXIOModeNibble0 = New System.Windows.Forms.CheckBox()
        Me.lbl_ADCMultiplexerOnExtensionBorad = New System.Windows.Forms.Label()
        Me.lbl_ICJXIOConfiguration = New System.Windows.Forms.Label()
        Me.btn_Read_IO_StageValuesFromInputPorts = New System.Windows.Forms.Button()
        Me.chk_FlashingLEDs = New System.Windows.Forms.CheckBox()
        Me.chk_ICJXRunsIndependently = New System.Windows.Forms.CheckBox()
        Me.lbl_ICJX_Nibble3 = New System.Windows.Forms.Label()
        Me.lbl_ICJX_Nibble2 = New System.Windows.Forms.Label()
        Me.lbl_ICJX_Nibble1 = New System.Windows.Forms.Label()
        Me.lbl_ICJX_Nibble0 = New System.Windows.Forms.Label()
        Me.bl_ICJX_IOStageConfiguration = New System.Windows.Forms.Label()
        Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard = New System.Windows.Forms.Label()
        Me.TabCalibrate = New System.Windows.Forms.TabPage()
        Me.UserControl_ADCCalibration = New Power_Config_Advanced.uc_ADCCalibration()
        Me.tabctl_ADCDACIOModule = New System.Windows.Forms.TabControl()
        Me.TabEnvironment_data = New System.Windows.Forms.TabPage()
        Me.lbl_AnalogInputB = New System.Windows.Forms.Label()
        Me.lbl_AnalogInputA = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumberHeadline = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_ADCValueChannel4 = New System.Windows.Forms.Label()
        Me.lbl_ADCValueChannel3 = New System.Windows.Forms.Label()
        Me.lbl_ADCValueChannel2 = New System.Windows.Forms.Label()
        Me.lbl_ADCValueChannel1 = New System.Windows.Forms.Label()
        Me.lbl_MuxedADCValueChannel4 = New System.Windows.Forms.Label()
        Me.lbl_MuxedADCValueChannel2 = New System.Windows.Forms.Label()
        Me.lbl_MuxedADCValueChannel3 = New System.Windows.Forms.Label()
        Me.lbl_MuxedADCValueChannel1 = New System.Windows.Forms.Label()
        Me.lbl_MuxedADCValues = New System.Windows.Forms.Label()
        Me.lbl_AnalogInputValues = New System.Windows.Forms.Label()
        Me.lbl_Comparator = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegative = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPositive = New System.Windows.Forms.Label()
        Me.lbl_AnalogInputD = New System.Windows.Forms.Label()
        Me.lbl_AnalogInputC = New System.Windows.Forms.Label()
        Me.lbl_AnalogInputValueD = New System.Windows.Forms.Label()
        Me.lbl_AnalogInputValueC = New System.Windows.Forms.Label()
        Me.lbl_AnalogInputValueB = New System.Windows.Forms.Label()
        Me.lbl_AnalogInputValueA = New System.Windows.Forms.Label()
        Me.lbl_ADCValue = New System.Windows.Forms.Label()
        Me.lbl_ActualValueADC = New System.Windows.Forms.Label()
        Me.lbl_ComparatorThresholdPositive = New System.Windows.Forms.Label()
        Me.lbl_ComparatorInputPositive = New System.Windows.Forms.Label()
        Me.lbl_ComparatorThresholdNegative = New System.Windows.Forms.Label()
        Me.lbl_ComparatorInputNegative = New System.Windows.Forms.Label()
        Me.lbl_ComparatorMeassuredInputalue = New System.Windows.Forms.Label()
        Me.lbl_ComparatorThreshold = New System.Windows.Forms.Label()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_ModuleReady = New System.Windows.Forms.Label()
        Me.lbl_PSSActive = New System.Windows.Forms.Label()
        Me.lbl_ExtControllerLock = New System.Windows.Forms.Label()
        Me.lbl_MainContactorClosed = New System.Windows.Forms.Label()
        Me.lbl_ControllerEnable = New System.Windows.Forms.Label()
        Me.lbl_CheckSum = New System.Windows.Forms.Label()
        Me.lbl_Interlocks = New System.Windows.Forms.Label()
        Me.lbl_PSUStatus = New System.Windows.Forms.Label()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.lbl_ModuleDigitalPowerPos1_2V_Value = New System.Windows.Forms.Label()
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos5_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V_Value = New System.Windows.Forms.Label()
        Me.lbl_DigitalRegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V_Value = New System.Windows.Forms.Label()
        Me.lbl_AnalogRegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos2_75V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos5_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos2_75V = New System.Windows.Forms.Label()
        Me.lbl_SupplyAnalog = New System.Windows.Forms.Label()
        Me.lbl_SuppliesDigital = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_Environment_ADCValue = New System.Windows.Forms.Label()
        Me.lbl_Environment_MultiplexedADCValues = New System.Windows.Forms.Label()
        Me.lbl_Environment_Comparator = New System.Windows.Forms.Label()
        Me.lbl_Environment_AnalogInputValues = New System.Windows.Forms.Label()
        Me.lbl_Environment_DigitalSupplies = New System.Windows.Forms.Label()
        Me.lbl_Environment_AnalogSupplies = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_Environment_Status = New System.Windows.Forms.Label()
        Me.TabController_Configuration = New System.Windows.Forms.TabPage()
        Me.MuxControlPWM = New ACU_Controls.MuxControl()
        Me.MuxControlAdder1 = New ACU_Controls.MuxControl()
        Me.MuxControlAdder2 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValue2 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValue2 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValue1 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValue1 = New ACU_Controls.MuxControl()
        Me.btn_ReadControllerConfigurationFromModule = New System.Windows.Forms.Button()
        Me.lbl_SetValues = New System.Windows.Forms.Label()
        Me.lbl_TimerSettings = New System.Windows.Forms.Label()
        Me.lbl_SetValueD = New System.Windows.Forms.Label()
        Me.lbl_SetValueC = New System.Windows.Forms.Label()
        Me.lbl_SetValueB = New System.Windows.Forms.Label()
        Me.lbl_SetValueA = New System.Windows.Forms.Label()
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lbl_SetValueC_V = New System.Windows.Forms.Label()
        Me.lbl_SetValueA_V = New System.Windows.Forms.Label()
        Me.lbl_SetValueB_V = New System.Windows.Forms.Label()
        Me.lbl_SetValueD_V = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeForReclosing = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.Label()
        Me.lbl_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeForReclosingSec = New System.Windows.Forms.Label()
        Me.lbl_BlockingTimeBeforeControllerEnablesSec = New System.Windows.Forms.Label()
        Me.lbl_ChargingTimeForTheCapacitorBankSec = New System.Windows.Forms.Label()
        Me.btn_WriteSetValueD = New System.Windows.Forms.Button()
        Me.btn_WriteSetValueC = New System.Windows.Forms.Button()
        Me.btn_WriteSetValueB = New System.Windows.Forms.Button()
        Me.tbo_SetValueC = New System.Windows.Forms.TextBox()
        Me.btn_WriteSetValueA = New System.Windows.Forms.Button()
        Me.tbo_SetValueD = New System.Windows.Forms.TextBox()
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox()
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox()
        Me.tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox()
        Me.tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox()
        Me.tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox()
        Me.btn_WriteConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lbl_ControllerConfiguration_SetValues = New System.Windows.Forms.Label()
        Me.lbl_ControllerConfiguration_TimerSettings = New System.Windows.Forms.Label()
        Me.PiControllerControl1 = New ACU_Controls.PIControllerControl()
        Me.PiControllerControl2 = New ACU_Controls.PIControllerControl()
        Me.DifferenceMultiplierControl2 = New ACU_Controls.DifferenceMultiplierControl()
        Me.DifferenceMultiplierControl1 = New ACU_Controls.DifferenceMultiplierControl()
        Me.AdderControl1 = New ACU_Controls.MinMaxControl()
        Me.PwmControl1 = New ACU_Controls.PWMControl()
        Me.TabUSI_Highspeed_Configuration = New System.Windows.Forms.TabPage()
        Me.HighspeedOutputMuxControl1 = New ACU_Controls.MuxControl()
        Me.HighSpeedReturnChannelPreMuxOut1 = New ACU_Controls.MuxControl()
        Me.HighSpeedReturnChannelPreMuxOut2 = New ACU_Controls.MuxControl()
        Me.HighspeedOutputMuxControl2 = New ACU_Controls.MuxControl()
        Me.lbl_HighSpeedTransferChannel = New System.Windows.Forms.Label()
        Me.lbl_HighSpeedReturnChannelPreMux1Out = New System.Windows.Forms.Label()
        Me.lbl_PreMux2 = New System.Windows.Forms.Label()
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.lbl_PreMux1 = New System.Windows.Forms.Label()
        Me.lbl_HighSpeed_ReturnChannel_Lower_14Bits = New System.Windows.Forms.Label()
        Me.lbl_HighSpeedReturnChannelPreMux2Out = New System.Windows.Forms.Label()
        Me.lbl_HighSpeed_ReturnChannel_Higher_14Bits = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.btn_USIHighSpeedTransferChannel = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TabFunctiongenerator = New System.Windows.Forms.TabPage()
        Me.UserControl_intFunctionGenerator = New Power_Config_Advanced.uc_intFunctionGenerator()
        Me.TabModule_Parameter = New System.Windows.Forms.TabPage()
        Me.MuxControlDAC1 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC4 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC2 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC3 = New ACU_Controls.MuxControl()
        Me.btn_WriteDACConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_DAC4Configuration = New System.Windows.Forms.Label()
        Me.lbl_DAC3Configuration = New System.Windows.Forms.Label()
        Me.lbl_DAC2Configuration = New System.Windows.Forms.Label()
        Me.lbl_DACConfiguration = New System.Windows.Forms.Label()
        Me.lbl_DAC1Configuration = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.lbl_DACOffset = New System.Windows.Forms.Label()
        Me.tbo_DACGain_4 = New System.Windows.Forms.TextBox()
        Me.tbo_DACGain_3 = New System.Windows.Forms.TextBox()
        Me.tbo_DACGain_1 = New System.Windows.Forms.TextBox()
        Me.tbo_DACGain_2 = New System.Windows.Forms.TextBox()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.tbo_DACOffset_4 = New System.Windows.Forms.TextBox()
        Me.tbo_DACOffset_3 = New System.Windows.Forms.TextBox()
        Me.tbo_DACOffset_1 = New System.Windows.Forms.TextBox()
        Me.tbo_DACOffset_2 = New System.Windows.Forms.TextBox()
        Me.TabInterlock_Configuration.SuspendLayout()
        Me.TabIC_HAUS_Configuration.SuspendLayout()
        Me.TabCalibrate.SuspendLayout()
        Me.tabctl_ADCDACIOModule.SuspendLayout()
        Me.TabEnvironment_data.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabController_Configuration.SuspendLayout()
        Me.TabUSI_Highspeed_Configuration.SuspendLayout()
        Me.TabFunctiongenerator.SuspendLayout()
        Me.TabModule_Parameter.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerXXXms
        '
        Me.TimerXXXms.Interval = 500
        '
        'TabInterlock_Configuration
        '
        Me.TabInterlock_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabInterlock_Configuration.Controls.Add(Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Me.TabInterlock_Configuration.Controls.Add(Me.InterlocklistControl)
        Me.TabInterlock_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlock_Configuration.Name = "TabInterlock_Configuration"
        Me.TabInterlock_Configuration.Size = New System.Drawing.Size(1085, 696)
        Me.TabInterlock_Configuration.TabIndex = 3
        Me.TabInterlock_Configuration.Text = "Interlock configuration"
        '
        'btn_WriteInterlockMasksConfigurationIntoModuleRAM
        '
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Location = New System.Drawing.Point(864, 304)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Name = "btn_WriteInterlockMasksConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Size = New System.Drawing.Size(114, 47)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.TabIndex = 4
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Text = "Write interlock masks configuration into module RAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(51, 14)
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.pbCaptureMemorizedInterlock = False
        Me.InterlocklistControl.pbCapturePendingInterlock = False
        Me.InterlocklistControl.pbchk_NewInterlockModel_Checked = False
        Me.InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        Me.InterlocklistControl.pbInterlockComparatorValuePositive = False
        Me.InterlocklistControl.pbInterlockConnectedToTripline1 = False
        Me.InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        Me.InterlocklistControl.pbInterlockNotMemorized = False
        Me.InterlocklistControl.pbInterlockNotPending = False
        Me.InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        Me.InterlocklistControl.pbUserChangedControlSettings = False
        Me.InterlocklistControl.piInterlockBitNumberForExternalControllerLock = -1
        Me.InterlocklistControl.piInterlockBitNumberForMainContactor = -1
        Me.InterlocklistControl.piInterlockBitNumberForModuleControllerLock = -1
        Me.InterlocklistControl.piInterlockBitNumberForPSS = -1
        Me.InterlocklistControl.piInterlockType = CType(0, Byte)
        Me.InterlocklistControl.piMaxNumberOfTripLines = 1
        Me.InterlocklistControl.plInterlockComparatorFilterModuleID = CType(0, Long)
        Me.InterlocklistControl.psInterlockName = Nothing
        Me.InterlocklistControl.psInterlockNamePreFix = ""
        Me.InterlocklistControl.psInterlockTFTDisplayedName = Nothing
        Me.InterlocklistControl.Size = New System.Drawing.Size(807, 571)
        Me.InterlocklistControl.TabIndex = 2
        '
        'TabIC_HAUS_Configuration
        '
        Me.TabIC_HAUS_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_NmbOfIgnoredADCResultOutputs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_HintHeadline)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_HintContent)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_UseMultiplexer)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.tbo_NmbOfIgnoredADCResultOutputs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ADCMuxChannel4)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ADCMuxChannel1)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ADCMuxChannel2)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ADCMuxChannel3)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.btn_WriteICJXConfiguartionIntoModuleRAM)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_frequenzy)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble0LEDs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble1LEDs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble2LEDs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble0Bits)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble1Bits)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble2Bits)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.ctr_ICJXIOBitsNibble0)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.ctr_ICJXIOBitsNibble1)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.ctr_ICJXIOBitsNibble2)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble0)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble1)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble2)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.ctr_ICJXIOBitsNibble3)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble3LEDs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble3Bits)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble3)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXIOModeNibble1)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXIOModeNibble3)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXIOModeNibble2)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXIOModeNibble0)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ADCMultiplexerOnExtensionBorad)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJXIOConfiguration)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.btn_Read_IO_StageValuesFromInputPorts)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_FlashingLEDs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXRunsIndependently)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJX_Nibble3)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJX_Nibble2)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJX_Nibble1)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJX_Nibble0)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.bl_ICJX_IOStageConfiguration)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard)
        Me.TabIC_HAUS_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.TabIC_HAUS_Configuration.Name = "TabIC_HAUS_Configuration"
        Me.TabIC_HAUS_Configuration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIC_HAUS_Configuration.Size = New System.Drawing.Size(1085, 696)
        Me.TabIC_HAUS_Configuration.TabIndex = 2
        Me.TabIC_HAUS_Configuration.Text = "IC-JX Inputs/Outputs"
        '
        'lbl_NmbOfIgnoredADCResultOutputs
        '
        Me.lbl_NmbOfIgnoredADCResultOutputs.AutoSize = True
        Me.lbl_NmbOfIgnoredADCResultOutputs.Location = New System.Drawing.Point(455, 173)
        Me.lbl_NmbOfIgnoredADCResultOutputs.Name = "lbl_NmbOfIgnoredADCResultOutputs"
        Me.lbl_NmbOfIgnoredADCResultOutputs.Size = New System.Drawing.Size(217, 26)
        Me.lbl_NmbOfIgnoredADCResultOutputs.TabIndex = 466
        Me.lbl_NmbOfIgnoredADCResultOutputs.Text = "Number of ignored ADC result output values " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "after multiplexer switching (1-255)"
        '
        'lbl_HintHeadline
        '
        Me.lbl_HintHeadline.AutoSize = True
        Me.lbl_HintHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HintHeadline.Location = New System.Drawing.Point(410, 220)
        Me.lbl_HintHeadline.Name = "lbl_HintHeadline"
        Me.lbl_HintHeadline.Size = New System.Drawing.Size(39, 16)
        Me.lbl_HintHeadline.TabIndex = 460
        Me.lbl_HintHeadline.Text = "Hint:"
        '
        'lbl_HintContent
        '
        Me.lbl_HintContent.AutoSize = True
        Me.lbl_HintContent.Location = New System.Drawing.Point(410, 237)
        Me.lbl_HintContent.Name = "lbl_HintContent"
        Me.lbl_HintContent.Size = New System.Drawing.Size(247, 39)
        Me.lbl_HintContent.TabIndex = 438
        Me.lbl_HintContent.Text = "Depending on the selected multiplexer channels, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the actual values " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "of the multiplexed ADC channels " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "are displayed on the ""Environment data"" tab. "
        '
        'chk_UseMultiplexer
        '
        Me.chk_UseMultiplexer.AutoSize = True
        Me.chk_UseMultiplexer.Location = New System.Drawing.Point(391, 54)
        Me.chk_UseMultiplexer.Name = "chk_UseMultiplexer"
        Me.chk_UseMultiplexer.Size = New System.Drawing.Size(98, 17)
        Me.chk_UseMultiplexer.TabIndex = 436
        Me.chk_UseMultiplexer.Text = "Use Multiplexer"
        Me.chk_UseMultiplexer.UseVisualStyleBackColor = True
        '
        'tbo_NmbOfIgnoredADCResultOutputs
        '
        Me.tbo_NmbOfIgnoredADCResultOutputs.Location = New System.Drawing.Point(413, 173)
        Me.tbo_NmbOfIgnoredADCResultOutputs.Name = "tbo_NmbOfIgnoredADCResultOutputs"
        Me.tbo_NmbOfIgnoredADCResultOutputs.Size = New System.Drawing.Size(32, 20)
        Me.tbo_NmbOfIgnoredADCResultOutputs.TabIndex = 438
        Me.tbo_NmbOfIgnoredADCResultOutputs.Text = "16"
        '
        'chk_ADCMuxChannel4
        '
        Me.chk_ADCMuxChannel4.AutoSize = True
        Me.chk_ADCMuxChannel4.Location = New System.Drawing.Point(413, 150)
        Me.chk_ADCMuxChannel4.Name = "chk_ADCMuxChannel4"
        Me.chk_ADCMuxChannel4.Size = New System.Drawing.Size(219, 17)
        Me.chk_ADCMuxChannel4.TabIndex = 442
        Me.chk_ADCMuxChannel4.Text = "Channel 4 (maybe not connected in HW)"
        Me.chk_ADCMuxChannel4.UseVisualStyleBackColor = True
        '
        'chk_ADCMuxChannel1
        '
        Me.chk_ADCMuxChannel1.AutoSize = True
        Me.chk_ADCMuxChannel1.Location = New System.Drawing.Point(413, 78)
        Me.chk_ADCMuxChannel1.Name = "chk_ADCMuxChannel1"
        Me.chk_ADCMuxChannel1.Size = New System.Drawing.Size(74, 17)
        Me.chk_ADCMuxChannel1.TabIndex = 439
        Me.chk_ADCMuxChannel1.Text = "Channel 1"
        Me.chk_ADCMuxChannel1.UseVisualStyleBackColor = True
        '
        'chk_ADCMuxChannel2
        '
        Me.chk_ADCMuxChannel2.AutoSize = True
        Me.chk_ADCMuxChannel2.Location = New System.Drawing.Point(413, 102)
        Me.chk_ADCMuxChannel2.Name = "chk_ADCMuxChannel2"
        Me.chk_ADCMuxChannel2.Size = New System.Drawing.Size(219, 17)
        Me.chk_ADCMuxChannel2.TabIndex = 440
        Me.chk_ADCMuxChannel2.Text = "Channel 2 (maybe not connected in HW)"
        Me.chk_ADCMuxChannel2.UseVisualStyleBackColor = True
        '
        'chk_ADCMuxChannel3
        '
        Me.chk_ADCMuxChannel3.AutoSize = True
        Me.chk_ADCMuxChannel3.Location = New System.Drawing.Point(413, 126)
        Me.chk_ADCMuxChannel3.Name = "chk_ADCMuxChannel3"
        Me.chk_ADCMuxChannel3.Size = New System.Drawing.Size(74, 17)
        Me.chk_ADCMuxChannel3.TabIndex = 441
        Me.chk_ADCMuxChannel3.Text = "Channel 3"
        Me.chk_ADCMuxChannel3.UseVisualStyleBackColor = True
        '
        'btn_WriteICJXConfiguartionIntoModuleRAM
        '
        Me.btn_WriteICJXConfiguartionIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteICJXConfiguartionIntoModuleRAM.Location = New System.Drawing.Point(702, 399)
        Me.btn_WriteICJXConfiguartionIntoModuleRAM.Name = "btn_WriteICJXConfiguartionIntoModuleRAM"
        Me.btn_WriteICJXConfiguartionIntoModuleRAM.Size = New System.Drawing.Size(159, 51)
        Me.btn_WriteICJXConfiguartionIntoModuleRAM.TabIndex = 431
        Me.btn_WriteICJXConfiguartionIntoModuleRAM.Text = "Write I/O und mutiplexer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "configuration into module RAM"
        Me.btn_WriteICJXConfiguartionIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_frequenzy
        '
        Me.lbl_frequenzy.AutoSize = True
        Me.lbl_frequenzy.Location = New System.Drawing.Point(649, 258)
        Me.lbl_frequenzy.Name = "lbl_frequenzy"
        Me.lbl_frequenzy.Size = New System.Drawing.Size(0, 13)
        Me.lbl_frequenzy.TabIndex = 459
        '
        'lbl_Nibble0LEDs
        '
        Me.lbl_Nibble0LEDs.AutoSize = True
        Me.lbl_Nibble0LEDs.Location = New System.Drawing.Point(258, 122)
        Me.lbl_Nibble0LEDs.Name = "lbl_Nibble0LEDs"
        Me.lbl_Nibble0LEDs.Size = New System.Drawing.Size(96, 13)
        Me.lbl_Nibble0LEDs.TabIndex = 458
        Me.lbl_Nibble0LEDs.Text = "H26 H27 H28 H29"
        '
        'lbl_Nibble1LEDs
        '
        Me.lbl_Nibble1LEDs.AutoSize = True
        Me.lbl_Nibble1LEDs.Location = New System.Drawing.Point(261, 199)
        Me.lbl_Nibble1LEDs.Name = "lbl_Nibble1LEDs"
        Me.lbl_Nibble1LEDs.Size = New System.Drawing.Size(96, 13)
        Me.lbl_Nibble1LEDs.TabIndex = 457
        Me.lbl_Nibble1LEDs.Text = "H22 H23 H24 H25"
        '
        'lbl_Nibble2LEDs
        '
        Me.lbl_Nibble2LEDs.AutoSize = True
        Me.lbl_Nibble2LEDs.Location = New System.Drawing.Point(266, 276)
        Me.lbl_Nibble2LEDs.Name = "lbl_Nibble2LEDs"
        Me.lbl_Nibble2LEDs.Size = New System.Drawing.Size(87, 13)
        Me.lbl_Nibble2LEDs.TabIndex = 456
        Me.lbl_Nibble2LEDs.Text = "H7  H8  H9  H10"
        '
        'lbl_Nibble0Bits
        '
        Me.lbl_Nibble0Bits.AutoSize = True
        Me.lbl_Nibble0Bits.Location = New System.Drawing.Point(270, 90)
        Me.lbl_Nibble0Bits.Name = "lbl_Nibble0Bits"
        Me.lbl_Nibble0Bits.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Nibble0Bits.TabIndex = 455
        Me.lbl_Nibble0Bits.Text = "4     3     2     1"
        '
        'lbl_Nibble1Bits
        '
        Me.lbl_Nibble1Bits.AutoSize = True
        Me.lbl_Nibble1Bits.Location = New System.Drawing.Point(271, 167)
        Me.lbl_Nibble1Bits.Name = "lbl_Nibble1Bits"
        Me.lbl_Nibble1Bits.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Nibble1Bits.TabIndex = 454
        Me.lbl_Nibble1Bits.Text = "8     7     6     5"
        '
        'lbl_Nibble2Bits
        '
        Me.lbl_Nibble2Bits.AutoSize = True
        Me.lbl_Nibble2Bits.Location = New System.Drawing.Point(268, 244)
        Me.lbl_Nibble2Bits.Name = "lbl_Nibble2Bits"
        Me.lbl_Nibble2Bits.Size = New System.Drawing.Size(79, 13)
        Me.lbl_Nibble2Bits.TabIndex = 453
        Me.lbl_Nibble2Bits.Text = "12   11   10    9"
        '
        'ctr_ICJXIOBitsNibble0
        '
        Me.ctr_ICJXIOBitsNibble0.BackColor = System.Drawing.Color.Transparent
        Me.ctr_ICJXIOBitsNibble0.Location = New System.Drawing.Point(269, 102)
        Me.ctr_ICJXIOBitsNibble0.Name = "ctr_ICJXIOBitsNibble0"
        Me.ctr_ICJXIOBitsNibble0.pbUserEnable = False
        Me.ctr_ICJXIOBitsNibble0.piNibbleValue = 0
        Me.ctr_ICJXIOBitsNibble0.Size = New System.Drawing.Size(80, 20)
        Me.ctr_ICJXIOBitsNibble0.TabIndex = 4
        '
        'ctr_ICJXIOBitsNibble1
        '
        Me.ctr_ICJXIOBitsNibble1.BackColor = System.Drawing.Color.Transparent
        Me.ctr_ICJXIOBitsNibble1.Location = New System.Drawing.Point(269, 179)
        Me.ctr_ICJXIOBitsNibble1.Name = "ctr_ICJXIOBitsNibble1"
        Me.ctr_ICJXIOBitsNibble1.pbUserEnable = False
        Me.ctr_ICJXIOBitsNibble1.piNibbleValue = 0
        Me.ctr_ICJXIOBitsNibble1.Size = New System.Drawing.Size(80, 20)
        Me.ctr_ICJXIOBitsNibble1.TabIndex = 4
        '
        'ctr_ICJXIOBitsNibble2
        '
        Me.ctr_ICJXIOBitsNibble2.BackColor = System.Drawing.Color.Transparent
        Me.ctr_ICJXIOBitsNibble2.Location = New System.Drawing.Point(269, 256)
        Me.ctr_ICJXIOBitsNibble2.Name = "ctr_ICJXIOBitsNibble2"
        Me.ctr_ICJXIOBitsNibble2.pbUserEnable = False
        Me.ctr_ICJXIOBitsNibble2.piNibbleValue = 0
        Me.ctr_ICJXIOBitsNibble2.Size = New System.Drawing.Size(80, 20)
        Me.ctr_ICJXIOBitsNibble2.TabIndex = 4
        '
        'lbl_Nibble0
        '
        Me.lbl_Nibble0.AutoSize = True
        Me.lbl_Nibble0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Nibble0.Location = New System.Drawing.Point(59, 73)
        Me.lbl_Nibble0.Name = "lbl_Nibble0"
        Me.lbl_Nibble0.Size = New System.Drawing.Size(140, 13)
        Me.lbl_Nibble0.TabIndex = 450
        Me.lbl_Nibble0.Text = "Nibble 0 I/O Stage 4..1"
        '
        'lbl_Nibble1
        '
        Me.lbl_Nibble1.AutoSize = True
        Me.lbl_Nibble1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Nibble1.Location = New System.Drawing.Point(59, 150)
        Me.lbl_Nibble1.Name = "lbl_Nibble1"
        Me.lbl_Nibble1.Size = New System.Drawing.Size(140, 13)
        Me.lbl_Nibble1.TabIndex = 449
        Me.lbl_Nibble1.Text = "Nibble 1 I/O Stage 8..5"
        '
        'lbl_Nibble2
        '
        Me.lbl_Nibble2.AutoSize = True
        Me.lbl_Nibble2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Nibble2.Location = New System.Drawing.Point(59, 227)
        Me.lbl_Nibble2.Name = "lbl_Nibble2"
        Me.lbl_Nibble2.Size = New System.Drawing.Size(147, 13)
        Me.lbl_Nibble2.TabIndex = 452
        Me.lbl_Nibble2.Text = "Nibble 2 I/O Stage 12..9"
        '
        'ctr_ICJXIOBitsNibble3
        '
        Me.ctr_ICJXIOBitsNibble3.BackColor = System.Drawing.Color.Transparent
        Me.ctr_ICJXIOBitsNibble3.Location = New System.Drawing.Point(269, 333)
        Me.ctr_ICJXIOBitsNibble3.Name = "ctr_ICJXIOBitsNibble3"
        Me.ctr_ICJXIOBitsNibble3.pbUserEnable = False
        Me.ctr_ICJXIOBitsNibble3.piNibbleValue = 0
        Me.ctr_ICJXIOBitsNibble3.Size = New System.Drawing.Size(80, 20)
        Me.ctr_ICJXIOBitsNibble3.TabIndex = 4
        '
        'lbl_Nibble3LEDs
        '
        Me.lbl_Nibble3LEDs.AutoSize = True
        Me.lbl_Nibble3LEDs.Location = New System.Drawing.Point(269, 353)
        Me.lbl_Nibble3LEDs.Name = "lbl_Nibble3LEDs"
        Me.lbl_Nibble3LEDs.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Nibble3LEDs.TabIndex = 451
        Me.lbl_Nibble3LEDs.Text = "H3  H4  H5  H6"
        '
        'lbl_Nibble3Bits
        '
        Me.lbl_Nibble3Bits.AutoSize = True
        Me.lbl_Nibble3Bits.Location = New System.Drawing.Point(268, 321)
        Me.lbl_Nibble3Bits.Name = "lbl_Nibble3Bits"
        Me.lbl_Nibble3Bits.Size = New System.Drawing.Size(79, 13)
        Me.lbl_Nibble3Bits.TabIndex = 449
        Me.lbl_Nibble3Bits.Text = "16   15   14  13"
        '
        'lbl_Nibble3
        '
        Me.lbl_Nibble3.AutoSize = True
        Me.lbl_Nibble3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Nibble3.Location = New System.Drawing.Point(59, 304)
        Me.lbl_Nibble3.Name = "lbl_Nibble3"
        Me.lbl_Nibble3.Size = New System.Drawing.Size(154, 13)
        Me.lbl_Nibble3.TabIndex = 448
        Me.lbl_Nibble3.Text = "Nibble 3 I/O Stage 16..13"
        '
        'chk_ICJXIOModeNibble1
        '
        Me.chk_ICJXIOModeNibble1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ICJXIOModeNibble1.BackColor = System.Drawing.Color.LightCoral
        Me.chk_ICJXIOModeNibble1.Location = New System.Drawing.Point(62, 167)
        Me.chk_ICJXIOModeNibble1.Name = "chk_ICJXIOModeNibble1"
        Me.chk_ICJXIOModeNibble1.Size = New System.Drawing.Size(126, 43)
        Me.chk_ICJXIOModeNibble1.TabIndex = 8
        Me.chk_ICJXIOModeNibble1.Text = "Port 1 = Output"
        Me.chk_ICJXIOModeNibble1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ICJXIOModeNibble1.UseVisualStyleBackColor = False
        '
        'chk_ICJXIOModeNibble3
        '
        Me.chk_ICJXIOModeNibble3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ICJXIOModeNibble3.BackColor = System.Drawing.Color.LightCoral
        Me.chk_ICJXIOModeNibble3.Location = New System.Drawing.Point(62, 321)
        Me.chk_ICJXIOModeNibble3.Name = "chk_ICJXIOModeNibble3"
        Me.chk_ICJXIOModeNibble3.Size = New System.Drawing.Size(126, 45)
        Me.chk_ICJXIOModeNibble3.TabIndex = 8
        Me.chk_ICJXIOModeNibble3.Text = "Port 3 = Output"
        Me.chk_ICJXIOModeNibble3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ICJXIOModeNibble3.UseVisualStyleBackColor = False
        '
        'chk_ICJXIOModeNibble2
        '
        Me.chk_ICJXIOModeNibble2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ICJXIOModeNibble2.BackColor = System.Drawing.Color.LightCoral
        Me.chk_ICJXIOModeNibble2.Location = New System.Drawing.Point(62, 244)
        Me.chk_ICJXIOModeNibble2.Name = "chk_ICJXIOModeNibble2"
        Me.chk_ICJXIOModeNibble2.Size = New System.Drawing.Size(126, 45)
        Me.chk_ICJXIOModeNibble2.TabIndex = 8
        Me.chk_ICJXIOModeNibble2.Text = "Port 2 = Output"
        Me.chk_ICJXIOModeNibble2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ICJXIOModeNibble2.UseVisualStyleBackColor = False
        '
        'chk_ICJXIOModeNibble0
        '
        Me.chk_ICJXIOModeNibble0.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ICJXIOModeNibble0.BackColor = System.Drawing.Color.LightCoral
        Me.chk_ICJXIOModeNibble0.Location = New System.Drawing.Point(62, 90)
        Me.chk_ICJXIOModeNibble0.Name = "chk_ICJXIOModeNibble0"
        Me.chk_ICJXIOModeNibble0.Size = New System.Drawing.Size(126, 45)
        Me.chk_ICJXIOModeNibble0.TabIndex = 8
        Me.chk_ICJXIOModeNibble0.Text = "Port 0 = Output"
        Me.chk_ICJXIOModeNibble0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ICJXIOModeNibble0.UseVisualStyleBackColor = False
        '
        'lbl_ADCMultiplexerOnExtensionBorad
        '
        Me.lbl_ADCMultiplexerOnExtensionBorad.AutoEllipsis = True
        Me.lbl_ADCMultiplexerOnExtensionBorad.AutoSize = True
        Me.lbl_ADCMultiplexerOnExtensionBorad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCMultiplexerOnExtensionBorad.Location = New System.Drawing.Point(386, 14)
        Me.lbl_ADCMultiplexerOnExtensionBorad.Name = "lbl_ADCMultiplexerOnExtensionBorad"
        Me.lbl_ADCMultiplexerOnExtensionBorad.Size = New System.Drawing.Size(208, 13)
        Me.lbl_ADCMultiplexerOnExtensionBorad.TabIndex = 445
        Me.lbl_ADCMultiplexerOnExtensionBorad.Text = "ADC multiplexer on extension board"
        '
        'lbl_ICJXIOConfiguration
        '
        Me.lbl_ICJXIOConfiguration.AutoSize = True
        Me.lbl_ICJXIOConfiguration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ICJXIOConfiguration.Location = New System.Drawing.Point(58, 14)
        Me.lbl_ICJXIOConfiguration.Name = "lbl_ICJXIOConfiguration"
        Me.lbl_ICJXIOConfiguration.Size = New System.Drawing.Size(173, 13)
        Me.lbl_ICJXIOConfiguration.TabIndex = 444
        Me.lbl_ICJXIOConfiguration.Text = "IC-JX I/O stage configuration"
        '
        'btn_Read_IO_StageValuesFromInputPorts
        '
        Me.btn_Read_IO_StageValuesFromInputPorts.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Read_IO_StageValuesFromInputPorts.Location = New System.Drawing.Point(223, 399)
        Me.btn_Read_IO_StageValuesFromInputPorts.Name = "btn_Read_IO_StageValuesFromInputPorts"
        Me.btn_Read_IO_StageValuesFromInputPorts.Size = New System.Drawing.Size(126, 45)
        Me.btn_Read_IO_StageValuesFromInputPorts.TabIndex = 432
        Me.btn_Read_IO_StageValuesFromInputPorts.Text = "Read I/O stage values from input ports"
        Me.btn_Read_IO_StageValuesFromInputPorts.UseVisualStyleBackColor = True
        '
        'chk_FlashingLEDs
        '
        Me.chk_FlashingLEDs.AutoSize = True
        Me.chk_FlashingLEDs.Location = New System.Drawing.Point(272, 54)
        Me.chk_FlashingLEDs.Name = "chk_FlashingLEDs"
        Me.chk_FlashingLEDs.Size = New System.Drawing.Size(94, 17)
        Me.chk_FlashingLEDs.TabIndex = 434
        Me.chk_FlashingLEDs.Text = "Flashing LEDs"
        Me.chk_FlashingLEDs.UseVisualStyleBackColor = True
        '
        'chk_ICJXRunsIndependently
        '
        Me.chk_ICJXRunsIndependently.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ICJXRunsIndependently.BackColor = System.Drawing.Color.LightGreen
        Me.chk_ICJXRunsIndependently.Location = New System.Drawing.Point(61, 399)
        Me.chk_ICJXRunsIndependently.Name = "chk_ICJXRunsIndependently"
        Me.chk_ICJXRunsIndependently.Size = New System.Drawing.Size(126, 45)
        Me.chk_ICJXRunsIndependently.TabIndex = 435
        Me.chk_ICJXRunsIndependently.Text = "IC-JX runs independently"
        Me.chk_ICJXRunsIndependently.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ICJXRunsIndependently.UseVisualStyleBackColor = False
        '
        'lbl_ICJX_Nibble3
        '
        Me.lbl_ICJX_Nibble3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ICJX_Nibble3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ICJX_Nibble3.Location = New System.Drawing.Point(59, 311)
        Me.lbl_ICJX_Nibble3.Name = "lbl_ICJX_Nibble3"
        Me.lbl_ICJX_Nibble3.Size = New System.Drawing.Size(306, 65)
        Me.lbl_ICJX_Nibble3.TabIndex = 510
        '
        'lbl_ICJX_Nibble2
        '
        Me.lbl_ICJX_Nibble2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ICJX_Nibble2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ICJX_Nibble2.Location = New System.Drawing.Point(59, 234)
        Me.lbl_ICJX_Nibble2.Name = "lbl_ICJX_Nibble2"
        Me.lbl_ICJX_Nibble2.Size = New System.Drawing.Size(306, 65)
        Me.lbl_ICJX_Nibble2.TabIndex = 511
        '
        'lbl_ICJX_Nibble1
        '
        Me.lbl_ICJX_Nibble1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ICJX_Nibble1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ICJX_Nibble1.Location = New System.Drawing.Point(59, 157)
        Me.lbl_ICJX_Nibble1.Name = "lbl_ICJX_Nibble1"
        Me.lbl_ICJX_Nibble1.Size = New System.Drawing.Size(306, 65)
        Me.lbl_ICJX_Nibble1.TabIndex = 509
        '
        'lbl_ICJX_Nibble0
        '
        Me.lbl_ICJX_Nibble0.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ICJX_Nibble0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ICJX_Nibble0.Location = New System.Drawing.Point(59, 80)
        Me.lbl_ICJX_Nibble0.Name = "lbl_ICJX_Nibble0"
        Me.lbl_ICJX_Nibble0.Size = New System.Drawing.Size(306, 65)
        Me.lbl_ICJX_Nibble0.TabIndex = 507
        '
        'bl_ICJX_IOStageConfiguration
        '
        Me.bl_ICJX_IOStageConfiguration.BackColor = System.Drawing.Color.Transparent
        Me.bl_ICJX_IOStageConfiguration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bl_ICJX_IOStageConfiguration.Location = New System.Drawing.Point(54, 30)
        Me.bl_ICJX_IOStageConfiguration.Name = "bl_ICJX_IOStageConfiguration"
        Me.bl_ICJX_IOStageConfiguration.Size = New System.Drawing.Size(316, 420)
        Me.bl_ICJX_IOStageConfiguration.TabIndex = 508
        '
        'lbl_ICJX_ADCMultiplexerOnExtensionBoard
        '
        Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard.Location = New System.Drawing.Point(380, 30)
        Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard.Name = "lbl_ICJX_ADCMultiplexerOnExtensionBoard"
        Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard.Size = New System.Drawing.Size(316, 420)
        Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard.TabIndex = 512
        '
        'TabCalibrate
        '
        Me.TabCalibrate.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabCalibrate.Controls.Add(Me.UserControl_ADCCalibration)
        Me.TabCalibrate.Location = New System.Drawing.Point(4, 22)
        Me.TabCalibrate.Name = "TabCalibrate"
        Me.TabCalibrate.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCalibrate.Size = New System.Drawing.Size(1085, 696)
        Me.TabCalibrate.TabIndex = 1
        Me.TabCalibrate.Text = "ADC calibration"
        '
        'UserControl_ADCCalibration
        '
        Me.UserControl_ADCCalibration.Location = New System.Drawing.Point(101, 51)
        Me.UserControl_ADCCalibration.Name = "UserControl_ADCCalibration"
        Me.UserControl_ADCCalibration.Size = New System.Drawing.Size(855, 589)
        Me.UserControl_ADCCalibration.TabIndex = 0
        '
        'tabctl_ADCDACIOModule
        '
        Me.tabctl_ADCDACIOModule.Controls.Add(Me.TabEnvironment_data)
        Me.tabctl_ADCDACIOModule.Controls.Add(Me.TabIC_HAUS_Configuration)
        Me.tabctl_ADCDACIOModule.Controls.Add(Me.TabInterlock_Configuration)
        Me.tabctl_ADCDACIOModule.Controls.Add(Me.TabController_Configuration)
        Me.tabctl_ADCDACIOModule.Controls.Add(Me.TabUSI_Highspeed_Configuration)
        Me.tabctl_ADCDACIOModule.Controls.Add(Me.TabFunctiongenerator)
        Me.tabctl_ADCDACIOModule.Controls.Add(Me.TabModule_Parameter)
        Me.tabctl_ADCDACIOModule.Controls.Add(Me.TabCalibrate)
        Me.tabctl_ADCDACIOModule.Location = New System.Drawing.Point(12, 12)
        Me.tabctl_ADCDACIOModule.Name = "tabctl_ADCDACIOModule"
        Me.tabctl_ADCDACIOModule.SelectedIndex = 0
        Me.tabctl_ADCDACIOModule.Size = New System.Drawing.Size(1093, 722)
        Me.tabctl_ADCDACIOModule.TabIndex = 114
        '
        'TabEnvironment_data
        '
        Me.TabEnvironment_data.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputB)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputA)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleSerialNumberHeadline)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleSerialNumber)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleName)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ADCValueChannel4)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ADCValueChannel3)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ADCValueChannel2)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ADCValueChannel1)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_MuxedADCValueChannel4)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_MuxedADCValueChannel2)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_MuxedADCValueChannel3)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_MuxedADCValueChannel1)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_MuxedADCValues)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputValues)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Comparator)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorNegative)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorPositive)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputD)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputC)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputValueD)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputValueC)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputValueB)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputValueA)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ADCValue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ActualValueADC)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorThresholdPositive)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorInputPositive)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorThresholdNegative)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorInputNegative)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorMeassuredInputalue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorThreshold)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_USIInHighspeed)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleReady)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_PSSActive)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ExtControllerLock)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_MainContactorClosed)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ControllerEnable)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_CheckSum)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Interlocks)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_PSUStatus)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Status)
        Me.TabEnvironment_data.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironment_data.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironment_data.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos5_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_DigitalRegulatorTemperatureValue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogRegulatorTemperatureValue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos5_0V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_SupplyAnalog)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_SuppliesDigital)
        Me.TabEnvironment_data.Controls.Add(Me.PictureBox1)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ADCValue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_MultiplexedADCValues)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_Comparator)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_AnalogInputValues)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_DigitalSupplies)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_AnalogSupplies)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ModuleSerialNumber)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ModuleName)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_Status)
        Me.TabEnvironment_data.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironment_data.Name = "TabEnvironment_data"
        Me.TabEnvironment_data.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironment_data.Size = New System.Drawing.Size(1085, 696)
        Me.TabEnvironment_data.TabIndex = 0
        Me.TabEnvironment_data.Text = "Environment data"
        '
        'lbl_AnalogInputB
        '
        Me.lbl_AnalogInputB.AutoSize = True
        Me.lbl_AnalogInputB.Location = New System.Drawing.Point(116, 426)
        Me.lbl_AnalogInputB.Name = "lbl_AnalogInputB"
        Me.lbl_AnalogInputB.Size = New System.Drawing.Size(59, 13)
        Me.lbl_AnalogInputB.TabIndex = 263
        Me.lbl_AnalogInputB.Text = "B (Pin 3, 4)"
        '
        'lbl_AnalogInputA
        '
        Me.lbl_AnalogInputA.AutoSize = True
        Me.lbl_AnalogInputA.Location = New System.Drawing.Point(116, 404)
        Me.lbl_AnalogInputA.Name = "lbl_AnalogInputA"
        Me.lbl_AnalogInputA.Size = New System.Drawing.Size(59, 13)
        Me.lbl_AnalogInputA.TabIndex = 262
        Me.lbl_AnalogInputA.Text = "A (Pin 1, 2)"
        '
        'lbl_ModuleSerialNumberHeadline
        '
        Me.lbl_ModuleSerialNumberHeadline.AutoSize = True
        Me.lbl_ModuleSerialNumberHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleSerialNumberHeadline.Location = New System.Drawing.Point(827, 152)
        Me.lbl_ModuleSerialNumberHeadline.Name = "lbl_ModuleSerialNumberHeadline"
        Me.lbl_ModuleSerialNumberHeadline.Size = New System.Drawing.Size(127, 13)
        Me.lbl_ModuleSerialNumberHeadline.TabIndex = 287
        Me.lbl_ModuleSerialNumberHeadline.Text = "Module serial number"
        '
        'lbl_ModuleSerialNumber
        '
        Me.lbl_ModuleSerialNumber.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleSerialNumber.Location = New System.Drawing.Point(830, 167)
        Me.lbl_ModuleSerialNumber.Name = "lbl_ModuleSerialNumber"
        Me.lbl_ModuleSerialNumber.Size = New System.Drawing.Size(150, 20)
        Me.lbl_ModuleSerialNumber.TabIndex = 286
        Me.lbl_ModuleSerialNumber.Text = "- - -"
        Me.lbl_ModuleSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.AutoSize = True
        Me.lbl_ModuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleName.Location = New System.Drawing.Point(827, 107)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ModuleName.TabIndex = 275
        Me.lbl_ModuleName.Text = "Module name"
        '
        'lbl_ADCValueChannel4
        '
        Me.lbl_ADCValueChannel4.Location = New System.Drawing.Point(114, 266)
        Me.lbl_ADCValueChannel4.Name = "lbl_ADCValueChannel4"
        Me.lbl_ADCValueChannel4.Size = New System.Drawing.Size(30, 13)
        Me.lbl_ADCValueChannel4.TabIndex = 274
        Me.lbl_ADCValueChannel4.Text = "CH4"
        Me.lbl_ADCValueChannel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCValueChannel3
        '
        Me.lbl_ADCValueChannel3.Enabled = False
        Me.lbl_ADCValueChannel3.Location = New System.Drawing.Point(114, 240)
        Me.lbl_ADCValueChannel3.Name = "lbl_ADCValueChannel3"
        Me.lbl_ADCValueChannel3.Size = New System.Drawing.Size(30, 13)
        Me.lbl_ADCValueChannel3.TabIndex = 273
        Me.lbl_ADCValueChannel3.Text = "CH3"
        Me.lbl_ADCValueChannel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCValueChannel2
        '
        Me.lbl_ADCValueChannel2.Enabled = False
        Me.lbl_ADCValueChannel2.Location = New System.Drawing.Point(114, 214)
        Me.lbl_ADCValueChannel2.Name = "lbl_ADCValueChannel2"
        Me.lbl_ADCValueChannel2.Size = New System.Drawing.Size(30, 13)
        Me.lbl_ADCValueChannel2.TabIndex = 272
        Me.lbl_ADCValueChannel2.Text = "CH2"
        Me.lbl_ADCValueChannel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCValueChannel1
        '
        Me.lbl_ADCValueChannel1.Enabled = False
        Me.lbl_ADCValueChannel1.Location = New System.Drawing.Point(114, 188)
        Me.lbl_ADCValueChannel1.Name = "lbl_ADCValueChannel1"
        Me.lbl_ADCValueChannel1.Size = New System.Drawing.Size(30, 13)
        Me.lbl_ADCValueChannel1.TabIndex = 269
        Me.lbl_ADCValueChannel1.Text = "CH1"
        Me.lbl_ADCValueChannel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MuxedADCValueChannel4
        '
        Me.lbl_MuxedADCValueChannel4.BackColor = System.Drawing.Color.White
        Me.lbl_MuxedADCValueChannel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MuxedADCValueChannel4.Enabled = False
        Me.lbl_MuxedADCValueChannel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MuxedADCValueChannel4.Location = New System.Drawing.Point(167, 260)
        Me.lbl_MuxedADCValueChannel4.Name = "lbl_MuxedADCValueChannel4"
        Me.lbl_MuxedADCValueChannel4.Size = New System.Drawing.Size(109, 14)
        Me.lbl_MuxedADCValueChannel4.TabIndex = 256
        Me.lbl_MuxedADCValueChannel4.Text = "- - -"
        Me.lbl_MuxedADCValueChannel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MuxedADCValueChannel2
        '
        Me.lbl_MuxedADCValueChannel2.BackColor = System.Drawing.Color.White
        Me.lbl_MuxedADCValueChannel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MuxedADCValueChannel2.Enabled = False
        Me.lbl_MuxedADCValueChannel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MuxedADCValueChannel2.Location = New System.Drawing.Point(167, 208)
        Me.lbl_MuxedADCValueChannel2.Name = "lbl_MuxedADCValueChannel2"
        Me.lbl_MuxedADCValueChannel2.Size = New System.Drawing.Size(109, 14)
        Me.lbl_MuxedADCValueChannel2.TabIndex = 254
        Me.lbl_MuxedADCValueChannel2.Text = "- - -"
        Me.lbl_MuxedADCValueChannel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MuxedADCValueChannel3
        '
        Me.lbl_MuxedADCValueChannel3.BackColor = System.Drawing.Color.White
        Me.lbl_MuxedADCValueChannel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MuxedADCValueChannel3.Enabled = False
        Me.lbl_MuxedADCValueChannel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MuxedADCValueChannel3.Location = New System.Drawing.Point(167, 234)
        Me.lbl_MuxedADCValueChannel3.Name = "lbl_MuxedADCValueChannel3"
        Me.lbl_MuxedADCValueChannel3.Size = New System.Drawing.Size(109, 14)
        Me.lbl_MuxedADCValueChannel3.TabIndex = 252
        Me.lbl_MuxedADCValueChannel3.Text = "- - -"
        Me.lbl_MuxedADCValueChannel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MuxedADCValueChannel1
        '
        Me.lbl_MuxedADCValueChannel1.BackColor = System.Drawing.Color.White
        Me.lbl_MuxedADCValueChannel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MuxedADCValueChannel1.Enabled = False
        Me.lbl_MuxedADCValueChannel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MuxedADCValueChannel1.Location = New System.Drawing.Point(167, 182)
        Me.lbl_MuxedADCValueChannel1.Name = "lbl_MuxedADCValueChannel1"
        Me.lbl_MuxedADCValueChannel1.Size = New System.Drawing.Size(109, 14)
        Me.lbl_MuxedADCValueChannel1.TabIndex = 250
        Me.lbl_MuxedADCValueChannel1.Text = "- - -"
        Me.lbl_MuxedADCValueChannel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MuxedADCValues
        '
        Me.lbl_MuxedADCValues.AutoSize = True
        Me.lbl_MuxedADCValues.Enabled = False
        Me.lbl_MuxedADCValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MuxedADCValues.Location = New System.Drawing.Point(116, 168)
        Me.lbl_MuxedADCValues.Name = "lbl_MuxedADCValues"
        Me.lbl_MuxedADCValues.Size = New System.Drawing.Size(142, 13)
        Me.lbl_MuxedADCValues.TabIndex = 251
        Me.lbl_MuxedADCValues.Text = "Multiplexed ADC Values"
        Me.lbl_MuxedADCValues.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_AnalogInputValues
        '
        Me.lbl_AnalogInputValues.AutoSize = True
        Me.lbl_AnalogInputValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AnalogInputValues.Location = New System.Drawing.Point(116, 381)
        Me.lbl_AnalogInputValues.Name = "lbl_AnalogInputValues"
        Me.lbl_AnalogInputValues.Size = New System.Drawing.Size(146, 13)
        Me.lbl_AnalogInputValues.TabIndex = 271
        Me.lbl_AnalogInputValues.Text = "Analog input values (X4)"
        Me.lbl_AnalogInputValues.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Comparator
        '
        Me.lbl_Comparator.AutoSize = True
        Me.lbl_Comparator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator.Location = New System.Drawing.Point(116, 297)
        Me.lbl_Comparator.Name = "lbl_Comparator"
        Me.lbl_Comparator.Size = New System.Drawing.Size(71, 13)
        Me.lbl_Comparator.TabIndex = 270
        Me.lbl_Comparator.Text = "Comparator"
        Me.lbl_Comparator.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ComparatorNegative
        '
        Me.lbl_ComparatorNegative.AutoSize = True
        Me.lbl_ComparatorNegative.Location = New System.Drawing.Point(115, 349)
        Me.lbl_ComparatorNegative.Name = "lbl_ComparatorNegative"
        Me.lbl_ComparatorNegative.Size = New System.Drawing.Size(50, 13)
        Me.lbl_ComparatorNegative.TabIndex = 267
        Me.lbl_ComparatorNegative.Text = "Negative"
        '
        'lbl_ComparatorPositive
        '
        Me.lbl_ComparatorPositive.AutoSize = True
        Me.lbl_ComparatorPositive.Location = New System.Drawing.Point(115, 327)
        Me.lbl_ComparatorPositive.Name = "lbl_ComparatorPositive"
        Me.lbl_ComparatorPositive.Size = New System.Drawing.Size(44, 13)
        Me.lbl_ComparatorPositive.TabIndex = 266
        Me.lbl_ComparatorPositive.Text = "Positive"
        '
        'lbl_AnalogInputD
        '
        Me.lbl_AnalogInputD.AutoSize = True
        Me.lbl_AnalogInputD.Location = New System.Drawing.Point(116, 470)
        Me.lbl_AnalogInputD.Name = "lbl_AnalogInputD"
        Me.lbl_AnalogInputD.Size = New System.Drawing.Size(60, 13)
        Me.lbl_AnalogInputD.TabIndex = 265
        Me.lbl_AnalogInputD.Text = "D (Pin 7, 8)"
        '
        'lbl_AnalogInputC
        '
        Me.lbl_AnalogInputC.AutoSize = True
        Me.lbl_AnalogInputC.Location = New System.Drawing.Point(116, 448)
        Me.lbl_AnalogInputC.Name = "lbl_AnalogInputC"
        Me.lbl_AnalogInputC.Size = New System.Drawing.Size(59, 13)
        Me.lbl_AnalogInputC.TabIndex = 264
        Me.lbl_AnalogInputC.Text = "C (Pin 5, 6)"
        '
        'lbl_AnalogInputValueD
        '
        Me.lbl_AnalogInputValueD.BackColor = System.Drawing.Color.White
        Me.lbl_AnalogInputValueD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogInputValueD.Location = New System.Drawing.Point(224, 463)
        Me.lbl_AnalogInputValueD.Name = "lbl_AnalogInputValueD"
        Me.lbl_AnalogInputValueD.Size = New System.Drawing.Size(52, 20)
        Me.lbl_AnalogInputValueD.TabIndex = 261
        Me.lbl_AnalogInputValueD.Text = "- - -"
        Me.lbl_AnalogInputValueD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogInputValueC
        '
        Me.lbl_AnalogInputValueC.BackColor = System.Drawing.Color.White
        Me.lbl_AnalogInputValueC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogInputValueC.Location = New System.Drawing.Point(224, 441)
        Me.lbl_AnalogInputValueC.Name = "lbl_AnalogInputValueC"
        Me.lbl_AnalogInputValueC.Size = New System.Drawing.Size(52, 20)
        Me.lbl_AnalogInputValueC.TabIndex = 260
        Me.lbl_AnalogInputValueC.Text = "- - -"
        Me.lbl_AnalogInputValueC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogInputValueB
        '
        Me.lbl_AnalogInputValueB.BackColor = System.Drawing.Color.White
        Me.lbl_AnalogInputValueB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogInputValueB.Location = New System.Drawing.Point(224, 419)
        Me.lbl_AnalogInputValueB.Name = "lbl_AnalogInputValueB"
        Me.lbl_AnalogInputValueB.Size = New System.Drawing.Size(52, 20)
        Me.lbl_AnalogInputValueB.TabIndex = 259
        Me.lbl_AnalogInputValueB.Text = "- - -"
        Me.lbl_AnalogInputValueB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogInputValueA
        '
        Me.lbl_AnalogInputValueA.BackColor = System.Drawing.Color.White
        Me.lbl_AnalogInputValueA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogInputValueA.Location = New System.Drawing.Point(224, 397)
        Me.lbl_AnalogInputValueA.Name = "lbl_AnalogInputValueA"
        Me.lbl_AnalogInputValueA.Size = New System.Drawing.Size(52, 20)
        Me.lbl_AnalogInputValueA.TabIndex = 258
        Me.lbl_AnalogInputValueA.Text = "- - -"
        Me.lbl_AnalogInputValueA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCValue
        '
        Me.lbl_ADCValue.AutoSize = True
        Me.lbl_ADCValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCValue.Location = New System.Drawing.Point(116, 108)
        Me.lbl_ADCValue.Name = "lbl_ADCValue"
        Me.lbl_ADCValue.Size = New System.Drawing.Size(68, 13)
        Me.lbl_ADCValue.TabIndex = 30
        Me.lbl_ADCValue.Text = "ADC Value"
        Me.lbl_ADCValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActualValueADC
        '
        Me.lbl_ActualValueADC.BackColor = System.Drawing.Color.White
        Me.lbl_ActualValueADC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ActualValueADC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActualValueADC.Location = New System.Drawing.Point(117, 121)
        Me.lbl_ActualValueADC.Name = "lbl_ActualValueADC"
        Me.lbl_ActualValueADC.Size = New System.Drawing.Size(159, 32)
        Me.lbl_ActualValueADC.TabIndex = 29
        Me.lbl_ActualValueADC.Text = "- - -"
        Me.lbl_ActualValueADC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorThresholdPositive
        '
        Me.lbl_ComparatorThresholdPositive.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorThresholdPositive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorThresholdPositive.Location = New System.Drawing.Point(167, 323)
        Me.lbl_ComparatorThresholdPositive.Name = "lbl_ComparatorThresholdPositive"
        Me.lbl_ComparatorThresholdPositive.Size = New System.Drawing.Size(52, 20)
        Me.lbl_ComparatorThresholdPositive.TabIndex = 0
        Me.lbl_ComparatorThresholdPositive.Text = "- - -"
        Me.lbl_ComparatorThresholdPositive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorInputPositive
        '
        Me.lbl_ComparatorInputPositive.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorInputPositive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorInputPositive.Location = New System.Drawing.Point(223, 323)
        Me.lbl_ComparatorInputPositive.Name = "lbl_ComparatorInputPositive"
        Me.lbl_ComparatorInputPositive.Size = New System.Drawing.Size(52, 20)
        Me.lbl_ComparatorInputPositive.TabIndex = 0
        Me.lbl_ComparatorInputPositive.Text = "- - -"
        Me.lbl_ComparatorInputPositive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorThresholdNegative
        '
        Me.lbl_ComparatorThresholdNegative.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorThresholdNegative.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorThresholdNegative.Location = New System.Drawing.Point(167, 345)
        Me.lbl_ComparatorThresholdNegative.Name = "lbl_ComparatorThresholdNegative"
        Me.lbl_ComparatorThresholdNegative.Size = New System.Drawing.Size(52, 20)
        Me.lbl_ComparatorThresholdNegative.TabIndex = 0
        Me.lbl_ComparatorThresholdNegative.Text = "- - -"
        Me.lbl_ComparatorThresholdNegative.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorInputNegative
        '
        Me.lbl_ComparatorInputNegative.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorInputNegative.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorInputNegative.Location = New System.Drawing.Point(223, 345)
        Me.lbl_ComparatorInputNegative.Name = "lbl_ComparatorInputNegative"
        Me.lbl_ComparatorInputNegative.Size = New System.Drawing.Size(52, 20)
        Me.lbl_ComparatorInputNegative.TabIndex = 0
        Me.lbl_ComparatorInputNegative.Text = "- - -"
        Me.lbl_ComparatorInputNegative.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorMeassuredInputalue
        '
        Me.lbl_ComparatorMeassuredInputalue.AutoSize = True
        Me.lbl_ComparatorMeassuredInputalue.Location = New System.Drawing.Point(220, 310)
        Me.lbl_ComparatorMeassuredInputalue.Name = "lbl_ComparatorMeassuredInputalue"
        Me.lbl_ComparatorMeassuredInputalue.Size = New System.Drawing.Size(60, 13)
        Me.lbl_ComparatorMeassuredInputalue.TabIndex = 1
        Me.lbl_ComparatorMeassuredInputalue.Text = "Input value"
        '
        'lbl_ComparatorThreshold
        '
        Me.lbl_ComparatorThreshold.AutoSize = True
        Me.lbl_ComparatorThreshold.Location = New System.Drawing.Point(165, 310)
        Me.lbl_ComparatorThreshold.Name = "lbl_ComparatorThreshold"
        Me.lbl_ComparatorThreshold.Size = New System.Drawing.Size(54, 13)
        Me.lbl_ComparatorThreshold.TabIndex = 1
        Me.lbl_ComparatorThreshold.Text = "Threshold"
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(830, 279)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_USIInHighspeed.TabIndex = 249
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(830, 231)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ModuleReady.TabIndex = 248
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PSSActive
        '
        Me.lbl_PSSActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PSSActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PSSActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSSActive.Location = New System.Drawing.Point(830, 353)
        Me.lbl_PSSActive.Name = "lbl_PSSActive"
        Me.lbl_PSSActive.Size = New System.Drawing.Size(150, 15)
        Me.lbl_PSSActive.TabIndex = 247
        Me.lbl_PSSActive.Text = "- - -"
        Me.lbl_PSSActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtControllerLock
        '
        Me.lbl_ExtControllerLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtControllerLock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtControllerLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtControllerLock.Location = New System.Drawing.Point(830, 337)
        Me.lbl_ExtControllerLock.Name = "lbl_ExtControllerLock"
        Me.lbl_ExtControllerLock.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ExtControllerLock.TabIndex = 246
        Me.lbl_ExtControllerLock.Text = "- - -"
        Me.lbl_ExtControllerLock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MainContactorClosed
        '
        Me.lbl_MainContactorClosed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_MainContactorClosed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MainContactorClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MainContactorClosed.Location = New System.Drawing.Point(830, 321)
        Me.lbl_MainContactorClosed.Name = "lbl_MainContactorClosed"
        Me.lbl_MainContactorClosed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_MainContactorClosed.TabIndex = 245
        Me.lbl_MainContactorClosed.Text = "- - -"
        Me.lbl_MainContactorClosed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerEnable
        '
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(830, 295)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ControllerEnable.TabIndex = 244
        Me.lbl_ControllerEnable.Text = "- - -"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSum
        '
        Me.lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSum.Location = New System.Drawing.Point(830, 263)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(150, 15)
        Me.lbl_CheckSum.TabIndex = 243
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Interlocks
        '
        Me.lbl_Interlocks.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Interlocks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Interlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Interlocks.Location = New System.Drawing.Point(830, 247)
        Me.lbl_Interlocks.Name = "lbl_Interlocks"
        Me.lbl_Interlocks.Size = New System.Drawing.Size(150, 15)
        Me.lbl_Interlocks.TabIndex = 242
        Me.lbl_Interlocks.Text = "- - -"
        Me.lbl_Interlocks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PSUStatus
        '
        Me.lbl_PSUStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PSUStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PSUStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSUStatus.Location = New System.Drawing.Point(830, 215)
        Me.lbl_PSUStatus.Name = "lbl_PSUStatus"
        Me.lbl_PSUStatus.Size = New System.Drawing.Size(150, 15)
        Me.lbl_PSUStatus.TabIndex = 241
        Me.lbl_PSUStatus.Text = "- - -"
        Me.lbl_PSUStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status.Location = New System.Drawing.Point(827, 199)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Status.TabIndex = 41
        Me.lbl_Status.Text = "Status"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(830, 122)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(150, 20)
        Me.tbo_ModuleName.TabIndex = 40
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(823, 381)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(163, 37)
        Me.chk_EnvironmentLiveView.TabIndex = 39
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(822, 424)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(164, 65)
        Me.chk_AddConfigurationToParameters.TabIndex = 31
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'lbl_ModuleDigitalPowerPos1_2V_Value
        '
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Location = New System.Drawing.Point(343, 441)
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Name = "lbl_ModuleDigitalPowerPos1_2V_Value"
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_EnvironmentTemperatureValue
        '
        Me.lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_EnvironmentTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(375, 336)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_EnvironmentTemperatureValue.TabIndex = 0
        Me.lbl_EnvironmentTemperatureValue.Text = "- - -"
        Me.lbl_EnvironmentTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos5_0V_Value
        '
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Location = New System.Drawing.Point(579, 441)
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Name = "lbl_ModuleAnalogPowerPos5_0V_Value"
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.TabIndex = 0
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V_Value
        '
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Location = New System.Drawing.Point(343, 463)
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Name = "lbl_ModuleDigitalPowerPos2_5V_Value"
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DigitalRegulatorTemperatureValue
        '
        Me.lbl_DigitalRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_DigitalRegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DigitalRegulatorTemperatureValue.Location = New System.Drawing.Point(586, 193)
        Me.lbl_DigitalRegulatorTemperatureValue.Name = "lbl_DigitalRegulatorTemperatureValue"
        Me.lbl_DigitalRegulatorTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_DigitalRegulatorTemperatureValue.TabIndex = 0
        Me.lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
        Me.lbl_DigitalRegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos12_0V_Value
        '
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.Location = New System.Drawing.Point(579, 463)
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.Name = "lbl_ModuleAnalogPowerPos12_0V_Value"
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.TabIndex = 0
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V_Value
        '
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Location = New System.Drawing.Point(453, 441)
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Name = "lbl_ModuleDigitalPowerPos3_3V_Value"
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogRegulatorTemperatureValue
        '
        Me.lbl_AnalogRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_AnalogRegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogRegulatorTemperatureValue.Location = New System.Drawing.Point(613, 311)
        Me.lbl_AnalogRegulatorTemperatureValue.Name = "lbl_AnalogRegulatorTemperatureValue"
        Me.lbl_AnalogRegulatorTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_AnalogRegulatorTemperatureValue.TabIndex = 0
        Me.lbl_AnalogRegulatorTemperatureValue.Text = "- - -"
        Me.lbl_AnalogRegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V_Value
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Location = New System.Drawing.Point(702, 441)
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Name = "lbl_ModuleAnalogPowerNeg12_0V_Value"
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.TabIndex = 0
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V_Value
        '
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Location = New System.Drawing.Point(453, 463)
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Name = "lbl_ModuleDigitalPowerPos5_0V_Value"
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos2_75V_Value
        '
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Location = New System.Drawing.Point(702, 463)
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Name = "lbl_ModuleAnalogPowerPos2_75V_Value"
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.TabIndex = 0
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(302, 445)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos1_2V.Text = "+1,2V"
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(302, 467)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos2_5V.Text = "+2,5V"
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(412, 445)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos3_3V.Text = "+3,3V"
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(412, 467)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos5_0V.Text = "+5,0V"
        '
        'lbl_ModuleAnalogPowerPos5_0V
        '
        Me.lbl_ModuleAnalogPowerPos5_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos5_0V.Location = New System.Drawing.Point(538, 445)
        Me.lbl_ModuleAnalogPowerPos5_0V.Name = "lbl_ModuleAnalogPowerPos5_0V"
        Me.lbl_ModuleAnalogPowerPos5_0V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleAnalogPowerPos5_0V.TabIndex = 1
        Me.lbl_ModuleAnalogPowerPos5_0V.Text = "+5,0V"
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(532, 467)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 1
        Me.lbl_ModuleAnalogPowerPos12_0V.Text = "+15,0V"
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(658, 445)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 1
        Me.lbl_ModuleAnalogPowerNeg12_0V.Text = "-15,0V"
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(655, 467)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 1
        Me.lbl_ModuleAnalogPowerPos2_75V.Text = "+2,75V"
        '
        'lbl_SupplyAnalog
        '
        Me.lbl_SupplyAnalog.AutoSize = True
        Me.lbl_SupplyAnalog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SupplyAnalog.Location = New System.Drawing.Point(531, 419)
        Me.lbl_SupplyAnalog.Name = "lbl_SupplyAnalog"
        Me.lbl_SupplyAnalog.Size = New System.Drawing.Size(96, 13)
        Me.lbl_SupplyAnalog.TabIndex = 1
        Me.lbl_SupplyAnalog.Text = "Analog supplies"
        '
        'lbl_SuppliesDigital
        '
        Me.lbl_SuppliesDigital.AutoSize = True
        Me.lbl_SuppliesDigital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SuppliesDigital.Location = New System.Drawing.Point(293, 419)
        Me.lbl_SuppliesDigital.Name = "lbl_SuppliesDigital"
        Me.lbl_SuppliesDigital.Size = New System.Drawing.Size(93, 13)
        Me.lbl_SuppliesDigital.TabIndex = 1
        Me.lbl_SuppliesDigital.Text = "Digital supplies"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(289, 115)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(526, 293)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'lbl_Environment_ADCValue
        '
        Me.lbl_Environment_ADCValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ADCValue.Location = New System.Drawing.Point(112, 115)
        Me.lbl_Environment_ADCValue.Name = "lbl_Environment_ADCValue"
        Me.lbl_Environment_ADCValue.Size = New System.Drawing.Size(172, 50)
        Me.lbl_Environment_ADCValue.TabIndex = 506
        '
        'lbl_Environment_MultiplexedADCValues
        '
        Me.lbl_Environment_MultiplexedADCValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_MultiplexedADCValues.Location = New System.Drawing.Point(112, 175)
        Me.lbl_Environment_MultiplexedADCValues.Name = "lbl_Environment_MultiplexedADCValues"
        Me.lbl_Environment_MultiplexedADCValues.Size = New System.Drawing.Size(172, 117)
        Me.lbl_Environment_MultiplexedADCValues.TabIndex = 508
        '
        'lbl_Environment_Comparator
        '
        Me.lbl_Environment_Comparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Comparator.Location = New System.Drawing.Point(112, 304)
        Me.lbl_Environment_Comparator.Name = "lbl_Environment_Comparator"
        Me.lbl_Environment_Comparator.Size = New System.Drawing.Size(172, 68)
        Me.lbl_Environment_Comparator.TabIndex = 507
        '
        'lbl_Environment_AnalogInputValues
        '
        Me.lbl_Environment_AnalogInputValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_AnalogInputValues.Location = New System.Drawing.Point(111, 388)
        Me.lbl_Environment_AnalogInputValues.Name = "lbl_Environment_AnalogInputValues"
        Me.lbl_Environment_AnalogInputValues.Size = New System.Drawing.Size(172, 102)
        Me.lbl_Environment_AnalogInputValues.TabIndex = 511
        '
        'lbl_Environment_DigitalSupplies
        '
        Me.lbl_Environment_DigitalSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_DigitalSupplies.Location = New System.Drawing.Point(289, 425)
        Me.lbl_Environment_DigitalSupplies.Name = "lbl_Environment_DigitalSupplies"
        Me.lbl_Environment_DigitalSupplies.Size = New System.Drawing.Size(230, 65)
        Me.lbl_Environment_DigitalSupplies.TabIndex = 510
        '
        'lbl_Environment_AnalogSupplies
        '
        Me.lbl_Environment_AnalogSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_AnalogSupplies.Location = New System.Drawing.Point(527, 425)
        Me.lbl_Environment_AnalogSupplies.Name = "lbl_Environment_AnalogSupplies"
        Me.lbl_Environment_AnalogSupplies.Size = New System.Drawing.Size(242, 65)
        Me.lbl_Environment_AnalogSupplies.TabIndex = 509
        '
        'lbl_Environment_ModuleSerialNumber
        '
        Me.lbl_Environment_ModuleSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleSerialNumber.Location = New System.Drawing.Point(823, 159)
        Me.lbl_Environment_ModuleSerialNumber.Name = "lbl_Environment_ModuleSerialNumber"
        Me.lbl_Environment_ModuleSerialNumber.Size = New System.Drawing.Size(163, 34)
        Me.lbl_Environment_ModuleSerialNumber.TabIndex = 513
        '
        'lbl_Environment_ModuleName
        '
        Me.lbl_Environment_ModuleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleName.Location = New System.Drawing.Point(823, 115)
        Me.lbl_Environment_ModuleName.Name = "lbl_Environment_ModuleName"
        Me.lbl_Environment_ModuleName.Size = New System.Drawing.Size(163, 32)
        Me.lbl_Environment_ModuleName.TabIndex = 512
        '
        'lbl_Environment_Status
        '
        Me.lbl_Environment_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Status.Location = New System.Drawing.Point(823, 206)
        Me.lbl_Environment_Status.Name = "lbl_Environment_Status"
        Me.lbl_Environment_Status.Size = New System.Drawing.Size(163, 166)
        Me.lbl_Environment_Status.TabIndex = 514
        '
        'TabController_Configuration
        '
        Me.TabController_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabController_Configuration.Controls.Add(Me.MuxControlSetValue1)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlActualValue1)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlSetValue2)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlActualValue2)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlAdder2)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlAdder1)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlPWM)
        Me.TabController_Configuration.Controls.Add(Me.btn_ReadControllerConfigurationFromModule)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValues)
        Me.TabController_Configuration.Controls.Add(Me.lbl_TimerSettings)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueD)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueC)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueB)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueA)
        Me.TabController_Configuration.Controls.Add(Me.chk_ControllerLiveView)
        Me.TabController_Configuration.Controls.Add(Me.Label51)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueC_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueA_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueB_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueD_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_BlockingTimeForReclosing)
        Me.TabController_Configuration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnables)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ChargingTimeForTheCapacitorBank)
        Me.TabController_Configuration.Controls.Add(Me.lbl_BlockingTimeForReclosingSec)
        Me.TabController_Configuration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnablesSec)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ChargingTimeForTheCapacitorBankSec)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueD)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueC)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueB)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueC)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueA)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueD)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueA)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueB)
        Me.TabController_Configuration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.TabController_Configuration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.TabController_Configuration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteConfigurationIntoModuleRAM)
        Me.TabController_Configuration.Controls.Add(Me.Label32)
        Me.TabController_Configuration.Controls.Add(Me.Label33)
        Me.TabController_Configuration.Controls.Add(Me.Label35)
        Me.TabController_Configuration.Controls.Add(Me.Label38)
        Me.TabController_Configuration.Controls.Add(Me.Label36)
        Me.TabController_Configuration.Controls.Add(Me.Label37)
        Me.TabController_Configuration.Controls.Add(Me.Label40)
        Me.TabController_Configuration.Controls.Add(Me.Label41)
        Me.TabController_Configuration.Controls.Add(Me.Label42)
        Me.TabController_Configuration.Controls.Add(Me.Label43)
        Me.TabController_Configuration.Controls.Add(Me.Label44)
        Me.TabController_Configuration.Controls.Add(Me.Label45)
        Me.TabController_Configuration.Controls.Add(Me.Label46)
        Me.TabController_Configuration.Controls.Add(Me.Label52)
        Me.TabController_Configuration.Controls.Add(Me.Label55)
        Me.TabController_Configuration.Controls.Add(Me.Label56)
        Me.TabController_Configuration.Controls.Add(Me.Label60)
        Me.TabController_Configuration.Controls.Add(Me.Label63)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ControllerConfiguration_SetValues)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ControllerConfiguration_TimerSettings)
        Me.TabController_Configuration.Controls.Add(Me.PiControllerControl1)
        Me.TabController_Configuration.Controls.Add(Me.PiControllerControl2)
        Me.TabController_Configuration.Controls.Add(Me.DifferenceMultiplierControl2)
        Me.TabController_Configuration.Controls.Add(Me.DifferenceMultiplierControl1)
        Me.TabController_Configuration.Controls.Add(Me.AdderControl1)
        Me.TabController_Configuration.Controls.Add(Me.PwmControl1)
        Me.TabController_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.TabController_Configuration.Name = "TabController_Configuration"
        Me.TabController_Configuration.Size = New System.Drawing.Size(1085, 696)
        Me.TabController_Configuration.TabIndex = 4
        Me.TabController_Configuration.Text = "Controller configuration"
        '
        'MuxControlPWM
        '
        Me.MuxControlPWM.Location = New System.Drawing.Point(875, 222)
        Me.MuxControlPWM.Name = "MuxControlPWM"
        Me.MuxControlPWM.pbExpandControlButtonVisible = False
        Me.MuxControlPWM.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlPWM.pbUserChangedControlSettings = False
        Me.MuxControlPWM.piControlLargeWidth = 190
        Me.MuxControlPWM.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlPWM.psControlName = "Multiplexer"
        Me.MuxControlPWM.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlPWM.TabIndex = 427
        '
        'MuxControlAdder1
        '
        Me.MuxControlAdder1.Location = New System.Drawing.Point(571, 149)
        Me.MuxControlAdder1.Name = "MuxControlAdder1"
        Me.MuxControlAdder1.pbExpandControlButtonVisible = False
        Me.MuxControlAdder1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlAdder1.pbUserChangedControlSettings = False
        Me.MuxControlAdder1.piControlLargeWidth = 190
        Me.MuxControlAdder1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlAdder1.psControlName = "Multiplexer"
        Me.MuxControlAdder1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlAdder1.TabIndex = 405
        '
        'MuxControlAdder2
        '
        Me.MuxControlAdder2.Location = New System.Drawing.Point(571, 302)
        Me.MuxControlAdder2.Name = "MuxControlAdder2"
        Me.MuxControlAdder2.pbExpandControlButtonVisible = False
        Me.MuxControlAdder2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlAdder2.pbUserChangedControlSettings = False
        Me.MuxControlAdder2.piControlLargeWidth = 190
        Me.MuxControlAdder2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlAdder2.psControlName = "Multiplexer"
        Me.MuxControlAdder2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlAdder2.TabIndex = 406
        '
        'MuxControlActualValue2
        '
        Me.MuxControlActualValue2.Location = New System.Drawing.Point(23, 295)
        Me.MuxControlActualValue2.Name = "MuxControlActualValue2"
        Me.MuxControlActualValue2.pbExpandControlButtonVisible = False
        Me.MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlActualValue2.pbUserChangedControlSettings = False
        Me.MuxControlActualValue2.piControlLargeWidth = 190
        Me.MuxControlActualValue2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlActualValue2.psControlName = "Multiplexer"
        Me.MuxControlActualValue2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlActualValue2.TabIndex = 396
        '
        'MuxControlSetValue2
        '
        Me.MuxControlSetValue2.Location = New System.Drawing.Point(23, 235)
        Me.MuxControlSetValue2.Name = "MuxControlSetValue2"
        Me.MuxControlSetValue2.pbExpandControlButtonVisible = False
        Me.MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlSetValue2.pbUserChangedControlSettings = False
        Me.MuxControlSetValue2.piControlLargeWidth = 190
        Me.MuxControlSetValue2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlSetValue2.psControlName = "Multiplexer"
        Me.MuxControlSetValue2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlSetValue2.TabIndex = 395
        '
        'MuxControlActualValue1
        '
        Me.MuxControlActualValue1.Location = New System.Drawing.Point(23, 143)
        Me.MuxControlActualValue1.Name = "MuxControlActualValue1"
        Me.MuxControlActualValue1.pbExpandControlButtonVisible = False
        Me.MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlActualValue1.pbUserChangedControlSettings = False
        Me.MuxControlActualValue1.piControlLargeWidth = 190
        Me.MuxControlActualValue1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlActualValue1.psControlName = "Multiplexer"
        Me.MuxControlActualValue1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlActualValue1.TabIndex = 418
        '
        'MuxControlSetValue1
        '
        Me.MuxControlSetValue1.Location = New System.Drawing.Point(23, 83)
        Me.MuxControlSetValue1.Name = "MuxControlSetValue1"
        Me.MuxControlSetValue1.pbExpandControlButtonVisible = False
        Me.MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlSetValue1.pbUserChangedControlSettings = False
        Me.MuxControlSetValue1.piControlLargeWidth = 190
        Me.MuxControlSetValue1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlSetValue1.psControlName = "Multiplexer"
        Me.MuxControlSetValue1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlSetValue1.TabIndex = 397
        '
        'btn_ReadControllerConfigurationFromModule
        '
        Me.btn_ReadControllerConfigurationFromModule.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_ReadControllerConfigurationFromModule.Enabled = False
        Me.btn_ReadControllerConfigurationFromModule.Location = New System.Drawing.Point(826, 578)
        Me.btn_ReadControllerConfigurationFromModule.Name = "btn_ReadControllerConfigurationFromModule"
        Me.btn_ReadControllerConfigurationFromModule.Size = New System.Drawing.Size(174, 44)
        Me.btn_ReadControllerConfigurationFromModule.TabIndex = 473
        Me.btn_ReadControllerConfigurationFromModule.Text = "Read controller configuration from module"
        Me.btn_ReadControllerConfigurationFromModule.UseVisualStyleBackColor = True
        '
        'lbl_SetValues
        '
        Me.lbl_SetValues.AutoSize = True
        Me.lbl_SetValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SetValues.Location = New System.Drawing.Point(632, 399)
        Me.lbl_SetValues.Name = "lbl_SetValues"
        Me.lbl_SetValues.Size = New System.Drawing.Size(67, 13)
        Me.lbl_SetValues.TabIndex = 472
        Me.lbl_SetValues.Text = "Set values"
        '
        'lbl_TimerSettings
        '
        Me.lbl_TimerSettings.AutoSize = True
        Me.lbl_TimerSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimerSettings.Location = New System.Drawing.Point(309, 399)
        Me.lbl_TimerSettings.Name = "lbl_TimerSettings"
        Me.lbl_TimerSettings.Size = New System.Drawing.Size(86, 13)
        Me.lbl_TimerSettings.TabIndex = 471
        Me.lbl_TimerSettings.Text = "Timer settings"
        '
        'lbl_SetValueD
        '
        Me.lbl_SetValueD.AutoSize = True
        Me.lbl_SetValueD.Location = New System.Drawing.Point(632, 492)
        Me.lbl_SetValueD.Name = "lbl_SetValueD"
        Me.lbl_SetValueD.Size = New System.Drawing.Size(63, 13)
        Me.lbl_SetValueD.TabIndex = 469
        Me.lbl_SetValueD.Text = "Set value D"
        '
        'lbl_SetValueC
        '
        Me.lbl_SetValueC.AutoSize = True
        Me.lbl_SetValueC.Location = New System.Drawing.Point(632, 468)
        Me.lbl_SetValueC.Name = "lbl_SetValueC"
        Me.lbl_SetValueC.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValueC.TabIndex = 468
        Me.lbl_SetValueC.Text = "Set value C"
        '
        'lbl_SetValueB
        '
        Me.lbl_SetValueB.AutoSize = True
        Me.lbl_SetValueB.Location = New System.Drawing.Point(632, 444)
        Me.lbl_SetValueB.Name = "lbl_SetValueB"
        Me.lbl_SetValueB.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValueB.TabIndex = 467
        Me.lbl_SetValueB.Text = "Set value B"
        '
        'lbl_SetValueA
        '
        Me.lbl_SetValueA.AutoSize = True
        Me.lbl_SetValueA.Location = New System.Drawing.Point(632, 420)
        Me.lbl_SetValueA.Name = "lbl_SetValueA"
        Me.lbl_SetValueA.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValueA.TabIndex = 466
        Me.lbl_SetValueA.Text = "Set value A"
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(628, 578)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(172, 44)
        Me.chk_ControllerLiveView.TabIndex = 455
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Black
        Me.Label51.Enabled = False
        Me.Label51.Location = New System.Drawing.Point(188, 249)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(2, 57)
        Me.Label51.TabIndex = 451
        Me.Label51.Text = "Label51"
        '
        'lbl_SetValueC_V
        '
        Me.lbl_SetValueC_V.AutoSize = True
        Me.lbl_SetValueC_V.Location = New System.Drawing.Point(806, 468)
        Me.lbl_SetValueC_V.Name = "lbl_SetValueC_V"
        Me.lbl_SetValueC_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValueC_V.TabIndex = 445
        Me.lbl_SetValueC_V.Text = "V"
        '
        'lbl_SetValueA_V
        '
        Me.lbl_SetValueA_V.AutoSize = True
        Me.lbl_SetValueA_V.Location = New System.Drawing.Point(806, 420)
        Me.lbl_SetValueA_V.Name = "lbl_SetValueA_V"
        Me.lbl_SetValueA_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValueA_V.TabIndex = 445
        Me.lbl_SetValueA_V.Text = "V"
        '
        'lbl_SetValueB_V
        '
        Me.lbl_SetValueB_V.AutoSize = True
        Me.lbl_SetValueB_V.Location = New System.Drawing.Point(806, 444)
        Me.lbl_SetValueB_V.Name = "lbl_SetValueB_V"
        Me.lbl_SetValueB_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValueB_V.TabIndex = 444
        Me.lbl_SetValueB_V.Text = "V"
        '
        'lbl_SetValueD_V
        '
        Me.lbl_SetValueD_V.AutoSize = True
        Me.lbl_SetValueD_V.Location = New System.Drawing.Point(806, 492)
        Me.lbl_SetValueD_V.Name = "lbl_SetValueD_V"
        Me.lbl_SetValueD_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValueD_V.TabIndex = 444
        Me.lbl_SetValueD_V.Text = "V"
        '
        'lbl_BlockingTimeForReclosing
        '
        Me.lbl_BlockingTimeForReclosing.AutoSize = True
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(309, 468)
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(130, 13)
        Me.lbl_BlockingTimeForReclosing.TabIndex = 440
        Me.lbl_BlockingTimeForReclosing.Text = "Blocking time for reclosing"
        '
        'lbl_BlockingTimeBeforeControllerEnables
        '
        Me.lbl_BlockingTimeBeforeControllerEnables.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(309, 444)
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(189, 13)
        Me.lbl_BlockingTimeBeforeControllerEnables.TabIndex = 443
        Me.lbl_BlockingTimeBeforeControllerEnables.Text = "Blocking time before controller enables"
        '
        'lbl_ChargingTimeForTheCapacitorBank
        '
        Me.lbl_ChargingTimeForTheCapacitorBank.AutoSize = True
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(309, 420)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(178, 13)
        Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 441
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "Charging time for the capacitor bank"
        '
        'lbl_BlockingTimeForReclosingSec
        '
        Me.lbl_BlockingTimeForReclosingSec.AutoSize = True
        Me.lbl_BlockingTimeForReclosingSec.Location = New System.Drawing.Point(571, 468)
        Me.lbl_BlockingTimeForReclosingSec.Name = "lbl_BlockingTimeForReclosingSec"
        Me.lbl_BlockingTimeForReclosingSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_BlockingTimeForReclosingSec.TabIndex = 438
        Me.lbl_BlockingTimeForReclosingSec.Text = "sec."
        '
        'lbl_BlockingTimeBeforeControllerEnablesSec
        '
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Location = New System.Drawing.Point(571, 444)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Name = "lbl_BlockingTimeBeforeControllerEnablesSec"
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.TabIndex = 439
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Text = "sec."
        '
        'lbl_ChargingTimeForTheCapacitorBankSec
        '
        Me.lbl_ChargingTimeForTheCapacitorBankSec.AutoSize = True
        Me.lbl_ChargingTimeForTheCapacitorBankSec.Location = New System.Drawing.Point(571, 420)
        Me.lbl_ChargingTimeForTheCapacitorBankSec.Name = "lbl_ChargingTimeForTheCapacitorBankSec"
        Me.lbl_ChargingTimeForTheCapacitorBankSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_ChargingTimeForTheCapacitorBankSec.TabIndex = 442
        Me.lbl_ChargingTimeForTheCapacitorBankSec.Text = "sec."
        '
        'btn_WriteSetValueD
        '
        Me.btn_WriteSetValueD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueD.Location = New System.Drawing.Point(826, 488)
        Me.btn_WriteSetValueD.Name = "btn_WriteSetValueD"
        Me.btn_WriteSetValueD.Size = New System.Drawing.Size(166, 21)
        Me.btn_WriteSetValueD.TabIndex = 437
        Me.btn_WriteSetValueD.Text = "Write Set value D"
        Me.btn_WriteSetValueD.UseVisualStyleBackColor = True
        '
        'btn_WriteSetValueC
        '
        Me.btn_WriteSetValueC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueC.Location = New System.Drawing.Point(826, 464)
        Me.btn_WriteSetValueC.Name = "btn_WriteSetValueC"
        Me.btn_WriteSetValueC.Size = New System.Drawing.Size(166, 20)
        Me.btn_WriteSetValueC.TabIndex = 435
        Me.btn_WriteSetValueC.Text = "Write Set value C"
        Me.btn_WriteSetValueC.UseVisualStyleBackColor = True
        '
        'btn_WriteSetValueB
        '
        Me.btn_WriteSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueB.Location = New System.Drawing.Point(826, 440)
        Me.btn_WriteSetValueB.Name = "btn_WriteSetValueB"
        Me.btn_WriteSetValueB.Size = New System.Drawing.Size(166, 21)
        Me.btn_WriteSetValueB.TabIndex = 437
        Me.btn_WriteSetValueB.Text = "Write Set value B"
        Me.btn_WriteSetValueB.UseVisualStyleBackColor = True
        '
        'tbo_SetValueC
        '
        Me.tbo_SetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueC.Location = New System.Drawing.Point(697, 465)
        Me.tbo_SetValueC.Name = "tbo_SetValueC"
        Me.tbo_SetValueC.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueC.TabIndex = 434
        Me.tbo_SetValueC.Text = "0"
        Me.tbo_SetValueC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteSetValueA
        '
        Me.btn_WriteSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueA.Location = New System.Drawing.Point(826, 416)
        Me.btn_WriteSetValueA.Name = "btn_WriteSetValueA"
        Me.btn_WriteSetValueA.Size = New System.Drawing.Size(166, 20)
        Me.btn_WriteSetValueA.TabIndex = 435
        Me.btn_WriteSetValueA.Text = "Write Set value A"
        Me.btn_WriteSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueD
        '
        Me.tbo_SetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueD.Location = New System.Drawing.Point(697, 489)
        Me.tbo_SetValueD.Name = "tbo_SetValueD"
        Me.tbo_SetValueD.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueD.TabIndex = 436
        Me.tbo_SetValueD.Text = "0"
        Me.tbo_SetValueD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(697, 417)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueA.TabIndex = 434
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(697, 441)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueB.TabIndex = 436
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(503, 465)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 433
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(503, 441)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 432
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(503, 417)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 431
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteConfigurationIntoModuleRAM
        '
        Me.btn_WriteConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteConfigurationIntoModuleRAM.Location = New System.Drawing.Point(826, 628)
        Me.btn_WriteConfigurationIntoModuleRAM.Name = "btn_WriteConfigurationIntoModuleRAM"
        Me.btn_WriteConfigurationIntoModuleRAM.Size = New System.Drawing.Size(174, 44)
        Me.btn_WriteConfigurationIntoModuleRAM.TabIndex = 430
        Me.btn_WriteConfigurationIntoModuleRAM.Text = "Write configuration into module RAM"
        Me.btn_WriteConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(151, 95)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 2)
        Me.Label32.TabIndex = 425
        Me.Label32.Text = "Label32"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(187, 95)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 57)
        Me.Label33.TabIndex = 424
        Me.Label33.Text = "Label33"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(187, 151)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(23, 2)
        Me.Label35.TabIndex = 423
        Me.Label35.Text = "Label35"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(855, 233)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 2)
        Me.Label38.TabIndex = 417
        Me.Label38.Text = "Label38"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(699, 314)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(10, 2)
        Me.Label36.TabIndex = 416
        Me.Label36.Text = "Label36"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(708, 240)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(2, 75)
        Me.Label37.TabIndex = 415
        Me.Label37.Text = "Label37"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(708, 238)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 2)
        Me.Label40.TabIndex = 414
        Me.Label40.Text = "Label40"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(700, 160)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(10, 2)
        Me.Label41.TabIndex = 413
        Me.Label41.Text = "Label41"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(708, 162)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(2, 68)
        Me.Label42.TabIndex = 412
        Me.Label42.Text = "Label42"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(709, 228)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(20, 2)
        Me.Label43.TabIndex = 411
        Me.Label43.Text = "Label43"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(327, 155)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(27, 2)
        Me.Label44.TabIndex = 399
        Me.Label44.Text = "Label44"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Black
        Me.Label45.Enabled = False
        Me.Label45.Location = New System.Drawing.Point(152, 157)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(58, 2)
        Me.Label45.TabIndex = 398
        Me.Label45.Text = "Label45"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Black
        Me.Label46.Enabled = False
        Me.Label46.Location = New System.Drawing.Point(328, 307)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(25, 2)
        Me.Label46.TabIndex = 409
        Me.Label46.Text = "Label46"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Black
        Me.Label52.Enabled = False
        Me.Label52.Location = New System.Drawing.Point(152, 248)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(37, 2)
        Me.Label52.TabIndex = 404
        Me.Label52.Text = "Label52"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Black
        Me.Label55.Enabled = False
        Me.Label55.Location = New System.Drawing.Point(188, 304)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(23, 2)
        Me.Label55.TabIndex = 402
        Me.Label55.Text = "Label55"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Black
        Me.Label56.Enabled = False
        Me.Label56.Location = New System.Drawing.Point(151, 312)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(60, 2)
        Me.Label56.TabIndex = 400
        Me.Label56.Text = "Label56"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(533, 312)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(38, 2)
        Me.Label60.TabIndex = 408
        Me.Label60.Text = "Label60"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Black
        Me.Label63.Enabled = False
        Me.Label63.Location = New System.Drawing.Point(533, 160)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(38, 2)
        Me.Label63.TabIndex = 407
        Me.Label63.Text = "Label63"
        '
        'lbl_ControllerConfiguration_SetValues
        '
        Me.lbl_ControllerConfiguration_SetValues.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ControllerConfiguration_SetValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfiguration_SetValues.Location = New System.Drawing.Point(629, 406)
        Me.lbl_ControllerConfiguration_SetValues.Name = "lbl_ControllerConfiguration_SetValues"
        Me.lbl_ControllerConfiguration_SetValues.Size = New System.Drawing.Size(372, 162)
        Me.lbl_ControllerConfiguration_SetValues.TabIndex = 523
        '
        'lbl_ControllerConfiguration_TimerSettings
        '
        Me.lbl_ControllerConfiguration_TimerSettings.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ControllerConfiguration_TimerSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfiguration_TimerSettings.Location = New System.Drawing.Point(306, 406)
        Me.lbl_ControllerConfiguration_TimerSettings.Name = "lbl_ControllerConfiguration_TimerSettings"
        Me.lbl_ControllerConfiguration_TimerSettings.Size = New System.Drawing.Size(296, 162)
        Me.lbl_ControllerConfiguration_TimerSettings.TabIndex = 524
        '
        'PiControllerControl1
        '
        Me.PiControllerControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl1.Location = New System.Drawing.Point(353, 83)
        Me.PiControllerControl1.Name = "PiControllerControl1"
        Me.PiControllerControl1.pbIPartDisableComparatorActive = True
        Me.PiControllerControl1.pbP2PartComparatorActive = True
        Me.PiControllerControl1.pbStaticValueOutActive = True
        Me.PiControllerControl1.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl1.pbUserChangedControlSettings = True
        Me.PiControllerControl1.pdMaxVoltValue = 11.0R
        Me.PiControllerControl1.pdMinVoltValue = -11.0R
        Me.PiControllerControl1.pdUoMaxValue = CType(10, Double)
        Me.PiControllerControl1.pdUoMinValue = CType(0, Double)
        Me.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl1.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl1.psControlName = Nothing
        Me.PiControllerControl1.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl1.TabIndex = 421
        '
        'PiControllerControl2
        '
        Me.PiControllerControl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl2.Location = New System.Drawing.Point(353, 235)
        Me.PiControllerControl2.Name = "PiControllerControl2"
        Me.PiControllerControl2.pbIPartDisableComparatorActive = True
        Me.PiControllerControl2.pbP2PartComparatorActive = True
        Me.PiControllerControl2.pbStaticValueOutActive = True
        Me.PiControllerControl2.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl2.pbUserChangedControlSettings = True
        Me.PiControllerControl2.pdMaxVoltValue = 11.0R
        Me.PiControllerControl2.pdMinVoltValue = -11.0R
        Me.PiControllerControl2.pdUoMaxValue = CType(10, Double)
        Me.PiControllerControl2.pdUoMinValue = CType(0, Double)
        Me.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl2.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl2.psControlName = Nothing
        Me.PiControllerControl2.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl2.TabIndex = 420
        '
        'DifferenceMultiplierControl2
        '
        Me.DifferenceMultiplierControl2.Location = New System.Drawing.Point(209, 297)
        Me.DifferenceMultiplierControl2.Name = "DifferenceMultiplierControl2"
        Me.DifferenceMultiplierControl2.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl2.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl2.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl2.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl2.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl2.TabIndex = 452
        '
        'DifferenceMultiplierControl1
        '
        Me.DifferenceMultiplierControl1.Location = New System.Drawing.Point(209, 143)
        Me.DifferenceMultiplierControl1.Name = "DifferenceMultiplierControl1"
        Me.DifferenceMultiplierControl1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl1.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl1.TabIndex = 453
        '
        'AdderControl1
        '
        Me.AdderControl1.Location = New System.Drawing.Point(727, 222)
        Me.AdderControl1.Name = "AdderControl1"
        Me.AdderControl1.pbUserChangedControlSettings = True
        Me.AdderControl1.pdMaxVoltValue = 11.0R
        Me.AdderControl1.pdMinVoltValue = -11.0R
        Me.AdderControl1.pdUoMaxValue = CType(0, Double)
        Me.AdderControl1.pdUoMinValue = CType(0, Double)
        Me.AdderControl1.psControlName = "Adder"
        Me.AdderControl1.psMaxValueLabelText = "Max. value"
        Me.AdderControl1.psMinValueLabelText = "Min. value"
        Me.AdderControl1.Size = New System.Drawing.Size(130, 25)
        Me.AdderControl1.TabIndex = 410
        '
        'PwmControl1
        '
        Me.PwmControl1.BackColor = System.Drawing.SystemColors.Control
        Me.PwmControl1.Location = New System.Drawing.Point(875, 263)
        Me.PwmControl1.Name = "PwmControl1"
        Me.PwmControl1.pbModeEnable = True
        Me.PwmControl1.pbUserChangedControlSettings = True
        Me.PwmControl1.pdIGBTGateOffResistorV1V4 = CType(0, Double)
        Me.PwmControl1.pdIGBTGateOffResistorV5 = CType(0, Double)
        Me.PwmControl1.pdIGBTGateOffResistorV6 = CType(0, Double)
        Me.PwmControl1.pdIGBTGateOnResistorV1V4 = CType(0, Double)
        Me.PwmControl1.pdIGBTGateOnResistorV5 = CType(0, Double)
        Me.PwmControl1.pdIGBTGateOnResistorV6 = CType(0, Double)
        Me.PwmControl1.pdIGBTResistorMaxValue = 100.0R
        Me.PwmControl1.pdMaxVoltValue = 11.0R
        Me.PwmControl1.pdMinVoltValue = -11.0R
        Me.PwmControl1.pdUoControllerBlockValue = CType(0, Double)
        Me.PwmControl1.pdUoMaxValue = CType(0, Double)
        Me.PwmControl1.pdUoMinValue = CType(0, Double)
        Me.PwmControl1.pdV5OnThreshold = CType(0, Double)
        Me.PwmControl1.pdV6OnThreshold = CType(0, Double)
        Me.PwmControl1.piBlockModeSelectedIndex = 0
        Me.PwmControl1.piDeadtimeV1V4SelectedIndex = 0
        Me.PwmControl1.piDeadtimeV5SelectedIndex = 0
        Me.PwmControl1.piDeadtimeV6SelectedIndex = 0
        Me.PwmControl1.piFrequencySelectedIndex = 0
        Me.PwmControl1.piModeSelectedIndex = 0
        Me.PwmControl1.piV5V6BlocktimeSelectedIndex = 0
        Me.PwmControl1.psControlName = "PWM"
        Me.PwmControl1.Size = New System.Drawing.Size(180, 25)
        Me.PwmControl1.TabIndex = 422
        '
        'TabUSI_Highspeed_Configuration
        '
        Me.TabUSI_Highspeed_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_HighSpeedTransferChannel)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_HighSpeedReturnChannelPreMux1Out)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_PreMux2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label98)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label86)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_PreMux1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_HighSpeed_ReturnChannel_Lower_14Bits)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_HighSpeedReturnChannelPreMux2Out)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_HighSpeed_ReturnChannel_Higher_14Bits)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label48)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label49)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.btn_USIHighSpeedTransferChannel)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label50)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label53)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label54)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label57)
        Me.TabUSI_Highspeed_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.TabUSI_Highspeed_Configuration.Name = "TabUSI_Highspeed_Configuration"
        Me.TabUSI_Highspeed_Configuration.Size = New System.Drawing.Size(1085, 696)
        Me.TabUSI_Highspeed_Configuration.TabIndex = 5
        Me.TabUSI_Highspeed_Configuration.Text = "USI high speed configuration"
        '
        'HighspeedOutputMuxControl1
        '
        Me.HighspeedOutputMuxControl1.Location = New System.Drawing.Point(122, 370)
        Me.HighspeedOutputMuxControl1.Name = "HighspeedOutputMuxControl1"
        Me.HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl1.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl1.piControlLargeWidth = 350
        Me.HighspeedOutputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl1.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl1.Size = New System.Drawing.Size(350, 25)
        Me.HighspeedOutputMuxControl1.TabIndex = 382
        '
        'HighSpeedReturnChannelPreMuxOut1
        '
        Me.HighSpeedReturnChannelPreMuxOut1.Location = New System.Drawing.Point(122, 252)
        Me.HighSpeedReturnChannelPreMuxOut1.Name = "HighSpeedReturnChannelPreMuxOut1"
        Me.HighSpeedReturnChannelPreMuxOut1.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut1.piControlLargeWidth = 350
        Me.HighSpeedReturnChannelPreMuxOut1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut1.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut1.Size = New System.Drawing.Size(350, 25)
        Me.HighSpeedReturnChannelPreMuxOut1.TabIndex = 384
        '
        'HighSpeedReturnChannelPreMuxOut2
        '
        Me.HighSpeedReturnChannelPreMuxOut2.Location = New System.Drawing.Point(122, 295)
        Me.HighSpeedReturnChannelPreMuxOut2.Name = "HighSpeedReturnChannelPreMuxOut2"
        Me.HighSpeedReturnChannelPreMuxOut2.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut2.piControlLargeWidth = 350
        Me.HighSpeedReturnChannelPreMuxOut2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut2.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut2.Size = New System.Drawing.Size(350, 25)
        Me.HighSpeedReturnChannelPreMuxOut2.TabIndex = 383
        '
        'HighspeedOutputMuxControl2
        '
        Me.HighspeedOutputMuxControl2.Location = New System.Drawing.Point(122, 413)
        Me.HighspeedOutputMuxControl2.Name = "HighspeedOutputMuxControl2"
        Me.HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl2.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl2.piControlLargeWidth = 350
        Me.HighspeedOutputMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl2.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl2.Size = New System.Drawing.Size(350, 25)
        Me.HighspeedOutputMuxControl2.TabIndex = 385
        '
        'lbl_HighSpeedTransferChannel
        '
        Me.lbl_HighSpeedTransferChannel.Location = New System.Drawing.Point(124, 182)
        Me.lbl_HighSpeedTransferChannel.Name = "lbl_HighSpeedTransferChannel"
        Me.lbl_HighSpeedTransferChannel.Size = New System.Drawing.Size(728, 33)
        Me.lbl_HighSpeedTransferChannel.TabIndex = 296
        Me.lbl_HighSpeedTransferChannel.Text = resources.GetString("lbl_HighSpeedTransferChannel.Text")
        '
        'lbl_HighSpeedReturnChannelPreMux1Out
        '
        Me.lbl_HighSpeedReturnChannelPreMux1Out.AutoSize = True
        Me.lbl_HighSpeedReturnChannelPreMux1Out.Location = New System.Drawing.Point(510, 257)
        Me.lbl_HighSpeedReturnChannelPreMux1Out.Name = "lbl_HighSpeedReturnChannelPreMux1Out"
        Me.lbl_HighSpeedReturnChannelPreMux1Out.Size = New System.Drawing.Size(251, 13)
        Me.lbl_HighSpeedReturnChannelPreMux1Out.TabIndex = 394
        Me.lbl_HighSpeedReturnChannelPreMux1Out.Text = "HighSpeed transfer channel pre-multiplexer 1 output"
        '
        'lbl_PreMux2
        '
        Me.lbl_PreMux2.AutoSize = True
        Me.lbl_PreMux2.Location = New System.Drawing.Point(124, 279)
        Me.lbl_PreMux2.Name = "lbl_PreMux2"
        Me.lbl_PreMux2.Size = New System.Drawing.Size(84, 13)
        Me.lbl_PreMux2.TabIndex = 393
        Me.lbl_PreMux2.Text = "Pre-multiplexer 2"
        '
        'btn_SendUSIHighSpeedConfigurationIntoModuleRAM
        '
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(870, 571)
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_SendUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Size = New System.Drawing.Size(158, 48)
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.TabIndex = 392
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Text = "Send USI high speed configuration into module RAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Black
        Me.Label98.Enabled = False
        Me.Label98.Location = New System.Drawing.Point(467, 263)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(40, 2)
        Me.Label98.TabIndex = 391
        Me.Label98.Text = "Label60"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(467, 307)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(40, 2)
        Me.Label86.TabIndex = 387
        Me.Label86.Text = "Label60"
        '
        'lbl_PreMux1
        '
        Me.lbl_PreMux1.AutoSize = True
        Me.lbl_PreMux1.Location = New System.Drawing.Point(124, 236)
        Me.lbl_PreMux1.Name = "lbl_PreMux1"
        Me.lbl_PreMux1.Size = New System.Drawing.Size(84, 13)
        Me.lbl_PreMux1.TabIndex = 381
        Me.lbl_PreMux1.Text = "Pre-multiplexer 1"
        '
        'lbl_HighSpeed_ReturnChannel_Lower_14Bits
        '
        Me.lbl_HighSpeed_ReturnChannel_Lower_14Bits.AutoSize = True
        Me.lbl_HighSpeed_ReturnChannel_Lower_14Bits.Location = New System.Drawing.Point(124, 398)
        Me.lbl_HighSpeed_ReturnChannel_Lower_14Bits.Name = "lbl_HighSpeed_ReturnChannel_Lower_14Bits"
        Me.lbl_HighSpeed_ReturnChannel_Lower_14Bits.Size = New System.Drawing.Size(239, 13)
        Me.lbl_HighSpeed_ReturnChannel_Lower_14Bits.TabIndex = 295
        Me.lbl_HighSpeed_ReturnChannel_Lower_14Bits.Text = "Lower 14 Bits of USI HighSpeed transfer channel"
        '
        'lbl_HighSpeedReturnChannelPreMux2Out
        '
        Me.lbl_HighSpeedReturnChannelPreMux2Out.AutoSize = True
        Me.lbl_HighSpeedReturnChannelPreMux2Out.Location = New System.Drawing.Point(509, 301)
        Me.lbl_HighSpeedReturnChannelPreMux2Out.Name = "lbl_HighSpeedReturnChannelPreMux2Out"
        Me.lbl_HighSpeedReturnChannelPreMux2Out.Size = New System.Drawing.Size(251, 13)
        Me.lbl_HighSpeedReturnChannelPreMux2Out.TabIndex = 294
        Me.lbl_HighSpeedReturnChannelPreMux2Out.Text = "HighSpeed transfer channel pre-multiplexer 2 output"
        '
        'lbl_HighSpeed_ReturnChannel_Higher_14Bits
        '
        Me.lbl_HighSpeed_ReturnChannel_Higher_14Bits.AutoSize = True
        Me.lbl_HighSpeed_ReturnChannel_Higher_14Bits.Location = New System.Drawing.Point(124, 354)
        Me.lbl_HighSpeed_ReturnChannel_Higher_14Bits.Name = "lbl_HighSpeed_ReturnChannel_Higher_14Bits"
        Me.lbl_HighSpeed_ReturnChannel_Higher_14Bits.Size = New System.Drawing.Size(239, 13)
        Me.lbl_HighSpeed_ReturnChannel_Higher_14Bits.TabIndex = 294
        Me.lbl_HighSpeed_ReturnChannel_Higher_14Bits.Text = "Upper 14 Bits of USI HighSpeed transfer channel"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Black
        Me.Label48.Enabled = False
        Me.Label48.Location = New System.Drawing.Point(469, 423)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(10, 2)
        Me.Label48.TabIndex = 293
        Me.Label48.Text = "Label48"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Black
        Me.Label49.Enabled = False
        Me.Label49.Location = New System.Drawing.Point(468, 382)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(10, 2)
        Me.Label49.TabIndex = 292
        Me.Label49.Text = "Label49"
        '
        'btn_USIHighSpeedTransferChannel
        '
        Me.btn_USIHighSpeedTransferChannel.Enabled = False
        Me.btn_USIHighSpeedTransferChannel.Location = New System.Drawing.Point(497, 391)
        Me.btn_USIHighSpeedTransferChannel.Name = "btn_USIHighSpeedTransferChannel"
        Me.btn_USIHighSpeedTransferChannel.Size = New System.Drawing.Size(258, 25)
        Me.btn_USIHighSpeedTransferChannel.TabIndex = 291
        Me.btn_USIHighSpeedTransferChannel.Text = "USI HighSpeed transfer channel from ADC DAC IO"
        Me.btn_USIHighSpeedTransferChannel.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Black
        Me.Label50.Enabled = False
        Me.Label50.Location = New System.Drawing.Point(477, 409)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(2, 15)
        Me.Label50.TabIndex = 288
        Me.Label50.Text = "Label36"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Black
        Me.Label53.Enabled = False
        Me.Label53.Location = New System.Drawing.Point(477, 407)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(20, 2)
        Me.Label53.TabIndex = 287
        Me.Label53.Text = "Label37"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Black
        Me.Label54.Enabled = False
        Me.Label54.Location = New System.Drawing.Point(477, 382)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(2, 15)
        Me.Label54.TabIndex = 286
        Me.Label54.Text = "Label33"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Black
        Me.Label57.Enabled = False
        Me.Label57.Location = New System.Drawing.Point(477, 397)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(20, 2)
        Me.Label57.TabIndex = 285
        Me.Label57.Text = "Label34"
        '
        'TabFunctiongenerator
        '
        Me.TabFunctiongenerator.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabFunctiongenerator.Controls.Add(Me.UserControl_intFunctionGenerator)
        Me.TabFunctiongenerator.Location = New System.Drawing.Point(4, 22)
        Me.TabFunctiongenerator.Name = "TabFunctiongenerator"
        Me.TabFunctiongenerator.Size = New System.Drawing.Size(1085, 696)
        Me.TabFunctiongenerator.TabIndex = 6
        Me.TabFunctiongenerator.Text = "Function generator"
        '
        'UserControl_intFunctionGenerator
        '
        Me.UserControl_intFunctionGenerator.Location = New System.Drawing.Point(28, 54)
        Me.UserControl_intFunctionGenerator.Name = "UserControl_intFunctionGenerator"
        Me.UserControl_intFunctionGenerator.Size = New System.Drawing.Size(1016, 593)
        Me.UserControl_intFunctionGenerator.TabIndex = 0
        '
        'TabModule_Parameter
        '
        Me.TabModule_Parameter.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabModule_Parameter.Controls.Add(Me.MuxControlDAC3)
        Me.TabModule_Parameter.Controls.Add(Me.MuxControlDAC2)
        Me.TabModule_Parameter.Controls.Add(Me.MuxControlDAC4)
        Me.TabModule_Parameter.Controls.Add(Me.MuxControlDAC1)
        Me.TabModule_Parameter.Controls.Add(Me.btn_WriteDACConfigurationIntoModuleRAM)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DAC4Configuration)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DAC3Configuration)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DAC2Configuration)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DACConfiguration)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DAC1Configuration)
        Me.TabModule_Parameter.Controls.Add(Me.Label4)
        Me.TabModule_Parameter.Controls.Add(Me.Label1)
        Me.TabModule_Parameter.Controls.Add(Me.Label3)
        Me.TabModule_Parameter.Controls.Add(Me.Label2)
        Me.TabModule_Parameter.Controls.Add(Me.Label196)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DACOffset)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DACGain_4)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DACGain_3)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DACGain_1)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DACGain_2)
        Me.TabModule_Parameter.Controls.Add(Me.Label198)
        Me.TabModule_Parameter.Controls.Add(Me.Label199)
        Me.TabModule_Parameter.Controls.Add(Me.Label200)
        Me.TabModule_Parameter.Controls.Add(Me.Label201)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DACOffset_4)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DACOffset_3)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DACOffset_1)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DACOffset_2)
        Me.TabModule_Parameter.Location = New System.Drawing.Point(4, 22)
        Me.TabModule_Parameter.Name = "TabModule_Parameter"
        Me.TabModule_Parameter.Size = New System.Drawing.Size(1085, 696)
        Me.TabModule_Parameter.TabIndex = 8
        Me.TabModule_Parameter.Text = "DAC Offset/Gain"
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(73, 52)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 190
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC1.TabIndex = 529
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(73, 121)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 190
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC4.TabIndex = 532
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(73, 75)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 190
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC2.TabIndex = 530
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(73, 98)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 190
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC3.TabIndex = 531
        '
        'btn_WriteDACConfigurationIntoModuleRAM
        '
        Me.btn_WriteDACConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteDACConfigurationIntoModuleRAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteDACConfigurationIntoModuleRAM.Location = New System.Drawing.Point(75, 154)
        Me.btn_WriteDACConfigurationIntoModuleRAM.Name = "btn_WriteDACConfigurationIntoModuleRAM"
        Me.btn_WriteDACConfigurationIntoModuleRAM.Size = New System.Drawing.Size(183, 44)
        Me.btn_WriteDACConfigurationIntoModuleRAM.TabIndex = 538
        Me.btn_WriteDACConfigurationIntoModuleRAM.Text = "Write DAC configuration into module RAM"
        Me.btn_WriteDACConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_DAC4Configuration
        '
        Me.lbl_DAC4Configuration.AutoSize = True
        Me.lbl_DAC4Configuration.Location = New System.Drawing.Point(10, 128)
        Me.lbl_DAC4Configuration.Name = "lbl_DAC4Configuration"
        Me.lbl_DAC4Configuration.Size = New System.Drawing.Size(60, 13)
        Me.lbl_DAC4Configuration.TabIndex = 537
        Me.lbl_DAC4Configuration.Text = "DAC 4 (X7)"
        '
        'lbl_DAC3Configuration
        '
        Me.lbl_DAC3Configuration.AutoSize = True
        Me.lbl_DAC3Configuration.Location = New System.Drawing.Point(10, 105)
        Me.lbl_DAC3Configuration.Name = "lbl_DAC3Configuration"
        Me.lbl_DAC3Configuration.Size = New System.Drawing.Size(60, 13)
        Me.lbl_DAC3Configuration.TabIndex = 536
        Me.lbl_DAC3Configuration.Text = "DAC 3 (X6)"
        '
        'lbl_DAC2Configuration
        '
        Me.lbl_DAC2Configuration.AutoSize = True
        Me.lbl_DAC2Configuration.Location = New System.Drawing.Point(10, 81)
        Me.lbl_DAC2Configuration.Name = "lbl_DAC2Configuration"
        Me.lbl_DAC2Configuration.Size = New System.Drawing.Size(60, 13)
        Me.lbl_DAC2Configuration.TabIndex = 535
        Me.lbl_DAC2Configuration.Text = "DAC 2 (X3)"
        '
        'lbl_DACConfiguration
        '
        Me.lbl_DACConfiguration.AutoSize = True
        Me.lbl_DACConfiguration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DACConfiguration.Location = New System.Drawing.Point(10, 17)
        Me.lbl_DACConfiguration.Name = "lbl_DACConfiguration"
        Me.lbl_DACConfiguration.Size = New System.Drawing.Size(110, 13)
        Me.lbl_DACConfiguration.TabIndex = 533
        Me.lbl_DACConfiguration.Text = "DAC configuration"
        '
        'lbl_DAC1Configuration
        '
        Me.lbl_DAC1Configuration.AutoSize = True
        Me.lbl_DAC1Configuration.Location = New System.Drawing.Point(10, 57)
        Me.lbl_DAC1Configuration.Name = "lbl_DAC1Configuration"
        Me.lbl_DAC1Configuration.Size = New System.Drawing.Size(60, 13)
        Me.lbl_DAC1Configuration.TabIndex = 534
        Me.lbl_DAC1Configuration.Text = "DAC 1 (X1)"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(407, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 180)
        Me.Label4.TabIndex = 542
        Me.Label4.Text = "Label4"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(7, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 180)
        Me.Label1.TabIndex = 541
        Me.Label1.Text = "Label1"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(8, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(400, 1)
        Me.Label3.TabIndex = 540
        Me.Label3.Text = "Label3"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(7, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(400, 1)
        Me.Label2.TabIndex = 539
        Me.Label2.Text = "Label2"
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(354, 37)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(29, 13)
        Me.Label196.TabIndex = 324
        Me.Label196.Text = "Gain"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.AutoSize = True
        Me.lbl_DACOffset.Location = New System.Drawing.Point(273, 37)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(35, 13)
        Me.lbl_DACOffset.TabIndex = 326
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        Me.tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(342, 126)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_4.TabIndex = 323
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        Me.tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(342, 102)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_3.TabIndex = 322
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        Me.tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(342, 54)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_1.TabIndex = 320
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        Me.tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(342, 78)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_2.TabIndex = 321
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(322, 81)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(14, 13)
        Me.Label198.TabIndex = 319
        Me.Label198.Text = "V"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(322, 106)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(14, 13)
        Me.Label199.TabIndex = 318
        Me.Label199.Text = "V"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(322, 131)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(14, 13)
        Me.Label200.TabIndex = 317
        Me.Label200.Text = "V"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(322, 57)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(14, 13)
        Me.Label201.TabIndex = 316
        Me.Label201.Text = "V"
        '
        'tbo_DACOffset_4
        '
        Me.tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(264, 126)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_4.TabIndex = 315
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        Me.tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(264, 102)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_3.TabIndex = 314
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        Me.tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(264, 54)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_1.TabIndex = 312
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        Me.tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(264, 78)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_2.TabIndex = 313
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frm_ADIOM_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1119, 746)
        Me.Controls.Add(Me.tabctl_ADCDACIOModule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_ADIOM_7_0"
        Me.ShowInTaskbar = False
        Me.Text = "ADC DAC IO Module"
        Me.TabInterlock_Configuration.ResumeLayout(False)
        Me.TabIC_HAUS_Configuration.ResumeLayout(False)
        Me.TabIC_HAUS_Configuration.PerformLayout()
        Me.TabCalibrate.ResumeLayout(False)
        Me.tabctl_ADCDACIOModule.ResumeLayout(False)
        Me.TabEnvironment_data.ResumeLayout(False)
        Me.TabEnvironment_data.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabController_Configuration.ResumeLayout(False)
        Me.TabController_Configuration.PerformLayout()
        Me.TabUSI_Highspeed_Configuration.ResumeLayout(False)
        Me.TabUSI_Highspeed_Configuration.PerformLayout()
        Me.TabFunctiongenerator.ResumeLayout(False)
        Me.TabModule_Parameter.ResumeLayout(False)
        Me.TabModule_Parameter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
