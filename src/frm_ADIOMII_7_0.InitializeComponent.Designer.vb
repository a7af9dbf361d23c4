' The layout of frm_ADIOMII_7_0, whose designer part is missing: the plainest one that creates the controls
' the form declares, names them and puts each where its code and its sibling versions read it from; text boxes
' start with the sibling versions' values, or 0 where a number is entered.
Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_0
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos2_75V = New System.Windows.Forms.Label()
        Me.lbl_SupplyAnalog = New System.Windows.Forms.Label()
        Me.lbl_SuppliesDigital = New System.Windows.Forms.Label()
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
        Me.lbl_ModuleSerialNumberHeadline = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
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
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_DigitalRegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_AnalogRegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_Environment_ADCValue = New System.Windows.Forms.Label()
        Me.lbl_Environment_MultiplexedADCValues = New System.Windows.Forms.Label()
        Me.lbl_Environment_Comparator = New System.Windows.Forms.Label()
        Me.lbl_Environment_AnalogInputValues = New System.Windows.Forms.Label()
        Me.lbl_Environment_DigitalSupplies = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_Environment_Status = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_Environment_AnalogSupplies = New System.Windows.Forms.Label()
        Me.tabctl_ADIOMII = New System.Windows.Forms.TabControl()
        Me.UserControl_intFunctionGenerator = New Power_Config_Advanced.uc_intFunctionGenerator()
        Me.UserControl_ADCCalibration = New Power_Config_Advanced.uc_ADCCalibration()
        Me.btn_WriteDACConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_DAC4Configuration = New System.Windows.Forms.Label()
        Me.Timer500ms = New System.Windows.Forms.Timer(Me.components)
        Me.btn_Send_USI_HighSpeed_config = New System.Windows.Forms.Button()
        Me.TabModule_Parameter = New System.Windows.Forms.TabPage()
        Me.TabFunctiongenerator = New System.Windows.Forms.TabPage()
        Me.TabUSI_Highspeed_Configuration = New System.Windows.Forms.TabPage()
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.HighspeedOutputMuxControl6 = New ACU_Controls.MuxControl()
        Me.HighspeedOutputMuxControl5 = New ACU_Controls.MuxControl()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.HighspeedOutputMuxControl4 = New ACU_Controls.MuxControl()
        Me.HighSpeedReturnChannelPreMuxOut4 = New ACU_Controls.MuxControl()
        Me.HighSpeedReturnChannelPreMuxOut3 = New ACU_Controls.MuxControl()
        Me.HighspeedOutputMuxControl3 = New ACU_Controls.MuxControl()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.HighspeedOutputMuxControl2 = New ACU_Controls.MuxControl()
        Me.HighSpeedReturnChannelPreMuxOut2 = New ACU_Controls.MuxControl()
        Me.HighSpeedReturnChannelPreMuxOut1 = New ACU_Controls.MuxControl()
        Me.HighspeedOutputMuxControl1 = New ACU_Controls.MuxControl()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TabController_Configuration = New System.Windows.Forms.TabPage()
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox()
        Me.btn_ReadControllerConfigurationFromModule = New System.Windows.Forms.Button()
        Me.lbl_SetValues = New System.Windows.Forms.Label()
        Me.lbl_TimerSettings = New System.Windows.Forms.Label()
        Me.lbl_SetValueD = New System.Windows.Forms.Label()
        Me.lbl_SetValueC = New System.Windows.Forms.Label()
        Me.lbl_SetValueB = New System.Windows.Forms.Label()
        Me.lbl_SetValueA = New System.Windows.Forms.Label()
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
        Me.tbo_SetValueD = New System.Windows.Forms.TextBox()
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox()
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox()
        Me.tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox()
        Me.tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox()
        Me.tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox()
        Me.btn_WriteSetValueA = New System.Windows.Forms.Button()
        Me.Label51 = New System.Windows.Forms.Label()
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
        Me.MuxControlSetValue1 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValue1 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValue2 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValue2 = New ACU_Controls.MuxControl()
        Me.MuxControlAdder1 = New ACU_Controls.MuxControl()
        Me.MuxControlAdder2 = New ACU_Controls.MuxControl()
        Me.MuxControlPWM = New ACU_Controls.MuxControl()
        Me.lbl_ControllerConfiguration_SetValues = New System.Windows.Forms.Label()
        Me.lbl_ControllerConfiguration_TimerSettings = New System.Windows.Forms.Label()
        Me.DifferenceMultiplierControl2 = New ACU_Controls.DifferenceMultiplierControl()
        Me.PwmControl1 = New ACU_Controls.PWMControlVariableFrequenz()
        Me.DifferenceMultiplierControl1 = New ACU_Controls.DifferenceMultiplierControl()
        Me.PiControllerControl1 = New ACU_Controls.PIControllerControl()
        Me.PiControllerControl2 = New ACU_Controls.PIControllerControl()
        Me.AdderControl1 = New ACU_Controls.MinMaxControl()
        Me.TabInterlock_Configuration = New System.Windows.Forms.TabPage()
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII()
        Me.TabIC_HAUS_Configuration = New System.Windows.Forms.TabPage()
        Me.chk_ICJXLiveView = New System.Windows.Forms.CheckBox()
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
        Me.lbl_ICJXIOConfiguration = New System.Windows.Forms.Label()
        Me.chk_FlashingLEDs = New System.Windows.Forms.CheckBox()
        Me.chk_ICJXRunsIndependently = New System.Windows.Forms.CheckBox()
        Me.lbl_NmbOfIgnoredADCResultOutputs = New System.Windows.Forms.Label()
        Me.btn_WriteICJXConfiguartionIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_HintHeadline = New System.Windows.Forms.Label()
        Me.lbl_HintContent = New System.Windows.Forms.Label()
        Me.chk_UseMultiplexer = New System.Windows.Forms.CheckBox()
        Me.tbo_NmbOfIgnoredADCResultOutputs = New System.Windows.Forms.TextBox()
        Me.chk_ADCMuxChannel4 = New System.Windows.Forms.CheckBox()
        Me.chk_ADCMuxChannel1 = New System.Windows.Forms.CheckBox()
        Me.chk_ADCMuxChannel2 = New System.Windows.Forms.CheckBox()
        Me.chk_ADCMuxChannel3 = New System.Windows.Forms.CheckBox()
        Me.lbl_frequenzy = New System.Windows.Forms.Label()
        Me.lbl_ADCMultiplexerOnExtensionBorad = New System.Windows.Forms.Label()
        Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard = New System.Windows.Forms.Label()
        Me.lbl_ICJX_Nibble3 = New System.Windows.Forms.Label()
        Me.lbl_ICJX_Nibble2 = New System.Windows.Forms.Label()
        Me.lbl_ICJX_Nibble1 = New System.Windows.Forms.Label()
        Me.lbl_ICJX_Nibble0 = New System.Windows.Forms.Label()
        Me.bl_ICJX_IOStageConfiguration = New System.Windows.Forms.Label()
        Me.TabCalibrate = New System.Windows.Forms.TabPage()
        Me.TabEnvironment_data = New System.Windows.Forms.TabPage()
        Me.lbl_AnalogInputA = New System.Windows.Forms.Label()
        Me.lbl_AnalogInputB = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos5_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos2_75V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos5_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label()
        Me.lbl_DAC3Configuration = New System.Windows.Forms.Label()
        Me.lbl_DAC2Configuration = New System.Windows.Forms.Label()
        Me.lbl_DACConfiguration = New System.Windows.Forms.Label()
        Me.lbl_DAC1Configuration = New System.Windows.Forms.Label()
        Me.MuxControlDAC3 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC2 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC4 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC1 = New ACU_Controls.MuxControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.lbl_Info = New System.Windows.Forms.Label()
        Me.lbl_Info2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Timer500ms.Interval = 500
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(8, 8)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(158, 8)
        Me.lbl_SupplyAnalog.Name = "lbl_SupplyAnalog"
        Me.lbl_SupplyAnalog.Location = New System.Drawing.Point(308, 8)
        Me.lbl_SuppliesDigital.Name = "lbl_SuppliesDigital"
        Me.lbl_SuppliesDigital.Location = New System.Drawing.Point(458, 8)
        Me.lbl_ADCValueChannel4.Name = "lbl_ADCValueChannel4"
        Me.lbl_ADCValueChannel4.Location = New System.Drawing.Point(608, 8)
        Me.lbl_ADCValueChannel3.Name = "lbl_ADCValueChannel3"
        Me.lbl_ADCValueChannel3.Location = New System.Drawing.Point(758, 8)
        Me.lbl_ADCValueChannel2.Name = "lbl_ADCValueChannel2"
        Me.lbl_ADCValueChannel2.Location = New System.Drawing.Point(8, 34)
        Me.lbl_ADCValueChannel1.Name = "lbl_ADCValueChannel1"
        Me.lbl_ADCValueChannel1.Location = New System.Drawing.Point(158, 34)
        Me.lbl_MuxedADCValueChannel4.Name = "lbl_MuxedADCValueChannel4"
        Me.lbl_MuxedADCValueChannel4.Location = New System.Drawing.Point(308, 34)
        Me.lbl_MuxedADCValueChannel2.Name = "lbl_MuxedADCValueChannel2"
        Me.lbl_MuxedADCValueChannel2.Location = New System.Drawing.Point(458, 34)
        Me.lbl_MuxedADCValueChannel3.Name = "lbl_MuxedADCValueChannel3"
        Me.lbl_MuxedADCValueChannel3.Location = New System.Drawing.Point(608, 34)
        Me.lbl_MuxedADCValueChannel1.Name = "lbl_MuxedADCValueChannel1"
        Me.lbl_MuxedADCValueChannel1.Location = New System.Drawing.Point(758, 34)
        Me.lbl_MuxedADCValues.Name = "lbl_MuxedADCValues"
        Me.lbl_MuxedADCValues.Location = New System.Drawing.Point(8, 60)
        Me.lbl_AnalogInputValues.Name = "lbl_AnalogInputValues"
        Me.lbl_AnalogInputValues.Location = New System.Drawing.Point(158, 60)
        Me.lbl_Comparator.Name = "lbl_Comparator"
        Me.lbl_Comparator.Location = New System.Drawing.Point(308, 60)
        Me.lbl_ComparatorNegative.Name = "lbl_ComparatorNegative"
        Me.lbl_ComparatorNegative.Location = New System.Drawing.Point(458, 60)
        Me.lbl_ComparatorPositive.Name = "lbl_ComparatorPositive"
        Me.lbl_ComparatorPositive.Location = New System.Drawing.Point(608, 60)
        Me.lbl_AnalogInputD.Name = "lbl_AnalogInputD"
        Me.lbl_AnalogInputD.Location = New System.Drawing.Point(758, 60)
        Me.lbl_AnalogInputC.Name = "lbl_AnalogInputC"
        Me.lbl_AnalogInputC.Location = New System.Drawing.Point(8, 86)
        Me.lbl_AnalogInputValueD.Name = "lbl_AnalogInputValueD"
        Me.lbl_AnalogInputValueD.Location = New System.Drawing.Point(158, 86)
        Me.lbl_AnalogInputValueC.Name = "lbl_AnalogInputValueC"
        Me.lbl_AnalogInputValueC.Location = New System.Drawing.Point(308, 86)
        Me.lbl_AnalogInputValueB.Name = "lbl_AnalogInputValueB"
        Me.lbl_AnalogInputValueB.Location = New System.Drawing.Point(458, 86)
        Me.lbl_AnalogInputValueA.Name = "lbl_AnalogInputValueA"
        Me.lbl_AnalogInputValueA.Location = New System.Drawing.Point(608, 86)
        Me.lbl_ADCValue.Name = "lbl_ADCValue"
        Me.lbl_ADCValue.Location = New System.Drawing.Point(758, 86)
        Me.lbl_ActualValueADC.Name = "lbl_ActualValueADC"
        Me.lbl_ActualValueADC.Location = New System.Drawing.Point(8, 112)
        Me.lbl_ComparatorThresholdPositive.Name = "lbl_ComparatorThresholdPositive"
        Me.lbl_ComparatorThresholdPositive.Location = New System.Drawing.Point(158, 112)
        Me.lbl_ComparatorInputPositive.Name = "lbl_ComparatorInputPositive"
        Me.lbl_ComparatorInputPositive.Location = New System.Drawing.Point(308, 112)
        Me.lbl_ComparatorThresholdNegative.Name = "lbl_ComparatorThresholdNegative"
        Me.lbl_ComparatorThresholdNegative.Location = New System.Drawing.Point(458, 112)
        Me.lbl_ComparatorInputNegative.Name = "lbl_ComparatorInputNegative"
        Me.lbl_ComparatorInputNegative.Location = New System.Drawing.Point(608, 112)
        Me.lbl_ComparatorMeassuredInputalue.Name = "lbl_ComparatorMeassuredInputalue"
        Me.lbl_ComparatorMeassuredInputalue.Location = New System.Drawing.Point(758, 112)
        Me.lbl_ComparatorThreshold.Name = "lbl_ComparatorThreshold"
        Me.lbl_ComparatorThreshold.Location = New System.Drawing.Point(8, 138)
        Me.lbl_ModuleSerialNumberHeadline.Name = "lbl_ModuleSerialNumberHeadline"
        Me.lbl_ModuleSerialNumberHeadline.Location = New System.Drawing.Point(158, 138)
        Me.lbl_ModuleSerialNumber.Name = "lbl_ModuleSerialNumber"
        Me.lbl_ModuleSerialNumber.Location = New System.Drawing.Point(308, 138)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Location = New System.Drawing.Point(458, 138)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(608, 138)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(758, 138)
        Me.lbl_PSSActive.Name = "lbl_PSSActive"
        Me.lbl_PSSActive.Location = New System.Drawing.Point(8, 164)
        Me.lbl_ExtControllerLock.Name = "lbl_ExtControllerLock"
        Me.lbl_ExtControllerLock.Location = New System.Drawing.Point(158, 164)
        Me.lbl_MainContactorClosed.Name = "lbl_MainContactorClosed"
        Me.lbl_MainContactorClosed.Location = New System.Drawing.Point(308, 164)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(458, 164)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Location = New System.Drawing.Point(608, 164)
        Me.lbl_Interlocks.Name = "lbl_Interlocks"
        Me.lbl_Interlocks.Location = New System.Drawing.Point(758, 164)
        Me.lbl_PSUStatus.Name = "lbl_PSUStatus"
        Me.lbl_PSUStatus.Location = New System.Drawing.Point(8, 190)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Location = New System.Drawing.Point(158, 190)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Location = New System.Drawing.Point(308, 190)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Text = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(458, 190)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Text = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(608, 190)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(758, 190)
        Me.lbl_DigitalRegulatorTemperatureValue.Name = "lbl_DigitalRegulatorTemperatureValue"
        Me.lbl_DigitalRegulatorTemperatureValue.Location = New System.Drawing.Point(8, 216)
        Me.lbl_AnalogRegulatorTemperatureValue.Name = "lbl_AnalogRegulatorTemperatureValue"
        Me.lbl_AnalogRegulatorTemperatureValue.Location = New System.Drawing.Point(158, 216)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Location = New System.Drawing.Point(308, 216)
        Me.lbl_Environment_ADCValue.Name = "lbl_Environment_ADCValue"
        Me.lbl_Environment_ADCValue.Location = New System.Drawing.Point(458, 216)
        Me.lbl_Environment_MultiplexedADCValues.Name = "lbl_Environment_MultiplexedADCValues"
        Me.lbl_Environment_MultiplexedADCValues.Location = New System.Drawing.Point(608, 216)
        Me.lbl_Environment_Comparator.Name = "lbl_Environment_Comparator"
        Me.lbl_Environment_Comparator.Location = New System.Drawing.Point(758, 216)
        Me.lbl_Environment_AnalogInputValues.Name = "lbl_Environment_AnalogInputValues"
        Me.lbl_Environment_AnalogInputValues.Location = New System.Drawing.Point(8, 242)
        Me.lbl_Environment_DigitalSupplies.Name = "lbl_Environment_DigitalSupplies"
        Me.lbl_Environment_DigitalSupplies.Location = New System.Drawing.Point(158, 242)
        Me.lbl_Environment_ModuleSerialNumber.Name = "lbl_Environment_ModuleSerialNumber"
        Me.lbl_Environment_ModuleSerialNumber.Location = New System.Drawing.Point(308, 242)
        Me.lbl_Environment_Status.Name = "lbl_Environment_Status"
        Me.lbl_Environment_Status.Location = New System.Drawing.Point(458, 242)
        Me.lbl_Environment_ModuleName.Name = "lbl_Environment_ModuleName"
        Me.lbl_Environment_ModuleName.Location = New System.Drawing.Point(608, 242)
        Me.lbl_Environment_AnalogSupplies.Name = "lbl_Environment_AnalogSupplies"
        Me.lbl_Environment_AnalogSupplies.Location = New System.Drawing.Point(758, 242)
        Me.tabctl_ADIOMII.Name = "tabctl_ADIOMII"
        Me.tabctl_ADIOMII.Size = New System.Drawing.Size(1200, 690)
        Me.tabctl_ADIOMII.Location = New System.Drawing.Point(8, 68)
        Me.UserControl_intFunctionGenerator.Name = "UserControl_intFunctionGenerator"
        Me.UserControl_intFunctionGenerator.Location = New System.Drawing.Point(8, 16)
        Me.UserControl_ADCCalibration.Name = "UserControl_ADCCalibration"
        Me.UserControl_ADCCalibration.Location = New System.Drawing.Point(8, 16)
        Me.btn_WriteDACConfigurationIntoModuleRAM.Name = "btn_WriteDACConfigurationIntoModuleRAM"
        Me.btn_WriteDACConfigurationIntoModuleRAM.Text = "btn_WriteDACConfigurationIntoModuleRAM"
        Me.btn_WriteDACConfigurationIntoModuleRAM.Location = New System.Drawing.Point(8, 8)
        Me.lbl_DAC4Configuration.Name = "lbl_DAC4Configuration"
        Me.lbl_DAC4Configuration.Location = New System.Drawing.Point(158, 8)
        Me.btn_Send_USI_HighSpeed_config.Name = "btn_Send_USI_HighSpeed_config"
        Me.btn_Send_USI_HighSpeed_config.Text = "btn_Send_USI_HighSpeed_config"
        Me.btn_Send_USI_HighSpeed_config.Location = New System.Drawing.Point(8, 8)
        Me.TabModule_Parameter.Name = "TabModule_Parameter"
        Me.TabModule_Parameter.Text = "TabModule_Parameter"
        Me.TabFunctiongenerator.Name = "TabFunctiongenerator"
        Me.TabFunctiongenerator.Text = "TabFunctiongenerator"
        Me.TabUSI_Highspeed_Configuration.Name = "TabUSI_Highspeed_Configuration"
        Me.TabUSI_Highspeed_Configuration.Text = "TabUSI_Highspeed_Configuration"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_SendUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Text = "btn_SendUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(8, 8)
        Me.Label99.Name = "Label99"
        Me.Label99.Location = New System.Drawing.Point(158, 8)
        Me.Label97.Name = "Label97"
        Me.Label97.Location = New System.Drawing.Point(308, 8)
        Me.Label83.Name = "Label83"
        Me.Label83.Location = New System.Drawing.Point(458, 8)
        Me.Label85.Name = "Label85"
        Me.Label85.Location = New System.Drawing.Point(608, 8)
        Me.Label87.Name = "Label87"
        Me.Label87.Location = New System.Drawing.Point(758, 8)
        Me.Label88.Name = "Label88"
        Me.Label88.Location = New System.Drawing.Point(8, 34)
        Me.HighspeedOutputMuxControl6.Name = "HighspeedOutputMuxControl6"
        Me.HighspeedOutputMuxControl6.Location = New System.Drawing.Point(158, 34)
        Me.HighspeedOutputMuxControl5.Name = "HighspeedOutputMuxControl5"
        Me.HighspeedOutputMuxControl5.Location = New System.Drawing.Point(308, 34)
        Me.Label90.Name = "Label90"
        Me.Label90.Location = New System.Drawing.Point(458, 34)
        Me.Label92.Name = "Label92"
        Me.Label92.Location = New System.Drawing.Point(608, 34)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Button3"
        Me.Button3.Location = New System.Drawing.Point(758, 34)
        Me.Label93.Name = "Label93"
        Me.Label93.Location = New System.Drawing.Point(8, 60)
        Me.Label94.Name = "Label94"
        Me.Label94.Location = New System.Drawing.Point(158, 60)
        Me.Label95.Name = "Label95"
        Me.Label95.Location = New System.Drawing.Point(308, 60)
        Me.Label96.Name = "Label96"
        Me.Label96.Location = New System.Drawing.Point(458, 60)
        Me.Label64.Name = "Label64"
        Me.Label64.Location = New System.Drawing.Point(608, 60)
        Me.Label65.Name = "Label65"
        Me.Label65.Location = New System.Drawing.Point(758, 60)
        Me.Label66.Name = "Label66"
        Me.Label66.Location = New System.Drawing.Point(8, 86)
        Me.Label67.Name = "Label67"
        Me.Label67.Location = New System.Drawing.Point(158, 86)
        Me.Label68.Name = "Label68"
        Me.Label68.Location = New System.Drawing.Point(308, 86)
        Me.Label69.Name = "Label69"
        Me.Label69.Location = New System.Drawing.Point(458, 86)
        Me.Label70.Name = "Label70"
        Me.Label70.Location = New System.Drawing.Point(608, 86)
        Me.Label71.Name = "Label71"
        Me.Label71.Location = New System.Drawing.Point(758, 86)
        Me.Label72.Name = "Label72"
        Me.Label72.Location = New System.Drawing.Point(8, 112)
        Me.HighspeedOutputMuxControl4.Name = "HighspeedOutputMuxControl4"
        Me.HighspeedOutputMuxControl4.Location = New System.Drawing.Point(158, 112)
        Me.HighSpeedReturnChannelPreMuxOut4.Name = "HighSpeedReturnChannelPreMuxOut4"
        Me.HighSpeedReturnChannelPreMuxOut4.Location = New System.Drawing.Point(308, 112)
        Me.HighSpeedReturnChannelPreMuxOut3.Name = "HighSpeedReturnChannelPreMuxOut3"
        Me.HighSpeedReturnChannelPreMuxOut3.Location = New System.Drawing.Point(458, 112)
        Me.HighspeedOutputMuxControl3.Name = "HighspeedOutputMuxControl3"
        Me.HighspeedOutputMuxControl3.Location = New System.Drawing.Point(608, 112)
        Me.Label73.Name = "Label73"
        Me.Label73.Location = New System.Drawing.Point(158, 8)
        Me.Label74.Name = "Label74"
        Me.Label74.Location = New System.Drawing.Point(308, 8)
        Me.Label75.Name = "Label75"
        Me.Label75.Location = New System.Drawing.Point(758, 112)
        Me.Label77.Name = "Label77"
        Me.Label77.Location = New System.Drawing.Point(8, 138)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Button2"
        Me.Button2.Location = New System.Drawing.Point(158, 138)
        Me.Label79.Name = "Label79"
        Me.Label79.Location = New System.Drawing.Point(308, 138)
        Me.Label80.Name = "Label80"
        Me.Label80.Location = New System.Drawing.Point(458, 138)
        Me.Label81.Name = "Label81"
        Me.Label81.Location = New System.Drawing.Point(608, 138)
        Me.Label82.Name = "Label82"
        Me.Label82.Location = New System.Drawing.Point(758, 138)
        Me.Label58.Name = "Label58"
        Me.Label58.Location = New System.Drawing.Point(8, 164)
        Me.Label98.Name = "Label98"
        Me.Label98.Location = New System.Drawing.Point(158, 164)
        Me.Label91.Name = "Label91"
        Me.Label91.Location = New System.Drawing.Point(308, 164)
        Me.Label89.Name = "Label89"
        Me.Label89.Location = New System.Drawing.Point(458, 164)
        Me.Label86.Name = "Label86"
        Me.Label86.Location = New System.Drawing.Point(608, 164)
        Me.Label100.Name = "Label100"
        Me.Label100.Location = New System.Drawing.Point(758, 164)
        Me.Label140.Name = "Label140"
        Me.Label140.Location = New System.Drawing.Point(8, 190)
        Me.Label59.Name = "Label59"
        Me.Label59.Location = New System.Drawing.Point(158, 190)
        Me.HighspeedOutputMuxControl2.Name = "HighspeedOutputMuxControl2"
        Me.HighspeedOutputMuxControl2.Location = New System.Drawing.Point(308, 190)
        Me.HighSpeedReturnChannelPreMuxOut2.Name = "HighSpeedReturnChannelPreMuxOut2"
        Me.HighSpeedReturnChannelPreMuxOut2.Location = New System.Drawing.Point(458, 190)
        Me.HighSpeedReturnChannelPreMuxOut1.Name = "HighSpeedReturnChannelPreMuxOut1"
        Me.HighSpeedReturnChannelPreMuxOut1.Location = New System.Drawing.Point(608, 190)
        Me.HighspeedOutputMuxControl1.Name = "HighspeedOutputMuxControl1"
        Me.HighspeedOutputMuxControl1.Location = New System.Drawing.Point(758, 190)
        Me.Label166.Name = "Label166"
        Me.Label166.Location = New System.Drawing.Point(8, 216)
        Me.Label78.Name = "Label78"
        Me.Label78.Location = New System.Drawing.Point(458, 8)
        Me.Label76.Name = "Label76"
        Me.Label76.Location = New System.Drawing.Point(608, 8)
        Me.Label48.Name = "Label48"
        Me.Label48.Location = New System.Drawing.Point(158, 216)
        Me.Label49.Name = "Label49"
        Me.Label49.Location = New System.Drawing.Point(308, 216)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Button1"
        Me.Button1.Location = New System.Drawing.Point(458, 216)
        Me.Label50.Name = "Label50"
        Me.Label50.Location = New System.Drawing.Point(608, 216)
        Me.Label53.Name = "Label53"
        Me.Label53.Location = New System.Drawing.Point(758, 216)
        Me.Label54.Name = "Label54"
        Me.Label54.Location = New System.Drawing.Point(8, 242)
        Me.Label57.Name = "Label57"
        Me.Label57.Location = New System.Drawing.Point(158, 242)
        Me.TabController_Configuration.Name = "TabController_Configuration"
        Me.TabController_Configuration.Text = "TabController_Configuration"
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Text = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(308, 8)
        Me.btn_ReadControllerConfigurationFromModule.Name = "btn_ReadControllerConfigurationFromModule"
        Me.btn_ReadControllerConfigurationFromModule.Text = "btn_ReadControllerConfigurationFromModule"
        Me.btn_ReadControllerConfigurationFromModule.Location = New System.Drawing.Point(458, 8)
        Me.lbl_SetValues.Name = "lbl_SetValues"
        Me.lbl_SetValues.Location = New System.Drawing.Point(608, 8)
        Me.lbl_TimerSettings.Name = "lbl_TimerSettings"
        Me.lbl_TimerSettings.Location = New System.Drawing.Point(758, 8)
        Me.lbl_SetValueD.Name = "lbl_SetValueD"
        Me.lbl_SetValueD.Location = New System.Drawing.Point(8, 34)
        Me.lbl_SetValueC.Name = "lbl_SetValueC"
        Me.lbl_SetValueC.Location = New System.Drawing.Point(158, 34)
        Me.lbl_SetValueB.Name = "lbl_SetValueB"
        Me.lbl_SetValueB.Location = New System.Drawing.Point(308, 34)
        Me.lbl_SetValueA.Name = "lbl_SetValueA"
        Me.lbl_SetValueA.Location = New System.Drawing.Point(458, 34)
        Me.lbl_SetValueC_V.Name = "lbl_SetValueC_V"
        Me.lbl_SetValueC_V.Location = New System.Drawing.Point(608, 34)
        Me.lbl_SetValueA_V.Name = "lbl_SetValueA_V"
        Me.lbl_SetValueA_V.Location = New System.Drawing.Point(758, 34)
        Me.lbl_SetValueB_V.Name = "lbl_SetValueB_V"
        Me.lbl_SetValueB_V.Location = New System.Drawing.Point(8, 60)
        Me.lbl_SetValueD_V.Name = "lbl_SetValueD_V"
        Me.lbl_SetValueD_V.Location = New System.Drawing.Point(158, 60)
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(308, 60)
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(458, 60)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(608, 60)
        Me.lbl_BlockingTimeForReclosingSec.Name = "lbl_BlockingTimeForReclosingSec"
        Me.lbl_BlockingTimeForReclosingSec.Location = New System.Drawing.Point(758, 60)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Name = "lbl_BlockingTimeBeforeControllerEnablesSec"
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Location = New System.Drawing.Point(8, 86)
        Me.lbl_ChargingTimeForTheCapacitorBankSec.Name = "lbl_ChargingTimeForTheCapacitorBankSec"
        Me.lbl_ChargingTimeForTheCapacitorBankSec.Location = New System.Drawing.Point(158, 86)
        Me.btn_WriteSetValueD.Name = "btn_WriteSetValueD"
        Me.btn_WriteSetValueD.Text = "btn_WriteSetValueD"
        Me.btn_WriteSetValueD.Location = New System.Drawing.Point(308, 86)
        Me.btn_WriteSetValueC.Name = "btn_WriteSetValueC"
        Me.btn_WriteSetValueC.Text = "btn_WriteSetValueC"
        Me.btn_WriteSetValueC.Location = New System.Drawing.Point(458, 86)
        Me.btn_WriteSetValueB.Name = "btn_WriteSetValueB"
        Me.btn_WriteSetValueB.Text = "btn_WriteSetValueB"
        Me.btn_WriteSetValueB.Location = New System.Drawing.Point(608, 86)
        Me.tbo_SetValueC.Name = "tbo_SetValueC"
        Me.tbo_SetValueC.Text = "0"
        Me.tbo_SetValueC.Location = New System.Drawing.Point(758, 86)
        Me.tbo_SetValueD.Name = "tbo_SetValueD"
        Me.tbo_SetValueD.Text = "0"
        Me.tbo_SetValueD.Location = New System.Drawing.Point(8, 112)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.Location = New System.Drawing.Point(158, 112)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.Location = New System.Drawing.Point(308, 112)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(458, 112)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(608, 112)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(758, 112)
        Me.btn_WriteSetValueA.Name = "btn_WriteSetValueA"
        Me.btn_WriteSetValueA.Text = "btn_WriteSetValueA"
        Me.btn_WriteSetValueA.Location = New System.Drawing.Point(8, 138)
        Me.Label51.Name = "Label51"
        Me.Label51.Location = New System.Drawing.Point(158, 138)
        Me.btn_WriteConfigurationIntoModuleRAM.Name = "btn_WriteConfigurationIntoModuleRAM"
        Me.btn_WriteConfigurationIntoModuleRAM.Text = "btn_WriteConfigurationIntoModuleRAM"
        Me.btn_WriteConfigurationIntoModuleRAM.Location = New System.Drawing.Point(308, 138)
        Me.Label32.Name = "Label32"
        Me.Label32.Location = New System.Drawing.Point(458, 138)
        Me.Label33.Name = "Label33"
        Me.Label33.Location = New System.Drawing.Point(608, 138)
        Me.Label35.Name = "Label35"
        Me.Label35.Location = New System.Drawing.Point(758, 138)
        Me.Label38.Name = "Label38"
        Me.Label38.Location = New System.Drawing.Point(8, 164)
        Me.Label36.Name = "Label36"
        Me.Label36.Location = New System.Drawing.Point(158, 164)
        Me.Label37.Name = "Label37"
        Me.Label37.Location = New System.Drawing.Point(308, 164)
        Me.Label40.Name = "Label40"
        Me.Label40.Location = New System.Drawing.Point(458, 164)
        Me.Label41.Name = "Label41"
        Me.Label41.Location = New System.Drawing.Point(608, 164)
        Me.Label42.Name = "Label42"
        Me.Label42.Location = New System.Drawing.Point(758, 164)
        Me.Label43.Name = "Label43"
        Me.Label43.Location = New System.Drawing.Point(8, 190)
        Me.Label44.Name = "Label44"
        Me.Label44.Location = New System.Drawing.Point(158, 190)
        Me.Label45.Name = "Label45"
        Me.Label45.Location = New System.Drawing.Point(308, 190)
        Me.Label46.Name = "Label46"
        Me.Label46.Location = New System.Drawing.Point(458, 190)
        Me.Label52.Name = "Label52"
        Me.Label52.Location = New System.Drawing.Point(608, 190)
        Me.Label55.Name = "Label55"
        Me.Label55.Location = New System.Drawing.Point(758, 190)
        Me.Label56.Name = "Label56"
        Me.Label56.Location = New System.Drawing.Point(8, 216)
        Me.Label60.Name = "Label60"
        Me.Label60.Location = New System.Drawing.Point(158, 216)
        Me.Label63.Name = "Label63"
        Me.Label63.Location = New System.Drawing.Point(308, 216)
        Me.MuxControlSetValue1.Name = "MuxControlSetValue1"
        Me.MuxControlSetValue1.Location = New System.Drawing.Point(458, 216)
        Me.MuxControlActualValue1.Name = "MuxControlActualValue1"
        Me.MuxControlActualValue1.Location = New System.Drawing.Point(608, 216)
        Me.MuxControlSetValue2.Name = "MuxControlSetValue2"
        Me.MuxControlSetValue2.Location = New System.Drawing.Point(758, 216)
        Me.MuxControlActualValue2.Name = "MuxControlActualValue2"
        Me.MuxControlActualValue2.Location = New System.Drawing.Point(8, 242)
        Me.MuxControlAdder1.Name = "MuxControlAdder1"
        Me.MuxControlAdder1.Location = New System.Drawing.Point(158, 242)
        Me.MuxControlAdder2.Name = "MuxControlAdder2"
        Me.MuxControlAdder2.Location = New System.Drawing.Point(308, 242)
        Me.MuxControlPWM.Name = "MuxControlPWM"
        Me.MuxControlPWM.Location = New System.Drawing.Point(458, 242)
        Me.lbl_ControllerConfiguration_SetValues.Name = "lbl_ControllerConfiguration_SetValues"
        Me.lbl_ControllerConfiguration_SetValues.Location = New System.Drawing.Point(608, 242)
        Me.lbl_ControllerConfiguration_TimerSettings.Name = "lbl_ControllerConfiguration_TimerSettings"
        Me.lbl_ControllerConfiguration_TimerSettings.Location = New System.Drawing.Point(758, 242)
        Me.DifferenceMultiplierControl2.Name = "DifferenceMultiplierControl2"
        Me.DifferenceMultiplierControl2.Location = New System.Drawing.Point(8, 380)
        Me.PwmControl1.Name = "PwmControl1"
        Me.PwmControl1.Location = New System.Drawing.Point(8, 800)
        Me.DifferenceMultiplierControl1.Name = "DifferenceMultiplierControl1"
        Me.DifferenceMultiplierControl1.Location = New System.Drawing.Point(8, 1220)
        Me.PiControllerControl1.Name = "PiControllerControl1"
        Me.PiControllerControl1.Location = New System.Drawing.Point(8, 1640)
        Me.PiControllerControl2.Name = "PiControllerControl2"
        Me.PiControllerControl2.Location = New System.Drawing.Point(8, 2060)
        Me.AdderControl1.Name = "AdderControl1"
        Me.AdderControl1.Location = New System.Drawing.Point(8, 2480)
        Me.TabInterlock_Configuration.Name = "TabInterlock_Configuration"
        Me.TabInterlock_Configuration.Text = "TabInterlock_Configuration"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Name = "btn_WriteInterlockMasksConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Text = "btn_WriteInterlockMasksConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Location = New System.Drawing.Point(8, 8)
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.Location = New System.Drawing.Point(8, 42)
        Me.TabIC_HAUS_Configuration.Name = "TabIC_HAUS_Configuration"
        Me.TabIC_HAUS_Configuration.Text = "TabIC_HAUS_Configuration"
        Me.chk_ICJXLiveView.Name = "chk_ICJXLiveView"
        Me.chk_ICJXLiveView.Text = "chk_ICJXLiveView"
        Me.chk_ICJXLiveView.Location = New System.Drawing.Point(158, 164)
        Me.lbl_Nibble0LEDs.Name = "lbl_Nibble0LEDs"
        Me.lbl_Nibble0LEDs.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Nibble1LEDs.Name = "lbl_Nibble1LEDs"
        Me.lbl_Nibble1LEDs.Location = New System.Drawing.Point(158, 8)
        Me.lbl_Nibble2LEDs.Name = "lbl_Nibble2LEDs"
        Me.lbl_Nibble2LEDs.Location = New System.Drawing.Point(308, 8)
        Me.lbl_Nibble0Bits.Name = "lbl_Nibble0Bits"
        Me.lbl_Nibble0Bits.Location = New System.Drawing.Point(458, 8)
        Me.lbl_Nibble1Bits.Name = "lbl_Nibble1Bits"
        Me.lbl_Nibble1Bits.Location = New System.Drawing.Point(608, 8)
        Me.lbl_Nibble2Bits.Name = "lbl_Nibble2Bits"
        Me.lbl_Nibble2Bits.Location = New System.Drawing.Point(758, 8)
        Me.ctr_ICJXIOBitsNibble0.Name = "ctr_ICJXIOBitsNibble0"
        Me.ctr_ICJXIOBitsNibble0.Location = New System.Drawing.Point(8, 34)
        Me.ctr_ICJXIOBitsNibble1.Name = "ctr_ICJXIOBitsNibble1"
        Me.ctr_ICJXIOBitsNibble1.Location = New System.Drawing.Point(158, 34)
        Me.ctr_ICJXIOBitsNibble2.Name = "ctr_ICJXIOBitsNibble2"
        Me.ctr_ICJXIOBitsNibble2.Location = New System.Drawing.Point(308, 34)
        Me.lbl_Nibble0.Name = "lbl_Nibble0"
        Me.lbl_Nibble0.Location = New System.Drawing.Point(8, 268)
        Me.lbl_Nibble1.Name = "lbl_Nibble1"
        Me.lbl_Nibble1.Location = New System.Drawing.Point(158, 268)
        Me.lbl_Nibble2.Name = "lbl_Nibble2"
        Me.lbl_Nibble2.Location = New System.Drawing.Point(308, 268)
        Me.ctr_ICJXIOBitsNibble3.Name = "ctr_ICJXIOBitsNibble3"
        Me.ctr_ICJXIOBitsNibble3.Location = New System.Drawing.Point(458, 34)
        Me.lbl_Nibble3LEDs.Name = "lbl_Nibble3LEDs"
        Me.lbl_Nibble3LEDs.Location = New System.Drawing.Point(608, 34)
        Me.lbl_Nibble3Bits.Name = "lbl_Nibble3Bits"
        Me.lbl_Nibble3Bits.Location = New System.Drawing.Point(758, 34)
        Me.lbl_Nibble3.Name = "lbl_Nibble3"
        Me.lbl_Nibble3.Location = New System.Drawing.Point(458, 268)
        Me.chk_ICJXIOModeNibble1.Name = "chk_ICJXIOModeNibble1"
        Me.chk_ICJXIOModeNibble1.Text = "chk_ICJXIOModeNibble1"
        Me.chk_ICJXIOModeNibble1.Location = New System.Drawing.Point(8, 60)
        Me.chk_ICJXIOModeNibble3.Name = "chk_ICJXIOModeNibble3"
        Me.chk_ICJXIOModeNibble3.Text = "chk_ICJXIOModeNibble3"
        Me.chk_ICJXIOModeNibble3.Location = New System.Drawing.Point(158, 60)
        Me.chk_ICJXIOModeNibble2.Name = "chk_ICJXIOModeNibble2"
        Me.chk_ICJXIOModeNibble2.Text = "chk_ICJXIOModeNibble2"
        Me.chk_ICJXIOModeNibble2.Location = New System.Drawing.Point(308, 60)
        Me.chk_ICJXIOModeNibble0.Name = "chk_ICJXIOModeNibble0"
        Me.chk_ICJXIOModeNibble0.Text = "chk_ICJXIOModeNibble0"
        Me.chk_ICJXIOModeNibble0.Location = New System.Drawing.Point(458, 60)
        Me.lbl_ICJXIOConfiguration.Name = "lbl_ICJXIOConfiguration"
        Me.lbl_ICJXIOConfiguration.Location = New System.Drawing.Point(608, 60)
        Me.chk_FlashingLEDs.Name = "chk_FlashingLEDs"
        Me.chk_FlashingLEDs.Text = "chk_FlashingLEDs"
        Me.chk_FlashingLEDs.Location = New System.Drawing.Point(758, 60)
        Me.chk_ICJXRunsIndependently.Name = "chk_ICJXRunsIndependently"
        Me.chk_ICJXRunsIndependently.Text = "chk_ICJXRunsIndependently"
        Me.chk_ICJXRunsIndependently.Location = New System.Drawing.Point(8, 86)
        Me.lbl_NmbOfIgnoredADCResultOutputs.Name = "lbl_NmbOfIgnoredADCResultOutputs"
        Me.lbl_NmbOfIgnoredADCResultOutputs.Location = New System.Drawing.Point(158, 86)
        Me.btn_WriteICJXConfiguartionIntoModuleRAM.Name = "btn_WriteICJXConfiguartionIntoModuleRAM"
        Me.btn_WriteICJXConfiguartionIntoModuleRAM.Text = "btn_WriteICJXConfiguartionIntoModuleRAM"
        Me.btn_WriteICJXConfiguartionIntoModuleRAM.Location = New System.Drawing.Point(308, 86)
        Me.lbl_HintHeadline.Name = "lbl_HintHeadline"
        Me.lbl_HintHeadline.Location = New System.Drawing.Point(458, 86)
        Me.lbl_HintContent.Name = "lbl_HintContent"
        Me.lbl_HintContent.Location = New System.Drawing.Point(608, 86)
        Me.chk_UseMultiplexer.Name = "chk_UseMultiplexer"
        Me.chk_UseMultiplexer.Text = "chk_UseMultiplexer"
        Me.chk_UseMultiplexer.Location = New System.Drawing.Point(758, 86)
        Me.tbo_NmbOfIgnoredADCResultOutputs.Name = "tbo_NmbOfIgnoredADCResultOutputs"
        Me.tbo_NmbOfIgnoredADCResultOutputs.Text = "16"
        Me.tbo_NmbOfIgnoredADCResultOutputs.Location = New System.Drawing.Point(8, 112)
        Me.chk_ADCMuxChannel4.Name = "chk_ADCMuxChannel4"
        Me.chk_ADCMuxChannel4.Text = "chk_ADCMuxChannel4"
        Me.chk_ADCMuxChannel4.Location = New System.Drawing.Point(158, 112)
        Me.chk_ADCMuxChannel1.Name = "chk_ADCMuxChannel1"
        Me.chk_ADCMuxChannel1.Text = "chk_ADCMuxChannel1"
        Me.chk_ADCMuxChannel1.Location = New System.Drawing.Point(308, 112)
        Me.chk_ADCMuxChannel2.Name = "chk_ADCMuxChannel2"
        Me.chk_ADCMuxChannel2.Text = "chk_ADCMuxChannel2"
        Me.chk_ADCMuxChannel2.Location = New System.Drawing.Point(458, 112)
        Me.chk_ADCMuxChannel3.Name = "chk_ADCMuxChannel3"
        Me.chk_ADCMuxChannel3.Text = "chk_ADCMuxChannel3"
        Me.chk_ADCMuxChannel3.Location = New System.Drawing.Point(608, 112)
        Me.lbl_frequenzy.Name = "lbl_frequenzy"
        Me.lbl_frequenzy.Location = New System.Drawing.Point(758, 112)
        Me.lbl_ADCMultiplexerOnExtensionBorad.Name = "lbl_ADCMultiplexerOnExtensionBorad"
        Me.lbl_ADCMultiplexerOnExtensionBorad.Location = New System.Drawing.Point(8, 138)
        Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard.Name = "lbl_ICJX_ADCMultiplexerOnExtensionBoard"
        Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard.Location = New System.Drawing.Point(158, 138)
        Me.lbl_ICJX_Nibble3.Name = "lbl_ICJX_Nibble3"
        Me.lbl_ICJX_Nibble3.Location = New System.Drawing.Point(308, 138)
        Me.lbl_ICJX_Nibble2.Name = "lbl_ICJX_Nibble2"
        Me.lbl_ICJX_Nibble2.Location = New System.Drawing.Point(458, 138)
        Me.lbl_ICJX_Nibble1.Name = "lbl_ICJX_Nibble1"
        Me.lbl_ICJX_Nibble1.Location = New System.Drawing.Point(608, 138)
        Me.lbl_ICJX_Nibble0.Name = "lbl_ICJX_Nibble0"
        Me.lbl_ICJX_Nibble0.Location = New System.Drawing.Point(758, 138)
        Me.bl_ICJX_IOStageConfiguration.Name = "bl_ICJX_IOStageConfiguration"
        Me.bl_ICJX_IOStageConfiguration.Location = New System.Drawing.Point(8, 164)
        Me.TabCalibrate.Name = "TabCalibrate"
        Me.TabCalibrate.Text = "TabCalibrate"
        Me.TabEnvironment_data.Name = "TabEnvironment_data"
        Me.TabEnvironment_data.Text = "TabEnvironment_data"
        Me.lbl_AnalogInputA.Name = "lbl_AnalogInputA"
        Me.lbl_AnalogInputA.Location = New System.Drawing.Point(8, 268)
        Me.lbl_AnalogInputB.Name = "lbl_AnalogInputB"
        Me.lbl_AnalogInputB.Location = New System.Drawing.Point(158, 268)
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Name = "lbl_ModuleDigitalPowerPos1_2V_Value"
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Location = New System.Drawing.Point(308, 268)
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Name = "lbl_ModuleAnalogPowerPos5_0V_Value"
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Location = New System.Drawing.Point(458, 268)
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Name = "lbl_ModuleDigitalPowerPos2_5V_Value"
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Location = New System.Drawing.Point(608, 268)
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.Name = "lbl_ModuleAnalogPowerPos12_0V_Value"
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.Location = New System.Drawing.Point(758, 268)
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Name = "lbl_ModuleDigitalPowerPos3_3V_Value"
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Location = New System.Drawing.Point(8, 294)
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Name = "lbl_ModuleAnalogPowerNeg12_0V_Value"
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Location = New System.Drawing.Point(158, 294)
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Name = "lbl_ModuleDigitalPowerPos5_0V_Value"
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Location = New System.Drawing.Point(308, 294)
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Name = "lbl_ModuleAnalogPowerPos2_75V_Value"
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Location = New System.Drawing.Point(458, 294)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(608, 294)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(758, 294)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(8, 320)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(158, 320)
        Me.lbl_ModuleAnalogPowerPos5_0V.Name = "lbl_ModuleAnalogPowerPos5_0V"
        Me.lbl_ModuleAnalogPowerPos5_0V.Location = New System.Drawing.Point(308, 320)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(458, 320)
        Me.lbl_DAC3Configuration.Name = "lbl_DAC3Configuration"
        Me.lbl_DAC3Configuration.Location = New System.Drawing.Point(608, 268)
        Me.lbl_DAC2Configuration.Name = "lbl_DAC2Configuration"
        Me.lbl_DAC2Configuration.Location = New System.Drawing.Point(758, 268)
        Me.lbl_DACConfiguration.Name = "lbl_DACConfiguration"
        Me.lbl_DACConfiguration.Location = New System.Drawing.Point(8, 294)
        Me.lbl_DAC1Configuration.Name = "lbl_DAC1Configuration"
        Me.lbl_DAC1Configuration.Location = New System.Drawing.Point(158, 294)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.Location = New System.Drawing.Point(308, 294)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.Location = New System.Drawing.Point(458, 294)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.Location = New System.Drawing.Point(608, 294)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.Location = New System.Drawing.Point(758, 294)
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(608, 320)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(758, 320)
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(8, 346)
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(308, 242)
        Me.Label196.Name = "Label196"
        Me.Label196.Location = New System.Drawing.Point(458, 242)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Location = New System.Drawing.Point(8, 320)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(158, 320)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(308, 320)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(458, 320)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(608, 320)
        Me.Label198.Name = "Label198"
        Me.Label198.Location = New System.Drawing.Point(8, 8)
        Me.Label199.Name = "Label199"
        Me.Label199.Location = New System.Drawing.Point(158, 8)
        Me.Label200.Name = "Label200"
        Me.Label200.Location = New System.Drawing.Point(308, 8)
        Me.Label201.Name = "Label201"
        Me.Label201.Location = New System.Drawing.Point(458, 8)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(758, 320)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(8, 346)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(158, 346)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(308, 346)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Location = New System.Drawing.Point(758, 8)
        Me.lbl_Info2.Name = "lbl_Info2"
        Me.lbl_Info2.Location = New System.Drawing.Point(8, 34)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_SupplyAnalog)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_SuppliesDigital)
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
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_MultiplexedADCValues)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_Comparator)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_AnalogInputValues)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_DigitalSupplies)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ModuleSerialNumber)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_Status)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ModuleName)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_AnalogSupplies)
        Me.Controls.Add(Me.tabctl_ADIOMII)
        Me.TabFunctiongenerator.Controls.Add(Me.UserControl_intFunctionGenerator)
        Me.TabCalibrate.Controls.Add(Me.UserControl_ADCCalibration)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteDACConfigurationIntoModuleRAM)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC4Configuration)
        Me.Controls.Add(Me.btn_Send_USI_HighSpeed_config)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabModule_Parameter)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabFunctiongenerator)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabUSI_Highspeed_Configuration)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label99)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label97)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label83)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label85)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label87)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label88)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl6)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl5)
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
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl4)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut4)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut3)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl3)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Label74)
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
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.HighspeedOutputMuxControl1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label166)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label76)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label48)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label49)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Button1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label50)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label53)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label54)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label57)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabController_Configuration)
        Me.TabController_Configuration.Controls.Add(Me.chk_ControllerLiveView)
        Me.TabController_Configuration.Controls.Add(Me.btn_ReadControllerConfigurationFromModule)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValues)
        Me.TabController_Configuration.Controls.Add(Me.lbl_TimerSettings)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueD)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueC)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueB)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueA)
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
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueD)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueA)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueB)
        Me.TabController_Configuration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.TabController_Configuration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.TabController_Configuration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueA)
        Me.TabController_Configuration.Controls.Add(Me.Label51)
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
        Me.TabController_Configuration.Controls.Add(Me.MuxControlSetValue1)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlActualValue1)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlSetValue2)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlActualValue2)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlAdder1)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlAdder2)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlPWM)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ControllerConfiguration_SetValues)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ControllerConfiguration_TimerSettings)
        Me.TabController_Configuration.Controls.Add(Me.DifferenceMultiplierControl2)
        Me.TabController_Configuration.Controls.Add(Me.PwmControl1)
        Me.TabController_Configuration.Controls.Add(Me.DifferenceMultiplierControl1)
        Me.TabController_Configuration.Controls.Add(Me.PiControllerControl1)
        Me.TabController_Configuration.Controls.Add(Me.PiControllerControl2)
        Me.TabController_Configuration.Controls.Add(Me.AdderControl1)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabInterlock_Configuration)
        Me.TabInterlock_Configuration.Controls.Add(Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Me.TabInterlock_Configuration.Controls.Add(Me.InterlocklistControl)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabIC_HAUS_Configuration)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXLiveView)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble0LEDs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble1LEDs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble2LEDs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble0Bits)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble1Bits)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble2Bits)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.ctr_ICJXIOBitsNibble0)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.ctr_ICJXIOBitsNibble1)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.ctr_ICJXIOBitsNibble2)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble0)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble1)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble2)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.ctr_ICJXIOBitsNibble3)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble3LEDs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_Nibble3Bits)
        Me.TabController_Configuration.Controls.Add(Me.lbl_Nibble3)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXIOModeNibble1)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXIOModeNibble3)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXIOModeNibble2)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXIOModeNibble0)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJXIOConfiguration)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_FlashingLEDs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ICJXRunsIndependently)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_NmbOfIgnoredADCResultOutputs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.btn_WriteICJXConfiguartionIntoModuleRAM)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_HintHeadline)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_HintContent)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_UseMultiplexer)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.tbo_NmbOfIgnoredADCResultOutputs)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ADCMuxChannel4)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ADCMuxChannel1)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ADCMuxChannel2)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.chk_ADCMuxChannel3)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_frequenzy)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ADCMultiplexerOnExtensionBorad)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJX_ADCMultiplexerOnExtensionBoard)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJX_Nibble3)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJX_Nibble2)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJX_Nibble1)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.lbl_ICJX_Nibble0)
        Me.TabIC_HAUS_Configuration.Controls.Add(Me.bl_ICJX_IOStageConfiguration)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabCalibrate)
        Me.tabctl_ADIOMII.Controls.Add(Me.TabEnvironment_data)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputA)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogInputB)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos5_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos5_0V)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC3Configuration)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC2Configuration)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DACConfiguration)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DAC1Configuration)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlDAC3)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlDAC2)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlDAC4)
        Me.TabController_Configuration.Controls.Add(Me.MuxControlDAC1)
        Me.TabEnvironment_data.Controls.Add(Me.Label4)
        Me.TabEnvironment_data.Controls.Add(Me.Label1)
        Me.TabEnvironment_data.Controls.Add(Me.Label2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label5)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label196)
        Me.TabController_Configuration.Controls.Add(Me.lbl_DACOffset)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACGain_4)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACGain_3)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACGain_1)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACGain_2)
        Me.TabModule_Parameter.Controls.Add(Me.Label198)
        Me.TabModule_Parameter.Controls.Add(Me.Label199)
        Me.TabModule_Parameter.Controls.Add(Me.Label200)
        Me.TabModule_Parameter.Controls.Add(Me.Label201)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACOffset_4)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACOffset_3)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACOffset_1)
        Me.TabController_Configuration.Controls.Add(Me.tbo_DACOffset_2)
        Me.Controls.Add(Me.lbl_Info)
        Me.Controls.Add(Me.lbl_Info2)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1220, 720)
        Me.Name = "frm_ADIOMII_7_0"
        Me.Text = "frm_ADIOMII_7_0"
        Me.ResumeLayout(False)
    End Sub

End Class
End Namespace
