Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADIOMII_7_2))
        Me.Timer500ms = New System.Windows.Forms.Timer(Me.components)
        Me.TabController_Configuration = New System.Windows.Forms.TabPage
        Me.MuxControl_ActValueC1 = New ACU_Controls.MuxControl
        Me.MuxControl_SetValueC1 = New ACU_Controls.MuxControl
        Me.MuxControlDAC4 = New ACU_Controls.MuxControl
        Me.MuxControlDAC2 = New ACU_Controls.MuxControl
        Me.MuxControlDAC3 = New ACU_Controls.MuxControl
        Me.MuxControlDAC1 = New ACU_Controls.MuxControl
        Me.lbl_Nibble23 = New System.Windows.Forms.Label
        Me.lbl_Nibble22 = New System.Windows.Forms.Label
        Me.lbl_Nibble21 = New System.Windows.Forms.Label
        Me.lbl_Nibble20 = New System.Windows.Forms.Label
        Me.lbl_Nibble13 = New System.Windows.Forms.Label
        Me.lbl_Nibble12 = New System.Windows.Forms.Label
        Me.lbl_Nibble11 = New System.Windows.Forms.Label
        Me.lbl_Nibble10 = New System.Windows.Forms.Label
        Me.lbl_Nibble03 = New System.Windows.Forms.Label
        Me.lbl_Nibble02 = New System.Windows.Forms.Label
        Me.lbl_Nibble01 = New System.Windows.Forms.Label
        Me.lbl_Nibble00 = New System.Windows.Forms.Label
        Me.lbl_Nibble3 = New System.Windows.Forms.Label
        Me.lbl_Nibble1 = New System.Windows.Forms.Label
        Me.lbl_Nibble2 = New System.Windows.Forms.Label
        Me.lbl_Nibble0 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lbl_DifferenceC1 = New System.Windows.Forms.Label
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline = New System.Windows.Forms.Label
        Me.lbl_Times = New System.Windows.Forms.Label
        Me.lbl_SetValues = New System.Windows.Forms.Label
        Me.lbl_DACConfiguration = New System.Windows.Forms.Label
        Me.lbl_PI_Controller = New System.Windows.Forms.Label
        Me.lbl_ConfigureICJXChipWithStaticDefaultValues = New System.Windows.Forms.Label
        Me.btn_ConfigureICJXChipWithStaticDefaultValues = New System.Windows.Forms.Button
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbl_ToDACandIntScope_1_1 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox
        Me.tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox
        Me.tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox
        Me.btn_WriteConfigurationIntoModuleRAM = New System.Windows.Forms.Button
        Me.lbl_SetValueD = New System.Windows.Forms.Label
        Me.lbl_SetValueC = New System.Windows.Forms.Label
        Me.lbl_SetValueB = New System.Windows.Forms.Label
        Me.lbl_SetValueA = New System.Windows.Forms.Label
        Me.lbl_SetValueC_V = New System.Windows.Forms.Label
        Me.lbl_SetValueA_V = New System.Windows.Forms.Label
        Me.lbl_SetValueB_V = New System.Windows.Forms.Label
        Me.lbl_SetValueD_V = New System.Windows.Forms.Label
        Me.btn_WriteSetValueD = New System.Windows.Forms.Button
        Me.btn_WriteSetValueC = New System.Windows.Forms.Button
        Me.btn_WriteSetValueB = New System.Windows.Forms.Button
        Me.tbo_SetValueC = New System.Windows.Forms.TextBox
        Me.tbo_SetValueD = New System.Windows.Forms.TextBox
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox
        Me.btn_WriteSetValueA = New System.Windows.Forms.Button
        Me.btn_WriteDACConfigurationIntoModuleRAM = New System.Windows.Forms.Button
        Me.lbl_DACGain = New System.Windows.Forms.Label
        Me.lbl_DAC_D4 = New System.Windows.Forms.Label
        Me.lbl_DAC_C3 = New System.Windows.Forms.Label
        Me.lbl_DAC_B2 = New System.Windows.Forms.Label
        Me.lbl_DAC_A1 = New System.Windows.Forms.Label
        Me.lbl_DACOffset = New System.Windows.Forms.Label
        Me.tbo_DACGain_4 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_3 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_1 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_2 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_4 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_3 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_1 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_2 = New System.Windows.Forms.TextBox
        Me.lbl_DAC_2_Offset_V = New System.Windows.Forms.Label
        Me.lbl_DAC_3_Offset_V = New System.Windows.Forms.Label
        Me.lbl_DAC_4_Offset_V = New System.Windows.Forms.Label
        Me.lbl_DAC_1_Offset_V = New System.Windows.Forms.Label
        Me.lbl_DACConfigurationRect = New System.Windows.Forms.Label
        Me.lbl_SetValuesRect = New System.Windows.Forms.Label
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesRect = New System.Windows.Forms.Label
        Me.PiControllerControl_7_1_C1 = New ACU_Controls.PIControllerControl_7_1
        Me.DifferenceMultiplierControl1 = New ACU_Controls.DifferenceMultiplierControl
        Me.lbl_PI_ControllerRect = New System.Windows.Forms.Label
        Me.lbl_TimesRect = New System.Windows.Forms.Label
        Me.TabFunctiongenerator = New System.Windows.Forms.TabPage
        Me.UserControl_intFunctionGenerator = New Power_Config_Advanced.uc_intFunctionGenerator
        Me.TabUSI_Highspeed_Configuration = New System.Windows.Forms.TabPage
        Me.HighspeedOutputMuxControl1 = New ACU_Controls.MuxControl
        Me.HighSpeedReturnChannelPreMuxOut1 = New ACU_Controls.MuxControl
        Me.HighSpeedReturnChannelPreMuxOut2 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl2 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl3 = New ACU_Controls.MuxControl
        Me.HighSpeedReturnChannelPreMuxOut3 = New ACU_Controls.MuxControl
        Me.HighSpeedReturnChannelPreMuxOut4 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl4 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl5 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl6 = New ACU_Controls.MuxControl
        Me.MuxControl_HighspeedInput_1 = New ACU_Controls.MuxControl
        Me.MuxControl_HighspeedInput_2 = New ACU_Controls.MuxControl
        Me.MuxControl_HighspeedInput_3 = New ACU_Controls.MuxControl
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbl_IncomingHS_C = New System.Windows.Forms.Label
        Me.Label196 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl_ReceivedHighSpeedData = New System.Windows.Forms.Label
        Me.lbl_IncomingHS_B = New System.Windows.Forms.Label
        Me.lbl_IncomingHS_A = New System.Windows.Forms.Label
        Me.lbl_USIHighSpeedChCfg = New System.Windows.Forms.Label
        Me.btn_DefineHS_DummyModuleUSI_CH_C = New System.Windows.Forms.Button
        Me.lbl_HS_DataConnectionSetting = New System.Windows.Forms.Label
        Me.btn_DefineHS_DummyModuleUSI_CH_B = New System.Windows.Forms.Button
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM = New System.Windows.Forms.Button
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label166 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.TabInterlock_Configuration = New System.Windows.Forms.TabPage
        Me.lbl_DigitalFilterValue = New System.Windows.Forms.Label
        Me.cbo_DigFilterDelay = New System.Windows.Forms.ComboBox
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII_7_1
        Me.btn_WriteInterlockSettingsIntoModuleRAM = New System.Windows.Forms.Button
        Me.TabCalibrate = New System.Windows.Forms.TabPage
        Me.UserControl_ADCCalibration = New Power_Config_Advanced.uc_ADCCalibration
        Me.TabEnvironment_data = New System.Windows.Forms.TabPage
        Me.lbl_ModuleDigitalPowerPos1_2V_Value = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerPos5_0V_Value = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos2_5V_Value = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerPos15_0V_Value = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos3_3V_Value = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos5_0V_Value = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerPos2_75V_Value = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerPos5_0V = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerPos2_75V = New System.Windows.Forms.Label
        Me.lbl_SupplyAnalog = New System.Windows.Forms.Label
        Me.lbl_SuppliesDigital = New System.Windows.Forms.Label
        Me.lbl_AnalogInputValues = New System.Windows.Forms.Label
        Me.lbl_Comparator = New System.Windows.Forms.Label
        Me.lbl_ComparatorNegative = New System.Windows.Forms.Label
        Me.lbl_ComparatorPositive = New System.Windows.Forms.Label
        Me.lbl_AnalogInputValueD = New System.Windows.Forms.Label
        Me.lbl_AnalogInputValueC = New System.Windows.Forms.Label
        Me.lbl_AnalogInputValueB = New System.Windows.Forms.Label
        Me.lbl_AnalogInputValueA = New System.Windows.Forms.Label
        Me.lbl_ADCValue = New System.Windows.Forms.Label
        Me.lbl_ActualValueADC = New System.Windows.Forms.Label
        Me.lbl_ComparatorThresholdPositive = New System.Windows.Forms.Label
        Me.lbl_ComparatorInputPositive = New System.Windows.Forms.Label
        Me.lbl_ComparatorThresholdNegative = New System.Windows.Forms.Label
        Me.lbl_ComparatorInputNegative = New System.Windows.Forms.Label
        Me.lbl_ModuleSerialNumberHeadline = New System.Windows.Forms.Label
        Me.lbl_ModuleSerialNumber = New System.Windows.Forms.Label
        Me.lbl_ModuleName = New System.Windows.Forms.Label
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label
        Me.lbl_ModuleReady = New System.Windows.Forms.Label
        Me.lbl_PSSActive = New System.Windows.Forms.Label
        Me.lbl_ExtControllerLock = New System.Windows.Forms.Label
        Me.lbl_MainContactorClosed = New System.Windows.Forms.Label
        Me.lbl_ControllerEnable = New System.Windows.Forms.Label
        Me.lbl_CheckSum = New System.Windows.Forms.Label
        Me.lbl_Interlocks = New System.Windows.Forms.Label
        Me.lbl_PSUStatus = New System.Windows.Forms.Label
        Me.lbl_Status = New System.Windows.Forms.Label
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label
        Me.lbl_DigitalRegulatorTemperatureValue = New System.Windows.Forms.Label
        Me.lbl_AnalogRegulatorTemperatureValue = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbl_Environment_ADCValue = New System.Windows.Forms.Label
        Me.lbl_Environment_Comparator = New System.Windows.Forms.Label
        Me.lbl_Environment_AnalogInputValues = New System.Windows.Forms.Label
        Me.lbl_Environment_DigitalSupplies = New System.Windows.Forms.Label
        Me.lbl_Environment_ModuleSerialNumber = New System.Windows.Forms.Label
        Me.lbl_Environment_Status = New System.Windows.Forms.Label
        Me.lbl_Environment_ModuleName = New System.Windows.Forms.Label
        Me.lbl_Environment_AnalogSupplies = New System.Windows.Forms.Label
        Me.tabctl_ADIOMII = New System.Windows.Forms.TabControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbo_AnalogInputValueD = New System.Windows.Forms.TextBox
        Me.tbo_AnalogInputValueC = New System.Windows.Forms.TextBox
        Me.tbo_AnalogInputValueB = New System.Windows.Forms.TextBox
        Me.tbo_AnalogInputValueA = New System.Windows.Forms.TextBox
        Me.lbl_ADC16bChannels_Headline = New System.Windows.Forms.Label
        Me.lbl_ComparatorMeassuredInputalue = New System.Windows.Forms.Label
        Me.lbl_ComparatorThreshold = New System.Windows.Forms.Label
        Me.TabController_Configuration.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFunctiongenerator.SuspendLayout()
        Me.TabUSI_Highspeed_Configuration.SuspendLayout()
        Me.TabInterlock_Configuration.SuspendLayout()
        Me.TabCalibrate.SuspendLayout()
        Me.TabEnvironment_data.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabctl_ADIOMII.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer500ms
        '
        Me.Timer500ms.Interval = 500
        '
        'TabController_Configuration
        '
        Me.TabController_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabController_Configuration.Controls.Add(Me.MuxControlDAC1)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlDAC3)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlDAC2)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlDAC4)
        Me.TabController_Configuration.Controls.Add(Me.MuxControl_SetValueC1)
        Me.TabController_Configuration.Controls.Add(Me.MuxControl_ActValueC1)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble23)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble22)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble21)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble20)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble13)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble12)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble11)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble10)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble03)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble02)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble01)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble00)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble3)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble1)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble2)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble0)
        Me.TabController_Configuration.Controls.Add(Me.PictureBox2)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DifferenceC1)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Times)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValues)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DACConfiguration)
        Me.TabController_Configuration.Controls.Add(Me.lbl_PI_Controller)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ConfigureICJXChipWithStaticDefaultValues)
        Me.TabController_Configuration.Controls.Add(Me.btn_ConfigureICJXChipWithStaticDefaultValues)
        Me.TabController_Configuration.Controls.Add(Me.chk_ControllerLiveView)
        Me.TabController_Configuration.Controls.Add(Me.Label13)
        Me.TabController_Configuration.Controls.Add(Me.Label12)
        Me.TabController_Configuration.Controls.Add(Me.Label11)
        Me.TabController_Configuration.Controls.Add(Me.Label10)
        Me.TabController_Configuration.Controls.Add(Me.Label9)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ToDACandIntScope_1_1)
        Me.TabController_Configuration.Controls.Add(Me.Label118)
        Me.TabController_Configuration.Controls.Add(Me.Label7)
        Me.TabController_Configuration.Controls.Add(Me.Label39)
        Me.TabController_Configuration.Controls.Add(Me.Label31)
        Me.TabController_Configuration.Controls.Add(Me.Label18)
        Me.TabController_Configuration.Controls.Add(Me.Label30)
        Me.TabController_Configuration.Controls.Add(Me.Label26)
        Me.TabController_Configuration.Controls.Add(Me.Label17)
        Me.TabController_Configuration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.TabController_Configuration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.TabController_Configuration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteConfigurationIntoModuleRAM)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueD)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueC)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueB)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueA)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueC_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueA_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueB_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueD_V)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueD)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueC)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueB)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueC)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueD)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueA)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueB)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueA)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteDACConfigurationIntoModuleRAM)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DACGain)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC_D4)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC_C3)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC_B2)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC_A1)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DACOffset)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACGain_4)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACGain_3)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACGain_1)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACGain_2)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACOffset_4)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACOffset_3)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACOffset_1)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACOffset_2)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC_2_Offset_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC_3_Offset_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC_4_Offset_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC_1_Offset_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DACConfigurationRect)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValuesRect)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ConfigureICJXChipWithStaticDefaultValuesRect)
        Me.TabController_Configuration.Controls.Add(Me.PiControllerControl_7_1_C1)
        Me.TabController_Configuration.Controls.Add(Me.DifferenceMultiplierControl1)
        Me.TabController_Configuration.Controls.Add(Me.lbl_PI_ControllerRect)
        Me.TabController_Configuration.Controls.Add(Me.lbl_TimesRect)
        Me.TabController_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.TabController_Configuration.Name = "TabController_Configuration"
        Me.TabController_Configuration.Size = New System.Drawing.Size(1117, 698)
        Me.TabController_Configuration.TabIndex = 8
        Me.TabController_Configuration.Text = "Controller Configuration"
        '
        'MuxControl_ActValueC1
        '
        Me.MuxControl_ActValueC1.Location = New System.Drawing.Point(21, 130)
        Me.MuxControl_ActValueC1.Name = "MuxControl_ActValueC1"
        Me.MuxControl_ActValueC1.pbExpandControlButtonVisible = False
        Me.MuxControl_ActValueC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_ActValueC1.pbUserChangedControlSettings = False
        Me.MuxControl_ActValueC1.piControlLargeWidth = 190
        Me.MuxControl_ActValueC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_ActValueC1.psControlName = "Multiplexer"
        Me.MuxControl_ActValueC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_ActValueC1.TabIndex = 567
        '
        'MuxControl_SetValueC1
        '
        Me.MuxControl_SetValueC1.Location = New System.Drawing.Point(21, 60)
        Me.MuxControl_SetValueC1.Name = "MuxControl_SetValueC1"
        Me.MuxControl_SetValueC1.pbExpandControlButtonVisible = False
        Me.MuxControl_SetValueC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SetValueC1.pbUserChangedControlSettings = False
        Me.MuxControl_SetValueC1.piControlLargeWidth = 190
        Me.MuxControl_SetValueC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SetValueC1.psControlName = "Multiplexer"
        Me.MuxControl_SetValueC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SetValueC1.TabIndex = 566
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(87, 318)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 190
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC4.TabIndex = 526
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(87, 270)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 190
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC2.TabIndex = 524
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(87, 294)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 190
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC3.TabIndex = 525
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(87, 246)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 190
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC1.TabIndex = 537
        '
        'lbl_Nibble23
        '
        Me.lbl_Nibble23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble23.Location = New System.Drawing.Point(927, 304)
        Me.lbl_Nibble23.Name = "lbl_Nibble23"
        Me.lbl_Nibble23.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble23.TabIndex = 630
        '
        'lbl_Nibble22
        '
        Me.lbl_Nibble22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble22.Location = New System.Drawing.Point(942, 304)
        Me.lbl_Nibble22.Name = "lbl_Nibble22"
        Me.lbl_Nibble22.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble22.TabIndex = 629
        '
        'lbl_Nibble21
        '
        Me.lbl_Nibble21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble21.Location = New System.Drawing.Point(957, 304)
        Me.lbl_Nibble21.Name = "lbl_Nibble21"
        Me.lbl_Nibble21.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble21.TabIndex = 628
        '
        'lbl_Nibble20
        '
        Me.lbl_Nibble20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble20.Location = New System.Drawing.Point(972, 304)
        Me.lbl_Nibble20.Name = "lbl_Nibble20"
        Me.lbl_Nibble20.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble20.TabIndex = 627
        '
        'lbl_Nibble13
        '
        Me.lbl_Nibble13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble13.Location = New System.Drawing.Point(866, 91)
        Me.lbl_Nibble13.Name = "lbl_Nibble13"
        Me.lbl_Nibble13.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble13.TabIndex = 626
        '
        'lbl_Nibble12
        '
        Me.lbl_Nibble12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble12.Location = New System.Drawing.Point(881, 91)
        Me.lbl_Nibble12.Name = "lbl_Nibble12"
        Me.lbl_Nibble12.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble12.TabIndex = 625
        '
        'lbl_Nibble11
        '
        Me.lbl_Nibble11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble11.Location = New System.Drawing.Point(897, 91)
        Me.lbl_Nibble11.Name = "lbl_Nibble11"
        Me.lbl_Nibble11.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble11.TabIndex = 624
        '
        'lbl_Nibble10
        '
        Me.lbl_Nibble10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble10.Location = New System.Drawing.Point(912, 91)
        Me.lbl_Nibble10.Name = "lbl_Nibble10"
        Me.lbl_Nibble10.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble10.TabIndex = 623
        '
        'lbl_Nibble03
        '
        Me.lbl_Nibble03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble03.Location = New System.Drawing.Point(927, 91)
        Me.lbl_Nibble03.Name = "lbl_Nibble03"
        Me.lbl_Nibble03.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble03.TabIndex = 622
        '
        'lbl_Nibble02
        '
        Me.lbl_Nibble02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble02.Location = New System.Drawing.Point(942, 91)
        Me.lbl_Nibble02.Name = "lbl_Nibble02"
        Me.lbl_Nibble02.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble02.TabIndex = 621
        '
        'lbl_Nibble01
        '
        Me.lbl_Nibble01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble01.Location = New System.Drawing.Point(957, 91)
        Me.lbl_Nibble01.Name = "lbl_Nibble01"
        Me.lbl_Nibble01.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble01.TabIndex = 620
        '
        'lbl_Nibble00
        '
        Me.lbl_Nibble00.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Nibble00.Location = New System.Drawing.Point(972, 91)
        Me.lbl_Nibble00.Name = "lbl_Nibble00"
        Me.lbl_Nibble00.Size = New System.Drawing.Size(10, 20)
        Me.lbl_Nibble00.TabIndex = 619
        '
        'lbl_Nibble3
        '
        Me.lbl_Nibble3.AutoSize = True
        Me.lbl_Nibble3.Location = New System.Drawing.Point(821, 327)
        Me.lbl_Nibble3.Name = "lbl_Nibble3"
        Me.lbl_Nibble3.Size = New System.Drawing.Size(106, 13)
        Me.lbl_Nibble3.TabIndex = 614
        Me.lbl_Nibble3.Text = "Nibble 3 [3] [2] [1] [0]"
        '
        'lbl_Nibble1
        '
        Me.lbl_Nibble1.AutoSize = True
        Me.lbl_Nibble1.Location = New System.Drawing.Point(821, 74)
        Me.lbl_Nibble1.Name = "lbl_Nibble1"
        Me.lbl_Nibble1.Size = New System.Drawing.Size(106, 13)
        Me.lbl_Nibble1.TabIndex = 614
        Me.lbl_Nibble1.Text = "Nibble 1 [3] [2] [1] [0]"
        '
        'lbl_Nibble2
        '
        Me.lbl_Nibble2.AutoSize = True
        Me.lbl_Nibble2.Location = New System.Drawing.Point(924, 327)
        Me.lbl_Nibble2.Name = "lbl_Nibble2"
        Me.lbl_Nibble2.Size = New System.Drawing.Size(106, 13)
        Me.lbl_Nibble2.TabIndex = 613
        Me.lbl_Nibble2.Text = "[3] [2] [1] [0] Nibble 2"
        '
        'lbl_Nibble0
        '
        Me.lbl_Nibble0.AutoSize = True
        Me.lbl_Nibble0.Location = New System.Drawing.Point(924, 74)
        Me.lbl_Nibble0.Name = "lbl_Nibble0"
        Me.lbl_Nibble0.Size = New System.Drawing.Size(106, 13)
        Me.lbl_Nibble0.TabIndex = 613
        Me.lbl_Nibble0.Text = "[3] [2] [1] [0] Nibble 0"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(Resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(865, 90)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(119, 235)
        Me.PictureBox2.TabIndex = 612
        Me.PictureBox2.TabStop = False
        '
        'lbl_DifferenceC1
        '
        Me.lbl_DifferenceC1.Image = My.Resources.Resources.DeltaSign_40x25
        Me.lbl_DifferenceC1.Location = New System.Drawing.Point(242, 66)
        Me.lbl_DifferenceC1.Name = "lbl_DifferenceC1"
        Me.lbl_DifferenceC1.Size = New System.Drawing.Size(40, 25)
        Me.lbl_DifferenceC1.TabIndex = 611
        '
        'lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline
        '
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline.AutoSize = True
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline.Location = New System.Drawing.Point(567, 16)
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline.Name = "lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline"
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline.Size = New System.Drawing.Size(172, 13)
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline.TabIndex = 592
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline.Text = "ICJx chip static configuration"
        '
        'lbl_Times
        '
        Me.lbl_Times.AutoSize = True
        Me.lbl_Times.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Times.Location = New System.Drawing.Point(14, 511)
        Me.lbl_Times.Name = "lbl_Times"
        Me.lbl_Times.Size = New System.Drawing.Size(40, 13)
        Me.lbl_Times.TabIndex = 554
        Me.lbl_Times.Text = "Times"
        '
        'lbl_SetValues
        '
        Me.lbl_SetValues.AutoSize = True
        Me.lbl_SetValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SetValues.Location = New System.Drawing.Point(14, 388)
        Me.lbl_SetValues.Name = "lbl_SetValues"
        Me.lbl_SetValues.Size = New System.Drawing.Size(67, 13)
        Me.lbl_SetValues.TabIndex = 554
        Me.lbl_SetValues.Text = "Set values"
        '
        'lbl_DACConfiguration
        '
        Me.lbl_DACConfiguration.AutoSize = True
        Me.lbl_DACConfiguration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DACConfiguration.Location = New System.Drawing.Point(14, 225)
        Me.lbl_DACConfiguration.Name = "lbl_DACConfiguration"
        Me.lbl_DACConfiguration.Size = New System.Drawing.Size(110, 13)
        Me.lbl_DACConfiguration.TabIndex = 527
        Me.lbl_DACConfiguration.Text = "DAC configuration"
        '
        'lbl_PI_Controller
        '
        Me.lbl_PI_Controller.AutoSize = True
        Me.lbl_PI_Controller.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PI_Controller.Location = New System.Drawing.Point(14, 16)
        Me.lbl_PI_Controller.Name = "lbl_PI_Controller"
        Me.lbl_PI_Controller.Size = New System.Drawing.Size(97, 13)
        Me.lbl_PI_Controller.TabIndex = 581
        Me.lbl_PI_Controller.Text = "PI configuration"
        '
        'lbl_ConfigureICJXChipWithStaticDefaultValues
        '
        Me.lbl_ConfigureICJXChipWithStaticDefaultValues.AutoSize = True
        Me.lbl_ConfigureICJXChipWithStaticDefaultValues.Location = New System.Drawing.Point(568, 32)
        Me.lbl_ConfigureICJXChipWithStaticDefaultValues.Name = "lbl_ConfigureICJXChipWithStaticDefaultValues"
        Me.lbl_ConfigureICJXChipWithStaticDefaultValues.Size = New System.Drawing.Size(433, 273)
        Me.lbl_ConfigureICJXChipWithStaticDefaultValues.TabIndex = 590
        Me.lbl_ConfigureICJXChipWithStaticDefaultValues.Text = Resources.GetString("lbl_ConfigureICJXChipWithStaticDefaultValues.Text")
        '
        'btn_ConfigureICJXChipWithStaticDefaultValues
        '
        Me.btn_ConfigureICJXChipWithStaticDefaultValues.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_ConfigureICJXChipWithStaticDefaultValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ConfigureICJXChipWithStaticDefaultValues.Location = New System.Drawing.Point(571, 312)
        Me.btn_ConfigureICJXChipWithStaticDefaultValues.Name = "btn_ConfigureICJXChipWithStaticDefaultValues"
        Me.btn_ConfigureICJXChipWithStaticDefaultValues.Size = New System.Drawing.Size(183, 44)
        Me.btn_ConfigureICJXChipWithStaticDefaultValues.TabIndex = 589
        Me.btn_ConfigureICJXChipWithStaticDefaultValues.Text = "Configure ICJX-Chip with static default values"
        Me.btn_ConfigureICJXChipWithStaticDefaultValues.UseVisualStyleBackColor = True
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(200, 639)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(103, 44)
        Me.chk_ControllerLiveView.TabIndex = 582
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(281, 78)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 2)
        Me.Label13.TabIndex = 580
        Me.Label13.Text = "Label13"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(215, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 2)
        Me.Label12.TabIndex = 579
        Me.Label12.Text = "Label12"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(151, 140)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 2)
        Me.Label11.TabIndex = 578
        Me.Label11.Text = "Label11"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(151, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 2)
        Me.Label10.TabIndex = 577
        Me.Label10.Text = "Label10"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Enabled = False
        Me.Label9.Location = New System.Drawing.Point(215, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(2, 56)
        Me.Label9.TabIndex = 576
        Me.Label9.Text = "Label9"
        '
        'lbl_ToDACandIntScope_1_1
        '
        Me.lbl_ToDACandIntScope_1_1.AutoSize = True
        Me.lbl_ToDACandIntScope_1_1.Location = New System.Drawing.Point(321, 187)
        Me.lbl_ToDACandIntScope_1_1.Name = "lbl_ToDACandIntScope_1_1"
        Me.lbl_ToDACandIntScope_1_1.Size = New System.Drawing.Size(46, 13)
        Me.lbl_ToDACandIntScope_1_1.TabIndex = 572
        Me.lbl_ToDACandIntScope_1_1.Text = "to DACx"
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.Color.Black
        Me.Label118.Enabled = False
        Me.Label118.Location = New System.Drawing.Point(321, 200)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(30, 2)
        Me.Label118.TabIndex = 570
        Me.Label118.Text = "Label118"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.Enabled = False
        Me.Label7.Location = New System.Drawing.Point(261, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(2, 100)
        Me.Label7.TabIndex = 569
        Me.Label7.Text = "Label7"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(18, 581)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(130, 13)
        Me.Label39.TabIndex = 561
        Me.Label39.Text = "Blocking time for reclosing"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(18, 557)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(189, 13)
        Me.Label31.TabIndex = 563
        Me.Label31.Text = "Blocking time before controller enables"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(18, 533)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(178, 13)
        Me.Label18.TabIndex = 562
        Me.Label18.Text = "Charging time for the capacitor bank"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(280, 581)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(27, 13)
        Me.Label30.TabIndex = 565
        Me.Label30.Text = "sec."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(280, 557)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 13)
        Me.Label26.TabIndex = 564
        Me.Label26.Text = "sec."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(280, 533)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 13)
        Me.Label17.TabIndex = 560
        Me.Label17.Text = "sec."
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(212, 578)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 559
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(212, 554)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 558
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(212, 530)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 557
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteConfigurationIntoModuleRAM
        '
        Me.btn_WriteConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteConfigurationIntoModuleRAM.Location = New System.Drawing.Point(14, 639)
        Me.btn_WriteConfigurationIntoModuleRAM.Name = "btn_WriteConfigurationIntoModuleRAM"
        Me.btn_WriteConfigurationIntoModuleRAM.Size = New System.Drawing.Size(174, 44)
        Me.btn_WriteConfigurationIntoModuleRAM.TabIndex = 556
        Me.btn_WriteConfigurationIntoModuleRAM.Text = "Write configuration into module RAM"
        Me.btn_WriteConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_SetValueD
        '
        Me.lbl_SetValueD.AutoSize = True
        Me.lbl_SetValueD.Location = New System.Drawing.Point(18, 481)
        Me.lbl_SetValueD.Name = "lbl_SetValueD"
        Me.lbl_SetValueD.Size = New System.Drawing.Size(63, 13)
        Me.lbl_SetValueD.TabIndex = 553
        Me.lbl_SetValueD.Text = "Set value D"
        '
        'lbl_SetValueC
        '
        Me.lbl_SetValueC.AutoSize = True
        Me.lbl_SetValueC.Location = New System.Drawing.Point(18, 457)
        Me.lbl_SetValueC.Name = "lbl_SetValueC"
        Me.lbl_SetValueC.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValueC.TabIndex = 552
        Me.lbl_SetValueC.Text = "Set value C"
        '
        'lbl_SetValueB
        '
        Me.lbl_SetValueB.AutoSize = True
        Me.lbl_SetValueB.Location = New System.Drawing.Point(18, 433)
        Me.lbl_SetValueB.Name = "lbl_SetValueB"
        Me.lbl_SetValueB.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValueB.TabIndex = 551
        Me.lbl_SetValueB.Text = "Set value B"
        '
        'lbl_SetValueA
        '
        Me.lbl_SetValueA.AutoSize = True
        Me.lbl_SetValueA.Location = New System.Drawing.Point(18, 409)
        Me.lbl_SetValueA.Name = "lbl_SetValueA"
        Me.lbl_SetValueA.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValueA.TabIndex = 550
        Me.lbl_SetValueA.Text = "Set value A"
        '
        'lbl_SetValueC_V
        '
        Me.lbl_SetValueC_V.AutoSize = True
        Me.lbl_SetValueC_V.Location = New System.Drawing.Point(192, 457)
        Me.lbl_SetValueC_V.Name = "lbl_SetValueC_V"
        Me.lbl_SetValueC_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValueC_V.TabIndex = 548
        Me.lbl_SetValueC_V.Text = "V"
        '
        'lbl_SetValueA_V
        '
        Me.lbl_SetValueA_V.AutoSize = True
        Me.lbl_SetValueA_V.Location = New System.Drawing.Point(192, 409)
        Me.lbl_SetValueA_V.Name = "lbl_SetValueA_V"
        Me.lbl_SetValueA_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValueA_V.TabIndex = 549
        Me.lbl_SetValueA_V.Text = "V"
        '
        'lbl_SetValueB_V
        '
        Me.lbl_SetValueB_V.AutoSize = True
        Me.lbl_SetValueB_V.Location = New System.Drawing.Point(192, 433)
        Me.lbl_SetValueB_V.Name = "lbl_SetValueB_V"
        Me.lbl_SetValueB_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValueB_V.TabIndex = 546
        Me.lbl_SetValueB_V.Text = "V"
        '
        'lbl_SetValueD_V
        '
        Me.lbl_SetValueD_V.AutoSize = True
        Me.lbl_SetValueD_V.Location = New System.Drawing.Point(192, 481)
        Me.lbl_SetValueD_V.Name = "lbl_SetValueD_V"
        Me.lbl_SetValueD_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValueD_V.TabIndex = 547
        Me.lbl_SetValueD_V.Text = "V"
        '
        'btn_WriteSetValueD
        '
        Me.btn_WriteSetValueD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueD.Location = New System.Drawing.Point(212, 477)
        Me.btn_WriteSetValueD.Name = "btn_WriteSetValueD"
        Me.btn_WriteSetValueD.Size = New System.Drawing.Size(166, 21)
        Me.btn_WriteSetValueD.TabIndex = 544
        Me.btn_WriteSetValueD.Text = "Write Set value D"
        Me.btn_WriteSetValueD.UseVisualStyleBackColor = True
        '
        'btn_WriteSetValueC
        '
        Me.btn_WriteSetValueC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueC.Location = New System.Drawing.Point(212, 453)
        Me.btn_WriteSetValueC.Name = "btn_WriteSetValueC"
        Me.btn_WriteSetValueC.Size = New System.Drawing.Size(166, 20)
        Me.btn_WriteSetValueC.TabIndex = 540
        Me.btn_WriteSetValueC.Text = "Write Set value C"
        Me.btn_WriteSetValueC.UseVisualStyleBackColor = True
        '
        'btn_WriteSetValueB
        '
        Me.btn_WriteSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueB.Location = New System.Drawing.Point(212, 429)
        Me.btn_WriteSetValueB.Name = "btn_WriteSetValueB"
        Me.btn_WriteSetValueB.Size = New System.Drawing.Size(166, 21)
        Me.btn_WriteSetValueB.TabIndex = 545
        Me.btn_WriteSetValueB.Text = "Write Set value B"
        Me.btn_WriteSetValueB.UseVisualStyleBackColor = True
        '
        'tbo_SetValueC
        '
        Me.tbo_SetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueC.Location = New System.Drawing.Point(83, 454)
        Me.tbo_SetValueC.Name = "tbo_SetValueC"
        Me.tbo_SetValueC.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueC.TabIndex = 539
        Me.tbo_SetValueC.Text = "0"
        Me.tbo_SetValueC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueD
        '
        Me.tbo_SetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueD.Location = New System.Drawing.Point(83, 478)
        Me.tbo_SetValueD.Name = "tbo_SetValueD"
        Me.tbo_SetValueD.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueD.TabIndex = 543
        Me.tbo_SetValueD.Text = "0"
        Me.tbo_SetValueD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(83, 406)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueA.TabIndex = 538
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(83, 430)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueB.TabIndex = 542
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteSetValueA
        '
        Me.btn_WriteSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueA.Location = New System.Drawing.Point(212, 405)
        Me.btn_WriteSetValueA.Name = "btn_WriteSetValueA"
        Me.btn_WriteSetValueA.Size = New System.Drawing.Size(166, 20)
        Me.btn_WriteSetValueA.TabIndex = 541
        Me.btn_WriteSetValueA.Text = "Write Set value A"
        Me.btn_WriteSetValueA.UseVisualStyleBackColor = True
        '
        'btn_WriteDACConfigurationIntoModuleRAM
        '
        Me.btn_WriteDACConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteDACConfigurationIntoModuleRAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteDACConfigurationIntoModuleRAM.Location = New System.Drawing.Point(87, 347)
        Me.btn_WriteDACConfigurationIntoModuleRAM.Name = "btn_WriteDACConfigurationIntoModuleRAM"
        Me.btn_WriteDACConfigurationIntoModuleRAM.Size = New System.Drawing.Size(335, 24)
        Me.btn_WriteDACConfigurationIntoModuleRAM.TabIndex = 532
        Me.btn_WriteDACConfigurationIntoModuleRAM.Text = "Write DAC configuration into module RAM"
        Me.btn_WriteDACConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_DACGain
        '
        Me.lbl_DACGain.AutoSize = True
        Me.lbl_DACGain.Location = New System.Drawing.Point(382, 234)
        Me.lbl_DACGain.Name = "lbl_DACGain"
        Me.lbl_DACGain.Size = New System.Drawing.Size(29, 13)
        Me.lbl_DACGain.TabIndex = 493
        Me.lbl_DACGain.Text = "Gain"
        '
        'lbl_DAC_D4
        '
        Me.lbl_DAC_D4.AutoSize = True
        Me.lbl_DAC_D4.Location = New System.Drawing.Point(18, 323)
        Me.lbl_DAC_D4.Name = "lbl_DAC_D4"
        Me.lbl_DAC_D4.Size = New System.Drawing.Size(70, 13)
        Me.lbl_DAC_D4.TabIndex = 495
        Me.lbl_DAC_D4.Text = "DAC D/4(X9)"
        '
        'lbl_DAC_C3
        '
        Me.lbl_DAC_C3.AutoSize = True
        Me.lbl_DAC_C3.Location = New System.Drawing.Point(18, 299)
        Me.lbl_DAC_C3.Name = "lbl_DAC_C3"
        Me.lbl_DAC_C3.Size = New System.Drawing.Size(69, 13)
        Me.lbl_DAC_C3.TabIndex = 495
        Me.lbl_DAC_C3.Text = "DAC C/3(X7)"
        '
        'lbl_DAC_B2
        '
        Me.lbl_DAC_B2.AutoSize = True
        Me.lbl_DAC_B2.Location = New System.Drawing.Point(18, 275)
        Me.lbl_DAC_B2.Name = "lbl_DAC_B2"
        Me.lbl_DAC_B2.Size = New System.Drawing.Size(69, 13)
        Me.lbl_DAC_B2.TabIndex = 495
        Me.lbl_DAC_B2.Text = "DAC B/2(X6)"
        '
        'lbl_DAC_A1
        '
        Me.lbl_DAC_A1.AutoSize = True
        Me.lbl_DAC_A1.Location = New System.Drawing.Point(18, 251)
        Me.lbl_DAC_A1.Name = "lbl_DAC_A1"
        Me.lbl_DAC_A1.Size = New System.Drawing.Size(69, 13)
        Me.lbl_DAC_A1.TabIndex = 495
        Me.lbl_DAC_A1.Text = "DAC A/1(X5)"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.AutoSize = True
        Me.lbl_DACOffset.Location = New System.Drawing.Point(292, 234)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(35, 13)
        Me.lbl_DACOffset.TabIndex = 495
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        Me.tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(370, 320)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_4.TabIndex = 492
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        Me.tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(370, 296)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_3.TabIndex = 491
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        Me.tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(370, 248)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_1.TabIndex = 489
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        Me.tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(370, 272)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_2.TabIndex = 490
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_4
        '
        Me.tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(283, 320)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_4.TabIndex = 484
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        Me.tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(283, 296)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_3.TabIndex = 483
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        Me.tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(283, 248)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_1.TabIndex = 481
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        Me.tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(283, 272)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_2.TabIndex = 482
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_DAC_2_Offset_V
        '
        Me.lbl_DAC_2_Offset_V.AutoSize = True
        Me.lbl_DAC_2_Offset_V.Location = New System.Drawing.Point(337, 276)
        Me.lbl_DAC_2_Offset_V.Name = "lbl_DAC_2_Offset_V"
        Me.lbl_DAC_2_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_DAC_2_Offset_V.TabIndex = 488
        Me.lbl_DAC_2_Offset_V.Text = "V"
        '
        'lbl_DAC_3_Offset_V
        '
        Me.lbl_DAC_3_Offset_V.AutoSize = True
        Me.lbl_DAC_3_Offset_V.Location = New System.Drawing.Point(337, 300)
        Me.lbl_DAC_3_Offset_V.Name = "lbl_DAC_3_Offset_V"
        Me.lbl_DAC_3_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_DAC_3_Offset_V.TabIndex = 487
        Me.lbl_DAC_3_Offset_V.Text = "V"
        '
        'lbl_DAC_4_Offset_V
        '
        Me.lbl_DAC_4_Offset_V.AutoSize = True
        Me.lbl_DAC_4_Offset_V.Location = New System.Drawing.Point(337, 324)
        Me.lbl_DAC_4_Offset_V.Name = "lbl_DAC_4_Offset_V"
        Me.lbl_DAC_4_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_DAC_4_Offset_V.TabIndex = 486
        Me.lbl_DAC_4_Offset_V.Text = "V"
        '
        'lbl_DAC_1_Offset_V
        '
        Me.lbl_DAC_1_Offset_V.AutoSize = True
        Me.lbl_DAC_1_Offset_V.Location = New System.Drawing.Point(337, 252)
        Me.lbl_DAC_1_Offset_V.Name = "lbl_DAC_1_Offset_V"
        Me.lbl_DAC_1_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_DAC_1_Offset_V.TabIndex = 485
        Me.lbl_DAC_1_Offset_V.Text = "V"
        '
        'lbl_DACConfigurationRect
        '
        Me.lbl_DACConfigurationRect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DACConfigurationRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DACConfigurationRect.Enabled = False
        Me.lbl_DACConfigurationRect.Location = New System.Drawing.Point(11, 231)
        Me.lbl_DACConfigurationRect.Name = "lbl_DACConfigurationRect"
        Me.lbl_DACConfigurationRect.Size = New System.Drawing.Size(501, 152)
        Me.lbl_DACConfigurationRect.TabIndex = 616
        '
        'lbl_SetValuesRect
        '
        Me.lbl_SetValuesRect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SetValuesRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetValuesRect.Enabled = False
        Me.lbl_SetValuesRect.Location = New System.Drawing.Point(11, 395)
        Me.lbl_SetValuesRect.Name = "lbl_SetValuesRect"
        Me.lbl_SetValuesRect.Size = New System.Drawing.Size(501, 111)
        Me.lbl_SetValuesRect.TabIndex = 617
        '
        'lbl_ConfigureICJXChipWithStaticDefaultValuesRect
        '
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesRect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesRect.Enabled = False
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesRect.Location = New System.Drawing.Point(563, 22)
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesRect.Name = "lbl_ConfigureICJXChipWithStaticDefaultValuesRect"
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesRect.Size = New System.Drawing.Size(476, 340)
        Me.lbl_ConfigureICJXChipWithStaticDefaultValuesRect.TabIndex = 615
        '
        'PiControllerControl_7_1_C1
        '
        Me.PiControllerControl_7_1_C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl_7_1_C1.Location = New System.Drawing.Point(326, 35)
        Me.PiControllerControl_7_1_C1.Name = "PiControllerControl_7_1_C1"
        Me.PiControllerControl_7_1_C1.pbCoeffSelectorImplemented = True
        Me.PiControllerControl_7_1_C1.pbIPartDisableComparatorActive = True
        Me.PiControllerControl_7_1_C1.pbLiveViewEnabled = True
        Me.PiControllerControl_7_1_C1.pbP2PartComparatorActive = True
        Me.PiControllerControl_7_1_C1.pbP2PartComparatorActive_LogicCombined = True
        Me.PiControllerControl_7_1_C1.pbStaticValueOutActive = True
        Me.PiControllerControl_7_1_C1.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl_7_1_C1.pbUserChangedControlSettings = False
        Me.PiControllerControl_7_1_C1.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiControllerControl_7_1_C1.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiControllerControl_7_1_C1.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiControllerControl_7_1_C1.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiControllerControl_7_1_C1.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiControllerControl_7_1_C1.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiControllerControl_7_1_C1.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiControllerControl_7_1_C1.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiControllerControl_7_1_C1.pdMaxVoltValue = 11.0R
        Me.PiControllerControl_7_1_C1.pdMinVoltValue = -11.0R
        Me.PiControllerControl_7_1_C1.pdUoMaxValue = 10.0R
        Me.PiControllerControl_7_1_C1.pdUoMinValue = -10.0R
        Me.PiControllerControl_7_1_C1.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl_7_1_C1.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl_7_1_C1.psControlName = "PI controller"
        Me.PiControllerControl_7_1_C1.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl_7_1_C1.TabIndex = 573
        '
        'DifferenceMultiplierControl1
        '
        Me.DifferenceMultiplierControl1.Location = New System.Drawing.Point(200, 187)
        Me.DifferenceMultiplierControl1.Name = "DifferenceMultiplierControl1"
        Me.DifferenceMultiplierControl1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl1.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl1.TabIndex = 568
        '
        'lbl_PI_ControllerRect
        '
        Me.lbl_PI_ControllerRect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PI_ControllerRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_PI_ControllerRect.Enabled = False
        Me.lbl_PI_ControllerRect.Location = New System.Drawing.Point(11, 22)
        Me.lbl_PI_ControllerRect.Name = "lbl_PI_ControllerRect"
        Me.lbl_PI_ControllerRect.Size = New System.Drawing.Size(501, 198)
        Me.lbl_PI_ControllerRect.TabIndex = 618
        '
        'lbl_TimesRect
        '
        Me.lbl_TimesRect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TimesRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TimesRect.Enabled = False
        Me.lbl_TimesRect.Location = New System.Drawing.Point(11, 518)
        Me.lbl_TimesRect.Name = "lbl_TimesRect"
        Me.lbl_TimesRect.Size = New System.Drawing.Size(501, 89)
        Me.lbl_TimesRect.TabIndex = 617
        '
        'TabFunctiongenerator
        '
        Me.TabFunctiongenerator.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabFunctiongenerator.Controls.Add(Me.UserControl_intFunctionGenerator)
        Me.TabFunctiongenerator.Location = New System.Drawing.Point(4, 22)
        Me.TabFunctiongenerator.Name = "TabFunctiongenerator"
        Me.TabFunctiongenerator.Size = New System.Drawing.Size(1117, 698)
        Me.TabFunctiongenerator.TabIndex = 6
        Me.TabFunctiongenerator.Text = "Function generator"
        '
        'UserControl_intFunctionGenerator
        '
        Me.UserControl_intFunctionGenerator.Location = New System.Drawing.Point(43, 52)
        Me.UserControl_intFunctionGenerator.Name = "UserControl_intFunctionGenerator"
        Me.UserControl_intFunctionGenerator.Size = New System.Drawing.Size(1016, 593)
        Me.UserControl_intFunctionGenerator.TabIndex = 0
        '
        'TabUSI_Highspeed_Configuration
        '
        Me.TabUSI_Highspeed_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.MuxControl_HighspeedInput_3)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.MuxControl_HighspeedInput_2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.MuxControl_HighspeedInput_1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl6)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl5)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl4)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut4)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut3)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl3)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label107)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label6)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_IncomingHS_C)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label196)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label103)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label5)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_ReceivedHighSpeedData)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_IncomingHS_B)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_IncomingHS_A)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_USIHighSpeedChCfg)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.btn_DefineHS_DummyModuleUSI_CH_C)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_HS_DataConnectionSetting)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.btn_DefineHS_DummyModuleUSI_CH_B)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label99)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label97)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label83)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label85)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label87)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label88)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label90)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label92)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Button3)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label93)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label94)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label95)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label96)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label64)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label65)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label66)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label67)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label68)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label69)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label70)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label71)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label72)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label75)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label77)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Button2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label79)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label80)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label81)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label82)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label58)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label98)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label91)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label89)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label86)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label100)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label140)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label59)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label166)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label48)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label49)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Button1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label50)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label53)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label54)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label57)
        Me.TabUSI_Highspeed_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.TabUSI_Highspeed_Configuration.Name = "TabUSI_Highspeed_Configuration"
        Me.TabUSI_Highspeed_Configuration.Size = New System.Drawing.Size(1117, 698)
        Me.TabUSI_Highspeed_Configuration.TabIndex = 5
        Me.TabUSI_Highspeed_Configuration.Text = "USI high speed configuration"
        '
        'HighspeedOutputMuxControl1
        '
        Me.HighspeedOutputMuxControl1.Location = New System.Drawing.Point(719, 253)
        Me.HighspeedOutputMuxControl1.Name = "HighspeedOutputMuxControl1"
        Me.HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl1.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl1.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl1.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl1.TabIndex = 382
        '
        'HighSpeedReturnChannelPreMuxOut1
        '
        Me.HighSpeedReturnChannelPreMuxOut1.Location = New System.Drawing.Point(496, 253)
        Me.HighSpeedReturnChannelPreMuxOut1.Name = "HighSpeedReturnChannelPreMuxOut1"
        Me.HighSpeedReturnChannelPreMuxOut1.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut1.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut1.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut1.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut1.TabIndex = 384
        '
        'HighSpeedReturnChannelPreMuxOut2
        '
        Me.HighSpeedReturnChannelPreMuxOut2.Location = New System.Drawing.Point(496, 296)
        Me.HighSpeedReturnChannelPreMuxOut2.Name = "HighSpeedReturnChannelPreMuxOut2"
        Me.HighSpeedReturnChannelPreMuxOut2.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut2.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut2.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut2.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut2.TabIndex = 383
        '
        'HighspeedOutputMuxControl2
        '
        Me.HighspeedOutputMuxControl2.Location = New System.Drawing.Point(719, 296)
        Me.HighspeedOutputMuxControl2.Name = "HighspeedOutputMuxControl2"
        Me.HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl2.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl2.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl2.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl2.TabIndex = 385
        '
        'HighspeedOutputMuxControl3
        '
        Me.HighspeedOutputMuxControl3.Location = New System.Drawing.Point(719, 355)
        Me.HighspeedOutputMuxControl3.Name = "HighspeedOutputMuxControl3"
        Me.HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl3.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl3.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl3.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl3.TabIndex = 406
        '
        'HighSpeedReturnChannelPreMuxOut3
        '
        Me.HighSpeedReturnChannelPreMuxOut3.Location = New System.Drawing.Point(496, 355)
        Me.HighSpeedReturnChannelPreMuxOut3.Name = "HighSpeedReturnChannelPreMuxOut3"
        Me.HighSpeedReturnChannelPreMuxOut3.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut3.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut3.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut3.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut3.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut3.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut3.TabIndex = 408
        '
        'HighSpeedReturnChannelPreMuxOut4
        '
        Me.HighSpeedReturnChannelPreMuxOut4.Location = New System.Drawing.Point(496, 398)
        Me.HighSpeedReturnChannelPreMuxOut4.Name = "HighSpeedReturnChannelPreMuxOut4"
        Me.HighSpeedReturnChannelPreMuxOut4.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut4.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut4.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut4.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut4.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut4.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut4.TabIndex = 407
        '
        'HighspeedOutputMuxControl4
        '
        Me.HighspeedOutputMuxControl4.Location = New System.Drawing.Point(719, 398)
        Me.HighspeedOutputMuxControl4.Name = "HighspeedOutputMuxControl4"
        Me.HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl4.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl4.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl4.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl4.TabIndex = 409
        '
        'HighspeedOutputMuxControl5
        '
        Me.HighspeedOutputMuxControl5.Location = New System.Drawing.Point(719, 455)
        Me.HighspeedOutputMuxControl5.Name = "HighspeedOutputMuxControl5"
        Me.HighspeedOutputMuxControl5.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl5.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl5.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl5.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl5.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl5.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl5.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl5.TabIndex = 425
        '
        'HighspeedOutputMuxControl6
        '
        Me.HighspeedOutputMuxControl6.Location = New System.Drawing.Point(719, 498)
        Me.HighspeedOutputMuxControl6.Name = "HighspeedOutputMuxControl6"
        Me.HighspeedOutputMuxControl6.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl6.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl6.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl6.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl6.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl6.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl6.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl6.TabIndex = 426
        '
        'MuxControl_HighspeedInput_1
        '
        Me.MuxControl_HighspeedInput_1.Location = New System.Drawing.Point(35, 270)
        Me.MuxControl_HighspeedInput_1.Name = "MuxControl_HighspeedInput_1"
        Me.MuxControl_HighspeedInput_1.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedInput_1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedInput_1.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedInput_1.piControlLargeWidth = 190
        Me.MuxControl_HighspeedInput_1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedInput_1.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedInput_1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedInput_1.TabIndex = 582
        '
        'MuxControl_HighspeedInput_2
        '
        Me.MuxControl_HighspeedInput_2.Location = New System.Drawing.Point(35, 311)
        Me.MuxControl_HighspeedInput_2.Name = "MuxControl_HighspeedInput_2"
        Me.MuxControl_HighspeedInput_2.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedInput_2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedInput_2.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedInput_2.piControlLargeWidth = 190
        Me.MuxControl_HighspeedInput_2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedInput_2.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedInput_2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedInput_2.TabIndex = 583
        '
        'MuxControl_HighspeedInput_3
        '
        Me.MuxControl_HighspeedInput_3.Location = New System.Drawing.Point(35, 355)
        Me.MuxControl_HighspeedInput_3.Name = "MuxControl_HighspeedInput_3"
        Me.MuxControl_HighspeedInput_3.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedInput_3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedInput_3.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedInput_3.piControlLargeWidth = 190
        Me.MuxControl_HighspeedInput_3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedInput_3.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedInput_3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedInput_3.TabIndex = 589
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Black
        Me.Label107.Enabled = False
        Me.Label107.Location = New System.Drawing.Point(488, 5)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(1, 690)
        Me.Label107.TabIndex = 591
        Me.Label107.Text = "Label33"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(219, 367)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 2)
        Me.Label6.TabIndex = 590
        Me.Label6.Text = "Label60"
        '
        'lbl_IncomingHS_C
        '
        Me.lbl_IncomingHS_C.AutoSize = True
        Me.lbl_IncomingHS_C.Location = New System.Drawing.Point(253, 362)
        Me.lbl_IncomingHS_C.Name = "lbl_IncomingHS_C"
        Me.lbl_IncomingHS_C.Size = New System.Drawing.Size(95, 13)
        Me.lbl_IncomingHS_C.TabIndex = 588
        Me.lbl_IncomingHS_C.Text = "Highspeed Input C"
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.Color.Black
        Me.Label196.Enabled = False
        Me.Label196.Location = New System.Drawing.Point(15, 184)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(467, 1)
        Me.Label196.TabIndex = 587
        Me.Label196.Text = "Label60"
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Black
        Me.Label103.Enabled = False
        Me.Label103.Location = New System.Drawing.Point(219, 323)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(35, 2)
        Me.Label103.TabIndex = 586
        Me.Label103.Text = "Label60"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(219, 283)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 2)
        Me.Label5.TabIndex = 585
        Me.Label5.Text = "Label60"
        '
        'lbl_ReceivedHighSpeedData
        '
        Me.lbl_ReceivedHighSpeedData.AutoSize = True
        Me.lbl_ReceivedHighSpeedData.Location = New System.Drawing.Point(32, 204)
        Me.lbl_ReceivedHighSpeedData.Name = "lbl_ReceivedHighSpeedData"
        Me.lbl_ReceivedHighSpeedData.Size = New System.Drawing.Size(246, 39)
        Me.lbl_ReceivedHighSpeedData.TabIndex = 584
        Me.lbl_ReceivedHighSpeedData.Text = "Below is defined which incoming HighSpeed " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "data" & Global.Microsoft.VisualBasic.vbCrLf & "should be connected t" & _
            "o which internal HighSpeed " & Global.Microsoft.VisualBasic.vbCrLf & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (A-B-C). "
        '
        'lbl_IncomingHS_B
        '
        Me.lbl_IncomingHS_B.AutoSize = True
        Me.lbl_IncomingHS_B.Location = New System.Drawing.Point(253, 318)
        Me.lbl_IncomingHS_B.Name = "lbl_IncomingHS_B"
        Me.lbl_IncomingHS_B.Size = New System.Drawing.Size(95, 13)
        Me.lbl_IncomingHS_B.TabIndex = 581
        Me.lbl_IncomingHS_B.Text = "Highspeed Input B"
        '
        'lbl_IncomingHS_A
        '
        Me.lbl_IncomingHS_A.AutoSize = True
        Me.lbl_IncomingHS_A.Location = New System.Drawing.Point(253, 277)
        Me.lbl_IncomingHS_A.Name = "lbl_IncomingHS_A"
        Me.lbl_IncomingHS_A.Size = New System.Drawing.Size(95, 13)
        Me.lbl_IncomingHS_A.TabIndex = 580
        Me.lbl_IncomingHS_A.Text = "Highspeed Input A"
        '
        'lbl_USIHighSpeedChCfg
        '
        Me.lbl_USIHighSpeedChCfg.AutoSize = True
        Me.lbl_USIHighSpeedChCfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedChCfg.Location = New System.Drawing.Point(12, 17)
        Me.lbl_USIHighSpeedChCfg.Name = "lbl_USIHighSpeedChCfg"
        Me.lbl_USIHighSpeedChCfg.Size = New System.Drawing.Size(432, 25)
        Me.lbl_USIHighSpeedChCfg.TabIndex = 579
        Me.lbl_USIHighSpeedChCfg.Text = "USI High Speed Channels Configuration"
        '
        'btn_DefineHS_DummyModuleUSI_CH_C
        '
        Me.btn_DefineHS_DummyModuleUSI_CH_C.Location = New System.Drawing.Point(131, 125)
        Me.btn_DefineHS_DummyModuleUSI_CH_C.Name = "btn_DefineHS_DummyModuleUSI_CH_C"
        Me.btn_DefineHS_DummyModuleUSI_CH_C.Size = New System.Drawing.Size(94, 34)
        Me.btn_DefineHS_DummyModuleUSI_CH_C.TabIndex = 577
        Me.btn_DefineHS_DummyModuleUSI_CH_C.Text = "USI Slave CH C" & Global.Microsoft.VisualBasic.vbCrLf & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI_CH_C.UseVisualStyleBackColor = True
        '
        'lbl_HS_DataConnectionSetting
        '
        Me.lbl_HS_DataConnectionSetting.AutoSize = True
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(19, 85)
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(273, 26)
        Me.lbl_HS_DataConnectionSetting.TabIndex = 576
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate the ""Dummy""" & Global.Microsoft.VisualBasic.vbCrLf & "HighSpeed data channel to the USI number"
        '
        'btn_DefineHS_DummyModuleUSI_CH_B
        '
        Me.btn_DefineHS_DummyModuleUSI_CH_B.Location = New System.Drawing.Point(22, 125)
        Me.btn_DefineHS_DummyModuleUSI_CH_B.Name = "btn_DefineHS_DummyModuleUSI_CH_B"
        Me.btn_DefineHS_DummyModuleUSI_CH_B.Size = New System.Drawing.Size(94, 34)
        Me.btn_DefineHS_DummyModuleUSI_CH_B.TabIndex = 575
        Me.btn_DefineHS_DummyModuleUSI_CH_B.Text = "USI Slave CH B" & Global.Microsoft.VisualBasic.vbCrLf & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI_CH_B.UseVisualStyleBackColor = True
        '
        'btn_SendUSIHighSpeedConfigurationIntoModuleRAM
        '
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(909, 602)
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_SendUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Size = New System.Drawing.Size(158, 48)
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.TabIndex = 431
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Text = "Send USI high speed configuration into module RAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.Black
        Me.Label99.Enabled = False
        Me.Label99.Location = New System.Drawing.Point(699, 506)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(6, 6)
        Me.Label99.TabIndex = 430
        Me.Label99.Text = "Label99"
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.Black
        Me.Label97.Enabled = False
        Me.Label97.Location = New System.Drawing.Point(699, 462)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(6, 6)
        Me.Label97.TabIndex = 429
        Me.Label97.Text = "Label97"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Black
        Me.Label83.Enabled = False
        Me.Label83.Location = New System.Drawing.Point(702, 464)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(19, 2)
        Me.Label83.TabIndex = 428
        Me.Label83.Text = "Label60"
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Black
        Me.Label85.Enabled = False
        Me.Label85.Location = New System.Drawing.Point(702, 508)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(20, 2)
        Me.Label85.TabIndex = 427
        Me.Label85.Text = "Label60"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(723, 482)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(158, 13)
        Me.Label87.TabIndex = 424
        Me.Label87.Text = "Highspeed Outputmux Lowword"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(723, 439)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(160, 13)
        Me.Label88.TabIndex = 423
        Me.Label88.Text = "Highspeed Outputmux Highword"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Black
        Me.Label90.Enabled = False
        Me.Label90.Location = New System.Drawing.Point(906, 508)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(10, 2)
        Me.Label90.TabIndex = 422
        Me.Label90.Text = "Label90"
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Black
        Me.Label92.Enabled = False
        Me.Label92.Location = New System.Drawing.Point(905, 467)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(10, 2)
        Me.Label92.TabIndex = 421
        Me.Label92.Text = "Label92"
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(934, 476)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(132, 25)
        Me.Button3.TabIndex = 420
        Me.Button3.Text = "USI HighSpeed Slave 3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.Black
        Me.Label93.Enabled = False
        Me.Label93.Location = New System.Drawing.Point(914, 494)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(2, 15)
        Me.Label93.TabIndex = 419
        Me.Label93.Text = "Label36"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Black
        Me.Label94.Enabled = False
        Me.Label94.Location = New System.Drawing.Point(914, 492)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(20, 2)
        Me.Label94.TabIndex = 418
        Me.Label94.Text = "Label37"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Black
        Me.Label95.Enabled = False
        Me.Label95.Location = New System.Drawing.Point(914, 467)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(2, 15)
        Me.Label95.TabIndex = 417
        Me.Label95.Text = "Label33"
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.Black
        Me.Label96.Enabled = False
        Me.Label96.Location = New System.Drawing.Point(914, 482)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(20, 2)
        Me.Label96.TabIndex = 416
        Me.Label96.Text = "Label34"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(498, 384)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(93, 13)
        Me.Label64.TabIndex = 415
        Me.Label64.Text = "ADC Multiplexer D"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Enabled = False
        Me.Label65.Location = New System.Drawing.Point(681, 364)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(40, 2)
        Me.Label65.TabIndex = 414
        Me.Label65.Text = "Label60"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Black
        Me.Label66.Enabled = False
        Me.Label66.Location = New System.Drawing.Point(699, 362)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(6, 6)
        Me.Label66.TabIndex = 413
        Me.Label66.Text = "Label66"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Black
        Me.Label67.Enabled = False
        Me.Label67.Location = New System.Drawing.Point(699, 406)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(6, 6)
        Me.Label67.TabIndex = 412
        Me.Label67.Text = "Label67"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.Enabled = False
        Me.Label68.Location = New System.Drawing.Point(682, 408)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(40, 2)
        Me.Label68.TabIndex = 411
        Me.Label68.Text = "Label60"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Black
        Me.Label69.Enabled = False
        Me.Label69.Location = New System.Drawing.Point(701, 262)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(2, 248)
        Me.Label69.TabIndex = 410
        Me.Label69.Text = "Label33"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(498, 339)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(92, 13)
        Me.Label70.TabIndex = 405
        Me.Label70.Text = "ADC Multiplexer C"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(723, 382)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(158, 13)
        Me.Label71.TabIndex = 404
        Me.Label71.Text = "Highspeed Outputmux Lowword"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(723, 339)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(160, 13)
        Me.Label72.TabIndex = 403
        Me.Label72.Text = "Highspeed Outputmux Highword"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Black
        Me.Label75.Enabled = False
        Me.Label75.Location = New System.Drawing.Point(906, 408)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(10, 2)
        Me.Label75.TabIndex = 400
        Me.Label75.Text = "Label75"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Black
        Me.Label77.Enabled = False
        Me.Label77.Location = New System.Drawing.Point(905, 367)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(10, 2)
        Me.Label77.TabIndex = 399
        Me.Label77.Text = "Label77"
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(934, 376)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(132, 25)
        Me.Button2.TabIndex = 398
        Me.Button2.Text = "USI HighSpeed Slave 2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Black
        Me.Label79.Enabled = False
        Me.Label79.Location = New System.Drawing.Point(914, 394)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(2, 15)
        Me.Label79.TabIndex = 397
        Me.Label79.Text = "Label36"
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Black
        Me.Label80.Enabled = False
        Me.Label80.Location = New System.Drawing.Point(914, 392)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(20, 2)
        Me.Label80.TabIndex = 396
        Me.Label80.Text = "Label37"
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Black
        Me.Label81.Enabled = False
        Me.Label81.Location = New System.Drawing.Point(914, 367)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(2, 15)
        Me.Label81.TabIndex = 395
        Me.Label81.Text = "Label33"
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Black
        Me.Label82.Enabled = False
        Me.Label82.Location = New System.Drawing.Point(914, 382)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(20, 2)
        Me.Label82.TabIndex = 394
        Me.Label82.Text = "Label34"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(498, 282)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(92, 13)
        Me.Label58.TabIndex = 393
        Me.Label58.Text = "ADC Multiplexer B"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Black
        Me.Label98.Enabled = False
        Me.Label98.Location = New System.Drawing.Point(681, 262)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(40, 2)
        Me.Label98.TabIndex = 391
        Me.Label98.Text = "Label60"
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Black
        Me.Label91.Enabled = False
        Me.Label91.Location = New System.Drawing.Point(699, 260)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(6, 6)
        Me.Label91.TabIndex = 390
        Me.Label91.Text = "Label91"
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Black
        Me.Label89.Enabled = False
        Me.Label89.Location = New System.Drawing.Point(699, 304)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(6, 6)
        Me.Label89.TabIndex = 389
        Me.Label89.Text = "Label89"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(682, 306)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(40, 2)
        Me.Label86.TabIndex = 387
        Me.Label86.Text = "Label60"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(498, 237)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(92, 13)
        Me.Label100.TabIndex = 381
        Me.Label100.Text = "ADC Multiplexer A"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(723, 280)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(158, 13)
        Me.Label140.TabIndex = 380
        Me.Label140.Text = "Highspeed Outputmux Lowword"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(723, 237)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(160, 13)
        Me.Label59.TabIndex = 379
        Me.Label59.Text = "Highspeed Outputmux Highword"
        '
        'Label166
        '
        Me.Label166.Location = New System.Drawing.Point(498, 160)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(579, 59)
        Me.Label166.TabIndex = 296
        Me.Label166.Text = Resources.GetString("Label166.Text")
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Black
        Me.Label48.Enabled = False
        Me.Label48.Location = New System.Drawing.Point(906, 306)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(10, 2)
        Me.Label48.TabIndex = 293
        Me.Label48.Text = "Label48"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Black
        Me.Label49.Enabled = False
        Me.Label49.Location = New System.Drawing.Point(905, 265)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(10, 2)
        Me.Label49.TabIndex = 292
        Me.Label49.Text = "Label49"
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(934, 274)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(132, 25)
        Me.Button1.TabIndex = 291
        Me.Button1.Text = "USI HighSpeed Slave 1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Black
        Me.Label50.Enabled = False
        Me.Label50.Location = New System.Drawing.Point(914, 292)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(2, 15)
        Me.Label50.TabIndex = 288
        Me.Label50.Text = "Label36"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Black
        Me.Label53.Enabled = False
        Me.Label53.Location = New System.Drawing.Point(914, 290)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(20, 2)
        Me.Label53.TabIndex = 287
        Me.Label53.Text = "Label37"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Black
        Me.Label54.Enabled = False
        Me.Label54.Location = New System.Drawing.Point(914, 265)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(2, 15)
        Me.Label54.TabIndex = 286
        Me.Label54.Text = "Label33"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Black
        Me.Label57.Enabled = False
        Me.Label57.Location = New System.Drawing.Point(914, 280)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(20, 2)
        Me.Label57.TabIndex = 285
        Me.Label57.Text = "Label34"
        '
        'TabInterlock_Configuration
        '
        Me.TabInterlock_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabInterlock_Configuration.Controls.Add(Me.lbl_DigitalFilterValue)
        Me.TabInterlock_Configuration.Controls.Add(Me.cbo_DigFilterDelay)
        Me.TabInterlock_Configuration.Controls.Add(Me.InterlocklistControl)
        Me.TabInterlock_Configuration.Controls.Add(Me.btn_WriteInterlockSettingsIntoModuleRAM)
        Me.TabInterlock_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlock_Configuration.Name = "TabInterlock_Configuration"
        Me.TabInterlock_Configuration.Size = New System.Drawing.Size(1117, 698)
        Me.TabInterlock_Configuration.TabIndex = 3
        Me.TabInterlock_Configuration.Text = "Interlock configuration"
        '
        'lbl_DigitalFilterValue
        '
        Me.lbl_DigitalFilterValue.AutoSize = True
        Me.lbl_DigitalFilterValue.Location = New System.Drawing.Point(855, 33)
        Me.lbl_DigitalFilterValue.Name = "lbl_DigitalFilterValue"
        Me.lbl_DigitalFilterValue.Size = New System.Drawing.Size(87, 13)
        Me.lbl_DigitalFilterValue.TabIndex = 8
        Me.lbl_DigitalFilterValue.Text = "Digital filter value"
        '
        'cbo_DigFilterDelay
        '
        Me.cbo_DigFilterDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_DigFilterDelay.FormattingEnabled = True
        Me.cbo_DigFilterDelay.Items.AddRange(New Object() {"0", "10   µs", "100 µs", "1     ms", "10   ms", "100 ms", "344 ms"})
        Me.cbo_DigFilterDelay.Location = New System.Drawing.Point(858, 49)
        Me.cbo_DigFilterDelay.Name = "cbo_DigFilterDelay"
        Me.cbo_DigFilterDelay.Size = New System.Drawing.Size(79, 21)
        Me.cbo_DigFilterDelay.TabIndex = 7
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(8, 13)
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
        Me.InterlocklistControl.TabIndex = 6
        '
        'btn_WriteInterlockSettingsIntoModuleRAM
        '
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Location = New System.Drawing.Point(858, 357)
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Name = "btn_WriteInterlockSettingsIntoModuleRAM"
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Size = New System.Drawing.Size(115, 47)
        Me.btn_WriteInterlockSettingsIntoModuleRAM.TabIndex = 5
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Text = "Write interlock settings into module RAM"
        Me.btn_WriteInterlockSettingsIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'TabCalibrate
        '
        Me.TabCalibrate.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabCalibrate.Controls.Add(Me.UserControl_ADCCalibration)
        Me.TabCalibrate.Location = New System.Drawing.Point(4, 22)
        Me.TabCalibrate.Name = "TabCalibrate"
        Me.TabCalibrate.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCalibrate.Size = New System.Drawing.Size(1117, 698)
        Me.TabCalibrate.TabIndex = 1
        Me.TabCalibrate.Text = "ADC Calibration"
        '
        'UserControl_ADCCalibration
        '
        Me.UserControl_ADCCalibration.Location = New System.Drawing.Point(122, 46)
        Me.UserControl_ADCCalibration.Name = "UserControl_ADCCalibration"
        Me.UserControl_ADCCalibration.Size = New System.Drawing.Size(877, 589)
        Me.UserControl_ADCCalibration.TabIndex = 0
        '
        'TabEnvironment_data
        '
        Me.TabEnvironment_data.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorMeassuredInputalue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorThreshold)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ADC16bChannels_Headline)
        Me.TabEnvironment_data.Controls.Add(Me.tbo_AnalogInputValueD)
        Me.TabEnvironment_data.Controls.Add(Me.tbo_AnalogInputValueC)
        Me.TabEnvironment_data.Controls.Add(Me.tbo_AnalogInputValueB)
        Me.TabEnvironment_data.Controls.Add(Me.tbo_AnalogInputValueA)
        Me.TabEnvironment_data.Controls.Add(Me.Label1)
        Me.TabEnvironment_data.Controls.Add(Me.Label2)
        Me.TabEnvironment_data.Controls.Add(Me.Label3)
        Me.TabEnvironment_data.Controls.Add(Me.Label4)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos5_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos15_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerNeg15_0V_Value)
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
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputValues)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Comparator)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorNegative)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorPositive)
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
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleSerialNumberHeadline)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleSerialNumber)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleName)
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
        Me.TabEnvironment_data.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_DigitalRegulatorTemperatureValue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogRegulatorTemperatureValue)
        Me.TabEnvironment_data.Controls.Add(Me.PictureBox1)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ADCValue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_Comparator)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_AnalogInputValues)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_DigitalSupplies)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ModuleSerialNumber)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_Status)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ModuleName)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_AnalogSupplies)
        Me.TabEnvironment_data.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironment_data.Name = "TabEnvironment_data"
        Me.TabEnvironment_data.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironment_data.Size = New System.Drawing.Size(1117, 698)
        Me.TabEnvironment_data.TabIndex = 0
        Me.TabEnvironment_data.Text = "Environment data"
        '
        'lbl_ModuleDigitalPowerPos1_2V_Value
        '
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Location = New System.Drawing.Point(398, 469)
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Name = "lbl_ModuleDigitalPowerPos1_2V_Value"
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.TabIndex = 351
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos5_0V_Value
        '
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Location = New System.Drawing.Point(634, 469)
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Name = "lbl_ModuleAnalogPowerPos5_0V_Value"
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.TabIndex = 350
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V_Value
        '
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Location = New System.Drawing.Point(398, 491)
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Name = "lbl_ModuleDigitalPowerPos2_5V_Value"
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.TabIndex = 353
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos15_0V_Value
        '
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.Location = New System.Drawing.Point(634, 491)
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.Name = "lbl_ModuleAnalogPowerPos15_0V_Value"
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.TabIndex = 352
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V_Value
        '
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Location = New System.Drawing.Point(508, 469)
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Name = "lbl_ModuleDigitalPowerPos3_3V_Value"
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.TabIndex = 347
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg15_0V_Value
        '
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.Location = New System.Drawing.Point(757, 469)
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.Name = "lbl_ModuleAnalogPowerNeg15_0V_Value"
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.TabIndex = 346
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V_Value
        '
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Location = New System.Drawing.Point(508, 491)
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Name = "lbl_ModuleDigitalPowerPos5_0V_Value"
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.TabIndex = 349
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos2_75V_Value
        '
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Location = New System.Drawing.Point(757, 491)
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Name = "lbl_ModuleAnalogPowerPos2_75V_Value"
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.TabIndex = 348
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(357, 473)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 360
        Me.lbl_ModuleDigitalPowerPos1_2V.Text = "+1,2V"
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(357, 495)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 359
        Me.lbl_ModuleDigitalPowerPos2_5V.Text = "+2,5V"
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(467, 473)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 361
        Me.lbl_ModuleDigitalPowerPos3_3V.Text = "+3,3V"
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(467, 495)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 363
        Me.lbl_ModuleDigitalPowerPos5_0V.Text = "+5,0V"
        '
        'lbl_ModuleAnalogPowerPos5_0V
        '
        Me.lbl_ModuleAnalogPowerPos5_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos5_0V.Location = New System.Drawing.Point(593, 473)
        Me.lbl_ModuleAnalogPowerPos5_0V.Name = "lbl_ModuleAnalogPowerPos5_0V"
        Me.lbl_ModuleAnalogPowerPos5_0V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleAnalogPowerPos5_0V.TabIndex = 362
        Me.lbl_ModuleAnalogPowerPos5_0V.Text = "+5,0V"
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(587, 495)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 355
        Me.lbl_ModuleAnalogPowerPos12_0V.Text = "+15,0V"
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(713, 473)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 354
        Me.lbl_ModuleAnalogPowerNeg12_0V.Text = "-15,0V"
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(710, 495)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 356
        Me.lbl_ModuleAnalogPowerPos2_75V.Text = "+2,75V"
        '
        'lbl_SupplyAnalog
        '
        Me.lbl_SupplyAnalog.AutoSize = True
        Me.lbl_SupplyAnalog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SupplyAnalog.Location = New System.Drawing.Point(586, 445)
        Me.lbl_SupplyAnalog.Name = "lbl_SupplyAnalog"
        Me.lbl_SupplyAnalog.Size = New System.Drawing.Size(96, 13)
        Me.lbl_SupplyAnalog.TabIndex = 358
        Me.lbl_SupplyAnalog.Text = "Analog supplies"
        '
        'lbl_SuppliesDigital
        '
        Me.lbl_SuppliesDigital.AutoSize = True
        Me.lbl_SuppliesDigital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SuppliesDigital.Location = New System.Drawing.Point(348, 445)
        Me.lbl_SuppliesDigital.Name = "lbl_SuppliesDigital"
        Me.lbl_SuppliesDigital.Size = New System.Drawing.Size(93, 13)
        Me.lbl_SuppliesDigital.TabIndex = 357
        Me.lbl_SuppliesDigital.Text = "Digital supplies"
        '
        'lbl_AnalogInputValues
        '
        Me.lbl_AnalogInputValues.AutoSize = True
        Me.lbl_AnalogInputValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AnalogInputValues.Location = New System.Drawing.Point(29, 286)
        Me.lbl_AnalogInputValues.Name = "lbl_AnalogInputValues"
        Me.lbl_AnalogInputValues.Size = New System.Drawing.Size(215, 13)
        Me.lbl_AnalogInputValues.TabIndex = 338
        Me.lbl_AnalogInputValues.Text = "Generic ADC values (X4, X1-25..28))"
        Me.lbl_AnalogInputValues.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Comparator
        '
        Me.lbl_Comparator.AutoSize = True
        Me.lbl_Comparator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator.Location = New System.Drawing.Point(31, 183)
        Me.lbl_Comparator.Name = "lbl_Comparator"
        Me.lbl_Comparator.Size = New System.Drawing.Size(131, 13)
        Me.lbl_Comparator.TabIndex = 337
        Me.lbl_Comparator.Text = "Main ADC Comparator"
        Me.lbl_Comparator.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ComparatorNegative
        '
        Me.lbl_ComparatorNegative.AutoSize = True
        Me.lbl_ComparatorNegative.Location = New System.Drawing.Point(32, 239)
        Me.lbl_ComparatorNegative.Name = "lbl_ComparatorNegative"
        Me.lbl_ComparatorNegative.Size = New System.Drawing.Size(50, 13)
        Me.lbl_ComparatorNegative.TabIndex = 335
        Me.lbl_ComparatorNegative.Text = "Negative"
        '
        'lbl_ComparatorPositive
        '
        Me.lbl_ComparatorPositive.AutoSize = True
        Me.lbl_ComparatorPositive.Location = New System.Drawing.Point(32, 217)
        Me.lbl_ComparatorPositive.Name = "lbl_ComparatorPositive"
        Me.lbl_ComparatorPositive.Size = New System.Drawing.Size(44, 13)
        Me.lbl_ComparatorPositive.TabIndex = 334
        Me.lbl_ComparatorPositive.Text = "Positive"
        '
        'lbl_AnalogInputValueD
        '
        Me.lbl_AnalogInputValueD.BackColor = System.Drawing.Color.White
        Me.lbl_AnalogInputValueD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogInputValueD.Location = New System.Drawing.Point(271, 386)
        Me.lbl_AnalogInputValueD.Name = "lbl_AnalogInputValueD"
        Me.lbl_AnalogInputValueD.Size = New System.Drawing.Size(52, 20)
        Me.lbl_AnalogInputValueD.TabIndex = 331
        Me.lbl_AnalogInputValueD.Text = "- - -"
        Me.lbl_AnalogInputValueD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogInputValueC
        '
        Me.lbl_AnalogInputValueC.BackColor = System.Drawing.Color.White
        Me.lbl_AnalogInputValueC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogInputValueC.Location = New System.Drawing.Point(271, 364)
        Me.lbl_AnalogInputValueC.Name = "lbl_AnalogInputValueC"
        Me.lbl_AnalogInputValueC.Size = New System.Drawing.Size(52, 20)
        Me.lbl_AnalogInputValueC.TabIndex = 330
        Me.lbl_AnalogInputValueC.Text = "- - -"
        Me.lbl_AnalogInputValueC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogInputValueB
        '
        Me.lbl_AnalogInputValueB.BackColor = System.Drawing.Color.White
        Me.lbl_AnalogInputValueB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogInputValueB.Location = New System.Drawing.Point(271, 342)
        Me.lbl_AnalogInputValueB.Name = "lbl_AnalogInputValueB"
        Me.lbl_AnalogInputValueB.Size = New System.Drawing.Size(52, 20)
        Me.lbl_AnalogInputValueB.TabIndex = 329
        Me.lbl_AnalogInputValueB.Text = "- - -"
        Me.lbl_AnalogInputValueB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogInputValueA
        '
        Me.lbl_AnalogInputValueA.BackColor = System.Drawing.Color.White
        Me.lbl_AnalogInputValueA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogInputValueA.Location = New System.Drawing.Point(271, 320)
        Me.lbl_AnalogInputValueA.Name = "lbl_AnalogInputValueA"
        Me.lbl_AnalogInputValueA.Size = New System.Drawing.Size(52, 20)
        Me.lbl_AnalogInputValueA.TabIndex = 328
        Me.lbl_AnalogInputValueA.Text = "- - -"
        Me.lbl_AnalogInputValueA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCValue
        '
        Me.lbl_ADCValue.AutoSize = True
        Me.lbl_ADCValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCValue.Location = New System.Drawing.Point(31, 108)
        Me.lbl_ADCValue.Name = "lbl_ADCValue"
        Me.lbl_ADCValue.Size = New System.Drawing.Size(99, 13)
        Me.lbl_ADCValue.TabIndex = 322
        Me.lbl_ADCValue.Text = "Main ADC Value"
        Me.lbl_ADCValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActualValueADC
        '
        Me.lbl_ActualValueADC.BackColor = System.Drawing.Color.White
        Me.lbl_ActualValueADC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ActualValueADC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActualValueADC.Location = New System.Drawing.Point(32, 121)
        Me.lbl_ActualValueADC.Name = "lbl_ActualValueADC"
        Me.lbl_ActualValueADC.Size = New System.Drawing.Size(161, 32)
        Me.lbl_ActualValueADC.TabIndex = 321
        Me.lbl_ActualValueADC.Text = "- - -"
        Me.lbl_ActualValueADC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorThresholdPositive
        '
        Me.lbl_ComparatorThresholdPositive.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorThresholdPositive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorThresholdPositive.Location = New System.Drawing.Point(82, 213)
        Me.lbl_ComparatorThresholdPositive.Name = "lbl_ComparatorThresholdPositive"
        Me.lbl_ComparatorThresholdPositive.Size = New System.Drawing.Size(72, 20)
        Me.lbl_ComparatorThresholdPositive.TabIndex = 317
        Me.lbl_ComparatorThresholdPositive.Text = "- - -"
        Me.lbl_ComparatorThresholdPositive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorInputPositive
        '
        Me.lbl_ComparatorInputPositive.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorInputPositive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorInputPositive.Location = New System.Drawing.Point(160, 213)
        Me.lbl_ComparatorInputPositive.Name = "lbl_ComparatorInputPositive"
        Me.lbl_ComparatorInputPositive.Size = New System.Drawing.Size(84, 20)
        Me.lbl_ComparatorInputPositive.TabIndex = 316
        Me.lbl_ComparatorInputPositive.Text = "- - -"
        Me.lbl_ComparatorInputPositive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorThresholdNegative
        '
        Me.lbl_ComparatorThresholdNegative.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorThresholdNegative.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorThresholdNegative.Location = New System.Drawing.Point(82, 235)
        Me.lbl_ComparatorThresholdNegative.Name = "lbl_ComparatorThresholdNegative"
        Me.lbl_ComparatorThresholdNegative.Size = New System.Drawing.Size(72, 20)
        Me.lbl_ComparatorThresholdNegative.TabIndex = 315
        Me.lbl_ComparatorThresholdNegative.Text = "- - -"
        Me.lbl_ComparatorThresholdNegative.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorInputNegative
        '
        Me.lbl_ComparatorInputNegative.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorInputNegative.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorInputNegative.Location = New System.Drawing.Point(160, 235)
        Me.lbl_ComparatorInputNegative.Name = "lbl_ComparatorInputNegative"
        Me.lbl_ComparatorInputNegative.Size = New System.Drawing.Size(84, 20)
        Me.lbl_ComparatorInputNegative.TabIndex = 318
        Me.lbl_ComparatorInputNegative.Text = "- - -"
        Me.lbl_ComparatorInputNegative.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleSerialNumberHeadline
        '
        Me.lbl_ModuleSerialNumberHeadline.AutoSize = True
        Me.lbl_ModuleSerialNumberHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleSerialNumberHeadline.Location = New System.Drawing.Point(883, 151)
        Me.lbl_ModuleSerialNumberHeadline.Name = "lbl_ModuleSerialNumberHeadline"
        Me.lbl_ModuleSerialNumberHeadline.Size = New System.Drawing.Size(127, 13)
        Me.lbl_ModuleSerialNumberHeadline.TabIndex = 311
        Me.lbl_ModuleSerialNumberHeadline.Text = "Module serial number"
        '
        'lbl_ModuleSerialNumber
        '
        Me.lbl_ModuleSerialNumber.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleSerialNumber.Location = New System.Drawing.Point(886, 166)
        Me.lbl_ModuleSerialNumber.Name = "lbl_ModuleSerialNumber"
        Me.lbl_ModuleSerialNumber.Size = New System.Drawing.Size(150, 20)
        Me.lbl_ModuleSerialNumber.TabIndex = 310
        Me.lbl_ModuleSerialNumber.Text = "- - -"
        Me.lbl_ModuleSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.AutoSize = True
        Me.lbl_ModuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleName.Location = New System.Drawing.Point(883, 107)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ModuleName.TabIndex = 309
        Me.lbl_ModuleName.Text = "Module name"
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(886, 276)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_USIInHighspeed.TabIndex = 308
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(886, 228)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ModuleReady.TabIndex = 307
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PSSActive
        '
        Me.lbl_PSSActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PSSActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PSSActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSSActive.Location = New System.Drawing.Point(886, 350)
        Me.lbl_PSSActive.Name = "lbl_PSSActive"
        Me.lbl_PSSActive.Size = New System.Drawing.Size(150, 15)
        Me.lbl_PSSActive.TabIndex = 306
        Me.lbl_PSSActive.Text = "- - -"
        Me.lbl_PSSActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtControllerLock
        '
        Me.lbl_ExtControllerLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtControllerLock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtControllerLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtControllerLock.Location = New System.Drawing.Point(886, 334)
        Me.lbl_ExtControllerLock.Name = "lbl_ExtControllerLock"
        Me.lbl_ExtControllerLock.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ExtControllerLock.TabIndex = 305
        Me.lbl_ExtControllerLock.Text = "- - -"
        Me.lbl_ExtControllerLock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MainContactorClosed
        '
        Me.lbl_MainContactorClosed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_MainContactorClosed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MainContactorClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MainContactorClosed.Location = New System.Drawing.Point(886, 318)
        Me.lbl_MainContactorClosed.Name = "lbl_MainContactorClosed"
        Me.lbl_MainContactorClosed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_MainContactorClosed.TabIndex = 304
        Me.lbl_MainContactorClosed.Text = "- - -"
        Me.lbl_MainContactorClosed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerEnable
        '
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(886, 292)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ControllerEnable.TabIndex = 303
        Me.lbl_ControllerEnable.Text = "- - -"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSum
        '
        Me.lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSum.Location = New System.Drawing.Point(886, 260)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(150, 15)
        Me.lbl_CheckSum.TabIndex = 302
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Interlocks
        '
        Me.lbl_Interlocks.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Interlocks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Interlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Interlocks.Location = New System.Drawing.Point(886, 244)
        Me.lbl_Interlocks.Name = "lbl_Interlocks"
        Me.lbl_Interlocks.Size = New System.Drawing.Size(150, 15)
        Me.lbl_Interlocks.TabIndex = 301
        Me.lbl_Interlocks.Text = "- - -"
        Me.lbl_Interlocks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PSUStatus
        '
        Me.lbl_PSUStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PSUStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PSUStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSUStatus.Location = New System.Drawing.Point(886, 212)
        Me.lbl_PSUStatus.Name = "lbl_PSUStatus"
        Me.lbl_PSUStatus.Size = New System.Drawing.Size(150, 15)
        Me.lbl_PSUStatus.TabIndex = 300
        Me.lbl_PSUStatus.Text = "- - -"
        Me.lbl_PSUStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status.Location = New System.Drawing.Point(883, 196)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Status.TabIndex = 299
        Me.lbl_Status.Text = "Status"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(886, 122)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(150, 20)
        Me.tbo_ModuleName.TabIndex = 298
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(879, 404)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(163, 37)
        Me.chk_EnvironmentLiveView.TabIndex = 297
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(878, 452)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(164, 65)
        Me.chk_AddConfigurationToParameters.TabIndex = 296
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'lbl_EnvironmentTemperatureValue
        '
        Me.lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_EnvironmentTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(399, 375)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_EnvironmentTemperatureValue.TabIndex = 0
        Me.lbl_EnvironmentTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DigitalRegulatorTemperatureValue
        '
        Me.lbl_DigitalRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_DigitalRegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DigitalRegulatorTemperatureValue.Location = New System.Drawing.Point(634, 199)
        Me.lbl_DigitalRegulatorTemperatureValue.Name = "lbl_DigitalRegulatorTemperatureValue"
        Me.lbl_DigitalRegulatorTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_DigitalRegulatorTemperatureValue.TabIndex = 0
        Me.lbl_DigitalRegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogRegulatorTemperatureValue
        '
        Me.lbl_AnalogRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_AnalogRegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogRegulatorTemperatureValue.Location = New System.Drawing.Point(677, 332)
        Me.lbl_AnalogRegulatorTemperatureValue.Name = "lbl_AnalogRegulatorTemperatureValue"
        Me.lbl_AnalogRegulatorTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_AnalogRegulatorTemperatureValue.TabIndex = 0
        Me.lbl_AnalogRegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Image = CType(Resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(345, 115)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(526, 326)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'lbl_Environment_ADCValue
        '
        Me.lbl_Environment_ADCValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ADCValue.Location = New System.Drawing.Point(26, 115)
        Me.lbl_Environment_ADCValue.Name = "lbl_Environment_ADCValue"
        Me.lbl_Environment_ADCValue.Size = New System.Drawing.Size(312, 50)
        Me.lbl_Environment_ADCValue.TabIndex = 504
        '
        'lbl_Environment_Comparator
        '
        Me.lbl_Environment_Comparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Comparator.Location = New System.Drawing.Point(26, 191)
        Me.lbl_Environment_Comparator.Name = "lbl_Environment_Comparator"
        Me.lbl_Environment_Comparator.Size = New System.Drawing.Size(312, 75)
        Me.lbl_Environment_Comparator.TabIndex = 505
        '
        'lbl_Environment_AnalogInputValues
        '
        Me.lbl_Environment_AnalogInputValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_AnalogInputValues.Location = New System.Drawing.Point(26, 292)
        Me.lbl_Environment_AnalogInputValues.Name = "lbl_Environment_AnalogInputValues"
        Me.lbl_Environment_AnalogInputValues.Size = New System.Drawing.Size(312, 125)
        Me.lbl_Environment_AnalogInputValues.TabIndex = 505
        '
        'lbl_Environment_DigitalSupplies
        '
        Me.lbl_Environment_DigitalSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_DigitalSupplies.Location = New System.Drawing.Point(344, 452)
        Me.lbl_Environment_DigitalSupplies.Name = "lbl_Environment_DigitalSupplies"
        Me.lbl_Environment_DigitalSupplies.Size = New System.Drawing.Size(230, 65)
        Me.lbl_Environment_DigitalSupplies.TabIndex = 505
        '
        'lbl_Environment_ModuleSerialNumber
        '
        Me.lbl_Environment_ModuleSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleSerialNumber.Location = New System.Drawing.Point(879, 158)
        Me.lbl_Environment_ModuleSerialNumber.Name = "lbl_Environment_ModuleSerialNumber"
        Me.lbl_Environment_ModuleSerialNumber.Size = New System.Drawing.Size(163, 34)
        Me.lbl_Environment_ModuleSerialNumber.TabIndex = 505
        '
        'lbl_Environment_Status
        '
        Me.lbl_Environment_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Status.Location = New System.Drawing.Point(879, 203)
        Me.lbl_Environment_Status.Name = "lbl_Environment_Status"
        Me.lbl_Environment_Status.Size = New System.Drawing.Size(163, 166)
        Me.lbl_Environment_Status.TabIndex = 505
        '
        'lbl_Environment_ModuleName
        '
        Me.lbl_Environment_ModuleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleName.Location = New System.Drawing.Point(879, 115)
        Me.lbl_Environment_ModuleName.Name = "lbl_Environment_ModuleName"
        Me.lbl_Environment_ModuleName.Size = New System.Drawing.Size(163, 32)
        Me.lbl_Environment_ModuleName.TabIndex = 505
        '
        'lbl_Environment_AnalogSupplies
        '
        Me.lbl_Environment_AnalogSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_AnalogSupplies.Location = New System.Drawing.Point(582, 452)
        Me.lbl_Environment_AnalogSupplies.Name = "lbl_Environment_AnalogSupplies"
        Me.lbl_Environment_AnalogSupplies.Size = New System.Drawing.Size(242, 65)
        Me.lbl_Environment_AnalogSupplies.TabIndex = 505
        '
        'tabctl_ADIOMII
        '
        Me.tabctl_ADIOMII.Controls.Add(Me.TabEnvironment_data)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabInterlock_Configuration)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabController_Configuration)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabUSI_Highspeed_Configuration)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabFunctiongenerator)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabCalibrate)
        Me.tabctl_ADIOMII.Location = New System.Drawing.Point(4, 12)
        Me.tabctl_ADIOMII.Name = "tabctl_ADIOMII"
        Me.tabctl_ADIOMII.SelectedIndex = 0
        Me.tabctl_ADIOMII.Size = New System.Drawing.Size(1125, 724)
        Me.tabctl_ADIOMII.TabIndex = 114
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 324)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 607
        Me.Label1.Text = "A (X4[7, 8], X1-28)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 346)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 608
        Me.Label2.Text = "B (X4[5, 6], X1-27)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 390)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 606
        Me.Label3.Text = "D (X4[1, 2], X1-25)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 368)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 605
        Me.Label4.Text = "C (X4[3, 4], X1-26)"
        '
        'tbo_AnalogInputValueD
        '
        Me.tbo_AnalogInputValueD.Location = New System.Drawing.Point(125, 387)
        Me.tbo_AnalogInputValueD.Name = "tbo_AnalogInputValueD"
        Me.tbo_AnalogInputValueD.Size = New System.Drawing.Size(135, 20)
        Me.tbo_AnalogInputValueD.TabIndex = 611
        Me.tbo_AnalogInputValueD.Text = "U ZW"
        '
        'tbo_AnalogInputValueC
        '
        Me.tbo_AnalogInputValueC.Location = New System.Drawing.Point(125, 365)
        Me.tbo_AnalogInputValueC.Name = "tbo_AnalogInputValueC"
        Me.tbo_AnalogInputValueC.Size = New System.Drawing.Size(135, 20)
        Me.tbo_AnalogInputValueC.TabIndex = 612
        Me.tbo_AnalogInputValueC.Text = "Ext. ADC Val"
        '
        'tbo_AnalogInputValueB
        '
        Me.tbo_AnalogInputValueB.Location = New System.Drawing.Point(125, 343)
        Me.tbo_AnalogInputValueB.Name = "tbo_AnalogInputValueB"
        Me.tbo_AnalogInputValueB.Size = New System.Drawing.Size(135, 20)
        Me.tbo_AnalogInputValueB.TabIndex = 609
        Me.tbo_AnalogInputValueB.Text = "I Load"
        '
        'tbo_AnalogInputValueA
        '
        Me.tbo_AnalogInputValueA.Location = New System.Drawing.Point(125, 321)
        Me.tbo_AnalogInputValueA.Name = "tbo_AnalogInputValueA"
        Me.tbo_AnalogInputValueA.Size = New System.Drawing.Size(135, 20)
        Me.tbo_AnalogInputValueA.TabIndex = 610
        Me.tbo_AnalogInputValueA.Text = "Field Act Val"
        '
        'lbl_ADC16bChannels_Headline
        '
        Me.lbl_ADC16bChannels_Headline.AutoSize = True
        Me.lbl_ADC16bChannels_Headline.Enabled = False
        Me.lbl_ADC16bChannels_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC16bChannels_Headline.Location = New System.Drawing.Point(125, 305)
        Me.lbl_ADC16bChannels_Headline.Name = "lbl_ADC16bChannels_Headline"
        Me.lbl_ADC16bChannels_Headline.Size = New System.Drawing.Size(204, 13)
        Me.lbl_ADC16bChannels_Headline.TabIndex = 613
        Me.lbl_ADC16bChannels_Headline.Text = "--name ----------------------   -- value --"
        Me.lbl_ADC16bChannels_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ComparatorMeassuredInputalue
        '
        Me.lbl_ComparatorMeassuredInputalue.AutoSize = True
        Me.lbl_ComparatorMeassuredInputalue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorMeassuredInputalue.Location = New System.Drawing.Point(160, 200)
        Me.lbl_ComparatorMeassuredInputalue.Name = "lbl_ComparatorMeassuredInputalue"
        Me.lbl_ComparatorMeassuredInputalue.Size = New System.Drawing.Size(87, 13)
        Me.lbl_ComparatorMeassuredInputalue.TabIndex = 615
        Me.lbl_ComparatorMeassuredInputalue.Text = "- Input value -"
        '
        'lbl_ComparatorThreshold
        '
        Me.lbl_ComparatorThreshold.AutoSize = True
        Me.lbl_ComparatorThreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorThreshold.Location = New System.Drawing.Point(81, 200)
        Me.lbl_ComparatorThreshold.Name = "lbl_ComparatorThreshold"
        Me.lbl_ComparatorThreshold.Size = New System.Drawing.Size(79, 13)
        Me.lbl_ComparatorThreshold.TabIndex = 614
        Me.lbl_ComparatorThreshold.Text = "- Threshold -"
        '
        'frm_ADIOMII_7_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1134, 741)
        Me.Controls.Add(Me.tabctl_ADIOMII)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_ADIOMII_7_2"
        Me.ShowInTaskbar = False
        Me.Text = "ADC DAC IO Module Version II"
        Me.TabController_Configuration.ResumeLayout(False)
        Me.TabController_Configuration.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFunctiongenerator.ResumeLayout(False)
        Me.TabUSI_Highspeed_Configuration.ResumeLayout(False)
        Me.TabUSI_Highspeed_Configuration.PerformLayout()
        Me.TabInterlock_Configuration.ResumeLayout(False)
        Me.TabInterlock_Configuration.PerformLayout()
        Me.TabCalibrate.ResumeLayout(False)
        Me.TabEnvironment_data.ResumeLayout(False)
        Me.TabEnvironment_data.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabctl_ADIOMII.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
