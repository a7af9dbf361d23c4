Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ZFCPortA_7_1))
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.TabModule_Parameter = New System.Windows.Forms.TabPage()
        Me.MuxControlDAC3 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC2 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC4 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC1 = New ACU_Controls.MuxControl()
        Me.lbl_DACConfiguration = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn_WriteDACConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_DAC4Configuration = New System.Windows.Forms.Label()
        Me.lbl_DAC3Configuration = New System.Windows.Forms.Label()
        Me.lbl_DAC2Configuration = New System.Windows.Forms.Label()
        Me.lbl_DAC1Configuration = New System.Windows.Forms.Label()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.lbl_DACOffset = New System.Windows.Forms.Label()
        Me.tbo_DAC_Gain_4 = New System.Windows.Forms.TextBox()
        Me.tbo_DAC_Gain_3 = New System.Windows.Forms.TextBox()
        Me.tbo_DAC_Gain_1 = New System.Windows.Forms.TextBox()
        Me.tbo_DAC_Gain_2 = New System.Windows.Forms.TextBox()
        Me.tbo_DAC_Offset_4 = New System.Windows.Forms.TextBox()
        Me.tbo_DAC_Offset_3 = New System.Windows.Forms.TextBox()
        Me.tbo_DAC_Offset_1 = New System.Windows.Forms.TextBox()
        Me.tbo_DAC_Offset_2 = New System.Windows.Forms.TextBox()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.TabUSI_Highspeed_Configuration = New System.Windows.Forms.TabPage()
        Me.MuxControl_SendingHS_USI1_Dw = New ACU_Controls.MuxControl()
        Me.MuxControl_HighspeedInput_B = New ACU_Controls.MuxControl()
        Me.MuxControl_SendingHS_USI1_Up = New ACU_Controls.MuxControl()
        Me.MuxControl_HighspeedInput_A = New ACU_Controls.MuxControl()
        Me.lbl_HS_DataConnectionSetting = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_DefineHS_DummyModuleUSI2 = New System.Windows.Forms.Button()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.lbl_SendingHighSpeedData = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.lbl_ReceivedHighSpeedData = New System.Windows.Forms.Label()
        Me.lbl_USIHighSpeedChCfg = New System.Windows.Forms.Label()
        Me.btn_SendingHS_USI1 = New System.Windows.Forms.Button()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lbl_SendingHS_USI1_dw = New System.Windows.Forms.Label()
        Me.lbl_SendingHS_USI1_up = New System.Windows.Forms.Label()
        Me.lbl_IncomingHS_B = New System.Windows.Forms.Label()
        Me.lbl_IncomingHS_A = New System.Windows.Forms.Label()
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.TabController_Configuration = New System.Windows.Forms.TabPage()
        Me.mxc_SetValue = New ACU_Controls.MuxControl()
        Me.mxc_lActualValue = New ACU_Controls.MuxControl()
        Me.mxc_Adder2 = New ACU_Controls.MuxControl()
        Me.mxc_Adder1 = New ACU_Controls.MuxControl()
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox()
        Me.btn_WriteConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_SetValues = New System.Windows.Forms.Label()
        Me.lbl_SetValueB = New System.Windows.Forms.Label()
        Me.lbl_SetValueA = New System.Windows.Forms.Label()
        Me.lbl_SetValueA_V = New System.Windows.Forms.Label()
        Me.lbl_SetValueB_V = New System.Windows.Forms.Label()
        Me.btn_WriteSetValueB = New System.Windows.Forms.Button()
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox()
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox()
        Me.btn_WriteSetValueA = New System.Windows.Forms.Button()
        Me.lbl_ControllerConfiguration_SetValues = New System.Windows.Forms.Label()
        Me.lbl_FeedForward = New System.Windows.Forms.Label()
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
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.DifferenceMultiplierControl = New ACU_Controls.DifferenceMultiplierControl()
        Me.PiControllerControl = New ACU_Controls.PIControllerControl()
        Me.AdderControl = New ACU_Controls.MinMaxControl()
        Me.ZfC_PWM_Control = New ACU_Controls.ZFC_PWM_Control()
        Me.ZfcCmdGenControl = New ACU_Controls.ZFCCmdGenControl()
        Me.TabInterlock_Configuration = New System.Windows.Forms.TabPage()
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII()
        Me.TabCalibrate = New System.Windows.Forms.TabPage()
        Me.UserControl_ADCCalibration = New uc_ADCCalibration()
        Me.lbl_GenericADC_averageCfg = New System.Windows.Forms.Label()
        Me.btn_WR_genericADCAvCfg = New System.Windows.Forms.Button()
        Me.chk_FieldActVal_RemOut = New System.Windows.Forms.CheckBox()
        Me.cbo_FieldActVal_AverageSel = New System.Windows.Forms.ComboBox()
        Me.lbl_ZeroFieldActVal_AverageCfg = New System.Windows.Forms.Label()
        Me.chk_I_Load_RemOut = New System.Windows.Forms.CheckBox()
        Me.cbo_I_Load_AverageSel = New System.Windows.Forms.ComboBox()
        Me.lbl_I_Load_AverageCfg = New System.Windows.Forms.Label()
        Me.chk_ExtADC_RemOut = New System.Windows.Forms.CheckBox()
        Me.cbo_ExtADC_AverageSel = New System.Windows.Forms.ComboBox()
        Me.lbl_ExtADC_AverageCfg = New System.Windows.Forms.Label()
        Me.chk_U_ZW_RemOut = New System.Windows.Forms.CheckBox()
        Me.cbo_U_ZW_AverageSel = New System.Windows.Forms.ComboBox()
        Me.lbl_U_ZW_AverageCfg = New System.Windows.Forms.Label()
        Me.TabEnvironment_data = New System.Windows.Forms.TabPage()
        Me.lbl_ZFC_Tripline = New System.Windows.Forms.Label()
        Me.lbl_ZFC_CmdGen = New System.Windows.Forms.Label()
        Me.lbl_ZFCCmdGenIn_1 = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumberHeadline = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_FieldAct_ADC_16b = New System.Windows.Forms.Label()
        Me.lbl_I_Load_ADC_16b = New System.Windows.Forms.Label()
        Me.lbl_ExtADCVal_ADC_16b = New System.Windows.Forms.Label()
        Me.lbl_U_ZW_ADC_16b = New System.Windows.Forms.Label()
        Me.lbl_FieldAct_Value_ADC_16b = New System.Windows.Forms.Label()
        Me.lbl_ExtADCVal_Value_ADC_16b = New System.Windows.Forms.Label()
        Me.lbl_I_Load_Value_ADC_16b = New System.Windows.Forms.Label()
        Me.lbl_U_ZW_Value_ADC_16b = New System.Windows.Forms.Label()
        Me.lbl_ADC16bChannels = New System.Windows.Forms.Label()
        Me.lbl_Comparator = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegative = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPositive = New System.Windows.Forms.Label()
        Me.lbl_FieldActValueADC_18b = New System.Windows.Forms.Label()
        Me.lbl_FieldActualValueADC_18b = New System.Windows.Forms.Label()
        Me.lbl_ComparatorThresholdPositive = New System.Windows.Forms.Label()
        Me.lbl_ComparatorInputPositive = New System.Windows.Forms.Label()
        Me.lbl_ComparatorThresholdNegative = New System.Windows.Forms.Label()
        Me.lbl_ComparatorInputNegative = New System.Windows.Forms.Label()
        Me.lbl_ComparatorMeassuredInputalue = New System.Windows.Forms.Label()
        Me.lbl_ComparatorThreshold = New System.Windows.Forms.Label()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_ThyristorFiringSignal = New System.Windows.Forms.Label()
        Me.lbl_OutputEnable = New System.Windows.Forms.Label()
        Me.lbl_ZFCCmdGenIn_2 = New System.Windows.Forms.Label()
        Me.lbl_ControllerEnable = New System.Windows.Forms.Label()
        Me.lbl_ParamCheckSum = New System.Windows.Forms.Label()
        Me.lbl_Interlocks = New System.Windows.Forms.Label()
        Me.lbl_MainPC_Status = New System.Windows.Forms.Label()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.lbl_ModuleDigitalPowerPos1_2V_Value = New System.Windows.Forms.Label()
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos5_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V_Value = New System.Windows.Forms.Label()
        Me.lbl_DigitalRegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos15_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V_Value = New System.Windows.Forms.Label()
        Me.lbl_AnalogRegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value = New System.Windows.Forms.Label()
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
        Me.lbl_Environment_FieldActValueADC_18b = New System.Windows.Forms.Label()
        Me.lbl_Environment_Comparator = New System.Windows.Forms.Label()
        Me.lbl_Environment_ADC16bChannels = New System.Windows.Forms.Label()
        Me.lbl_Environment_DigitalSupplies = New System.Windows.Forms.Label()
        Me.lbl_Environment_AnalogSupplies = New System.Windows.Forms.Label()
        Me.lbl_Environment_Status = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_Environment_ZFC_CmdGen = New System.Windows.Forms.Label()
        Me.tabctl_ZFCModule = New System.Windows.Forms.TabControl()
        Me.tab_DigitalComp = New System.Windows.Forms.TabPage()
        Me.lbl_ComparatorName4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorName3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorName2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorName1 = New System.Windows.Forms.Label()
        Me.chk_ComparatorEnable4 = New System.Windows.Forms.CheckBox()
        Me.chk_ComparatorEnable3 = New System.Windows.Forms.CheckBox()
        Me.chk_ComparatorEnable2 = New System.Windows.Forms.CheckBox()
        Me.chk_ComparatorEnable1 = New System.Windows.Forms.CheckBox()
        Me.lbl_NegThresholdSetValueXn = New System.Windows.Forms.Label()
        Me.lbl_ComparatorXnName = New System.Windows.Forms.Label()
        Me.lbl_PosThresholdSetValueXn = New System.Windows.Forms.Label()
        Me.lbl_Comparator4 = New System.Windows.Forms.Label()
        Me.lbl_Comparator3 = New System.Windows.Forms.Label()
        Me.lbl_Comparator2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPosThresholdSetValueV4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPosThresholdSetValueV3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegThresholdSetValueV4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegThresholdSetValueV3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegThresholdSetValueV2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegThresholdSetValueV1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPosThresholdSetValueV1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPosThresholdSetValueV2 = New System.Windows.Forms.Label()
        Me.lbl_Comparator1 = New System.Windows.Forms.Label()
        Me.tbo_ComparatorPosThresholdSetValue4 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorPosThresholdSetValue3 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorPosThresholdSetValue2 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorNegThresholdSetValue4 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorNegThresholdSetValue3 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorNegThresholdSetValue2 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorNegThresholdSetValue1 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorPosThresholdSetValue1 = New System.Windows.Forms.TextBox()
        Me.lbl_DigComparators = New System.Windows.Forms.Label()
        Me.btn_WriteComparatorSettingsIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_DigComparartors_DigComparators = New System.Windows.Forms.Label()
        Me.ToolTip_ZFC = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabModule_Parameter.SuspendLayout()
        Me.TabUSI_Highspeed_Configuration.SuspendLayout()
        Me.TabController_Configuration.SuspendLayout()
        Me.TabInterlock_Configuration.SuspendLayout()
        Me.TabCalibrate.SuspendLayout()
        Me.TabEnvironment_data.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabctl_ZFCModule.SuspendLayout()
        Me.tab_DigitalComp.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerXXXms
        '
        Me.TimerXXXms.Interval = 500
        '
        'TabModule_Parameter
        '
        Me.TabModule_Parameter.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabModule_Parameter.Controls.Add(Me.MuxControlDAC1)
        Me.TabModule_Parameter.Controls.Add(Me.MuxControlDAC4)
        Me.TabModule_Parameter.Controls.Add(Me.MuxControlDAC2)
        Me.TabModule_Parameter.Controls.Add(Me.MuxControlDAC3)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DACConfiguration)
        Me.TabModule_Parameter.Controls.Add(Me.Label5)
        Me.TabModule_Parameter.Controls.Add(Me.Label4)
        Me.TabModule_Parameter.Controls.Add(Me.Label3)
        Me.TabModule_Parameter.Controls.Add(Me.Label6)
        Me.TabModule_Parameter.Controls.Add(Me.btn_WriteDACConfigurationIntoModuleRAM)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DAC4Configuration)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DAC3Configuration)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DAC2Configuration)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DAC1Configuration)
        Me.TabModule_Parameter.Controls.Add(Me.Label196)
        Me.TabModule_Parameter.Controls.Add(Me.lbl_DACOffset)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DAC_Gain_4)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DAC_Gain_3)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DAC_Gain_1)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DAC_Gain_2)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DAC_Offset_4)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DAC_Offset_3)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DAC_Offset_1)
        Me.TabModule_Parameter.Controls.Add(Me.tbo_DAC_Offset_2)
        Me.TabModule_Parameter.Controls.Add(Me.Label198)
        Me.TabModule_Parameter.Controls.Add(Me.Label199)
        Me.TabModule_Parameter.Controls.Add(Me.Label200)
        Me.TabModule_Parameter.Controls.Add(Me.Label201)
        Me.TabModule_Parameter.Location = New System.Drawing.Point(4, 22)
        Me.TabModule_Parameter.Name = "TabModule_Parameter"
        Me.TabModule_Parameter.Size = New System.Drawing.Size(1236, 623)
        Me.TabModule_Parameter.TabIndex = 8
        Me.TabModule_Parameter.Text = "DAC Offset/Gain"
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(78, 99)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 190
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC3.TabIndex = 468
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(78, 75)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 190
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC2.TabIndex = 467
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(78, 122)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 190
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC4.TabIndex = 469
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(78, 51)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 190
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC1.TabIndex = 466
        '
        'lbl_DACConfiguration
        '
        Me.lbl_DACConfiguration.AutoSize = True
        Me.lbl_DACConfiguration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DACConfiguration.Location = New System.Drawing.Point(14, 20)
        Me.lbl_DACConfiguration.Name = "lbl_DACConfiguration"
        Me.lbl_DACConfiguration.Size = New System.Drawing.Size(110, 13)
        Me.lbl_DACConfiguration.TabIndex = 521
        Me.lbl_DACConfiguration.Text = "DAC configuration"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(9, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(419, 1)
        Me.Label5.TabIndex = 529
        Me.Label5.Text = "Label5"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(427, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 192)
        Me.Label4.TabIndex = 528
        Me.Label4.Text = "Label4"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(9, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 192)
        Me.Label3.TabIndex = 527
        Me.Label3.Text = "Label3"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(9, 218)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(419, 1)
        Me.Label6.TabIndex = 526
        Me.Label6.Text = "Label6"
        '
        'btn_WriteDACConfigurationIntoModuleRAM
        '
        Me.btn_WriteDACConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteDACConfigurationIntoModuleRAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteDACConfigurationIntoModuleRAM.Location = New System.Drawing.Point(80, 153)
        Me.btn_WriteDACConfigurationIntoModuleRAM.Name = "btn_WriteDACConfigurationIntoModuleRAM"
        Me.btn_WriteDACConfigurationIntoModuleRAM.Size = New System.Drawing.Size(183, 44)
        Me.btn_WriteDACConfigurationIntoModuleRAM.TabIndex = 475
        Me.btn_WriteDACConfigurationIntoModuleRAM.Text = "Write DAC configuration into module RAM"
        Me.btn_WriteDACConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_DAC4Configuration
        '
        Me.lbl_DAC4Configuration.AutoSize = True
        Me.lbl_DAC4Configuration.Location = New System.Drawing.Point(15, 127)
        Me.lbl_DAC4Configuration.Name = "lbl_DAC4Configuration"
        Me.lbl_DAC4Configuration.Size = New System.Drawing.Size(60, 13)
        Me.lbl_DAC4Configuration.TabIndex = 474
        Me.lbl_DAC4Configuration.Text = "DAC 4 (X7)"
        '
        'lbl_DAC3Configuration
        '
        Me.lbl_DAC3Configuration.AutoSize = True
        Me.lbl_DAC3Configuration.Location = New System.Drawing.Point(15, 104)
        Me.lbl_DAC3Configuration.Name = "lbl_DAC3Configuration"
        Me.lbl_DAC3Configuration.Size = New System.Drawing.Size(60, 13)
        Me.lbl_DAC3Configuration.TabIndex = 473
        Me.lbl_DAC3Configuration.Text = "DAC 3 (X6)"
        '
        'lbl_DAC2Configuration
        '
        Me.lbl_DAC2Configuration.AutoSize = True
        Me.lbl_DAC2Configuration.Location = New System.Drawing.Point(15, 80)
        Me.lbl_DAC2Configuration.Name = "lbl_DAC2Configuration"
        Me.lbl_DAC2Configuration.Size = New System.Drawing.Size(60, 13)
        Me.lbl_DAC2Configuration.TabIndex = 472
        Me.lbl_DAC2Configuration.Text = "DAC 2 (X3)"
        '
        'lbl_DAC1Configuration
        '
        Me.lbl_DAC1Configuration.AutoSize = True
        Me.lbl_DAC1Configuration.Location = New System.Drawing.Point(15, 56)
        Me.lbl_DAC1Configuration.Name = "lbl_DAC1Configuration"
        Me.lbl_DAC1Configuration.Size = New System.Drawing.Size(60, 13)
        Me.lbl_DAC1Configuration.TabIndex = 471
        Me.lbl_DAC1Configuration.Text = "DAC 1 (X1)"
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(374, 37)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(29, 13)
        Me.Label196.TabIndex = 324
        Me.Label196.Text = "Gain"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.AutoSize = True
        Me.lbl_DACOffset.Location = New System.Drawing.Point(293, 37)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(35, 13)
        Me.lbl_DACOffset.TabIndex = 326
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DAC_Gain_4
        '
        Me.tbo_DAC_Gain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Gain_4.Location = New System.Drawing.Point(362, 125)
        Me.tbo_DAC_Gain_4.Name = "tbo_DAC_Gain_4"
        Me.tbo_DAC_Gain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Gain_4.TabIndex = 323
        Me.tbo_DAC_Gain_4.Text = "1"
        Me.tbo_DAC_Gain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Gain_3
        '
        Me.tbo_DAC_Gain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Gain_3.Location = New System.Drawing.Point(362, 101)
        Me.tbo_DAC_Gain_3.Name = "tbo_DAC_Gain_3"
        Me.tbo_DAC_Gain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Gain_3.TabIndex = 322
        Me.tbo_DAC_Gain_3.Text = "1"
        Me.tbo_DAC_Gain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Gain_1
        '
        Me.tbo_DAC_Gain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Gain_1.Location = New System.Drawing.Point(362, 53)
        Me.tbo_DAC_Gain_1.Name = "tbo_DAC_Gain_1"
        Me.tbo_DAC_Gain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Gain_1.TabIndex = 320
        Me.tbo_DAC_Gain_1.Text = "1"
        Me.tbo_DAC_Gain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Gain_2
        '
        Me.tbo_DAC_Gain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Gain_2.Location = New System.Drawing.Point(362, 77)
        Me.tbo_DAC_Gain_2.Name = "tbo_DAC_Gain_2"
        Me.tbo_DAC_Gain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Gain_2.TabIndex = 321
        Me.tbo_DAC_Gain_2.Text = "1"
        Me.tbo_DAC_Gain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Offset_4
        '
        Me.tbo_DAC_Offset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Offset_4.Location = New System.Drawing.Point(284, 125)
        Me.tbo_DAC_Offset_4.Name = "tbo_DAC_Offset_4"
        Me.tbo_DAC_Offset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Offset_4.TabIndex = 315
        Me.tbo_DAC_Offset_4.Text = "0"
        Me.tbo_DAC_Offset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Offset_3
        '
        Me.tbo_DAC_Offset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Offset_3.Location = New System.Drawing.Point(284, 101)
        Me.tbo_DAC_Offset_3.Name = "tbo_DAC_Offset_3"
        Me.tbo_DAC_Offset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Offset_3.TabIndex = 314
        Me.tbo_DAC_Offset_3.Text = "0"
        Me.tbo_DAC_Offset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Offset_1
        '
        Me.tbo_DAC_Offset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Offset_1.Location = New System.Drawing.Point(284, 53)
        Me.tbo_DAC_Offset_1.Name = "tbo_DAC_Offset_1"
        Me.tbo_DAC_Offset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Offset_1.TabIndex = 312
        Me.tbo_DAC_Offset_1.Text = "0"
        Me.tbo_DAC_Offset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DAC_Offset_2
        '
        Me.tbo_DAC_Offset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DAC_Offset_2.Location = New System.Drawing.Point(284, 77)
        Me.tbo_DAC_Offset_2.Name = "tbo_DAC_Offset_2"
        Me.tbo_DAC_Offset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DAC_Offset_2.TabIndex = 313
        Me.tbo_DAC_Offset_2.Text = "0"
        Me.tbo_DAC_Offset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(342, 80)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(14, 13)
        Me.Label198.TabIndex = 319
        Me.Label198.Text = "V"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(342, 105)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(14, 13)
        Me.Label199.TabIndex = 318
        Me.Label199.Text = "V"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(342, 130)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(14, 13)
        Me.Label200.TabIndex = 317
        Me.Label200.Text = "V"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(342, 56)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(14, 13)
        Me.Label201.TabIndex = 316
        Me.Label201.Text = "V"
        '
        'TabUSI_Highspeed_Configuration
        '
        Me.TabUSI_Highspeed_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.MuxControl_HighspeedInput_A)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.MuxControl_SendingHS_USI1_Up)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.MuxControl_HighspeedInput_B)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.MuxControl_SendingHS_USI1_Dw)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_HS_DataConnectionSetting)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.btn_DefineHS_DummyModuleUSI2)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label107)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_SendingHighSpeedData)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label103)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label85)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_ReceivedHighSpeedData)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_USIHighSpeedChCfg)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.btn_SendingHS_USI1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label59)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label1)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label61)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label62)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label64)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.Label65)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_SendingHS_USI1_dw)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_SendingHS_USI1_up)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_IncomingHS_B)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.lbl_IncomingHS_A)
        Me.TabUSI_Highspeed_Configuration.Controls.Add(Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM)
        Me.TabUSI_Highspeed_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.TabUSI_Highspeed_Configuration.Name = "TabUSI_Highspeed_Configuration"
        Me.TabUSI_Highspeed_Configuration.Size = New System.Drawing.Size(1236, 623)
        Me.TabUSI_Highspeed_Configuration.TabIndex = 5
        Me.TabUSI_Highspeed_Configuration.Text = "USI high speed configuration"
        '
        'MuxControl_SendingHS_USI1_Dw
        '
        Me.MuxControl_SendingHS_USI1_Dw.Location = New System.Drawing.Point(637, 337)
        Me.MuxControl_SendingHS_USI1_Dw.Name = "MuxControl_SendingHS_USI1_Dw"
        Me.MuxControl_SendingHS_USI1_Dw.pbExpandControlButtonVisible = False
        Me.MuxControl_SendingHS_USI1_Dw.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SendingHS_USI1_Dw.pbUserChangedControlSettings = False
        Me.MuxControl_SendingHS_USI1_Dw.piControlLargeWidth = 190
        Me.MuxControl_SendingHS_USI1_Dw.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SendingHS_USI1_Dw.psControlName = "Multiplexer"
        Me.MuxControl_SendingHS_USI1_Dw.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SendingHS_USI1_Dw.TabIndex = 571
        '
        'MuxControl_HighspeedInput_B
        '
        Me.MuxControl_HighspeedInput_B.Location = New System.Drawing.Point(31, 337)
        Me.MuxControl_HighspeedInput_B.Name = "MuxControl_HighspeedInput_B"
        Me.MuxControl_HighspeedInput_B.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedInput_B.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedInput_B.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedInput_B.piControlLargeWidth = 190
        Me.MuxControl_HighspeedInput_B.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedInput_B.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedInput_B.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedInput_B.TabIndex = 572
        '
        'MuxControl_SendingHS_USI1_Up
        '
        Me.MuxControl_SendingHS_USI1_Up.Location = New System.Drawing.Point(637, 296)
        Me.MuxControl_SendingHS_USI1_Up.Name = "MuxControl_SendingHS_USI1_Up"
        Me.MuxControl_SendingHS_USI1_Up.pbExpandControlButtonVisible = False
        Me.MuxControl_SendingHS_USI1_Up.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SendingHS_USI1_Up.pbUserChangedControlSettings = False
        Me.MuxControl_SendingHS_USI1_Up.piControlLargeWidth = 190
        Me.MuxControl_SendingHS_USI1_Up.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SendingHS_USI1_Up.psControlName = "Multiplexer"
        Me.MuxControl_SendingHS_USI1_Up.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SendingHS_USI1_Up.TabIndex = 566
        '
        'MuxControl_HighspeedInput_A
        '
        Me.MuxControl_HighspeedInput_A.Location = New System.Drawing.Point(31, 296)
        Me.MuxControl_HighspeedInput_A.Name = "MuxControl_HighspeedInput_A"
        Me.MuxControl_HighspeedInput_A.pbExpandControlButtonVisible = False
        Me.MuxControl_HighspeedInput_A.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_HighspeedInput_A.pbUserChangedControlSettings = False
        Me.MuxControl_HighspeedInput_A.piControlLargeWidth = 190
        Me.MuxControl_HighspeedInput_A.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_HighspeedInput_A.psControlName = "Multiplexer"
        Me.MuxControl_HighspeedInput_A.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_HighspeedInput_A.TabIndex = 565
        '
        'lbl_HS_DataConnectionSetting
        '
        Me.lbl_HS_DataConnectionSetting.AutoSize = True
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(28, 139)
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(232, 26)
        Me.lbl_HS_DataConnectionSetting.TabIndex = 603
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the HighSpeed data channel " &
    "to the USI number"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(11, 196)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(591, 1)
        Me.Label2.TabIndex = 602
        Me.Label2.Text = "Label60"
        '
        'btn_DefineHS_DummyModuleUSI2
        '
        Me.btn_DefineHS_DummyModuleUSI2.Location = New System.Drawing.Point(278, 139)
        Me.btn_DefineHS_DummyModuleUSI2.Name = "btn_DefineHS_DummyModuleUSI2"
        Me.btn_DefineHS_DummyModuleUSI2.Size = New System.Drawing.Size(88, 34)
        Me.btn_DefineHS_DummyModuleUSI2.TabIndex = 601
        Me.btn_DefineHS_DummyModuleUSI2.Text = "Slave USI 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI2.UseVisualStyleBackColor = True
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Black
        Me.Label107.Enabled = False
        Me.Label107.Location = New System.Drawing.Point(608, 1)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(1, 706)
        Me.Label107.TabIndex = 600
        Me.Label107.Text = "Label33"
        '
        'lbl_SendingHighSpeedData
        '
        Me.lbl_SendingHighSpeedData.AutoSize = True
        Me.lbl_SendingHighSpeedData.Location = New System.Drawing.Point(636, 230)
        Me.lbl_SendingHighSpeedData.Name = "lbl_SendingHighSpeedData"
        Me.lbl_SendingHighSpeedData.Size = New System.Drawing.Size(219, 39)
        Me.lbl_SendingHighSpeedData.TabIndex = 599
        Me.lbl_SendingHighSpeedData.Text = "Below is defined which intenal data should " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be connected " &
    "to which outgoing HighSpeed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel "
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Black
        Me.Label103.Enabled = False
        Me.Label103.Location = New System.Drawing.Point(215, 349)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(35, 2)
        Me.Label103.TabIndex = 598
        Me.Label103.Text = "Label60"
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Black
        Me.Label85.Enabled = False
        Me.Label85.Location = New System.Drawing.Point(215, 309)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(35, 2)
        Me.Label85.TabIndex = 597
        Me.Label85.Text = "Label60"
        '
        'lbl_ReceivedHighSpeedData
        '
        Me.lbl_ReceivedHighSpeedData.AutoSize = True
        Me.lbl_ReceivedHighSpeedData.Location = New System.Drawing.Point(28, 230)
        Me.lbl_ReceivedHighSpeedData.Name = "lbl_ReceivedHighSpeedData"
        Me.lbl_ReceivedHighSpeedData.Size = New System.Drawing.Size(246, 39)
        Me.lbl_ReceivedHighSpeedData.TabIndex = 596
        Me.lbl_ReceivedHighSpeedData.Text = "Below is defined which incoming HighSpeed " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "should be connect" &
    "ed to which internal HighSpeed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel (A-B). "
        '
        'lbl_USIHighSpeedChCfg
        '
        Me.lbl_USIHighSpeedChCfg.AutoSize = True
        Me.lbl_USIHighSpeedChCfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedChCfg.Location = New System.Drawing.Point(3, 25)
        Me.lbl_USIHighSpeedChCfg.Name = "lbl_USIHighSpeedChCfg"
        Me.lbl_USIHighSpeedChCfg.Size = New System.Drawing.Size(432, 25)
        Me.lbl_USIHighSpeedChCfg.TabIndex = 595
        Me.lbl_USIHighSpeedChCfg.Text = "USI High Speed Channels Configuration"
        '
        'btn_SendingHS_USI1
        '
        Me.btn_SendingHS_USI1.Enabled = False
        Me.btn_SendingHS_USI1.Location = New System.Drawing.Point(853, 316)
        Me.btn_SendingHS_USI1.Name = "btn_SendingHS_USI1"
        Me.btn_SendingHS_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_SendingHS_USI1.TabIndex = 594
        Me.btn_SendingHS_USI1.Text = "Slave USI 1"
        Me.btn_SendingHS_USI1.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Black
        Me.Label59.Enabled = False
        Me.Label59.Location = New System.Drawing.Point(825, 351)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(10, 2)
        Me.Label59.TabIndex = 589
        Me.Label59.Text = "Label59"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(824, 306)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 2)
        Me.Label1.TabIndex = 586
        Me.Label1.Text = "Label1"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Black
        Me.Label61.Enabled = False
        Me.Label61.Location = New System.Drawing.Point(833, 334)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(2, 17)
        Me.Label61.TabIndex = 580
        Me.Label61.Text = "Label36"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Black
        Me.Label62.Enabled = False
        Me.Label62.Location = New System.Drawing.Point(833, 334)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 2)
        Me.Label62.TabIndex = 579
        Me.Label62.Text = "Label37"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.Enabled = False
        Me.Label64.Location = New System.Drawing.Point(833, 306)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(2, 19)
        Me.Label64.TabIndex = 576
        Me.Label64.Text = "Label33"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Enabled = False
        Me.Label65.Location = New System.Drawing.Point(833, 323)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(20, 2)
        Me.Label65.TabIndex = 574
        Me.Label65.Text = "Label34"
        '
        'lbl_SendingHS_USI1_dw
        '
        Me.lbl_SendingHS_USI1_dw.AutoSize = True
        Me.lbl_SendingHS_USI1_dw.Location = New System.Drawing.Point(643, 323)
        Me.lbl_SendingHS_USI1_dw.Name = "lbl_SendingHS_USI1_dw"
        Me.lbl_SendingHS_USI1_dw.Size = New System.Drawing.Size(158, 13)
        Me.lbl_SendingHS_USI1_dw.TabIndex = 561
        Me.lbl_SendingHS_USI1_dw.Text = "Highspeed Outputmux Lowword"
        '
        'lbl_SendingHS_USI1_up
        '
        Me.lbl_SendingHS_USI1_up.AutoSize = True
        Me.lbl_SendingHS_USI1_up.Location = New System.Drawing.Point(643, 278)
        Me.lbl_SendingHS_USI1_up.Name = "lbl_SendingHS_USI1_up"
        Me.lbl_SendingHS_USI1_up.Size = New System.Drawing.Size(160, 13)
        Me.lbl_SendingHS_USI1_up.TabIndex = 558
        Me.lbl_SendingHS_USI1_up.Text = "Highspeed Outputmux Highword"
        '
        'lbl_IncomingHS_B
        '
        Me.lbl_IncomingHS_B.AutoSize = True
        Me.lbl_IncomingHS_B.Location = New System.Drawing.Point(249, 344)
        Me.lbl_IncomingHS_B.Name = "lbl_IncomingHS_B"
        Me.lbl_IncomingHS_B.Size = New System.Drawing.Size(95, 13)
        Me.lbl_IncomingHS_B.TabIndex = 560
        Me.lbl_IncomingHS_B.Text = "Highspeed Input B"
        '
        'lbl_IncomingHS_A
        '
        Me.lbl_IncomingHS_A.AutoSize = True
        Me.lbl_IncomingHS_A.Location = New System.Drawing.Point(249, 303)
        Me.lbl_IncomingHS_A.Name = "lbl_IncomingHS_A"
        Me.lbl_IncomingHS_A.Size = New System.Drawing.Size(95, 13)
        Me.lbl_IncomingHS_A.TabIndex = 559
        Me.lbl_IncomingHS_A.Text = "Highspeed Input A"
        '
        'btn_SendUSIHighSpeedConfigurationIntoModuleRAM
        '
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(825, 427)
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_SendUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Size = New System.Drawing.Size(158, 48)
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.TabIndex = 392
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Text = "Send USI high speed configuration into module RAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'TabController_Configuration
        '
        Me.TabController_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabController_Configuration.Controls.Add(Me.mxc_Adder1)
        Me.TabController_Configuration.Controls.Add(Me.mxc_Adder2)
        Me.TabController_Configuration.Controls.Add(Me.mxc_lActualValue)
        Me.TabController_Configuration.Controls.Add(Me.mxc_SetValue)
        Me.TabController_Configuration.Controls.Add(Me.chk_ControllerLiveView)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteConfigurationIntoModuleRAM)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValues)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueB)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueA)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueA_V)
        Me.TabController_Configuration.Controls.Add(Me.lbl_SetValueB_V)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueB)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueA)
        Me.TabController_Configuration.Controls.Add(Me.tbo_SetValueB)
        Me.TabController_Configuration.Controls.Add(Me.btn_WriteSetValueA)
        Me.TabController_Configuration.Controls.Add(Me.lbl_ControllerConfiguration_SetValues)
        Me.TabController_Configuration.Controls.Add(Me.lbl_FeedForward)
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
        Me.TabController_Configuration.Controls.Add(Me.Label60)
        Me.TabController_Configuration.Controls.Add(Me.Label63)
        Me.TabController_Configuration.Controls.Add(Me.DifferenceMultiplierControl)
        Me.TabController_Configuration.Controls.Add(Me.PiControllerControl)
        Me.TabController_Configuration.Controls.Add(Me.AdderControl)
        Me.TabController_Configuration.Controls.Add(Me.ZfC_PWM_Control)
        Me.TabController_Configuration.Controls.Add(Me.ZfcCmdGenControl)
        Me.TabController_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.TabController_Configuration.Name = "TabController_Configuration"
        Me.TabController_Configuration.Size = New System.Drawing.Size(1236, 623)
        Me.TabController_Configuration.TabIndex = 4
        Me.TabController_Configuration.Text = "Controller configuration"
        '
        'mxc_SetValue
        '
        Me.mxc_SetValue.Location = New System.Drawing.Point(3, 29)
        Me.mxc_SetValue.Name = "mxc_SetValue"
        Me.mxc_SetValue.pbExpandControlButtonVisible = False
        Me.mxc_SetValue.pbInvertedOutputCheckBoxVisible = False
        Me.mxc_SetValue.pbUserChangedControlSettings = False
        Me.mxc_SetValue.piControlLargeWidth = 190
        Me.mxc_SetValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mxc_SetValue.psControlName = "Multiplexer"
        Me.mxc_SetValue.Size = New System.Drawing.Size(190, 25)
        Me.mxc_SetValue.TabIndex = 397
        '
        'mxc_lActualValue
        '
        Me.mxc_lActualValue.Location = New System.Drawing.Point(3, 89)
        Me.mxc_lActualValue.Name = "mxc_lActualValue"
        Me.mxc_lActualValue.pbExpandControlButtonVisible = False
        Me.mxc_lActualValue.pbInvertedOutputCheckBoxVisible = False
        Me.mxc_lActualValue.pbUserChangedControlSettings = False
        Me.mxc_lActualValue.piControlLargeWidth = 190
        Me.mxc_lActualValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mxc_lActualValue.psControlName = "Multiplexer"
        Me.mxc_lActualValue.Size = New System.Drawing.Size(190, 25)
        Me.mxc_lActualValue.TabIndex = 418
        '
        'mxc_Adder2
        '
        Me.mxc_Adder2.Location = New System.Drawing.Point(561, 249)
        Me.mxc_Adder2.Name = "mxc_Adder2"
        Me.mxc_Adder2.pbExpandControlButtonVisible = False
        Me.mxc_Adder2.pbInvertedOutputCheckBoxVisible = False
        Me.mxc_Adder2.pbUserChangedControlSettings = False
        Me.mxc_Adder2.piControlLargeWidth = 190
        Me.mxc_Adder2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mxc_Adder2.psControlName = "Multiplexer"
        Me.mxc_Adder2.Size = New System.Drawing.Size(190, 25)
        Me.mxc_Adder2.TabIndex = 406
        '
        'mxc_Adder1
        '
        Me.mxc_Adder1.Location = New System.Drawing.Point(561, 95)
        Me.mxc_Adder1.Name = "mxc_Adder1"
        Me.mxc_Adder1.pbExpandControlButtonVisible = False
        Me.mxc_Adder1.pbInvertedOutputCheckBoxVisible = False
        Me.mxc_Adder1.pbUserChangedControlSettings = False
        Me.mxc_Adder1.piControlLargeWidth = 190
        Me.mxc_Adder1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mxc_Adder1.psControlName = "Multiplexer"
        Me.mxc_Adder1.Size = New System.Drawing.Size(190, 25)
        Me.mxc_Adder1.TabIndex = 405
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(461, 418)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(174, 44)
        Me.chk_ControllerLiveView.TabIndex = 531
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'btn_WriteConfigurationIntoModuleRAM
        '
        Me.btn_WriteConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteConfigurationIntoModuleRAM.Location = New System.Drawing.Point(660, 418)
        Me.btn_WriteConfigurationIntoModuleRAM.Name = "btn_WriteConfigurationIntoModuleRAM"
        Me.btn_WriteConfigurationIntoModuleRAM.Size = New System.Drawing.Size(174, 44)
        Me.btn_WriteConfigurationIntoModuleRAM.TabIndex = 530
        Me.btn_WriteConfigurationIntoModuleRAM.Text = "Write configuration into module RAM"
        Me.btn_WriteConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_SetValues
        '
        Me.lbl_SetValues.AutoSize = True
        Me.lbl_SetValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SetValues.Location = New System.Drawing.Point(18, 418)
        Me.lbl_SetValues.Name = "lbl_SetValues"
        Me.lbl_SetValues.Size = New System.Drawing.Size(67, 13)
        Me.lbl_SetValues.TabIndex = 528
        Me.lbl_SetValues.Text = "Set values"
        '
        'lbl_SetValueB
        '
        Me.lbl_SetValueB.AutoSize = True
        Me.lbl_SetValueB.Location = New System.Drawing.Point(18, 463)
        Me.lbl_SetValueB.Name = "lbl_SetValueB"
        Me.lbl_SetValueB.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValueB.TabIndex = 527
        Me.lbl_SetValueB.Text = "Set value B"
        '
        'lbl_SetValueA
        '
        Me.lbl_SetValueA.AutoSize = True
        Me.lbl_SetValueA.Location = New System.Drawing.Point(18, 439)
        Me.lbl_SetValueA.Name = "lbl_SetValueA"
        Me.lbl_SetValueA.Size = New System.Drawing.Size(62, 13)
        Me.lbl_SetValueA.TabIndex = 526
        Me.lbl_SetValueA.Text = "Set value A"
        '
        'lbl_SetValueA_V
        '
        Me.lbl_SetValueA_V.AutoSize = True
        Me.lbl_SetValueA_V.Location = New System.Drawing.Point(193, 439)
        Me.lbl_SetValueA_V.Name = "lbl_SetValueA_V"
        Me.lbl_SetValueA_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValueA_V.TabIndex = 525
        Me.lbl_SetValueA_V.Text = "V"
        '
        'lbl_SetValueB_V
        '
        Me.lbl_SetValueB_V.AutoSize = True
        Me.lbl_SetValueB_V.Location = New System.Drawing.Point(193, 463)
        Me.lbl_SetValueB_V.Name = "lbl_SetValueB_V"
        Me.lbl_SetValueB_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValueB_V.TabIndex = 524
        Me.lbl_SetValueB_V.Text = "V"
        '
        'btn_WriteSetValueB
        '
        Me.btn_WriteSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueB.Location = New System.Drawing.Point(213, 459)
        Me.btn_WriteSetValueB.Name = "btn_WriteSetValueB"
        Me.btn_WriteSetValueB.Size = New System.Drawing.Size(166, 21)
        Me.btn_WriteSetValueB.TabIndex = 523
        Me.btn_WriteSetValueB.Text = "Write Set value B"
        Me.btn_WriteSetValueB.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(84, 436)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueA.TabIndex = 520
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(84, 460)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueB.TabIndex = 522
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteSetValueA
        '
        Me.btn_WriteSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueA.Location = New System.Drawing.Point(213, 435)
        Me.btn_WriteSetValueA.Name = "btn_WriteSetValueA"
        Me.btn_WriteSetValueA.Size = New System.Drawing.Size(166, 20)
        Me.btn_WriteSetValueA.TabIndex = 521
        Me.btn_WriteSetValueA.Text = "Write Set value A"
        Me.btn_WriteSetValueA.UseVisualStyleBackColor = True
        '
        'lbl_ControllerConfiguration_SetValues
        '
        Me.lbl_ControllerConfiguration_SetValues.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ControllerConfiguration_SetValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfiguration_SetValues.Location = New System.Drawing.Point(14, 425)
        Me.lbl_ControllerConfiguration_SetValues.Name = "lbl_ControllerConfiguration_SetValues"
        Me.lbl_ControllerConfiguration_SetValues.Size = New System.Drawing.Size(373, 66)
        Me.lbl_ControllerConfiguration_SetValues.TabIndex = 529
        '
        'lbl_FeedForward
        '
        Me.lbl_FeedForward.AutoSize = True
        Me.lbl_FeedForward.Location = New System.Drawing.Point(442, 248)
        Me.lbl_FeedForward.Name = "lbl_FeedForward"
        Me.lbl_FeedForward.Size = New System.Drawing.Size(75, 26)
        Me.lbl_FeedForward.TabIndex = 474
        Me.lbl_FeedForward.Text = "Feed Forward " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(coming soon)"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(136, 40)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(51, 2)
        Me.Label32.TabIndex = 425
        Me.Label32.Text = "Label32"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(186, 40)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 57)
        Me.Label33.TabIndex = 424
        Me.Label33.Text = "Label33"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(186, 97)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(23, 2)
        Me.Label35.TabIndex = 423
        Me.Label35.Text = "Label35"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(846, 181)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(7, 2)
        Me.Label38.TabIndex = 417
        Me.Label38.Text = "Label38"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(689, 261)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(10, 2)
        Me.Label36.TabIndex = 416
        Me.Label36.Text = "Label36"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(698, 187)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(2, 75)
        Me.Label37.TabIndex = 415
        Me.Label37.Text = "Label37"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(698, 185)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 2)
        Me.Label40.TabIndex = 414
        Me.Label40.Text = "Label40"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(690, 106)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(10, 2)
        Me.Label41.TabIndex = 413
        Me.Label41.Text = "Label41"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(698, 108)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(2, 68)
        Me.Label42.TabIndex = 412
        Me.Label42.Text = "Label42"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(699, 175)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(20, 2)
        Me.Label43.TabIndex = 411
        Me.Label43.Text = "Label43"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(326, 101)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(27, 2)
        Me.Label44.TabIndex = 399
        Me.Label44.Text = "Label44"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Black
        Me.Label45.Enabled = False
        Me.Label45.Location = New System.Drawing.Point(137, 105)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(72, 2)
        Me.Label45.TabIndex = 398
        Me.Label45.Text = "Label45"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(523, 259)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(38, 2)
        Me.Label60.TabIndex = 408
        Me.Label60.Text = "Label60"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Black
        Me.Label63.Enabled = False
        Me.Label63.Location = New System.Drawing.Point(523, 106)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(38, 2)
        Me.Label63.TabIndex = 407
        Me.Label63.Text = "Label63"
        '
        'DifferenceMultiplierControl
        '
        Me.DifferenceMultiplierControl.Location = New System.Drawing.Point(208, 89)
        Me.DifferenceMultiplierControl.Name = "DifferenceMultiplierControl"
        Me.DifferenceMultiplierControl.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl.TabIndex = 453
        '
        'PiControllerControl
        '
        Me.PiControllerControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl.Location = New System.Drawing.Point(352, 29)
        Me.PiControllerControl.Name = "PiControllerControl"
        Me.PiControllerControl.pbIPartDisableComparatorActive = True
        Me.PiControllerControl.pbP2PartComparatorActive = True
        Me.PiControllerControl.pbStaticValueOutActive = True
        Me.PiControllerControl.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl.pbUserChangedControlSettings = False
        Me.PiControllerControl.pdMaxVoltValue = 11.0R
        Me.PiControllerControl.pdMinVoltValue = -11.0R
        Me.PiControllerControl.pdUoMaxValue = 10.0R
        Me.PiControllerControl.pdUoMinValue = cdComparatorXnMinTreshold
        Me.PiControllerControl.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl.psControlName = Nothing
        Me.PiControllerControl.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl.TabIndex = 421
        '
        'AdderControl
        '
        Me.AdderControl.Location = New System.Drawing.Point(717, 169)
        Me.AdderControl.Name = "AdderControl"
        Me.AdderControl.pbUserChangedControlSettings = False
        Me.AdderControl.pdMaxVoltValue = 11.0R
        Me.AdderControl.pdMinVoltValue = -11.0R
        Me.AdderControl.pdUoMaxValue = 0R
        Me.AdderControl.pdUoMinValue = 0R
        Me.AdderControl.psControlName = "Adder"
        Me.AdderControl.psMaxValueLabelText = "Max. value"
        Me.AdderControl.psMinValueLabelText = "Min. value"
        Me.AdderControl.Size = New System.Drawing.Size(130, 25)
        Me.AdderControl.TabIndex = 410
        '
        'ZfC_PWM_Control
        '
        Me.ZfC_PWM_Control.Location = New System.Drawing.Point(849, 169)
        Me.ZfC_PWM_Control.Name = "ZfC_PWM_Control"
        Me.ZfC_PWM_Control.pbSoftSwitching = False
        Me.ZfC_PWM_Control.pbTrParallel = False
        Me.ZfC_PWM_Control.pbUserChangedControlSettings = False
        Me.ZfC_PWM_Control.Size = New System.Drawing.Size(170, 25)
        Me.ZfC_PWM_Control.TabIndex = 475
        '
        'ZfcCmdGenControl
        '
        Me.ZfcCmdGenControl.Location = New System.Drawing.Point(561, 280)
        Me.ZfcCmdGenControl.Name = "ZfcCmdGenControl"
        Me.ZfcCmdGenControl.pbActValComparatorActive = True
        Me.ZfcCmdGenControl.pbSetValSLComparatorActive = True
        Me.ZfcCmdGenControl.pbUserChangedControlSettings = False
        Me.ZfcCmdGenControl.pdMaxVoltValue = 16777215.0R
        Me.ZfcCmdGenControl.psControlName = "Command Generation"
        Me.ZfcCmdGenControl.Size = New System.Drawing.Size(170, 25)
        Me.ZfcCmdGenControl.TabIndex = 476
        '
        'TabInterlock_Configuration
        '
        Me.TabInterlock_Configuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabInterlock_Configuration.Controls.Add(Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Me.TabInterlock_Configuration.Controls.Add(Me.InterlocklistControl)
        Me.TabInterlock_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlock_Configuration.Name = "TabInterlock_Configuration"
        Me.TabInterlock_Configuration.Size = New System.Drawing.Size(1236, 623)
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
        Me.InterlocklistControl.piInterlockType = 0
        Me.InterlocklistControl.piMaxNumberOfTripLines = 1
        Me.InterlocklistControl.plInterlockComparatorFilterModuleID = CType(0, Long)
        Me.InterlocklistControl.psInterlockName = Nothing
        Me.InterlocklistControl.psInterlockNamePreFix = ""
        Me.InterlocklistControl.psInterlockTFTDisplayedName = Nothing
        Me.InterlocklistControl.Size = New System.Drawing.Size(807, 571)
        Me.InterlocklistControl.TabIndex = 2
        '
        'TabCalibrate
        '
        Me.TabCalibrate.AutoScroll = True
        Me.TabCalibrate.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabCalibrate.Controls.Add(Me.UserControl_ADCCalibration)
        Me.TabCalibrate.Controls.Add(Me.lbl_GenericADC_averageCfg)
        Me.TabCalibrate.Controls.Add(Me.btn_WR_genericADCAvCfg)
        Me.TabCalibrate.Controls.Add(Me.chk_FieldActVal_RemOut)
        Me.TabCalibrate.Controls.Add(Me.cbo_FieldActVal_AverageSel)
        Me.TabCalibrate.Controls.Add(Me.lbl_ZeroFieldActVal_AverageCfg)
        Me.TabCalibrate.Controls.Add(Me.chk_I_Load_RemOut)
        Me.TabCalibrate.Controls.Add(Me.cbo_I_Load_AverageSel)
        Me.TabCalibrate.Controls.Add(Me.lbl_I_Load_AverageCfg)
        Me.TabCalibrate.Controls.Add(Me.chk_ExtADC_RemOut)
        Me.TabCalibrate.Controls.Add(Me.cbo_ExtADC_AverageSel)
        Me.TabCalibrate.Controls.Add(Me.lbl_ExtADC_AverageCfg)
        Me.TabCalibrate.Controls.Add(Me.chk_U_ZW_RemOut)
        Me.TabCalibrate.Controls.Add(Me.cbo_U_ZW_AverageSel)
        Me.TabCalibrate.Controls.Add(Me.lbl_U_ZW_AverageCfg)
        Me.TabCalibrate.Location = New System.Drawing.Point(4, 22)
        Me.TabCalibrate.Name = "TabCalibrate"
        Me.TabCalibrate.Size = New System.Drawing.Size(1236, 623)
        Me.TabCalibrate.TabIndex = 1
        Me.TabCalibrate.Text = "ADC calibration"
        '
        'UserControl_ADCCalibration
        '
        Me.UserControl_ADCCalibration.Location = New System.Drawing.Point(3, 19)
        Me.UserControl_ADCCalibration.Name = "UserControl_ADCCalibration"
        Me.UserControl_ADCCalibration.Size = New System.Drawing.Size(850, 589)
        Me.UserControl_ADCCalibration.TabIndex = 177
        '
        'lbl_GenericADC_averageCfg
        '
        Me.lbl_GenericADC_averageCfg.AutoSize = True
        Me.lbl_GenericADC_averageCfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GenericADC_averageCfg.Location = New System.Drawing.Point(859, 19)
        Me.lbl_GenericADC_averageCfg.Name = "lbl_GenericADC_averageCfg"
        Me.lbl_GenericADC_averageCfg.Size = New System.Drawing.Size(153, 13)
        Me.lbl_GenericADC_averageCfg.TabIndex = 176
        Me.lbl_GenericADC_averageCfg.Text = "Generic ADC average Cfg"
        '
        'btn_WR_genericADCAvCfg
        '
        Me.btn_WR_genericADCAvCfg.Location = New System.Drawing.Point(961, 157)
        Me.btn_WR_genericADCAvCfg.Name = "btn_WR_genericADCAvCfg"
        Me.btn_WR_genericADCAvCfg.Size = New System.Drawing.Size(226, 23)
        Me.btn_WR_genericADCAvCfg.TabIndex = 175
        Me.btn_WR_genericADCAvCfg.Text = "Write Generic ADC Average Cfg"
        Me.btn_WR_genericADCAvCfg.UseVisualStyleBackColor = True
        '
        'chk_FieldActVal_RemOut
        '
        Me.chk_FieldActVal_RemOut.AutoSize = True
        Me.chk_FieldActVal_RemOut.Location = New System.Drawing.Point(1085, 124)
        Me.chk_FieldActVal_RemOut.Name = "chk_FieldActVal_RemOut"
        Me.chk_FieldActVal_RemOut.Size = New System.Drawing.Size(102, 17)
        Me.chk_FieldActVal_RemOut.TabIndex = 174
        Me.chk_FieldActVal_RemOut.Text = "Remove outliers"
        Me.chk_FieldActVal_RemOut.UseVisualStyleBackColor = True
        '
        'cbo_FieldActVal_AverageSel
        '
        Me.cbo_FieldActVal_AverageSel.FormattingEnabled = True
        Me.cbo_FieldActVal_AverageSel.Items.AddRange(New Object() {"Avarage Off", "2x average", "4x average", "8x average", "16x average"})
        Me.cbo_FieldActVal_AverageSel.Location = New System.Drawing.Point(961, 120)
        Me.cbo_FieldActVal_AverageSel.Name = "cbo_FieldActVal_AverageSel"
        Me.cbo_FieldActVal_AverageSel.Size = New System.Drawing.Size(118, 21)
        Me.cbo_FieldActVal_AverageSel.TabIndex = 173
        '
        'lbl_ZeroFieldActVal_AverageCfg
        '
        Me.lbl_ZeroFieldActVal_AverageCfg.AutoSize = True
        Me.lbl_ZeroFieldActVal_AverageCfg.Location = New System.Drawing.Point(859, 123)
        Me.lbl_ZeroFieldActVal_AverageCfg.Name = "lbl_ZeroFieldActVal_AverageCfg"
        Me.lbl_ZeroFieldActVal_AverageCfg.Size = New System.Drawing.Size(102, 13)
        Me.lbl_ZeroFieldActVal_AverageCfg.TabIndex = 172
        Me.lbl_ZeroFieldActVal_AverageCfg.Text = "FieldActVal average"
        '
        'chk_I_Load_RemOut
        '
        Me.chk_I_Load_RemOut.AutoSize = True
        Me.chk_I_Load_RemOut.Location = New System.Drawing.Point(1085, 97)
        Me.chk_I_Load_RemOut.Name = "chk_I_Load_RemOut"
        Me.chk_I_Load_RemOut.Size = New System.Drawing.Size(102, 17)
        Me.chk_I_Load_RemOut.TabIndex = 171
        Me.chk_I_Load_RemOut.Text = "Remove outliers"
        Me.chk_I_Load_RemOut.UseVisualStyleBackColor = True
        '
        'cbo_I_Load_AverageSel
        '
        Me.cbo_I_Load_AverageSel.FormattingEnabled = True
        Me.cbo_I_Load_AverageSel.Items.AddRange(New Object() {"Avarage Off", "2x average", "4x average", "8x average", "16x average"})
        Me.cbo_I_Load_AverageSel.Location = New System.Drawing.Point(961, 93)
        Me.cbo_I_Load_AverageSel.Name = "cbo_I_Load_AverageSel"
        Me.cbo_I_Load_AverageSel.Size = New System.Drawing.Size(118, 21)
        Me.cbo_I_Load_AverageSel.TabIndex = 170
        '
        'lbl_I_Load_AverageCfg
        '
        Me.lbl_I_Load_AverageCfg.AutoSize = True
        Me.lbl_I_Load_AverageCfg.Location = New System.Drawing.Point(859, 96)
        Me.lbl_I_Load_AverageCfg.Name = "lbl_I_Load_AverageCfg"
        Me.lbl_I_Load_AverageCfg.Size = New System.Drawing.Size(82, 13)
        Me.lbl_I_Load_AverageCfg.TabIndex = 169
        Me.lbl_I_Load_AverageCfg.Text = "I_Load average"
        '
        'chk_ExtADC_RemOut
        '
        Me.chk_ExtADC_RemOut.AutoSize = True
        Me.chk_ExtADC_RemOut.Location = New System.Drawing.Point(1085, 70)
        Me.chk_ExtADC_RemOut.Name = "chk_ExtADC_RemOut"
        Me.chk_ExtADC_RemOut.Size = New System.Drawing.Size(102, 17)
        Me.chk_ExtADC_RemOut.TabIndex = 168
        Me.chk_ExtADC_RemOut.Text = "Remove outliers"
        Me.chk_ExtADC_RemOut.UseVisualStyleBackColor = True
        '
        'cbo_ExtADC_AverageSel
        '
        Me.cbo_ExtADC_AverageSel.FormattingEnabled = True
        Me.cbo_ExtADC_AverageSel.Items.AddRange(New Object() {"Avarage Off", "2x average", "4x average", "8x average", "16x average"})
        Me.cbo_ExtADC_AverageSel.Location = New System.Drawing.Point(961, 66)
        Me.cbo_ExtADC_AverageSel.Name = "cbo_ExtADC_AverageSel"
        Me.cbo_ExtADC_AverageSel.Size = New System.Drawing.Size(118, 21)
        Me.cbo_ExtADC_AverageSel.TabIndex = 167
        '
        'lbl_ExtADC_AverageCfg
        '
        Me.lbl_ExtADC_AverageCfg.AutoSize = True
        Me.lbl_ExtADC_AverageCfg.Location = New System.Drawing.Point(859, 72)
        Me.lbl_ExtADC_AverageCfg.Name = "lbl_ExtADC_AverageCfg"
        Me.lbl_ExtADC_AverageCfg.Size = New System.Drawing.Size(86, 13)
        Me.lbl_ExtADC_AverageCfg.TabIndex = 166
        Me.lbl_ExtADC_AverageCfg.Text = "ExtADC average"
        '
        'chk_U_ZW_RemOut
        '
        Me.chk_U_ZW_RemOut.AutoSize = True
        Me.chk_U_ZW_RemOut.Location = New System.Drawing.Point(1085, 43)
        Me.chk_U_ZW_RemOut.Name = "chk_U_ZW_RemOut"
        Me.chk_U_ZW_RemOut.Size = New System.Drawing.Size(102, 17)
        Me.chk_U_ZW_RemOut.TabIndex = 165
        Me.chk_U_ZW_RemOut.Text = "Remove outliers"
        Me.chk_U_ZW_RemOut.UseVisualStyleBackColor = True
        '
        'cbo_U_ZW_AverageSel
        '
        Me.cbo_U_ZW_AverageSel.FormattingEnabled = True
        Me.cbo_U_ZW_AverageSel.Items.AddRange(New Object() {"Avarage Off", "2x average", "4x average", "8x average", "16x average"})
        Me.cbo_U_ZW_AverageSel.Location = New System.Drawing.Point(961, 39)
        Me.cbo_U_ZW_AverageSel.Name = "cbo_U_ZW_AverageSel"
        Me.cbo_U_ZW_AverageSel.Size = New System.Drawing.Size(118, 21)
        Me.cbo_U_ZW_AverageSel.TabIndex = 164
        '
        'lbl_U_ZW_AverageCfg
        '
        Me.lbl_U_ZW_AverageCfg.AutoSize = True
        Me.lbl_U_ZW_AverageCfg.Location = New System.Drawing.Point(859, 42)
        Me.lbl_U_ZW_AverageCfg.Name = "lbl_U_ZW_AverageCfg"
        Me.lbl_U_ZW_AverageCfg.Size = New System.Drawing.Size(81, 13)
        Me.lbl_U_ZW_AverageCfg.TabIndex = 163
        Me.lbl_U_ZW_AverageCfg.Text = "U_ZW average"
        '
        'TabEnvironment_data
        '
        Me.TabEnvironment_data.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ZFC_Tripline)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ZFC_CmdGen)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ZFCCmdGenIn_1)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleSerialNumberHeadline)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleSerialNumber)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleName)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_FieldAct_ADC_16b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_I_Load_ADC_16b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ExtADCVal_ADC_16b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_U_ZW_ADC_16b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_FieldAct_Value_ADC_16b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ExtADCVal_Value_ADC_16b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_I_Load_Value_ADC_16b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_U_ZW_Value_ADC_16b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ADC16bChannels)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Comparator)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorNegative)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorPositive)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_FieldActValueADC_18b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_FieldActualValueADC_18b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorThresholdPositive)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorInputPositive)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorThresholdNegative)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorInputNegative)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorMeassuredInputalue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ComparatorThreshold)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_USIInHighspeed)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ThyristorFiringSignal)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_OutputEnable)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ZFCCmdGenIn_2)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ControllerEnable)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ParamCheckSum)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Interlocks)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_MainPC_Status)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Status)
        Me.TabEnvironment_data.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironment_data.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironment_data.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos5_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_DigitalRegulatorTemperatureValue)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleAnalogPowerPos15_0V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V_Value)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_AnalogRegulatorTemperatureValue)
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
        Me.TabEnvironment_data.Controls.Add(Me.PictureBox1)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_FieldActValueADC_18b)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_Comparator)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ADC16bChannels)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_DigitalSupplies)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_AnalogSupplies)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_Status)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ModuleName)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ModuleSerialNumber)
        Me.TabEnvironment_data.Controls.Add(Me.lbl_Environment_ZFC_CmdGen)
        Me.TabEnvironment_data.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironment_data.Name = "TabEnvironment_data"
        Me.TabEnvironment_data.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironment_data.Size = New System.Drawing.Size(1236, 623)
        Me.TabEnvironment_data.TabIndex = 0
        Me.TabEnvironment_data.Text = "Environment data"
        '
        'lbl_ZFC_Tripline
        '
        Me.lbl_ZFC_Tripline.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ZFC_Tripline.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ZFC_Tripline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ZFC_Tripline.Location = New System.Drawing.Point(886, 233)
        Me.lbl_ZFC_Tripline.Name = "lbl_ZFC_Tripline"
        Me.lbl_ZFC_Tripline.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ZFC_Tripline.TabIndex = 585
        Me.lbl_ZFC_Tripline.Text = "- - -"
        Me.lbl_ZFC_Tripline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ZFC_CmdGen
        '
        Me.lbl_ZFC_CmdGen.AutoSize = True
        Me.lbl_ZFC_CmdGen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ZFC_CmdGen.Location = New System.Drawing.Point(883, 252)
        Me.lbl_ZFC_CmdGen.Name = "lbl_ZFC_CmdGen"
        Me.lbl_ZFC_CmdGen.Size = New System.Drawing.Size(85, 13)
        Me.lbl_ZFC_CmdGen.TabIndex = 584
        Me.lbl_ZFC_CmdGen.Text = "ZFC Cmd Gen"
        '
        'lbl_ZFCCmdGenIn_1
        '
        Me.lbl_ZFCCmdGenIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ZFCCmdGenIn_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ZFCCmdGenIn_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ZFCCmdGenIn_1.Location = New System.Drawing.Point(886, 268)
        Me.lbl_ZFCCmdGenIn_1.Name = "lbl_ZFCCmdGenIn_1"
        Me.lbl_ZFCCmdGenIn_1.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ZFCCmdGenIn_1.TabIndex = 583
        Me.lbl_ZFCCmdGenIn_1.Text = "- - -"
        Me.lbl_ZFCCmdGenIn_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleSerialNumberHeadline
        '
        Me.lbl_ModuleSerialNumberHeadline.AutoSize = True
        Me.lbl_ModuleSerialNumberHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleSerialNumberHeadline.Location = New System.Drawing.Point(883, 105)
        Me.lbl_ModuleSerialNumberHeadline.Name = "lbl_ModuleSerialNumberHeadline"
        Me.lbl_ModuleSerialNumberHeadline.Size = New System.Drawing.Size(127, 13)
        Me.lbl_ModuleSerialNumberHeadline.TabIndex = 582
        Me.lbl_ModuleSerialNumberHeadline.Text = "Module serial number"
        '
        'lbl_ModuleSerialNumber
        '
        Me.lbl_ModuleSerialNumber.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleSerialNumber.Location = New System.Drawing.Point(886, 118)
        Me.lbl_ModuleSerialNumber.Name = "lbl_ModuleSerialNumber"
        Me.lbl_ModuleSerialNumber.Size = New System.Drawing.Size(150, 20)
        Me.lbl_ModuleSerialNumber.TabIndex = 581
        Me.lbl_ModuleSerialNumber.Text = "- - -"
        Me.lbl_ModuleSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.AutoSize = True
        Me.lbl_ModuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleName.Location = New System.Drawing.Point(883, 67)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ModuleName.TabIndex = 580
        Me.lbl_ModuleName.Text = "Module name"
        '
        'lbl_FieldAct_ADC_16b
        '
        Me.lbl_FieldAct_ADC_16b.Location = New System.Drawing.Point(121, 144)
        Me.lbl_FieldAct_ADC_16b.Name = "lbl_FieldAct_ADC_16b"
        Me.lbl_FieldAct_ADC_16b.Size = New System.Drawing.Size(89, 19)
        Me.lbl_FieldAct_ADC_16b.TabIndex = 579
        Me.lbl_FieldAct_ADC_16b.Text = "Field Act Val 16b"
        Me.lbl_FieldAct_ADC_16b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_I_Load_ADC_16b
        '
        Me.lbl_I_Load_ADC_16b.Location = New System.Drawing.Point(121, 171)
        Me.lbl_I_Load_ADC_16b.Name = "lbl_I_Load_ADC_16b"
        Me.lbl_I_Load_ADC_16b.Size = New System.Drawing.Size(71, 13)
        Me.lbl_I_Load_ADC_16b.TabIndex = 578
        Me.lbl_I_Load_ADC_16b.Text = "I Load"
        Me.lbl_I_Load_ADC_16b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ExtADCVal_ADC_16b
        '
        Me.lbl_ExtADCVal_ADC_16b.Location = New System.Drawing.Point(121, 195)
        Me.lbl_ExtADCVal_ADC_16b.Name = "lbl_ExtADCVal_ADC_16b"
        Me.lbl_ExtADCVal_ADC_16b.Size = New System.Drawing.Size(74, 17)
        Me.lbl_ExtADCVal_ADC_16b.TabIndex = 577
        Me.lbl_ExtADCVal_ADC_16b.Text = "Ext. ADC Val"
        Me.lbl_ExtADCVal_ADC_16b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_U_ZW_ADC_16b
        '
        Me.lbl_U_ZW_ADC_16b.Location = New System.Drawing.Point(121, 223)
        Me.lbl_U_ZW_ADC_16b.Name = "lbl_U_ZW_ADC_16b"
        Me.lbl_U_ZW_ADC_16b.Size = New System.Drawing.Size(37, 13)
        Me.lbl_U_ZW_ADC_16b.TabIndex = 575
        Me.lbl_U_ZW_ADC_16b.Text = "U ZW"
        Me.lbl_U_ZW_ADC_16b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_FieldAct_Value_ADC_16b
        '
        Me.lbl_FieldAct_Value_ADC_16b.BackColor = System.Drawing.Color.White
        Me.lbl_FieldAct_Value_ADC_16b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FieldAct_Value_ADC_16b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FieldAct_Value_ADC_16b.Location = New System.Drawing.Point(221, 140)
        Me.lbl_FieldAct_Value_ADC_16b.Name = "lbl_FieldAct_Value_ADC_16b"
        Me.lbl_FieldAct_Value_ADC_16b.Size = New System.Drawing.Size(109, 24)
        Me.lbl_FieldAct_Value_ADC_16b.TabIndex = 572
        Me.lbl_FieldAct_Value_ADC_16b.Text = "- - -"
        Me.lbl_FieldAct_Value_ADC_16b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtADCVal_Value_ADC_16b
        '
        Me.lbl_ExtADCVal_Value_ADC_16b.BackColor = System.Drawing.Color.White
        Me.lbl_ExtADCVal_Value_ADC_16b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtADCVal_Value_ADC_16b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtADCVal_Value_ADC_16b.Location = New System.Drawing.Point(221, 192)
        Me.lbl_ExtADCVal_Value_ADC_16b.Name = "lbl_ExtADCVal_Value_ADC_16b"
        Me.lbl_ExtADCVal_Value_ADC_16b.Size = New System.Drawing.Size(109, 24)
        Me.lbl_ExtADCVal_Value_ADC_16b.TabIndex = 571
        Me.lbl_ExtADCVal_Value_ADC_16b.Text = "- - -"
        Me.lbl_ExtADCVal_Value_ADC_16b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_I_Load_Value_ADC_16b
        '
        Me.lbl_I_Load_Value_ADC_16b.BackColor = System.Drawing.Color.White
        Me.lbl_I_Load_Value_ADC_16b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_I_Load_Value_ADC_16b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_I_Load_Value_ADC_16b.Location = New System.Drawing.Point(221, 166)
        Me.lbl_I_Load_Value_ADC_16b.Name = "lbl_I_Load_Value_ADC_16b"
        Me.lbl_I_Load_Value_ADC_16b.Size = New System.Drawing.Size(109, 24)
        Me.lbl_I_Load_Value_ADC_16b.TabIndex = 570
        Me.lbl_I_Load_Value_ADC_16b.Text = "- - -"
        Me.lbl_I_Load_Value_ADC_16b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_U_ZW_Value_ADC_16b
        '
        Me.lbl_U_ZW_Value_ADC_16b.BackColor = System.Drawing.Color.White
        Me.lbl_U_ZW_Value_ADC_16b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_U_ZW_Value_ADC_16b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_U_ZW_Value_ADC_16b.Location = New System.Drawing.Point(221, 218)
        Me.lbl_U_ZW_Value_ADC_16b.Name = "lbl_U_ZW_Value_ADC_16b"
        Me.lbl_U_ZW_Value_ADC_16b.Size = New System.Drawing.Size(109, 24)
        Me.lbl_U_ZW_Value_ADC_16b.TabIndex = 568
        Me.lbl_U_ZW_Value_ADC_16b.Text = "- - -"
        Me.lbl_U_ZW_Value_ADC_16b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADC16bChannels
        '
        Me.lbl_ADC16bChannels.AutoSize = True
        Me.lbl_ADC16bChannels.Enabled = False
        Me.lbl_ADC16bChannels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADC16bChannels.Location = New System.Drawing.Point(121, 126)
        Me.lbl_ADC16bChannels.Name = "lbl_ADC16bChannels"
        Me.lbl_ADC16bChannels.Size = New System.Drawing.Size(117, 13)
        Me.lbl_ADC16bChannels.TabIndex = 569
        Me.lbl_ADC16bChannels.Text = "ADC 16b  Channels"
        Me.lbl_ADC16bChannels.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Comparator
        '
        Me.lbl_Comparator.AutoSize = True
        Me.lbl_Comparator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator.Location = New System.Drawing.Point(121, 254)
        Me.lbl_Comparator.Name = "lbl_Comparator"
        Me.lbl_Comparator.Size = New System.Drawing.Size(71, 13)
        Me.lbl_Comparator.TabIndex = 576
        Me.lbl_Comparator.Text = "Comparator"
        Me.lbl_Comparator.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ComparatorNegative
        '
        Me.lbl_ComparatorNegative.AutoSize = True
        Me.lbl_ComparatorNegative.Location = New System.Drawing.Point(121, 308)
        Me.lbl_ComparatorNegative.Name = "lbl_ComparatorNegative"
        Me.lbl_ComparatorNegative.Size = New System.Drawing.Size(50, 13)
        Me.lbl_ComparatorNegative.TabIndex = 574
        Me.lbl_ComparatorNegative.Text = "Negative"
        '
        'lbl_ComparatorPositive
        '
        Me.lbl_ComparatorPositive.AutoSize = True
        Me.lbl_ComparatorPositive.Location = New System.Drawing.Point(121, 286)
        Me.lbl_ComparatorPositive.Name = "lbl_ComparatorPositive"
        Me.lbl_ComparatorPositive.Size = New System.Drawing.Size(44, 13)
        Me.lbl_ComparatorPositive.TabIndex = 573
        Me.lbl_ComparatorPositive.Text = "Positive"
        '
        'lbl_FieldActValueADC_18b
        '
        Me.lbl_FieldActValueADC_18b.AutoSize = True
        Me.lbl_FieldActValueADC_18b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FieldActValueADC_18b.Location = New System.Drawing.Point(121, 67)
        Me.lbl_FieldActValueADC_18b.Name = "lbl_FieldActValueADC_18b"
        Me.lbl_FieldActValueADC_18b.Size = New System.Drawing.Size(139, 13)
        Me.lbl_FieldActValueADC_18b.TabIndex = 555
        Me.lbl_FieldActValueADC_18b.Text = "Field Actual Value(18b)"
        Me.lbl_FieldActValueADC_18b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_FieldActualValueADC_18b
        '
        Me.lbl_FieldActualValueADC_18b.BackColor = System.Drawing.Color.White
        Me.lbl_FieldActualValueADC_18b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FieldActualValueADC_18b.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FieldActualValueADC_18b.Location = New System.Drawing.Point(122, 82)
        Me.lbl_FieldActualValueADC_18b.Name = "lbl_FieldActualValueADC_18b"
        Me.lbl_FieldActualValueADC_18b.Size = New System.Drawing.Size(208, 32)
        Me.lbl_FieldActualValueADC_18b.TabIndex = 554
        Me.lbl_FieldActualValueADC_18b.Text = "- - -"
        Me.lbl_FieldActualValueADC_18b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorThresholdPositive
        '
        Me.lbl_ComparatorThresholdPositive.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorThresholdPositive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorThresholdPositive.Location = New System.Drawing.Point(174, 282)
        Me.lbl_ComparatorThresholdPositive.Name = "lbl_ComparatorThresholdPositive"
        Me.lbl_ComparatorThresholdPositive.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ComparatorThresholdPositive.TabIndex = 528
        Me.lbl_ComparatorThresholdPositive.Text = "- - -"
        Me.lbl_ComparatorThresholdPositive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorInputPositive
        '
        Me.lbl_ComparatorInputPositive.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorInputPositive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorInputPositive.Location = New System.Drawing.Point(255, 282)
        Me.lbl_ComparatorInputPositive.Name = "lbl_ComparatorInputPositive"
        Me.lbl_ComparatorInputPositive.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ComparatorInputPositive.TabIndex = 534
        Me.lbl_ComparatorInputPositive.Text = "- - -"
        Me.lbl_ComparatorInputPositive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorThresholdNegative
        '
        Me.lbl_ComparatorThresholdNegative.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorThresholdNegative.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorThresholdNegative.Location = New System.Drawing.Point(174, 304)
        Me.lbl_ComparatorThresholdNegative.Name = "lbl_ComparatorThresholdNegative"
        Me.lbl_ComparatorThresholdNegative.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ComparatorThresholdNegative.TabIndex = 539
        Me.lbl_ComparatorThresholdNegative.Text = "- - -"
        Me.lbl_ComparatorThresholdNegative.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorInputNegative
        '
        Me.lbl_ComparatorInputNegative.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorInputNegative.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorInputNegative.Location = New System.Drawing.Point(255, 304)
        Me.lbl_ComparatorInputNegative.Name = "lbl_ComparatorInputNegative"
        Me.lbl_ComparatorInputNegative.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ComparatorInputNegative.TabIndex = 540
        Me.lbl_ComparatorInputNegative.Text = "- - -"
        Me.lbl_ComparatorInputNegative.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorMeassuredInputalue
        '
        Me.lbl_ComparatorMeassuredInputalue.AutoSize = True
        Me.lbl_ComparatorMeassuredInputalue.Location = New System.Drawing.Point(255, 269)
        Me.lbl_ComparatorMeassuredInputalue.Name = "lbl_ComparatorMeassuredInputalue"
        Me.lbl_ComparatorMeassuredInputalue.Size = New System.Drawing.Size(60, 13)
        Me.lbl_ComparatorMeassuredInputalue.TabIndex = 542
        Me.lbl_ComparatorMeassuredInputalue.Text = "Input value"
        '
        'lbl_ComparatorThreshold
        '
        Me.lbl_ComparatorThreshold.AutoSize = True
        Me.lbl_ComparatorThreshold.Location = New System.Drawing.Point(171, 269)
        Me.lbl_ComparatorThreshold.Name = "lbl_ComparatorThreshold"
        Me.lbl_ComparatorThreshold.Size = New System.Drawing.Size(54, 13)
        Me.lbl_ComparatorThreshold.TabIndex = 541
        Me.lbl_ComparatorThreshold.Text = "Threshold"
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(886, 203)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_USIInHighspeed.TabIndex = 567
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ThyristorFiringSignal
        '
        Me.lbl_ThyristorFiringSignal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ThyristorFiringSignal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ThyristorFiringSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ThyristorFiringSignal.Location = New System.Drawing.Point(886, 313)
        Me.lbl_ThyristorFiringSignal.Name = "lbl_ThyristorFiringSignal"
        Me.lbl_ThyristorFiringSignal.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ThyristorFiringSignal.TabIndex = 566
        Me.lbl_ThyristorFiringSignal.Text = "- - -"
        Me.lbl_ThyristorFiringSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OutputEnable
        '
        Me.lbl_OutputEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_OutputEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_OutputEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OutputEnable.Location = New System.Drawing.Point(886, 298)
        Me.lbl_OutputEnable.Name = "lbl_OutputEnable"
        Me.lbl_OutputEnable.Size = New System.Drawing.Size(150, 15)
        Me.lbl_OutputEnable.TabIndex = 565
        Me.lbl_OutputEnable.Text = "- - -"
        Me.lbl_OutputEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ZFCCmdGenIn_2
        '
        Me.lbl_ZFCCmdGenIn_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ZFCCmdGenIn_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ZFCCmdGenIn_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ZFCCmdGenIn_2.Location = New System.Drawing.Point(886, 283)
        Me.lbl_ZFCCmdGenIn_2.Name = "lbl_ZFCCmdGenIn_2"
        Me.lbl_ZFCCmdGenIn_2.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ZFCCmdGenIn_2.TabIndex = 564
        Me.lbl_ZFCCmdGenIn_2.Text = "- - -"
        Me.lbl_ZFCCmdGenIn_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerEnable
        '
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(886, 218)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ControllerEnable.TabIndex = 563
        Me.lbl_ControllerEnable.Text = "- - -"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ParamCheckSum
        '
        Me.lbl_ParamCheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ParamCheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ParamCheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ParamCheckSum.Location = New System.Drawing.Point(886, 188)
        Me.lbl_ParamCheckSum.Name = "lbl_ParamCheckSum"
        Me.lbl_ParamCheckSum.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ParamCheckSum.TabIndex = 562
        Me.lbl_ParamCheckSum.Text = "- - -"
        Me.lbl_ParamCheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Interlocks
        '
        Me.lbl_Interlocks.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Interlocks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Interlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Interlocks.Location = New System.Drawing.Point(886, 173)
        Me.lbl_Interlocks.Name = "lbl_Interlocks"
        Me.lbl_Interlocks.Size = New System.Drawing.Size(150, 15)
        Me.lbl_Interlocks.TabIndex = 561
        Me.lbl_Interlocks.Text = "- - -"
        Me.lbl_Interlocks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MainPC_Status
        '
        Me.lbl_MainPC_Status.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_MainPC_Status.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MainPC_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MainPC_Status.Location = New System.Drawing.Point(886, 158)
        Me.lbl_MainPC_Status.Name = "lbl_MainPC_Status"
        Me.lbl_MainPC_Status.Size = New System.Drawing.Size(150, 15)
        Me.lbl_MainPC_Status.TabIndex = 560
        Me.lbl_MainPC_Status.Text = "- - -"
        Me.lbl_MainPC_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status.Location = New System.Drawing.Point(883, 144)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Status.TabIndex = 559
        Me.lbl_Status.Text = "Status"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(886, 80)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(150, 20)
        Me.tbo_ModuleName.TabIndex = 558
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(879, 339)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(163, 37)
        Me.chk_EnvironmentLiveView.TabIndex = 557
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(878, 380)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(164, 65)
        Me.chk_AddConfigurationToParameters.TabIndex = 556
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'lbl_ModuleDigitalPowerPos1_2V_Value
        '
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Location = New System.Drawing.Point(390, 394)
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Name = "lbl_ModuleDigitalPowerPos1_2V_Value"
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.TabIndex = 537
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_EnvironmentTemperatureValue
        '
        Me.lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_EnvironmentTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(431, 329)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_EnvironmentTemperatureValue.TabIndex = 536
        Me.lbl_EnvironmentTemperatureValue.Text = "- - -"
        Me.lbl_EnvironmentTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos5_0V_Value
        '
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Location = New System.Drawing.Point(634, 394)
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Name = "lbl_ModuleAnalogPowerPos5_0V_Value"
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.TabIndex = 535
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V_Value
        '
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Location = New System.Drawing.Point(390, 416)
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Name = "lbl_ModuleDigitalPowerPos2_5V_Value"
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.TabIndex = 531
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DigitalRegulatorTemperatureValue
        '
        Me.lbl_DigitalRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_DigitalRegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DigitalRegulatorTemperatureValue.Location = New System.Drawing.Point(642, 186)
        Me.lbl_DigitalRegulatorTemperatureValue.Name = "lbl_DigitalRegulatorTemperatureValue"
        Me.lbl_DigitalRegulatorTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_DigitalRegulatorTemperatureValue.TabIndex = 538
        Me.lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
        Me.lbl_DigitalRegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos15_0V_Value
        '
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.Location = New System.Drawing.Point(634, 416)
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.Name = "lbl_ModuleAnalogPowerPos15_0V_Value"
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.TabIndex = 530
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos15_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V_Value
        '
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Location = New System.Drawing.Point(500, 394)
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Name = "lbl_ModuleDigitalPowerPos3_3V_Value"
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.TabIndex = 533
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogRegulatorTemperatureValue
        '
        Me.lbl_AnalogRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_AnalogRegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AnalogRegulatorTemperatureValue.Location = New System.Drawing.Point(669, 304)
        Me.lbl_AnalogRegulatorTemperatureValue.Name = "lbl_AnalogRegulatorTemperatureValue"
        Me.lbl_AnalogRegulatorTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_AnalogRegulatorTemperatureValue.TabIndex = 532
        Me.lbl_AnalogRegulatorTemperatureValue.Text = "- - -"
        Me.lbl_AnalogRegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg15_0V_Value
        '
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.Location = New System.Drawing.Point(757, 394)
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.Name = "lbl_ModuleAnalogPowerNeg15_0V_Value"
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.TabIndex = 527
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerNeg15_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V_Value
        '
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Location = New System.Drawing.Point(500, 416)
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Name = "lbl_ModuleDigitalPowerPos5_0V_Value"
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.TabIndex = 526
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos2_75V_Value
        '
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Location = New System.Drawing.Point(757, 416)
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Name = "lbl_ModuleAnalogPowerPos2_75V_Value"
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.TabIndex = 529
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(349, 398)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 549
        Me.lbl_ModuleDigitalPowerPos1_2V.Text = "+1,2V"
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(349, 420)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 552
        Me.lbl_ModuleDigitalPowerPos2_5V.Text = "+2,5V"
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(459, 398)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 551
        Me.lbl_ModuleDigitalPowerPos3_3V.Text = "+3,3V"
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(459, 420)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 545
        Me.lbl_ModuleDigitalPowerPos5_0V.Text = "+5,0V"
        '
        'lbl_ModuleAnalogPowerPos5_0V
        '
        Me.lbl_ModuleAnalogPowerPos5_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos5_0V.Location = New System.Drawing.Point(593, 398)
        Me.lbl_ModuleAnalogPowerPos5_0V.Name = "lbl_ModuleAnalogPowerPos5_0V"
        Me.lbl_ModuleAnalogPowerPos5_0V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleAnalogPowerPos5_0V.TabIndex = 544
        Me.lbl_ModuleAnalogPowerPos5_0V.Text = "+5,0V"
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(587, 420)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 543
        Me.lbl_ModuleAnalogPowerPos12_0V.Text = "+15,0V"
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(713, 398)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 548
        Me.lbl_ModuleAnalogPowerNeg12_0V.Text = "-15,0V"
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(710, 420)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 547
        Me.lbl_ModuleAnalogPowerPos2_75V.Text = "+2,75V"
        '
        'lbl_SupplyAnalog
        '
        Me.lbl_SupplyAnalog.AutoSize = True
        Me.lbl_SupplyAnalog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SupplyAnalog.Location = New System.Drawing.Point(589, 374)
        Me.lbl_SupplyAnalog.Name = "lbl_SupplyAnalog"
        Me.lbl_SupplyAnalog.Size = New System.Drawing.Size(96, 13)
        Me.lbl_SupplyAnalog.TabIndex = 546
        Me.lbl_SupplyAnalog.Text = "Analog supplies"
        '
        'lbl_SuppliesDigital
        '
        Me.lbl_SuppliesDigital.AutoSize = True
        Me.lbl_SuppliesDigital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SuppliesDigital.Location = New System.Drawing.Point(344, 374)
        Me.lbl_SuppliesDigital.Name = "lbl_SuppliesDigital"
        Me.lbl_SuppliesDigital.Size = New System.Drawing.Size(93, 13)
        Me.lbl_SuppliesDigital.TabIndex = 550
        Me.lbl_SuppliesDigital.Text = "Digital supplies"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(342, 73)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(526, 293)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 553
        Me.PictureBox1.TabStop = False
        '
        'lbl_Environment_FieldActValueADC_18b
        '
        Me.lbl_Environment_FieldActValueADC_18b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_FieldActValueADC_18b.Location = New System.Drawing.Point(117, 73)
        Me.lbl_Environment_FieldActValueADC_18b.Name = "lbl_Environment_FieldActValueADC_18b"
        Me.lbl_Environment_FieldActValueADC_18b.Size = New System.Drawing.Size(219, 50)
        Me.lbl_Environment_FieldActValueADC_18b.TabIndex = 586
        '
        'lbl_Environment_Comparator
        '
        Me.lbl_Environment_Comparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Comparator.Location = New System.Drawing.Point(117, 261)
        Me.lbl_Environment_Comparator.Name = "lbl_Environment_Comparator"
        Me.lbl_Environment_Comparator.Size = New System.Drawing.Size(218, 68)
        Me.lbl_Environment_Comparator.TabIndex = 588
        '
        'lbl_Environment_ADC16bChannels
        '
        Me.lbl_Environment_ADC16bChannels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ADC16bChannels.Location = New System.Drawing.Point(117, 133)
        Me.lbl_Environment_ADC16bChannels.Name = "lbl_Environment_ADC16bChannels"
        Me.lbl_Environment_ADC16bChannels.Size = New System.Drawing.Size(218, 116)
        Me.lbl_Environment_ADC16bChannels.TabIndex = 587
        '
        'lbl_Environment_DigitalSupplies
        '
        Me.lbl_Environment_DigitalSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_DigitalSupplies.Location = New System.Drawing.Point(341, 380)
        Me.lbl_Environment_DigitalSupplies.Name = "lbl_Environment_DigitalSupplies"
        Me.lbl_Environment_DigitalSupplies.Size = New System.Drawing.Size(230, 65)
        Me.lbl_Environment_DigitalSupplies.TabIndex = 589
        '
        'lbl_Environment_AnalogSupplies
        '
        Me.lbl_Environment_AnalogSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_AnalogSupplies.Location = New System.Drawing.Point(584, 380)
        Me.lbl_Environment_AnalogSupplies.Name = "lbl_Environment_AnalogSupplies"
        Me.lbl_Environment_AnalogSupplies.Size = New System.Drawing.Size(242, 65)
        Me.lbl_Environment_AnalogSupplies.TabIndex = 590
        '
        'lbl_Environment_Status
        '
        Me.lbl_Environment_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Status.Location = New System.Drawing.Point(879, 150)
        Me.lbl_Environment_Status.Name = "lbl_Environment_Status"
        Me.lbl_Environment_Status.Size = New System.Drawing.Size(163, 102)
        Me.lbl_Environment_Status.TabIndex = 593
        '
        'lbl_Environment_ModuleName
        '
        Me.lbl_Environment_ModuleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleName.Location = New System.Drawing.Point(879, 73)
        Me.lbl_Environment_ModuleName.Name = "lbl_Environment_ModuleName"
        Me.lbl_Environment_ModuleName.Size = New System.Drawing.Size(163, 32)
        Me.lbl_Environment_ModuleName.TabIndex = 591
        '
        'lbl_Environment_ModuleSerialNumber
        '
        Me.lbl_Environment_ModuleSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleSerialNumber.Location = New System.Drawing.Point(879, 110)
        Me.lbl_Environment_ModuleSerialNumber.Name = "lbl_Environment_ModuleSerialNumber"
        Me.lbl_Environment_ModuleSerialNumber.Size = New System.Drawing.Size(163, 34)
        Me.lbl_Environment_ModuleSerialNumber.TabIndex = 592
        '
        'lbl_Environment_ZFC_CmdGen
        '
        Me.lbl_Environment_ZFC_CmdGen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ZFC_CmdGen.Location = New System.Drawing.Point(879, 258)
        Me.lbl_Environment_ZFC_CmdGen.Name = "lbl_Environment_ZFC_CmdGen"
        Me.lbl_Environment_ZFC_CmdGen.Size = New System.Drawing.Size(163, 77)
        Me.lbl_Environment_ZFC_CmdGen.TabIndex = 594
        '
        'tabctl_ZFCModule
        '
        Me.tabctl_ZFCModule.Controls.Add(Me.TabEnvironment_data)
        Me.tabctl_ZFCModule.Controls.Add(Me.TabInterlock_Configuration)
        Me.tabctl_ZFCModule.Controls.Add(Me.TabController_Configuration)
        Me.tabctl_ZFCModule.Controls.Add(Me.TabUSI_Highspeed_Configuration)
        Me.tabctl_ZFCModule.Controls.Add(Me.TabModule_Parameter)
        Me.tabctl_ZFCModule.Controls.Add(Me.tab_DigitalComp)
        Me.tabctl_ZFCModule.Controls.Add(Me.TabCalibrate)
        Me.tabctl_ZFCModule.Location = New System.Drawing.Point(12, 12)
        Me.tabctl_ZFCModule.Name = "tabctl_ZFCModule"
        Me.tabctl_ZFCModule.SelectedIndex = 0
        Me.tabctl_ZFCModule.Size = New System.Drawing.Size(1244, 649)
        Me.tabctl_ZFCModule.TabIndex = 114
        '
        'tab_DigitalComp
        '
        Me.tab_DigitalComp.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorName4)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorName3)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorName2)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorName1)
        Me.tab_DigitalComp.Controls.Add(Me.chk_ComparatorEnable4)
        Me.tab_DigitalComp.Controls.Add(Me.chk_ComparatorEnable3)
        Me.tab_DigitalComp.Controls.Add(Me.chk_ComparatorEnable2)
        Me.tab_DigitalComp.Controls.Add(Me.chk_ComparatorEnable1)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_NegThresholdSetValueXn)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorXnName)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_PosThresholdSetValueXn)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_Comparator4)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_Comparator3)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_Comparator2)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorPosThresholdSetValueV4)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorPosThresholdSetValueV3)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorNegThresholdSetValueV4)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorNegThresholdSetValueV3)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorNegThresholdSetValueV2)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorNegThresholdSetValueV1)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorPosThresholdSetValueV1)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_ComparatorPosThresholdSetValueV2)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_Comparator1)
        Me.tab_DigitalComp.Controls.Add(Me.tbo_ComparatorPosThresholdSetValue4)
        Me.tab_DigitalComp.Controls.Add(Me.tbo_ComparatorPosThresholdSetValue3)
        Me.tab_DigitalComp.Controls.Add(Me.tbo_ComparatorPosThresholdSetValue2)
        Me.tab_DigitalComp.Controls.Add(Me.tbo_ComparatorNegThresholdSetValue4)
        Me.tab_DigitalComp.Controls.Add(Me.tbo_ComparatorNegThresholdSetValue3)
        Me.tab_DigitalComp.Controls.Add(Me.tbo_ComparatorNegThresholdSetValue2)
        Me.tab_DigitalComp.Controls.Add(Me.tbo_ComparatorNegThresholdSetValue1)
        Me.tab_DigitalComp.Controls.Add(Me.tbo_ComparatorPosThresholdSetValue1)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_DigComparators)
        Me.tab_DigitalComp.Controls.Add(Me.btn_WriteComparatorSettingsIntoModuleRAM)
        Me.tab_DigitalComp.Controls.Add(Me.lbl_DigComparartors_DigComparators)
        Me.tab_DigitalComp.Location = New System.Drawing.Point(4, 22)
        Me.tab_DigitalComp.Name = "tab_DigitalComp"
        Me.tab_DigitalComp.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_DigitalComp.Size = New System.Drawing.Size(1236, 623)
        Me.tab_DigitalComp.TabIndex = 9
        Me.tab_DigitalComp.Text = "Dig Comp"
        '
        'lbl_ComparatorName4
        '
        Me.lbl_ComparatorName4.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorName4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorName4.Location = New System.Drawing.Point(132, 131)
        Me.lbl_ComparatorName4.Name = "lbl_ComparatorName4"
        Me.lbl_ComparatorName4.Size = New System.Drawing.Size(210, 19)
        Me.lbl_ComparatorName4.TabIndex = 372
        Me.lbl_ComparatorName4.Text = " - - - "
        Me.lbl_ComparatorName4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorName3
        '
        Me.lbl_ComparatorName3.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorName3.Location = New System.Drawing.Point(132, 105)
        Me.lbl_ComparatorName3.Name = "lbl_ComparatorName3"
        Me.lbl_ComparatorName3.Size = New System.Drawing.Size(210, 19)
        Me.lbl_ComparatorName3.TabIndex = 368
        Me.lbl_ComparatorName3.Text = " - - - "
        Me.lbl_ComparatorName3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorName2
        '
        Me.lbl_ComparatorName2.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorName2.Location = New System.Drawing.Point(132, 79)
        Me.lbl_ComparatorName2.Name = "lbl_ComparatorName2"
        Me.lbl_ComparatorName2.Size = New System.Drawing.Size(210, 19)
        Me.lbl_ComparatorName2.TabIndex = 364
        Me.lbl_ComparatorName2.Text = " - - - "
        Me.lbl_ComparatorName2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorName1
        '
        Me.lbl_ComparatorName1.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorName1.Location = New System.Drawing.Point(132, 53)
        Me.lbl_ComparatorName1.Name = "lbl_ComparatorName1"
        Me.lbl_ComparatorName1.Size = New System.Drawing.Size(210, 20)
        Me.lbl_ComparatorName1.TabIndex = 342
        Me.lbl_ComparatorName1.Text = " - - - "
        Me.lbl_ComparatorName1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_ComparatorEnable4
        '
        Me.chk_ComparatorEnable4.AutoSize = True
        Me.chk_ComparatorEnable4.Location = New System.Drawing.Point(603, 133)
        Me.chk_ComparatorEnable4.Name = "chk_ComparatorEnable4"
        Me.chk_ComparatorEnable4.Size = New System.Drawing.Size(125, 17)
        Me.chk_ComparatorEnable4.TabIndex = 375
        Me.chk_ComparatorEnable4.Text = "Enable Comparator 4"
        Me.chk_ComparatorEnable4.UseVisualStyleBackColor = True
        '
        'chk_ComparatorEnable3
        '
        Me.chk_ComparatorEnable3.AutoSize = True
        Me.chk_ComparatorEnable3.Location = New System.Drawing.Point(603, 107)
        Me.chk_ComparatorEnable3.Name = "chk_ComparatorEnable3"
        Me.chk_ComparatorEnable3.Size = New System.Drawing.Size(125, 17)
        Me.chk_ComparatorEnable3.TabIndex = 371
        Me.chk_ComparatorEnable3.Text = "Enable Comparator 3"
        Me.chk_ComparatorEnable3.UseVisualStyleBackColor = True
        '
        'chk_ComparatorEnable2
        '
        Me.chk_ComparatorEnable2.AutoSize = True
        Me.chk_ComparatorEnable2.Location = New System.Drawing.Point(603, 81)
        Me.chk_ComparatorEnable2.Name = "chk_ComparatorEnable2"
        Me.chk_ComparatorEnable2.Size = New System.Drawing.Size(125, 17)
        Me.chk_ComparatorEnable2.TabIndex = 367
        Me.chk_ComparatorEnable2.Text = "Enable Comparator 2"
        Me.chk_ComparatorEnable2.UseVisualStyleBackColor = True
        '
        'chk_ComparatorEnable1
        '
        Me.chk_ComparatorEnable1.AutoSize = True
        Me.chk_ComparatorEnable1.Location = New System.Drawing.Point(603, 55)
        Me.chk_ComparatorEnable1.Name = "chk_ComparatorEnable1"
        Me.chk_ComparatorEnable1.Size = New System.Drawing.Size(125, 17)
        Me.chk_ComparatorEnable1.TabIndex = 363
        Me.chk_ComparatorEnable1.Text = "Enable Comparator 1"
        Me.chk_ComparatorEnable1.UseVisualStyleBackColor = True
        '
        'lbl_NegThresholdSetValueXn
        '
        Me.lbl_NegThresholdSetValueXn.Location = New System.Drawing.Point(480, 34)
        Me.lbl_NegThresholdSetValueXn.Name = "lbl_NegThresholdSetValueXn"
        Me.lbl_NegThresholdSetValueXn.Size = New System.Drawing.Size(122, 16)
        Me.lbl_NegThresholdSetValueXn.TabIndex = 387
        Me.lbl_NegThresholdSetValueXn.Text = "OFF threshold set value"
        '
        'lbl_ComparatorXnName
        '
        Me.lbl_ComparatorXnName.Location = New System.Drawing.Point(132, 34)
        Me.lbl_ComparatorXnName.Name = "lbl_ComparatorXnName"
        Me.lbl_ComparatorXnName.Size = New System.Drawing.Size(120, 16)
        Me.lbl_ComparatorXnName.TabIndex = 386
        Me.lbl_ComparatorXnName.Text = "Compartor Name"
        '
        'lbl_PosThresholdSetValueXn
        '
        Me.lbl_PosThresholdSetValueXn.Location = New System.Drawing.Point(346, 34)
        Me.lbl_PosThresholdSetValueXn.Name = "lbl_PosThresholdSetValueXn"
        Me.lbl_PosThresholdSetValueXn.Size = New System.Drawing.Size(120, 16)
        Me.lbl_PosThresholdSetValueXn.TabIndex = 385
        Me.lbl_PosThresholdSetValueXn.Text = "ON threshold set value"
        '
        'lbl_Comparator4
        '
        Me.lbl_Comparator4.AutoSize = True
        Me.lbl_Comparator4.Location = New System.Drawing.Point(29, 134)
        Me.lbl_Comparator4.Name = "lbl_Comparator4"
        Me.lbl_Comparator4.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Comparator4.TabIndex = 348
        Me.lbl_Comparator4.Text = "Comparator 4"
        '
        'lbl_Comparator3
        '
        Me.lbl_Comparator3.AutoSize = True
        Me.lbl_Comparator3.Location = New System.Drawing.Point(29, 108)
        Me.lbl_Comparator3.Name = "lbl_Comparator3"
        Me.lbl_Comparator3.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Comparator3.TabIndex = 347
        Me.lbl_Comparator3.Text = "Comparator 3"
        '
        'lbl_Comparator2
        '
        Me.lbl_Comparator2.AutoSize = True
        Me.lbl_Comparator2.Location = New System.Drawing.Point(29, 82)
        Me.lbl_Comparator2.Name = "lbl_Comparator2"
        Me.lbl_Comparator2.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Comparator2.TabIndex = 350
        Me.lbl_Comparator2.Text = "Comparator 2"
        '
        'lbl_ComparatorPosThresholdSetValueV4
        '
        Me.lbl_ComparatorPosThresholdSetValueV4.AutoSize = True
        Me.lbl_ComparatorPosThresholdSetValueV4.Location = New System.Drawing.Point(451, 134)
        Me.lbl_ComparatorPosThresholdSetValueV4.Name = "lbl_ComparatorPosThresholdSetValueV4"
        Me.lbl_ComparatorPosThresholdSetValueV4.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorPosThresholdSetValueV4.TabIndex = 343
        Me.lbl_ComparatorPosThresholdSetValueV4.Text = "V"
        '
        'lbl_ComparatorPosThresholdSetValueV3
        '
        Me.lbl_ComparatorPosThresholdSetValueV3.AutoSize = True
        Me.lbl_ComparatorPosThresholdSetValueV3.Location = New System.Drawing.Point(451, 108)
        Me.lbl_ComparatorPosThresholdSetValueV3.Name = "lbl_ComparatorPosThresholdSetValueV3"
        Me.lbl_ComparatorPosThresholdSetValueV3.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorPosThresholdSetValueV3.TabIndex = 345
        Me.lbl_ComparatorPosThresholdSetValueV3.Text = "V"
        '
        'lbl_ComparatorNegThresholdSetValueV4
        '
        Me.lbl_ComparatorNegThresholdSetValueV4.AutoSize = True
        Me.lbl_ComparatorNegThresholdSetValueV4.Location = New System.Drawing.Point(584, 134)
        Me.lbl_ComparatorNegThresholdSetValueV4.Name = "lbl_ComparatorNegThresholdSetValueV4"
        Me.lbl_ComparatorNegThresholdSetValueV4.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorNegThresholdSetValueV4.TabIndex = 355
        Me.lbl_ComparatorNegThresholdSetValueV4.Text = "V"
        '
        'lbl_ComparatorNegThresholdSetValueV3
        '
        Me.lbl_ComparatorNegThresholdSetValueV3.AutoSize = True
        Me.lbl_ComparatorNegThresholdSetValueV3.Location = New System.Drawing.Point(584, 108)
        Me.lbl_ComparatorNegThresholdSetValueV3.Name = "lbl_ComparatorNegThresholdSetValueV3"
        Me.lbl_ComparatorNegThresholdSetValueV3.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorNegThresholdSetValueV3.TabIndex = 358
        Me.lbl_ComparatorNegThresholdSetValueV3.Text = "V"
        '
        'lbl_ComparatorNegThresholdSetValueV2
        '
        Me.lbl_ComparatorNegThresholdSetValueV2.AutoSize = True
        Me.lbl_ComparatorNegThresholdSetValueV2.Location = New System.Drawing.Point(584, 82)
        Me.lbl_ComparatorNegThresholdSetValueV2.Name = "lbl_ComparatorNegThresholdSetValueV2"
        Me.lbl_ComparatorNegThresholdSetValueV2.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorNegThresholdSetValueV2.TabIndex = 357
        Me.lbl_ComparatorNegThresholdSetValueV2.Text = "V"
        '
        'lbl_ComparatorNegThresholdSetValueV1
        '
        Me.lbl_ComparatorNegThresholdSetValueV1.AutoSize = True
        Me.lbl_ComparatorNegThresholdSetValueV1.Location = New System.Drawing.Point(584, 56)
        Me.lbl_ComparatorNegThresholdSetValueV1.Name = "lbl_ComparatorNegThresholdSetValueV1"
        Me.lbl_ComparatorNegThresholdSetValueV1.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorNegThresholdSetValueV1.TabIndex = 352
        Me.lbl_ComparatorNegThresholdSetValueV1.Text = "V"
        '
        'lbl_ComparatorPosThresholdSetValueV1
        '
        Me.lbl_ComparatorPosThresholdSetValueV1.AutoSize = True
        Me.lbl_ComparatorPosThresholdSetValueV1.Location = New System.Drawing.Point(450, 56)
        Me.lbl_ComparatorPosThresholdSetValueV1.Name = "lbl_ComparatorPosThresholdSetValueV1"
        Me.lbl_ComparatorPosThresholdSetValueV1.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorPosThresholdSetValueV1.TabIndex = 351
        Me.lbl_ComparatorPosThresholdSetValueV1.Text = "V"
        '
        'lbl_ComparatorPosThresholdSetValueV2
        '
        Me.lbl_ComparatorPosThresholdSetValueV2.AutoSize = True
        Me.lbl_ComparatorPosThresholdSetValueV2.Location = New System.Drawing.Point(451, 82)
        Me.lbl_ComparatorPosThresholdSetValueV2.Name = "lbl_ComparatorPosThresholdSetValueV2"
        Me.lbl_ComparatorPosThresholdSetValueV2.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ComparatorPosThresholdSetValueV2.TabIndex = 354
        Me.lbl_ComparatorPosThresholdSetValueV2.Text = "V"
        '
        'lbl_Comparator1
        '
        Me.lbl_Comparator1.AutoSize = True
        Me.lbl_Comparator1.Location = New System.Drawing.Point(29, 56)
        Me.lbl_Comparator1.Name = "lbl_Comparator1"
        Me.lbl_Comparator1.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Comparator1.TabIndex = 353
        Me.lbl_Comparator1.Text = "Comparator 1"
        '
        'tbo_ComparatorPosThresholdSetValue4
        '
        Me.tbo_ComparatorPosThresholdSetValue4.Location = New System.Drawing.Point(349, 131)
        Me.tbo_ComparatorPosThresholdSetValue4.Name = "tbo_ComparatorPosThresholdSetValue4"
        Me.tbo_ComparatorPosThresholdSetValue4.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorPosThresholdSetValue4.TabIndex = 373
        '
        'tbo_ComparatorPosThresholdSetValue3
        '
        Me.tbo_ComparatorPosThresholdSetValue3.Location = New System.Drawing.Point(349, 105)
        Me.tbo_ComparatorPosThresholdSetValue3.Name = "tbo_ComparatorPosThresholdSetValue3"
        Me.tbo_ComparatorPosThresholdSetValue3.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorPosThresholdSetValue3.TabIndex = 369
        '
        'tbo_ComparatorPosThresholdSetValue2
        '
        Me.tbo_ComparatorPosThresholdSetValue2.Location = New System.Drawing.Point(349, 79)
        Me.tbo_ComparatorPosThresholdSetValue2.Name = "tbo_ComparatorPosThresholdSetValue2"
        Me.tbo_ComparatorPosThresholdSetValue2.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorPosThresholdSetValue2.TabIndex = 365
        '
        'tbo_ComparatorNegThresholdSetValue4
        '
        Me.tbo_ComparatorNegThresholdSetValue4.Location = New System.Drawing.Point(483, 131)
        Me.tbo_ComparatorNegThresholdSetValue4.Name = "tbo_ComparatorNegThresholdSetValue4"
        Me.tbo_ComparatorNegThresholdSetValue4.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorNegThresholdSetValue4.TabIndex = 374
        '
        'tbo_ComparatorNegThresholdSetValue3
        '
        Me.tbo_ComparatorNegThresholdSetValue3.Location = New System.Drawing.Point(483, 105)
        Me.tbo_ComparatorNegThresholdSetValue3.Name = "tbo_ComparatorNegThresholdSetValue3"
        Me.tbo_ComparatorNegThresholdSetValue3.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorNegThresholdSetValue3.TabIndex = 370
        '
        'tbo_ComparatorNegThresholdSetValue2
        '
        Me.tbo_ComparatorNegThresholdSetValue2.Location = New System.Drawing.Point(483, 79)
        Me.tbo_ComparatorNegThresholdSetValue2.Name = "tbo_ComparatorNegThresholdSetValue2"
        Me.tbo_ComparatorNegThresholdSetValue2.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorNegThresholdSetValue2.TabIndex = 366
        '
        'tbo_ComparatorNegThresholdSetValue1
        '
        Me.tbo_ComparatorNegThresholdSetValue1.Location = New System.Drawing.Point(483, 53)
        Me.tbo_ComparatorNegThresholdSetValue1.Name = "tbo_ComparatorNegThresholdSetValue1"
        Me.tbo_ComparatorNegThresholdSetValue1.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorNegThresholdSetValue1.TabIndex = 362
        '
        'tbo_ComparatorPosThresholdSetValue1
        '
        Me.tbo_ComparatorPosThresholdSetValue1.Location = New System.Drawing.Point(349, 53)
        Me.tbo_ComparatorPosThresholdSetValue1.Name = "tbo_ComparatorPosThresholdSetValue1"
        Me.tbo_ComparatorPosThresholdSetValue1.Size = New System.Drawing.Size(100, 20)
        Me.tbo_ComparatorPosThresholdSetValue1.TabIndex = 346
        '
        'lbl_DigComparators
        '
        Me.lbl_DigComparators.AutoSize = True
        Me.lbl_DigComparators.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DigComparators.Location = New System.Drawing.Point(28, 26)
        Me.lbl_DigComparators.Name = "lbl_DigComparators"
        Me.lbl_DigComparators.Size = New System.Drawing.Size(100, 13)
        Me.lbl_DigComparators.TabIndex = 525
        Me.lbl_DigComparators.Text = "Dig Comparators"
        '
        'btn_WriteComparatorSettingsIntoModuleRAM
        '
        Me.btn_WriteComparatorSettingsIntoModuleRAM.Location = New System.Drawing.Point(743, 111)
        Me.btn_WriteComparatorSettingsIntoModuleRAM.Name = "btn_WriteComparatorSettingsIntoModuleRAM"
        Me.btn_WriteComparatorSettingsIntoModuleRAM.Size = New System.Drawing.Size(180, 44)
        Me.btn_WriteComparatorSettingsIntoModuleRAM.TabIndex = 523
        Me.btn_WriteComparatorSettingsIntoModuleRAM.Text = "Write comparator settings into module RAM"
        Me.btn_WriteComparatorSettingsIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_DigComparartors_DigComparators
        '
        Me.lbl_DigComparartors_DigComparators.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DigComparartors_DigComparators.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DigComparartors_DigComparators.Location = New System.Drawing.Point(24, 32)
        Me.lbl_DigComparartors_DigComparators.Name = "lbl_DigComparartors_DigComparators"
        Me.lbl_DigComparartors_DigComparators.Size = New System.Drawing.Size(713, 123)
        Me.lbl_DigComparartors_DigComparators.TabIndex = 524
        '
        'frm_ZFCPortA_7_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1268, 664)
        Me.Controls.Add(Me.tabctl_ZFCModule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_ZFCPortA_7_1"
        Me.ShowInTaskbar = False
        Me.Text = "ZFC Module"
        Me.TabModule_Parameter.ResumeLayout(False)
        Me.TabModule_Parameter.PerformLayout()
        Me.TabUSI_Highspeed_Configuration.ResumeLayout(False)
        Me.TabUSI_Highspeed_Configuration.PerformLayout()
        Me.TabController_Configuration.ResumeLayout(False)
        Me.TabController_Configuration.PerformLayout()
        Me.TabInterlock_Configuration.ResumeLayout(False)
        Me.TabCalibrate.ResumeLayout(False)
        Me.TabCalibrate.PerformLayout()
        Me.TabEnvironment_data.ResumeLayout(False)
        Me.TabEnvironment_data.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabctl_ZFCModule.ResumeLayout(False)
        Me.tab_DigitalComp.ResumeLayout(False)
        Me.tab_DigitalComp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
