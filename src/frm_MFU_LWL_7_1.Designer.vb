Namespace Power_Config_Advanced
Partial Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MFU_LWL_7_1))
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.TabPSUData = New System.Windows.Forms.TabPage()
        Me.UserControl_MFUPSUData = New Power_Config_Advanced.uc_MFUPSUData()
        Me.TabControllerConfiguration = New System.Windows.Forms.TabPage()
        Me.MuxControlDAC4 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC3 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC2 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC1 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValue1 = New ACU_Controls.MuxControl()
        Me.muxc_Adder1Summand2 = New ACU_Controls.MuxControl()
        Me.muxc_Adder1Summand1 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValue2 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValue2 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValue1 = New ACU_Controls.MuxControl()
        Me.lbl_AdderSum = New System.Windows.Forms.Label()
        Me.lbl_DifferenceC2 = New System.Windows.Forms.Label()
        Me.lbl_DifferenceC1 = New System.Windows.Forms.Label()
        Me.lbl_UstatCompOut_PWMDrive_C2 = New System.Windows.Forms.Label()
        Me.lbl_UstatCompOut_PWMDrive_C1 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lbl_DegaussingComparatorOutput5 = New System.Windows.Forms.Label()
        Me.lbl_DegaussingComparatorOutput6 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lbl_DegaussingComparatorOutput2 = New System.Windows.Forms.Label()
        Me.lbl_DegaussingComparatorOutput3 = New System.Windows.Forms.Label()
        Me.lbl_DegaussingComparatorOutput4 = New System.Windows.Forms.Label()
        Me.lbl_SwitchFiringSignalCx = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbl_SwitchFiringSignalC2_1 = New System.Windows.Forms.Label()
        Me.lbl_SwitchFiringSignalC1_1 = New System.Windows.Forms.Label()
        Me.lbl_SwitchFiringSignalC1_2 = New System.Windows.Forms.Label()
        Me.btn_ConvenientDACSetting = New System.Windows.Forms.Button()
        Me.lbl_DAC = New System.Windows.Forms.Label()
        Me.lbl_DACLine = New System.Windows.Forms.Label()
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
        Me.btn_ControllerConfiguration_SendTabParam = New System.Windows.Forms.Button()
        Me.lbl_DACOutput_intScopeInputMultiplexerSettings = New System.Windows.Forms.Label()
        Me.lbl_Misc = New System.Windows.Forms.Label()
        Me.lbl_SetValueSettings = New System.Windows.Forms.Label()
        Me.btn_ControllerConfiguration_SendSetValueB = New System.Windows.Forms.Button()
        Me.btn_ControllerConfiguration_SendSetValueA = New System.Windows.Forms.Button()
        Me.tbo_ControllerSetValueA = New System.Windows.Forms.TextBox()
        Me.tbo_ControllerSetValueB = New System.Windows.Forms.TextBox()
        Me.btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM = New System.Windows.Forms.Button()
        Me.btn_MFUModuleWriteDACConfiguartionIntoMFURAM = New System.Windows.Forms.Button()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.lbl_ControllerConfiguration_Misc = New System.Windows.Forms.Label()
        Me.lbl_ControllerConfiguration_SetValues = New System.Windows.Forms.Label()
        Me.lbl_LocalSetValue_1 = New System.Windows.Forms.Label()
        Me.lbl_LocalSetValue_2 = New System.Windows.Forms.Label()
        Me.lbl_ControllerLock06 = New System.Windows.Forms.Label()
        Me.lbl_ControllerLock11 = New System.Windows.Forms.Label()
        Me.lbl_ControllerLock10 = New System.Windows.Forms.Label()
        Me.lbl_ControllerLock09 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lbl_Controller2_PI_Part = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lbl_SwitchOutput_1 = New System.Windows.Forms.Label()
        Me.lbl_Controller1_PI_Part = New System.Windows.Forms.Label()
        Me.lbl_V5V6ComparatorOutput2 = New System.Windows.Forms.Label()
        Me.lbl_ERLOut = New System.Windows.Forms.Label()
        Me.lbl_ControllerConfiguration_ControllerLockInfo = New System.Windows.Forms.Label()
        Me.lbl_ControllerConfiguration_ControllerLock = New System.Windows.Forms.Label()
        Me.lbl_ControllerConfigurationRemoteLocalPSUStatus = New System.Windows.Forms.Label()
        Me.lbl_ToDACandIntScope_1_2 = New System.Windows.Forms.Label()
        Me.lbl_ToDACandIntScope_1_1 = New System.Windows.Forms.Label()
        Me.lbl_ToDACandIntScope_2_2 = New System.Windows.Forms.Label()
        Me.lbl_ToDACandIntScope_2_1 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.DegaussTreshholdComparatorControl = New ACU_Controls.ComparatorControl()
        Me.V5V6ComparatorControl = New ACU_Controls.ComparatorControl()
        Me.ERLControl = New ACU_Controls.ComparatorControl()
        Me.lbl_ControllerLock07 = New System.Windows.Forms.Label()
        Me.lbl_ControllerLock08 = New System.Windows.Forms.Label()
        Me.lbl_ControllerLock04 = New System.Windows.Forms.Label()
        Me.lbl_ControllerLock05 = New System.Windows.Forms.Label()
        Me.lbl_ControllerLock03 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lbl_V5V6ComparatorOutput1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lbl_SwitchInput1_1 = New System.Windows.Forms.Label()
        Me.lbl_SwitchOutput_2 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lbl_JunctionDeltaC2 = New System.Windows.Forms.Label()
        Me.lbl_JunctionDeltaC1 = New System.Windows.Forms.Label()
        Me.lbl_ControllerLock01 = New System.Windows.Forms.Label()
        Me.lbl_DegaussingComparatorOutput1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl_RemoteSetValue = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lbl_ControllerLock02 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_ControllerConfig_DAC = New System.Windows.Forms.Label()
        Me.lbl_SwitchFireingSignalPreMux = New System.Windows.Forms.Label()
        Me.lbl_SwitchAdderSummand1Mux = New System.Windows.Forms.Label()
        Me.lbl_SwitchV5V6 = New System.Windows.Forms.Label()
        Me.lbl_SwitchFiringSignal = New System.Windows.Forms.Label()
        Me.lbl_LocalSetValue_3 = New System.Windows.Forms.Label()
        Me.DifferenceMultiplierControl2 = New ACU_Controls.DifferenceMultiplierControl()
        Me.DifferenceMultiplierControl1 = New ACU_Controls.DifferenceMultiplierControl()
        Me.PiControllerControl1 = New ACU_Controls.PIControllerControl_7_1()
        Me.PiControllerControl2 = New ACU_Controls.PIControllerControl_7_1()
        Me.SlopeLimiterControl_C1 = New ACU_Controls.SlopeLimiterControl_7_1()
        Me.SlopeLimiterControl_C2 = New ACU_Controls.SlopeLimiterControl_7_1()
        Me.UStaticValueControl = New ACU_Controls.ValueControl()
        Me.mmc_Adder = New ACU_Controls.MinMaxControl()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabUSIHighSpeedConfiguraton = New System.Windows.Forms.TabPage()
        Me.UserControl_MFUUSIHighSpeedConfiguration = New Power_Config_Advanced.uc_MFUUSIHighSpeedConfiguration()
        Me.TabSerialCom = New System.Windows.Forms.TabPage()
        Me.UserControl_SerialCom_4x = New Power_Config_Advanced.uc_SerialCom_4x()
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.btn_SetMFURealTimeClock = New System.Windows.Forms.Button()
        Me.lbl_ModuleDigitalPowerPos1_2V_Desc = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V_Desc = New System.Windows.Forms.Label()
        Me.MFULocalTime = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label()
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label()
        Me.ModulePowerPad1 = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label()
        Me.lbl_RegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_DCDCConverterTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label()
        Me.ModulePowerPad2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_EnvironmentRTC = New System.Windows.Forms.Label()
        Me.lbl_EnvironmentAnalogSupplies = New System.Windows.Forms.Label()
        Me.lbl_EnvironmentDigitalSupplies = New System.Windows.Forms.Label()
        Me.TabInternalScope = New System.Windows.Forms.TabPage()
        Me.UserControl_MFUintScope_4ch = New Power_Config_Advanced.uc_MFUintScope_4ch()
        Me.TabFunctionsgenerator = New System.Windows.Forms.TabPage()
        Me.UserControl_intFunctionGenerator = New Power_Config_Advanced.uc_intFunctionGenerator()
        Me.TabRemoteControl = New System.Windows.Forms.TabPage()
        Me.UserControl_MFURemoteControl = New Power_Config_Advanced.uc_MFURemoteControl()
        Me.TabMPS = New System.Windows.Forms.TabPage()
        Me.muxc_MPS_DeltaSel = New ACU_Controls.MuxControl()
        Me.muxc_MPS_OutSel = New ACU_Controls.MuxControl()
        Me.btn_MPS_SendTabParam = New System.Windows.Forms.Button()
        Me.chk_MPSLiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_MPS_Status = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lbl_MPS_StatusDisplayed = New System.Windows.Forms.Label()
        Me.lbl_MPS_OutSel = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cc_MPS_Comparator = New ACU_Controls.ComparatorControl()
        Me.lbl_MPS_DeltaSel = New System.Windows.Forms.Label()
        Me.TabLogBook = New System.Windows.Forms.TabPage()
        Me.UserControl_MFULogbook = New Power_Config_Advanced.uc_MFULogbook()
        Me.TabDatalogger = New System.Windows.Forms.TabPage()
        Me.UserControl_DataLogger = New Power_Config_Advanced.uc_DataLogger()
        Me.TabSystemconfiguration = New System.Windows.Forms.TabPage()
        Me.UserControl_MFUConfigurationDiagnosis = New Power_Config_Advanced.uc_MFUConfigurationDiagnosis()
        Me.ToolTip_MFUModule = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabPSUData.SuspendLayout()
        Me.TabControllerConfiguration.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabUSIHighSpeedConfiguraton.SuspendLayout()
        Me.TabSerialCom.SuspendLayout()
        Me.TabEnvironmentData.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInternalScope.SuspendLayout()
        Me.TabFunctionsgenerator.SuspendLayout()
        Me.TabRemoteControl.SuspendLayout()
        Me.TabMPS.SuspendLayout()
        Me.TabLogBook.SuspendLayout()
        Me.TabDatalogger.SuspendLayout()
        Me.TabSystemconfiguration.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPSUData
        '
        Me.TabPSUData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabPSUData.Controls.Add(Me.UserControl_MFUPSUData)
        Me.TabPSUData.Location = New System.Drawing.Point(4, 22)
        Me.TabPSUData.Name = "TabPSUData"
        Me.TabPSUData.Size = New System.Drawing.Size(1068, 644)
        Me.TabPSUData.TabIndex = 2
        Me.TabPSUData.Text = "PSU data"
        '
        'UserControl_MFUPSUData
        '
        Me.UserControl_MFUPSUData.Location = New System.Drawing.Point(25, 44)
        Me.UserControl_MFUPSUData.Name = "UserControl_MFUPSUData"
        Me.UserControl_MFUPSUData.Size = New System.Drawing.Size(1007, 568)
        Me.UserControl_MFUPSUData.TabIndex = 0
        '
        'TabControllerConfiguration
        '
        Me.TabControllerConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlSetValue1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlActualValue2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlSetValue2)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_Adder1Summand1)
        Me.TabControllerConfiguration.Controls.Add(Me.muxc_Adder1Summand2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlActualValue1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlDAC1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlDAC2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlDAC3)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlDAC4)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_AdderSum)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DifferenceC2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DifferenceC1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_UstatCompOut_PWMDrive_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_UstatCompOut_PWMDrive_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label36)
        Me.TabControllerConfiguration.Controls.Add(Me.Label35)
        Me.TabControllerConfiguration.Controls.Add(Me.Label31)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DegaussingComparatorOutput5)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DegaussingComparatorOutput6)
        Me.TabControllerConfiguration.Controls.Add(Me.Label28)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DegaussingComparatorOutput2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DegaussingComparatorOutput3)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DegaussingComparatorOutput4)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchFiringSignalCx)
        Me.TabControllerConfiguration.Controls.Add(Me.Label30)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchFiringSignalC2_1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchFiringSignalC1_1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchFiringSignalC1_2)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_ConvenientDACSetting)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DAC)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DACLine)
        Me.TabControllerConfiguration.Controls.Add(Me.Label196)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DACOffset)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_DACGain_4)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_DACGain_3)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_DACGain_1)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_DACGain_2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label198)
        Me.TabControllerConfiguration.Controls.Add(Me.Label199)
        Me.TabControllerConfiguration.Controls.Add(Me.Label200)
        Me.TabControllerConfiguration.Controls.Add(Me.Label201)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_DACOffset_4)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_DACOffset_3)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_DACOffset_1)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_DACOffset_2)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_ControllerConfiguration_SendTabParam)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DACOutput_intScopeInputMultiplexerSettings)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_Misc)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SetValueSettings)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_ControllerConfiguration_SendSetValueB)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_ControllerConfiguration_SendSetValueA)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_ControllerSetValueA)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_ControllerSetValueB)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_MFUModuleWriteDACConfiguartionIntoMFURAM)
        Me.TabControllerConfiguration.Controls.Add(Me.Label127)
        Me.TabControllerConfiguration.Controls.Add(Me.Label126)
        Me.TabControllerConfiguration.Controls.Add(Me.Label125)
        Me.TabControllerConfiguration.Controls.Add(Me.Label124)
        Me.TabControllerConfiguration.Controls.Add(Me.chk_ControllerLiveView)
        Me.TabControllerConfiguration.Controls.Add(Me.Label172)
        Me.TabControllerConfiguration.Controls.Add(Me.Label171)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerConfiguration_Misc)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerConfiguration_SetValues)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_LocalSetValue_1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_LocalSetValue_2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock06)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock11)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock10)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock09)
        Me.TabControllerConfiguration.Controls.Add(Me.Label59)
        Me.TabControllerConfiguration.Controls.Add(Me.Label66)
        Me.TabControllerConfiguration.Controls.Add(Me.Label14)
        Me.TabControllerConfiguration.Controls.Add(Me.Label15)
        Me.TabControllerConfiguration.Controls.Add(Me.Label16)
        Me.TabControllerConfiguration.Controls.Add(Me.Label58)
        Me.TabControllerConfiguration.Controls.Add(Me.Label24)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_Controller2_PI_Part)
        Me.TabControllerConfiguration.Controls.Add(Me.Label18)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchOutput_1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_Controller1_PI_Part)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_V5V6ComparatorOutput2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ERLOut)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerConfiguration_ControllerLockInfo)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerConfiguration_ControllerLock)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerConfigurationRemoteLocalPSUStatus)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ToDACandIntScope_1_2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ToDACandIntScope_1_1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ToDACandIntScope_2_2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ToDACandIntScope_2_1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label120)
        Me.TabControllerConfiguration.Controls.Add(Me.Label118)
        Me.TabControllerConfiguration.Controls.Add(Me.Label117)
        Me.TabControllerConfiguration.Controls.Add(Me.Label79)
        Me.TabControllerConfiguration.Controls.Add(Me.DegaussTreshholdComparatorControl)
        Me.TabControllerConfiguration.Controls.Add(Me.V5V6ComparatorControl)
        Me.TabControllerConfiguration.Controls.Add(Me.ERLControl)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock07)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock08)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock04)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock05)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock03)
        Me.TabControllerConfiguration.Controls.Add(Me.Label44)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_V5V6ComparatorOutput1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label11)
        Me.TabControllerConfiguration.Controls.Add(Me.Label48)
        Me.TabControllerConfiguration.Controls.Add(Me.Label47)
        Me.TabControllerConfiguration.Controls.Add(Me.Label46)
        Me.TabControllerConfiguration.Controls.Add(Me.Label45)
        Me.TabControllerConfiguration.Controls.Add(Me.Label43)
        Me.TabControllerConfiguration.Controls.Add(Me.Label41)
        Me.TabControllerConfiguration.Controls.Add(Me.Label38)
        Me.TabControllerConfiguration.Controls.Add(Me.Label39)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchInput1_1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchOutput_2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label32)
        Me.TabControllerConfiguration.Controls.Add(Me.Label33)
        Me.TabControllerConfiguration.Controls.Add(Me.Label34)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_JunctionDeltaC2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_JunctionDeltaC1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock01)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DegaussingComparatorOutput1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label8)
        Me.TabControllerConfiguration.Controls.Add(Me.Label2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label17)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_RemoteSetValue)
        Me.TabControllerConfiguration.Controls.Add(Me.Label13)
        Me.TabControllerConfiguration.Controls.Add(Me.Label7)
        Me.TabControllerConfiguration.Controls.Add(Me.Label6)
        Me.TabControllerConfiguration.Controls.Add(Me.Label4)
        Me.TabControllerConfiguration.Controls.Add(Me.Label3)
        Me.TabControllerConfiguration.Controls.Add(Me.Label42)
        Me.TabControllerConfiguration.Controls.Add(Me.Label9)
        Me.TabControllerConfiguration.Controls.Add(Me.Label20)
        Me.TabControllerConfiguration.Controls.Add(Me.Label21)
        Me.TabControllerConfiguration.Controls.Add(Me.Label23)
        Me.TabControllerConfiguration.Controls.Add(Me.Label19)
        Me.TabControllerConfiguration.Controls.Add(Me.Label22)
        Me.TabControllerConfiguration.Controls.Add(Me.Label26)
        Me.TabControllerConfiguration.Controls.Add(Me.Label25)
        Me.TabControllerConfiguration.Controls.Add(Me.Label40)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerLock02)
        Me.TabControllerConfiguration.Controls.Add(Me.Label5)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ControllerConfig_DAC)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchFireingSignalPreMux)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchAdderSummand1Mux)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchV5V6)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SwitchFiringSignal)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_LocalSetValue_3)
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierControl2)
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierControl1)
        Me.TabControllerConfiguration.Controls.Add(Me.PiControllerControl1)
        Me.TabControllerConfiguration.Controls.Add(Me.PiControllerControl2)
        Me.TabControllerConfiguration.Controls.Add(Me.SlopeLimiterControl_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.SlopeLimiterControl_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.UStaticValueControl)
        Me.TabControllerConfiguration.Controls.Add(Me.mmc_Adder)
        Me.TabControllerConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabControllerConfiguration.Name = "TabControllerConfiguration"
        Me.TabControllerConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabControllerConfiguration.Size = New System.Drawing.Size(1068, 644)
        Me.TabControllerConfiguration.TabIndex = 1
        Me.TabControllerConfiguration.Text = "Controller configuration"
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(165, 566)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 240
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(240, 25)
        Me.MuxControlDAC4.TabIndex = 555
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(165, 542)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 240
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(240, 25)
        Me.MuxControlDAC3.TabIndex = 554
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(165, 518)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 240
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(240, 25)
        Me.MuxControlDAC2.TabIndex = 553
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(165, 494)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 240
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(240, 25)
        Me.MuxControlDAC1.TabIndex = 552
        '
        'MuxControlActualValue1
        '
        Me.MuxControlActualValue1.Location = New System.Drawing.Point(39, 101)
        Me.MuxControlActualValue1.Name = "MuxControlActualValue1"
        Me.MuxControlActualValue1.pbExpandControlButtonVisible = False
        Me.MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlActualValue1.pbUserChangedControlSettings = False
        Me.MuxControlActualValue1.piControlLargeWidth = 190
        Me.MuxControlActualValue1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlActualValue1.psControlName = "Multiplexer"
        Me.MuxControlActualValue1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlActualValue1.TabIndex = 122
        Me.ToolTip_MFUModule.SetToolTip(Me.MuxControlActualValue1, "The current value of controller 1 is determined with this multiplexer. ")
        '
        'muxc_Adder1Summand2
        '
        Me.muxc_Adder1Summand2.Location = New System.Drawing.Point(700, 255)
        Me.muxc_Adder1Summand2.Name = "muxc_Adder1Summand2"
        Me.muxc_Adder1Summand2.pbExpandControlButtonVisible = False
        Me.muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_Adder1Summand2.pbUserChangedControlSettings = False
        Me.muxc_Adder1Summand2.piControlLargeWidth = 190
        Me.muxc_Adder1Summand2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_Adder1Summand2.psControlName = "Multiplexer"
        Me.muxc_Adder1Summand2.Size = New System.Drawing.Size(190, 25)
        Me.muxc_Adder1Summand2.TabIndex = 36
        Me.ToolTip_MFUModule.SetToolTip(Me.muxc_Adder1Summand2, "The summand 2 of adder 1 is determined with this multiplexer. ")
        '
        'muxc_Adder1Summand1
        '
        Me.muxc_Adder1Summand1.Location = New System.Drawing.Point(700, 99)
        Me.muxc_Adder1Summand1.Name = "muxc_Adder1Summand1"
        Me.muxc_Adder1Summand1.pbExpandControlButtonVisible = False
        Me.muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_Adder1Summand1.pbUserChangedControlSettings = False
        Me.muxc_Adder1Summand1.piControlLargeWidth = 190
        Me.muxc_Adder1Summand1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_Adder1Summand1.psControlName = "Multiplexer"
        Me.muxc_Adder1Summand1.Size = New System.Drawing.Size(190, 25)
        Me.muxc_Adder1Summand1.TabIndex = 35
        Me.ToolTip_MFUModule.SetToolTip(Me.muxc_Adder1Summand1, "The summand 1 of adder 1 is determined with this multiplexer. ")
        '
        'MuxControlSetValue2
        '
        Me.MuxControlSetValue2.Location = New System.Drawing.Point(39, 225)
        Me.MuxControlSetValue2.Name = "MuxControlSetValue2"
        Me.MuxControlSetValue2.pbExpandControlButtonVisible = False
        Me.MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlSetValue2.pbUserChangedControlSettings = False
        Me.MuxControlSetValue2.piControlLargeWidth = 190
        Me.MuxControlSetValue2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlSetValue2.psControlName = "Multiplexer"
        Me.MuxControlSetValue2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlSetValue2.TabIndex = 7
        Me.ToolTip_MFUModule.SetToolTip(Me.MuxControlSetValue2, "The set value of controller 2 is determined with this multiplexer. ")
        '
        'MuxControlActualValue2
        '
        Me.MuxControlActualValue2.Location = New System.Drawing.Point(39, 294)
        Me.MuxControlActualValue2.Name = "MuxControlActualValue2"
        Me.MuxControlActualValue2.pbExpandControlButtonVisible = False
        Me.MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlActualValue2.pbUserChangedControlSettings = False
        Me.MuxControlActualValue2.piControlLargeWidth = 190
        Me.MuxControlActualValue2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlActualValue2.psControlName = "Multiplexer"
        Me.MuxControlActualValue2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlActualValue2.TabIndex = 9
        Me.ToolTip_MFUModule.SetToolTip(Me.MuxControlActualValue2, "The current value of controller 2 is determined with this multiplexer. ")
        '
        'MuxControlSetValue1
        '
        Me.MuxControlSetValue1.Location = New System.Drawing.Point(39, 40)
        Me.MuxControlSetValue1.Name = "MuxControlSetValue1"
        Me.MuxControlSetValue1.pbExpandControlButtonVisible = False
        Me.MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlSetValue1.pbUserChangedControlSettings = False
        Me.MuxControlSetValue1.piControlLargeWidth = 190
        Me.MuxControlSetValue1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlSetValue1.psControlName = "Multiplexer"
        Me.MuxControlSetValue1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlSetValue1.TabIndex = 10
        Me.ToolTip_MFUModule.SetToolTip(Me.MuxControlSetValue1, "The set value of controller 1 is determined with this multiplexer. ")
        '
        'lbl_AdderSum
        '
        Me.lbl_AdderSum.Image = Global.My.Resources.Resources.GreekSumSign_30x25
        Me.lbl_AdderSum.Location = New System.Drawing.Point(855, 172)
        Me.lbl_AdderSum.Name = "lbl_AdderSum"
        Me.lbl_AdderSum.Size = New System.Drawing.Size(30, 25)
        Me.lbl_AdderSum.TabIndex = 611
        '
        'lbl_DifferenceC2
        '
        Me.lbl_DifferenceC2.Image = Global.My.Resources.Resources.DeltaSign_40x25
        Me.lbl_DifferenceC2.Location = New System.Drawing.Point(273, 290)
        Me.lbl_DifferenceC2.Name = "lbl_DifferenceC2"
        Me.lbl_DifferenceC2.Size = New System.Drawing.Size(40, 25)
        Me.lbl_DifferenceC2.TabIndex = 611
        '
        'lbl_DifferenceC1
        '
        Me.lbl_DifferenceC1.Image = Global.My.Resources.Resources.DeltaSign_40x25
        Me.lbl_DifferenceC1.Location = New System.Drawing.Point(273, 99)
        Me.lbl_DifferenceC1.Name = "lbl_DifferenceC1"
        Me.lbl_DifferenceC1.Size = New System.Drawing.Size(40, 25)
        Me.lbl_DifferenceC1.TabIndex = 610
        '
        'lbl_UstatCompOut_PWMDrive_C2
        '
        Me.lbl_UstatCompOut_PWMDrive_C2.AutoSize = True
        Me.lbl_UstatCompOut_PWMDrive_C2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UstatCompOut_PWMDrive_C2.Location = New System.Drawing.Point(584, 310)
        Me.lbl_UstatCompOut_PWMDrive_C2.Name = "lbl_UstatCompOut_PWMDrive_C2"
        Me.lbl_UstatCompOut_PWMDrive_C2.Size = New System.Drawing.Size(68, 12)
        Me.lbl_UstatCompOut_PWMDrive_C2.TabIndex = 259
        Me.lbl_UstatCompOut_PWMDrive_C2.Text = "UstatCompOut"
        '
        'lbl_UstatCompOut_PWMDrive_C1
        '
        Me.lbl_UstatCompOut_PWMDrive_C1.AutoSize = True
        Me.lbl_UstatCompOut_PWMDrive_C1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UstatCompOut_PWMDrive_C1.Location = New System.Drawing.Point(647, 144)
        Me.lbl_UstatCompOut_PWMDrive_C1.Name = "lbl_UstatCompOut_PWMDrive_C1"
        Me.lbl_UstatCompOut_PWMDrive_C1.Size = New System.Drawing.Size(68, 12)
        Me.lbl_UstatCompOut_PWMDrive_C1.TabIndex = 259
        Me.lbl_UstatCompOut_PWMDrive_C1.Text = "UstatCompOut"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(675, 349)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(2, 10)
        Me.Label36.TabIndex = 33
        Me.Label36.Text = "Label21"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(683, 322)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(2, 10)
        Me.Label35.TabIndex = 33
        Me.Label35.Text = "Label21"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Black
        Me.Label31.Enabled = False
        Me.Label31.Location = New System.Drawing.Point(667, 322)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(2, 10)
        Me.Label31.TabIndex = 33
        Me.Label31.Text = "Label21"
        '
        'lbl_DegaussingComparatorOutput5
        '
        Me.lbl_DegaussingComparatorOutput5.BackColor = System.Drawing.Color.Black
        Me.lbl_DegaussingComparatorOutput5.Enabled = False
        Me.lbl_DegaussingComparatorOutput5.Location = New System.Drawing.Point(491, 339)
        Me.lbl_DegaussingComparatorOutput5.Name = "lbl_DegaussingComparatorOutput5"
        Me.lbl_DegaussingComparatorOutput5.Size = New System.Drawing.Size(5, 5)
        Me.lbl_DegaussingComparatorOutput5.TabIndex = 609
        Me.lbl_DegaussingComparatorOutput5.Text = "Label177"
        '
        'lbl_DegaussingComparatorOutput6
        '
        Me.lbl_DegaussingComparatorOutput6.BackColor = System.Drawing.Color.Black
        Me.lbl_DegaussingComparatorOutput6.Location = New System.Drawing.Point(493, 342)
        Me.lbl_DegaussingComparatorOutput6.Name = "lbl_DegaussingComparatorOutput6"
        Me.lbl_DegaussingComparatorOutput6.Size = New System.Drawing.Size(1, 10)
        Me.lbl_DegaussingComparatorOutput6.TabIndex = 608
        Me.lbl_DegaussingComparatorOutput6.Text = "Label173"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Black
        Me.Label28.Enabled = False
        Me.Label28.Location = New System.Drawing.Point(501, 366)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(18, 2)
        Me.Label28.TabIndex = 607
        Me.Label28.Text = "Label28"
        '
        'lbl_DegaussingComparatorOutput2
        '
        Me.lbl_DegaussingComparatorOutput2.BackColor = System.Drawing.Color.Black
        Me.lbl_DegaussingComparatorOutput2.Enabled = False
        Me.lbl_DegaussingComparatorOutput2.Location = New System.Drawing.Point(387, 185)
        Me.lbl_DegaussingComparatorOutput2.Name = "lbl_DegaussingComparatorOutput2"
        Me.lbl_DegaussingComparatorOutput2.Size = New System.Drawing.Size(5, 5)
        Me.lbl_DegaussingComparatorOutput2.TabIndex = 605
        Me.lbl_DegaussingComparatorOutput2.Text = "Label177"
        '
        'lbl_DegaussingComparatorOutput3
        '
        Me.lbl_DegaussingComparatorOutput3.BackColor = System.Drawing.Color.Black
        Me.lbl_DegaussingComparatorOutput3.Location = New System.Drawing.Point(389, 188)
        Me.lbl_DegaussingComparatorOutput3.Name = "lbl_DegaussingComparatorOutput3"
        Me.lbl_DegaussingComparatorOutput3.Size = New System.Drawing.Size(1, 154)
        Me.lbl_DegaussingComparatorOutput3.TabIndex = 604
        Me.lbl_DegaussingComparatorOutput3.Text = "Label173"
        '
        'lbl_DegaussingComparatorOutput4
        '
        Me.lbl_DegaussingComparatorOutput4.BackColor = System.Drawing.Color.Black
        Me.lbl_DegaussingComparatorOutput4.Enabled = False
        Me.lbl_DegaussingComparatorOutput4.Location = New System.Drawing.Point(389, 341)
        Me.lbl_DegaussingComparatorOutput4.Name = "lbl_DegaussingComparatorOutput4"
        Me.lbl_DegaussingComparatorOutput4.Size = New System.Drawing.Size(272, 1)
        Me.lbl_DegaussingComparatorOutput4.TabIndex = 603
        Me.lbl_DegaussingComparatorOutput4.Text = "Label10"
        '
        'lbl_SwitchFiringSignalCx
        '
        Me.lbl_SwitchFiringSignalCx.BackColor = System.Drawing.Color.Black
        Me.lbl_SwitchFiringSignalCx.Location = New System.Drawing.Point(675, 359)
        Me.lbl_SwitchFiringSignalCx.Name = "lbl_SwitchFiringSignalCx"
        Me.lbl_SwitchFiringSignalCx.Size = New System.Drawing.Size(1, 49)
        Me.lbl_SwitchFiringSignalCx.TabIndex = 602
        Me.lbl_SwitchFiringSignalCx.Text = "Label173"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Black
        Me.Label30.Enabled = False
        Me.Label30.Location = New System.Drawing.Point(637, 429)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(30, 2)
        Me.Label30.TabIndex = 601
        Me.Label30.Text = "Label15"
        '
        'lbl_SwitchFiringSignalC2_1
        '
        Me.lbl_SwitchFiringSignalC2_1.BackColor = System.Drawing.Color.Black
        Me.lbl_SwitchFiringSignalC2_1.Enabled = False
        Me.lbl_SwitchFiringSignalC2_1.Location = New System.Drawing.Point(582, 322)
        Me.lbl_SwitchFiringSignalC2_1.Name = "lbl_SwitchFiringSignalC2_1"
        Me.lbl_SwitchFiringSignalC2_1.Size = New System.Drawing.Size(87, 1)
        Me.lbl_SwitchFiringSignalC2_1.TabIndex = 599
        Me.lbl_SwitchFiringSignalC2_1.Text = "Label10"
        '
        'lbl_SwitchFiringSignalC1_1
        '
        Me.lbl_SwitchFiringSignalC1_1.BackColor = System.Drawing.Color.Black
        Me.lbl_SwitchFiringSignalC1_1.Enabled = False
        Me.lbl_SwitchFiringSignalC1_1.Location = New System.Drawing.Point(582, 156)
        Me.lbl_SwitchFiringSignalC1_1.Name = "lbl_SwitchFiringSignalC1_1"
        Me.lbl_SwitchFiringSignalC1_1.Size = New System.Drawing.Size(101, 1)
        Me.lbl_SwitchFiringSignalC1_1.TabIndex = 598
        Me.lbl_SwitchFiringSignalC1_1.Text = "Label10"
        '
        'lbl_SwitchFiringSignalC1_2
        '
        Me.lbl_SwitchFiringSignalC1_2.BackColor = System.Drawing.Color.Black
        Me.lbl_SwitchFiringSignalC1_2.Location = New System.Drawing.Point(683, 156)
        Me.lbl_SwitchFiringSignalC1_2.Name = "lbl_SwitchFiringSignalC1_2"
        Me.lbl_SwitchFiringSignalC1_2.Size = New System.Drawing.Size(1, 166)
        Me.lbl_SwitchFiringSignalC1_2.TabIndex = 597
        Me.lbl_SwitchFiringSignalC1_2.Text = "Label173"
        '
        'btn_ConvenientDACSetting
        '
        Me.btn_ConvenientDACSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ConvenientDACSetting.Location = New System.Drawing.Point(412, 594)
        Me.btn_ConvenientDACSetting.Name = "btn_ConvenientDACSetting"
        Me.btn_ConvenientDACSetting.Size = New System.Drawing.Size(120, 40)
        Me.btn_ConvenientDACSetting.TabIndex = 561
        Me.btn_ConvenientDACSetting.Text = "Convenient DAC Setting"
        Me.btn_ConvenientDACSetting.UseVisualStyleBackColor = True
        '
        'lbl_DAC
        '
        Me.lbl_DAC.AutoSize = True
        Me.lbl_DAC.Location = New System.Drawing.Point(459, 480)
        Me.lbl_DAC.Name = "lbl_DAC"
        Me.lbl_DAC.Size = New System.Drawing.Size(29, 13)
        Me.lbl_DAC.TabIndex = 596
        Me.lbl_DAC.Text = "DAC"
        '
        'lbl_DACLine
        '
        Me.lbl_DACLine.BackColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DACLine.Location = New System.Drawing.Point(456, 486)
        Me.lbl_DACLine.Name = "lbl_DACLine"
        Me.lbl_DACLine.Size = New System.Drawing.Size(35, 1)
        Me.lbl_DACLine.TabIndex = 596
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(493, 480)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(29, 13)
        Me.Label196.TabIndex = 595
        Me.Label196.Text = "Gain"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.AutoSize = True
        Me.lbl_DACOffset.Location = New System.Drawing.Point(423, 480)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(35, 13)
        Me.lbl_DACOffset.TabIndex = 596
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        Me.tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(480, 568)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_4.TabIndex = 594
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        Me.tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(480, 544)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_3.TabIndex = 593
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        Me.tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(480, 496)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_1.TabIndex = 591
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        Me.tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(480, 520)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_2.TabIndex = 592
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(465, 523)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(14, 13)
        Me.Label198.TabIndex = 590
        Me.Label198.Text = "V"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(465, 548)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(14, 13)
        Me.Label199.TabIndex = 589
        Me.Label199.Text = "V"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(465, 573)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(14, 13)
        Me.Label200.TabIndex = 588
        Me.Label200.Text = "V"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(465, 499)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(14, 13)
        Me.Label201.TabIndex = 587
        Me.Label201.Text = "V"
        '
        'tbo_DACOffset_4
        '
        Me.tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(413, 568)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_4.TabIndex = 586
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        Me.tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(413, 544)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_3.TabIndex = 585
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        Me.tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(413, 496)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_1.TabIndex = 583
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        Me.tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(413, 520)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_2.TabIndex = 584
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_ControllerConfiguration_SendTabParam
        '
        Me.btn_ControllerConfiguration_SendTabParam.Location = New System.Drawing.Point(905, 538)
        Me.btn_ControllerConfiguration_SendTabParam.Name = "btn_ControllerConfiguration_SendTabParam"
        Me.btn_ControllerConfiguration_SendTabParam.Size = New System.Drawing.Size(134, 44)
        Me.btn_ControllerConfiguration_SendTabParam.TabIndex = 582
        Me.btn_ControllerConfiguration_SendTabParam.Text = "Send tab parameters into MFU RAM"
        Me.ToolTip_MFUModule.SetToolTip(Me.btn_ControllerConfiguration_SendTabParam, "Send the controller configuration tab parameter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "into MFU RAM")
        Me.btn_ControllerConfiguration_SendTabParam.UseVisualStyleBackColor = True
        '
        'lbl_DACOutput_intScopeInputMultiplexerSettings
        '
        Me.lbl_DACOutput_intScopeInputMultiplexerSettings.AutoSize = True
        Me.lbl_DACOutput_intScopeInputMultiplexerSettings.Location = New System.Drawing.Point(22, 468)
        Me.lbl_DACOutput_intScopeInputMultiplexerSettings.Name = "lbl_DACOutput_intScopeInputMultiplexerSettings"
        Me.lbl_DACOutput_intScopeInputMultiplexerSettings.Size = New System.Drawing.Size(274, 13)
        Me.lbl_DACOutput_intScopeInputMultiplexerSettings.TabIndex = 556
        Me.lbl_DACOutput_intScopeInputMultiplexerSettings.Text = "DAC output, int. Scope input channel multiplexer settings"
        '
        'lbl_Misc
        '
        Me.lbl_Misc.AutoSize = True
        Me.lbl_Misc.Location = New System.Drawing.Point(763, 468)
        Me.lbl_Misc.Name = "lbl_Misc"
        Me.lbl_Misc.Size = New System.Drawing.Size(74, 13)
        Me.lbl_Misc.TabIndex = 576
        Me.lbl_Misc.Text = "Miscellaneous"
        '
        'lbl_SetValueSettings
        '
        Me.lbl_SetValueSettings.AutoSize = True
        Me.lbl_SetValueSettings.Location = New System.Drawing.Point(550, 468)
        Me.lbl_SetValueSettings.Name = "lbl_SetValueSettings"
        Me.lbl_SetValueSettings.Size = New System.Drawing.Size(91, 13)
        Me.lbl_SetValueSettings.TabIndex = 575
        Me.lbl_SetValueSettings.Text = "Set value settings"
        '
        'btn_ControllerConfiguration_SendSetValueB
        '
        Me.btn_ControllerConfiguration_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ControllerConfiguration_SendSetValueB.Location = New System.Drawing.Point(643, 520)
        Me.btn_ControllerConfiguration_SendSetValueB.Name = "btn_ControllerConfiguration_SendSetValueB"
        Me.btn_ControllerConfiguration_SendSetValueB.Size = New System.Drawing.Size(100, 23)
        Me.btn_ControllerConfiguration_SendSetValueB.TabIndex = 566
        Me.btn_ControllerConfiguration_SendSetValueB.Text = "Send set value B"
        Me.btn_ControllerConfiguration_SendSetValueB.UseVisualStyleBackColor = True
        '
        'btn_ControllerConfiguration_SendSetValueA
        '
        Me.btn_ControllerConfiguration_SendSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ControllerConfiguration_SendSetValueA.Location = New System.Drawing.Point(643, 495)
        Me.btn_ControllerConfiguration_SendSetValueA.Name = "btn_ControllerConfiguration_SendSetValueA"
        Me.btn_ControllerConfiguration_SendSetValueA.Size = New System.Drawing.Size(100, 23)
        Me.btn_ControllerConfiguration_SendSetValueA.TabIndex = 564
        Me.btn_ControllerConfiguration_SendSetValueA.Text = "Send set value A"
        Me.btn_ControllerConfiguration_SendSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_ControllerSetValueA
        '
        Me.tbo_ControllerSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ControllerSetValueA.Location = New System.Drawing.Point(553, 496)
        Me.tbo_ControllerSetValueA.Name = "tbo_ControllerSetValueA"
        Me.tbo_ControllerSetValueA.Size = New System.Drawing.Size(68, 20)
        Me.tbo_ControllerSetValueA.TabIndex = 563
        Me.tbo_ControllerSetValueA.Text = "0"
        Me.tbo_ControllerSetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ControllerSetValueB
        '
        Me.tbo_ControllerSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ControllerSetValueB.Location = New System.Drawing.Point(553, 521)
        Me.tbo_ControllerSetValueB.Name = "tbo_ControllerSetValueB"
        Me.tbo_ControllerSetValueB.Size = New System.Drawing.Size(68, 20)
        Me.tbo_ControllerSetValueB.TabIndex = 565
        Me.tbo_ControllerSetValueB.Text = "0"
        Me.tbo_ControllerSetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM
        '
        Me.btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM.Location = New System.Drawing.Point(905, 489)
        Me.btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM.Name = "btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM"
        Me.btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM.Size = New System.Drawing.Size(134, 44)
        Me.btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM.TabIndex = 562
        Me.btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM.Text = "Send difference multiplier settings into MFU RAM"
        Me.btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM.UseVisualStyleBackColor = True
        '
        'btn_MFUModuleWriteDACConfiguartionIntoMFURAM
        '
        Me.btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Location = New System.Drawing.Point(25, 594)
        Me.btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Name = "btn_MFUModuleWriteDACConfiguartionIntoMFURAM"
        Me.btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Size = New System.Drawing.Size(376, 40)
        Me.btn_MFUModuleWriteDACConfiguartionIntoMFURAM.TabIndex = 561
        Me.btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Text = "Write DAC configuration into MFU RAM"
        Me.btn_MFUModuleWriteDACConfiguartionIntoMFURAM.UseVisualStyleBackColor = True
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(22, 573)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(141, 13)
        Me.Label127.TabIndex = 560
        Me.Label127.Text = "DAC 4 (X8), int. Scope CH 4"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(22, 551)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(141, 13)
        Me.Label126.TabIndex = 559
        Me.Label126.Text = "DAC 3 (X7), int. Scope CH 3"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(22, 527)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(141, 13)
        Me.Label125.TabIndex = 558
        Me.Label125.Text = "DAC 2 (X6), int. Scope CH 2"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(22, 503)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(141, 13)
        Me.Label124.TabIndex = 557
        Me.Label124.Text = "DAC 1 (X5), int. Scope CH 1"
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(769, 488)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(134, 44)
        Me.chk_ControllerLiveView.TabIndex = 551
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(624, 524)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(14, 13)
        Me.Label172.TabIndex = 572
        Me.Label172.Text = "V"
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(624, 500)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(14, 13)
        Me.Label171.TabIndex = 571
        Me.Label171.Text = "V"
        '
        'lbl_ControllerConfiguration_Misc
        '
        Me.lbl_ControllerConfiguration_Misc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfiguration_Misc.Location = New System.Drawing.Point(760, 474)
        Me.lbl_ControllerConfiguration_Misc.Name = "lbl_ControllerConfiguration_Misc"
        Me.lbl_ControllerConfiguration_Misc.Size = New System.Drawing.Size(287, 165)
        Me.lbl_ControllerConfiguration_Misc.TabIndex = 578
        '
        'lbl_ControllerConfiguration_SetValues
        '
        Me.lbl_ControllerConfiguration_SetValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfiguration_SetValues.Location = New System.Drawing.Point(546, 474)
        Me.lbl_ControllerConfiguration_SetValues.Name = "lbl_ControllerConfiguration_SetValues"
        Me.lbl_ControllerConfiguration_SetValues.Size = New System.Drawing.Size(208, 165)
        Me.lbl_ControllerConfiguration_SetValues.TabIndex = 577
        '
        'lbl_LocalSetValue_1
        '
        Me.lbl_LocalSetValue_1.BackColor = System.Drawing.Color.Black
        Me.lbl_LocalSetValue_1.Enabled = False
        Me.lbl_LocalSetValue_1.Location = New System.Drawing.Point(168, 20)
        Me.lbl_LocalSetValue_1.Name = "lbl_LocalSetValue_1"
        Me.lbl_LocalSetValue_1.Size = New System.Drawing.Size(10, 2)
        Me.lbl_LocalSetValue_1.TabIndex = 324
        Me.lbl_LocalSetValue_1.Text = "Label70"
        '
        'lbl_LocalSetValue_2
        '
        Me.lbl_LocalSetValue_2.BackColor = System.Drawing.Color.Black
        Me.lbl_LocalSetValue_2.Enabled = False
        Me.lbl_LocalSetValue_2.Location = New System.Drawing.Point(177, 20)
        Me.lbl_LocalSetValue_2.Name = "lbl_LocalSetValue_2"
        Me.lbl_LocalSetValue_2.Size = New System.Drawing.Size(2, 33)
        Me.lbl_LocalSetValue_2.TabIndex = 323
        Me.lbl_LocalSetValue_2.Text = "Label69"
        '
        'lbl_ControllerLock06
        '
        Me.lbl_ControllerLock06.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock06.Enabled = False
        Me.lbl_ControllerLock06.Location = New System.Drawing.Point(374, 18)
        Me.lbl_ControllerLock06.Name = "lbl_ControllerLock06"
        Me.lbl_ControllerLock06.Size = New System.Drawing.Size(5, 5)
        Me.lbl_ControllerLock06.TabIndex = 318
        Me.lbl_ControllerLock06.Text = "Label177"
        '
        'lbl_ControllerLock11
        '
        Me.lbl_ControllerLock11.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock11.Location = New System.Drawing.Point(250, 208)
        Me.lbl_ControllerLock11.Name = "lbl_ControllerLock11"
        Me.lbl_ControllerLock11.Size = New System.Drawing.Size(1, 18)
        Me.lbl_ControllerLock11.TabIndex = 317
        Me.lbl_ControllerLock11.Text = "Label173"
        '
        'lbl_ControllerLock10
        '
        Me.lbl_ControllerLock10.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock10.Enabled = False
        Me.lbl_ControllerLock10.Location = New System.Drawing.Point(251, 208)
        Me.lbl_ControllerLock10.Name = "lbl_ControllerLock10"
        Me.lbl_ControllerLock10.Size = New System.Drawing.Size(125, 1)
        Me.lbl_ControllerLock10.TabIndex = 316
        Me.lbl_ControllerLock10.Text = "Label141"
        '
        'lbl_ControllerLock09
        '
        Me.lbl_ControllerLock09.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock09.Location = New System.Drawing.Point(376, 20)
        Me.lbl_ControllerLock09.Name = "lbl_ControllerLock09"
        Me.lbl_ControllerLock09.Size = New System.Drawing.Size(1, 189)
        Me.lbl_ControllerLock09.TabIndex = 315
        Me.lbl_ControllerLock09.Text = "Label173"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Black
        Me.Label59.Enabled = False
        Me.Label59.Location = New System.Drawing.Point(242, 269)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(2, 25)
        Me.Label59.TabIndex = 305
        Me.Label59.Text = "Label59"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Black
        Me.Label66.Enabled = False
        Me.Label66.Location = New System.Drawing.Point(242, 294)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(32, 2)
        Me.Label66.TabIndex = 304
        Me.Label66.Text = "Label66"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(321, 241)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(2, 27)
        Me.Label14.TabIndex = 303
        Me.Label14.Text = "Label14"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(243, 268)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 2)
        Me.Label15.TabIndex = 301
        Me.Label15.Text = "Label15"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(316, 239)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(7, 2)
        Me.Label16.TabIndex = 302
        Me.Label16.Text = "Label16"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Black
        Me.Label58.Enabled = False
        Me.Label58.Location = New System.Drawing.Point(169, 238)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(18, 2)
        Me.Label58.TabIndex = 300
        Me.Label58.Text = "Label58"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Black
        Me.Label24.Enabled = False
        Me.Label24.Location = New System.Drawing.Point(179, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 2)
        Me.Label24.TabIndex = 288
        Me.Label24.Text = "Label24"
        '
        'lbl_Controller2_PI_Part
        '
        Me.lbl_Controller2_PI_Part.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_Controller2_PI_Part.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Controller2_PI_Part.Location = New System.Drawing.Point(593, 286)
        Me.lbl_Controller2_PI_Part.Name = "lbl_Controller2_PI_Part"
        Me.lbl_Controller2_PI_Part.Size = New System.Drawing.Size(81, 20)
        Me.lbl_Controller2_PI_Part.TabIndex = 286
        Me.lbl_Controller2_PI_Part.Text = "Contr. 2 PI Part"
        Me.lbl_Controller2_PI_Part.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Black
        Me.Label18.Enabled = False
        Me.Label18.Location = New System.Drawing.Point(654, 238)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 2)
        Me.Label18.TabIndex = 285
        Me.Label18.Text = "Label35"
        '
        'lbl_SwitchOutput_1
        '
        Me.lbl_SwitchOutput_1.BackColor = System.Drawing.Color.Black
        Me.lbl_SwitchOutput_1.Enabled = False
        Me.lbl_SwitchOutput_1.Location = New System.Drawing.Point(835, 190)
        Me.lbl_SwitchOutput_1.Name = "lbl_SwitchOutput_1"
        Me.lbl_SwitchOutput_1.Size = New System.Drawing.Size(2, 75)
        Me.lbl_SwitchOutput_1.TabIndex = 277
        Me.lbl_SwitchOutput_1.Text = "Label36"
        '
        'lbl_Controller1_PI_Part
        '
        Me.lbl_Controller1_PI_Part.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_Controller1_PI_Part.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Controller1_PI_Part.Location = New System.Drawing.Point(703, 229)
        Me.lbl_Controller1_PI_Part.Name = "lbl_Controller1_PI_Part"
        Me.lbl_Controller1_PI_Part.Size = New System.Drawing.Size(81, 20)
        Me.lbl_Controller1_PI_Part.TabIndex = 273
        Me.lbl_Controller1_PI_Part.Text = "Contr. 1 PI Part"
        Me.lbl_Controller1_PI_Part.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_V5V6ComparatorOutput2
        '
        Me.lbl_V5V6ComparatorOutput2.BackColor = System.Drawing.Color.Black
        Me.lbl_V5V6ComparatorOutput2.Location = New System.Drawing.Point(970, 368)
        Me.lbl_V5V6ComparatorOutput2.Name = "lbl_V5V6ComparatorOutput2"
        Me.lbl_V5V6ComparatorOutput2.Size = New System.Drawing.Size(1, 45)
        Me.lbl_V5V6ComparatorOutput2.TabIndex = 263
        Me.lbl_V5V6ComparatorOutput2.Text = "Label119"
        '
        'lbl_ERLOut
        '
        Me.lbl_ERLOut.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_ERLOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ERLOut.Location = New System.Drawing.Point(905, 413)
        Me.lbl_ERLOut.Name = "lbl_ERLOut"
        Me.lbl_ERLOut.Size = New System.Drawing.Size(130, 20)
        Me.lbl_ERLOut.TabIndex = 262
        Me.lbl_ERLOut.Text = "ERL out"
        Me.lbl_ERLOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerConfiguration_ControllerLockInfo
        '
        Me.lbl_ControllerConfiguration_ControllerLockInfo.AutoSize = True
        Me.lbl_ControllerConfiguration_ControllerLockInfo.Location = New System.Drawing.Point(508, 5)
        Me.lbl_ControllerConfiguration_ControllerLockInfo.Name = "lbl_ControllerConfiguration_ControllerLockInfo"
        Me.lbl_ControllerConfiguration_ControllerLockInfo.Size = New System.Drawing.Size(378, 13)
        Me.lbl_ControllerConfiguration_ControllerLockInfo.TabIndex = 259
        Me.lbl_ControllerConfiguration_ControllerLockInfo.Text = "The output values of these controls are zero as long as the controller is locked."
        '
        'lbl_ControllerConfiguration_ControllerLock
        '
        Me.lbl_ControllerConfiguration_ControllerLock.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_ControllerConfiguration_ControllerLock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfiguration_ControllerLock.Location = New System.Drawing.Point(887, 11)
        Me.lbl_ControllerConfiguration_ControllerLock.Name = "lbl_ControllerConfiguration_ControllerLock"
        Me.lbl_ControllerConfiguration_ControllerLock.Size = New System.Drawing.Size(130, 20)
        Me.lbl_ControllerConfiguration_ControllerLock.TabIndex = 258
        Me.lbl_ControllerConfiguration_ControllerLock.Text = "- - -"
        Me.lbl_ControllerConfiguration_ControllerLock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerConfigurationRemoteLocalPSUStatus
        '
        Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.Location = New System.Drawing.Point(39, 14)
        Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.Name = "lbl_ControllerConfigurationRemoteLocalPSUStatus"
        Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.Size = New System.Drawing.Size(130, 20)
        Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.TabIndex = 257
        Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"
        Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip_MFUModule.SetToolTip(Me.lbl_ControllerConfigurationRemoteLocalPSUStatus, "If the PSU is in local mode, the set value " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the controller 1 is always the manu" & _
        "al " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "set value.")
        '
        'lbl_ToDACandIntScope_1_2
        '
        Me.lbl_ToDACandIntScope_1_2.AutoSize = True
        Me.lbl_ToDACandIntScope_1_2.Location = New System.Drawing.Point(309, 152)
        Me.lbl_ToDACandIntScope_1_2.Name = "lbl_ToDACandIntScope_1_2"
        Me.lbl_ToDACandIntScope_1_2.Size = New System.Drawing.Size(55, 13)
        Me.lbl_ToDACandIntScope_1_2.TabIndex = 255
        Me.lbl_ToDACandIntScope_1_2.Text = "int. Scope"
        '
        'lbl_ToDACandIntScope_1_1
        '
        Me.lbl_ToDACandIntScope_1_1.AutoSize = True
        Me.lbl_ToDACandIntScope_1_1.Location = New System.Drawing.Point(309, 137)
        Me.lbl_ToDACandIntScope_1_1.Name = "lbl_ToDACandIntScope_1_1"
        Me.lbl_ToDACandIntScope_1_1.Size = New System.Drawing.Size(67, 13)
        Me.lbl_ToDACandIntScope_1_1.TabIndex = 255
        Me.lbl_ToDACandIntScope_1_1.Text = "to DACx and"
        '
        'lbl_ToDACandIntScope_2_2
        '
        Me.lbl_ToDACandIntScope_2_2.AutoSize = True
        Me.lbl_ToDACandIntScope_2_2.Location = New System.Drawing.Point(309, 338)
        Me.lbl_ToDACandIntScope_2_2.Name = "lbl_ToDACandIntScope_2_2"
        Me.lbl_ToDACandIntScope_2_2.Size = New System.Drawing.Size(55, 13)
        Me.lbl_ToDACandIntScope_2_2.TabIndex = 255
        Me.lbl_ToDACandIntScope_2_2.Text = "int. Scope"
        '
        'lbl_ToDACandIntScope_2_1
        '
        Me.lbl_ToDACandIntScope_2_1.AutoSize = True
        Me.lbl_ToDACandIntScope_2_1.Location = New System.Drawing.Point(309, 323)
        Me.lbl_ToDACandIntScope_2_1.Name = "lbl_ToDACandIntScope_2_1"
        Me.lbl_ToDACandIntScope_2_1.Size = New System.Drawing.Size(67, 13)
        Me.lbl_ToDACandIntScope_2_1.TabIndex = 255
        Me.lbl_ToDACandIntScope_2_1.Text = "to DACx and"
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.Color.Black
        Me.Label120.Enabled = False
        Me.Label120.Location = New System.Drawing.Point(306, 336)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(30, 2)
        Me.Label120.TabIndex = 254
        Me.Label120.Text = "Label120"
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.Color.Black
        Me.Label118.Enabled = False
        Me.Label118.Location = New System.Drawing.Point(306, 150)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(30, 2)
        Me.Label118.TabIndex = 253
        Me.Label118.Text = "Label118"
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.Color.Black
        Me.Label117.Enabled = False
        Me.Label117.Location = New System.Drawing.Point(292, 313)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(2, 14)
        Me.Label117.TabIndex = 252
        Me.Label117.Text = "Label117"
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Black
        Me.Label79.Enabled = False
        Me.Label79.Location = New System.Drawing.Point(292, 123)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(2, 16)
        Me.Label79.TabIndex = 251
        Me.Label79.Text = "Label79"
        '
        'DegaussTreshholdComparatorControl
        '
        Me.DegaussTreshholdComparatorControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegaussTreshholdComparatorControl.Location = New System.Drawing.Point(187, 175)
        Me.DegaussTreshholdComparatorControl.Name = "DegaussTreshholdComparatorControl"
        Me.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = True
        Me.DegaussTreshholdComparatorControl.pbDetectUserChangedControlSettingsEnabled = True
        Me.DegaussTreshholdComparatorControl.pbUserChangedControlSettings = False
        Me.DegaussTreshholdComparatorControl.pdComparatorOffThreshold = 0R
        Me.DegaussTreshholdComparatorControl.pdComparatorOnThreshold = 0R
        Me.DegaussTreshholdComparatorControl.pdMaxVoltValue = 11.0R
        Me.DegaussTreshholdComparatorControl.pdMinVoltValue = -11.0R
        Me.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 0
        Me.DegaussTreshholdComparatorControl.piControlSizeWidthWhenControlExpanded = 130
        Me.DegaussTreshholdComparatorControl.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.DegaussTreshholdComparatorControl.psComparatorOffThresholdLabelText = "Off thresh."
        Me.DegaussTreshholdComparatorControl.psComparatorOnThresholdLabelText = "On thresh."
        Me.DegaussTreshholdComparatorControl.psControlName = "Degaussing Compara."
        Me.DegaussTreshholdComparatorControl.Size = New System.Drawing.Size(130, 25)
        Me.DegaussTreshholdComparatorControl.TabIndex = 237
        '
        'V5V6ComparatorControl
        '
        Me.V5V6ComparatorControl.Location = New System.Drawing.Point(518, 355)
        Me.V5V6ComparatorControl.Name = "V5V6ComparatorControl"
        Me.V5V6ComparatorControl.pbchk_ComparatorActivated = True
        Me.V5V6ComparatorControl.pbDetectUserChangedControlSettingsEnabled = True
        Me.V5V6ComparatorControl.pbUserChangedControlSettings = False
        Me.V5V6ComparatorControl.pdComparatorOffThreshold = 0R
        Me.V5V6ComparatorControl.pdComparatorOnThreshold = 0R
        Me.V5V6ComparatorControl.pdMaxVoltValue = 11.0R
        Me.V5V6ComparatorControl.pdMinVoltValue = -11.0R
        Me.V5V6ComparatorControl.piControlFrameColorForLiveView = 0
        Me.V5V6ComparatorControl.piControlSizeWidthWhenControlExpanded = 130
        Me.V5V6ComparatorControl.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.V5V6ComparatorControl.psComparatorOffThresholdLabelText = "Uv5off"
        Me.V5V6ComparatorControl.psComparatorOnThresholdLabelText = "Uv5on"
        Me.V5V6ComparatorControl.psControlName = "V5V6 Comparator"
        Me.V5V6ComparatorControl.Size = New System.Drawing.Size(130, 25)
        Me.V5V6ComparatorControl.TabIndex = 124
        '
        'ERLControl
        '
        Me.ERLControl.Location = New System.Drawing.Point(750, 411)
        Me.ERLControl.Name = "ERLControl"
        Me.ERLControl.pbchk_ComparatorActivated = True
        Me.ERLControl.pbDetectUserChangedControlSettingsEnabled = True
        Me.ERLControl.pbUserChangedControlSettings = False
        Me.ERLControl.pdComparatorOffThreshold = 0R
        Me.ERLControl.pdComparatorOnThreshold = 0R
        Me.ERLControl.pdMaxVoltValue = 11.0R
        Me.ERLControl.pdMinVoltValue = -11.0R
        Me.ERLControl.piControlFrameColorForLiveView = 0
        Me.ERLControl.piControlSizeWidthWhenControlExpanded = 130
        Me.ERLControl.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.ERLControl.psComparatorOffThresholdLabelText = "UErlOn"
        Me.ERLControl.psComparatorOnThresholdLabelText = "UerlSet"
        Me.ERLControl.psControlName = "ERL Control"
        Me.ERLControl.Size = New System.Drawing.Size(130, 25)
        Me.ERLControl.TabIndex = 118
        '
        'lbl_ControllerLock07
        '
        Me.lbl_ControllerLock07.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock07.Enabled = False
        Me.lbl_ControllerLock07.Location = New System.Drawing.Point(590, 18)
        Me.lbl_ControllerLock07.Name = "lbl_ControllerLock07"
        Me.lbl_ControllerLock07.Size = New System.Drawing.Size(5, 5)
        Me.lbl_ControllerLock07.TabIndex = 146
        Me.lbl_ControllerLock07.Text = "Label177"
        '
        'lbl_ControllerLock08
        '
        Me.lbl_ControllerLock08.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock08.Enabled = False
        Me.lbl_ControllerLock08.Location = New System.Drawing.Point(590, 70)
        Me.lbl_ControllerLock08.Name = "lbl_ControllerLock08"
        Me.lbl_ControllerLock08.Size = New System.Drawing.Size(5, 5)
        Me.lbl_ControllerLock08.TabIndex = 145
        Me.lbl_ControllerLock08.Text = "Label176"
        '
        'lbl_ControllerLock04
        '
        Me.lbl_ControllerLock04.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock04.Enabled = False
        Me.lbl_ControllerLock04.Location = New System.Drawing.Point(582, 72)
        Me.lbl_ControllerLock04.Name = "lbl_ControllerLock04"
        Me.lbl_ControllerLock04.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ControllerLock04.TabIndex = 144
        Me.lbl_ControllerLock04.Text = "Label175"
        '
        'lbl_ControllerLock05
        '
        Me.lbl_ControllerLock05.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock05.Enabled = False
        Me.lbl_ControllerLock05.Location = New System.Drawing.Point(582, 225)
        Me.lbl_ControllerLock05.Name = "lbl_ControllerLock05"
        Me.lbl_ControllerLock05.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ControllerLock05.TabIndex = 143
        Me.lbl_ControllerLock05.Text = "Label174"
        '
        'lbl_ControllerLock03
        '
        Me.lbl_ControllerLock03.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock03.Location = New System.Drawing.Point(592, 20)
        Me.lbl_ControllerLock03.Name = "lbl_ControllerLock03"
        Me.lbl_ControllerLock03.Size = New System.Drawing.Size(1, 206)
        Me.lbl_ControllerLock03.TabIndex = 142
        Me.lbl_ControllerLock03.Text = "Label173"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(880, 423)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(25, 2)
        Me.Label44.TabIndex = 121
        Me.Label44.Text = "Label44"
        '
        'lbl_V5V6ComparatorOutput1
        '
        Me.lbl_V5V6ComparatorOutput1.BackColor = System.Drawing.Color.Black
        Me.lbl_V5V6ComparatorOutput1.Enabled = False
        Me.lbl_V5V6ComparatorOutput1.Location = New System.Drawing.Point(648, 367)
        Me.lbl_V5V6ComparatorOutput1.Name = "lbl_V5V6ComparatorOutput1"
        Me.lbl_V5V6ComparatorOutput1.Size = New System.Drawing.Size(323, 1)
        Me.lbl_V5V6ComparatorOutput1.TabIndex = 131
        Me.lbl_V5V6ComparatorOutput1.Text = "Label51"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(177, 187)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 2)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Label11"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Black
        Me.Label48.Enabled = False
        Me.Label48.Location = New System.Drawing.Point(397, 373)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 2)
        Me.Label48.TabIndex = 128
        Me.Label48.Text = "Label48"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Black
        Me.Label47.Enabled = False
        Me.Label47.Location = New System.Drawing.Point(404, 358)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(82, 2)
        Me.Label47.TabIndex = 127
        Me.Label47.Text = "Label47"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Black
        Me.Label46.Enabled = False
        Me.Label46.Location = New System.Drawing.Point(397, 301)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(2, 73)
        Me.Label46.TabIndex = 126
        Me.Label46.Text = "Label46"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Black
        Me.Label45.Enabled = False
        Me.Label45.Location = New System.Drawing.Point(404, 114)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(2, 245)
        Me.Label45.TabIndex = 125
        Me.Label45.Text = "Label45"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(684, 422)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(66, 2)
        Me.Label43.TabIndex = 119
        Me.Label43.Text = "Label43"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(647, 384)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(2, 31)
        Me.Label41.TabIndex = 117
        Me.Label41.Text = "Label41"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(1015, 184)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 2)
        Me.Label38.TabIndex = 116
        Me.Label38.Text = "Label38"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Black
        Me.Label39.Enabled = False
        Me.Label39.Location = New System.Drawing.Point(1033, 186)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(2, 200)
        Me.Label39.TabIndex = 115
        Me.Label39.Text = "Label39"
        '
        'lbl_SwitchInput1_1
        '
        Me.lbl_SwitchInput1_1.BackColor = System.Drawing.Color.Black
        Me.lbl_SwitchInput1_1.Enabled = False
        Me.lbl_SwitchInput1_1.Location = New System.Drawing.Point(828, 265)
        Me.lbl_SwitchInput1_1.Name = "lbl_SwitchInput1_1"
        Me.lbl_SwitchInput1_1.Size = New System.Drawing.Size(9, 2)
        Me.lbl_SwitchInput1_1.TabIndex = 114
        Me.lbl_SwitchInput1_1.Text = "Label35"
        '
        'lbl_SwitchOutput_2
        '
        Me.lbl_SwitchOutput_2.BackColor = System.Drawing.Color.Black
        Me.lbl_SwitchOutput_2.Enabled = False
        Me.lbl_SwitchOutput_2.Location = New System.Drawing.Point(835, 189)
        Me.lbl_SwitchOutput_2.Name = "lbl_SwitchOutput_2"
        Me.lbl_SwitchOutput_2.Size = New System.Drawing.Size(20, 2)
        Me.lbl_SwitchOutput_2.TabIndex = 112
        Me.lbl_SwitchOutput_2.Text = "Label37"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(828, 111)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(9, 2)
        Me.Label32.TabIndex = 111
        Me.Label32.Text = "Label32"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(835, 113)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 68)
        Me.Label33.TabIndex = 110
        Me.Label33.Text = "Label33"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(836, 179)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 2)
        Me.Label34.TabIndex = 109
        Me.Label34.Text = "Label34"
        '
        'lbl_JunctionDeltaC2
        '
        Me.lbl_JunctionDeltaC2.BackColor = System.Drawing.Color.Black
        Me.lbl_JunctionDeltaC2.Enabled = False
        Me.lbl_JunctionDeltaC2.Location = New System.Drawing.Point(395, 302)
        Me.lbl_JunctionDeltaC2.Name = "lbl_JunctionDeltaC2"
        Me.lbl_JunctionDeltaC2.Size = New System.Drawing.Size(6, 6)
        Me.lbl_JunctionDeltaC2.TabIndex = 106
        Me.lbl_JunctionDeltaC2.Text = "Label31"
        '
        'lbl_JunctionDeltaC1
        '
        Me.lbl_JunctionDeltaC1.BackColor = System.Drawing.Color.Black
        Me.lbl_JunctionDeltaC1.Enabled = False
        Me.lbl_JunctionDeltaC1.Location = New System.Drawing.Point(402, 110)
        Me.lbl_JunctionDeltaC1.Name = "lbl_JunctionDeltaC1"
        Me.lbl_JunctionDeltaC1.Size = New System.Drawing.Size(6, 6)
        Me.lbl_JunctionDeltaC1.TabIndex = 103
        Me.lbl_JunctionDeltaC1.Text = "Label28"
        '
        'lbl_ControllerLock01
        '
        Me.lbl_ControllerLock01.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock01.Location = New System.Drawing.Point(250, 20)
        Me.lbl_ControllerLock01.Name = "lbl_ControllerLock01"
        Me.lbl_ControllerLock01.Size = New System.Drawing.Size(637, 1)
        Me.lbl_ControllerLock01.TabIndex = 22
        Me.lbl_ControllerLock01.Text = "Label10"
        '
        'lbl_DegaussingComparatorOutput1
        '
        Me.lbl_DegaussingComparatorOutput1.BackColor = System.Drawing.Color.Black
        Me.lbl_DegaussingComparatorOutput1.Enabled = False
        Me.lbl_DegaussingComparatorOutput1.Location = New System.Drawing.Point(316, 187)
        Me.lbl_DegaussingComparatorOutput1.Name = "lbl_DegaussingComparatorOutput1"
        Me.lbl_DegaussingComparatorOutput1.Size = New System.Drawing.Size(315, 1)
        Me.lbl_DegaussingComparatorOutput1.TabIndex = 22
        Me.lbl_DegaussingComparatorOutput1.Text = "Label10"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(313, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 2)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Label8"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(168, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 2)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Label2"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Black
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(177, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(2, 132)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Label17"
        '
        'lbl_RemoteSetValue
        '
        Me.lbl_RemoteSetValue.BackColor = System.Drawing.Color.Black
        Me.lbl_RemoteSetValue.Enabled = False
        Me.lbl_RemoteSetValue.Location = New System.Drawing.Point(168, 54)
        Me.lbl_RemoteSetValue.Name = "lbl_RemoteSetValue"
        Me.lbl_RemoteSetValue.Size = New System.Drawing.Size(10, 2)
        Me.lbl_RemoteSetValue.TabIndex = 12
        Me.lbl_RemoteSetValue.Text = "Label1"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(313, 304)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 2)
        Me.Label13.TabIndex = 100
        Me.Label13.Text = "Label13"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.Enabled = False
        Me.Label7.Location = New System.Drawing.Point(321, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(2, 27)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Label7"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(243, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(2, 25)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Label6"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(243, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 2)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Label4"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(243, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 2)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Label3"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(647, 414)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(20, 2)
        Me.Label42.TabIndex = 25
        Me.Label42.Text = "Label15"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Enabled = False
        Me.Label9.Location = New System.Drawing.Point(168, 308)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 2)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Label9"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Black
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(175, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(6, 6)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = "Label20"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Black
        Me.Label21.Enabled = False
        Me.Label21.Location = New System.Drawing.Point(636, 196)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(2, 90)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "Label21"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Black
        Me.Label23.Enabled = False
        Me.Label23.Location = New System.Drawing.Point(581, 265)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(122, 2)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "Label23"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Black
        Me.Label19.Enabled = False
        Me.Label19.Location = New System.Drawing.Point(653, 196)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(2, 44)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "Label19"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Black
        Me.Label22.Enabled = False
        Me.Label22.Location = New System.Drawing.Point(581, 107)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(122, 2)
        Me.Label22.TabIndex = 37
        Me.Label22.Text = "Label22"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Black
        Me.Label26.Enabled = False
        Me.Label26.Location = New System.Drawing.Point(646, 114)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 2)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "Label26"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Black
        Me.Label25.Enabled = False
        Me.Label25.Location = New System.Drawing.Point(645, 114)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(2, 67)
        Me.Label25.TabIndex = 39
        Me.Label25.Text = "Label25"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(649, 384)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(384, 2)
        Me.Label40.TabIndex = 38
        Me.Label40.Text = "Label23"
        '
        'lbl_ControllerLock02
        '
        Me.lbl_ControllerLock02.BackColor = System.Drawing.Color.Black
        Me.lbl_ControllerLock02.Location = New System.Drawing.Point(250, 21)
        Me.lbl_ControllerLock02.Name = "lbl_ControllerLock02"
        Me.lbl_ControllerLock02.Size = New System.Drawing.Size(1, 22)
        Me.lbl_ControllerLock02.TabIndex = 141
        Me.lbl_ControllerLock02.Text = "Label172"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(316, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(7, 2)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Label5"
        '
        'lbl_ControllerConfig_DAC
        '
        Me.lbl_ControllerConfig_DAC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfig_DAC.Location = New System.Drawing.Point(17, 474)
        Me.lbl_ControllerConfig_DAC.Name = "lbl_ControllerConfig_DAC"
        Me.lbl_ControllerConfig_DAC.Size = New System.Drawing.Size(523, 165)
        Me.lbl_ControllerConfig_DAC.TabIndex = 577
        '
        'lbl_SwitchFireingSignalPreMux
        '
        Me.lbl_SwitchFireingSignalPreMux.Image = Global.My.Resources.Resources.Switch_UD_Generic_29x25
        Me.lbl_SwitchFireingSignalPreMux.Location = New System.Drawing.Point(656, 328)
        Me.lbl_SwitchFireingSignalPreMux.Name = "lbl_SwitchFireingSignalPreMux"
        Me.lbl_SwitchFireingSignalPreMux.Size = New System.Drawing.Size(39, 25)
        Me.lbl_SwitchFireingSignalPreMux.TabIndex = 611
        '
        'lbl_SwitchAdderSummand1Mux
        '
        Me.lbl_SwitchAdderSummand1Mux.Image = Global.My.Resources.Resources.Switch_DU_Generic_29x25
        Me.lbl_SwitchAdderSummand1Mux.Location = New System.Drawing.Point(626, 175)
        Me.lbl_SwitchAdderSummand1Mux.Name = "lbl_SwitchAdderSummand1Mux"
        Me.lbl_SwitchAdderSummand1Mux.Size = New System.Drawing.Size(39, 25)
        Me.lbl_SwitchAdderSummand1Mux.TabIndex = 612
        '
        'lbl_SwitchV5V6
        '
        Me.lbl_SwitchV5V6.Image = Global.My.Resources.Resources.Switch_LR_Generic_25x29
        Me.lbl_SwitchV5V6.Location = New System.Drawing.Point(481, 352)
        Me.lbl_SwitchV5V6.Name = "lbl_SwitchV5V6"
        Me.lbl_SwitchV5V6.Size = New System.Drawing.Size(25, 29)
        Me.lbl_SwitchV5V6.TabIndex = 613
        '
        'lbl_SwitchFiringSignal
        '
        Me.lbl_SwitchFiringSignal.Image = Global.My.Resources.Resources.Switch_LR_Generic_25x29
        Me.lbl_SwitchFiringSignal.Location = New System.Drawing.Point(663, 408)
        Me.lbl_SwitchFiringSignal.Name = "lbl_SwitchFiringSignal"
        Me.lbl_SwitchFiringSignal.Size = New System.Drawing.Size(25, 29)
        Me.lbl_SwitchFiringSignal.TabIndex = 614
        '
        'lbl_LocalSetValue_3
        '
        Me.lbl_LocalSetValue_3.BackColor = System.Drawing.Color.Black
        Me.lbl_LocalSetValue_3.Enabled = False
        Me.lbl_LocalSetValue_3.Location = New System.Drawing.Point(102, 34)
        Me.lbl_LocalSetValue_3.Name = "lbl_LocalSetValue_3"
        Me.lbl_LocalSetValue_3.Size = New System.Drawing.Size(2, 10)
        Me.lbl_LocalSetValue_3.TabIndex = 615
        Me.lbl_LocalSetValue_3.Text = "Label69"
        '
        'DifferenceMultiplierControl2
        '
        Me.DifferenceMultiplierControl2.Location = New System.Drawing.Point(187, 325)
        Me.DifferenceMultiplierControl2.Name = "DifferenceMultiplierControl2"
        Me.DifferenceMultiplierControl2.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl2.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl2.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl2.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl2.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl2.TabIndex = 4
        '
        'DifferenceMultiplierControl1
        '
        Me.DifferenceMultiplierControl1.Location = New System.Drawing.Point(187, 137)
        Me.DifferenceMultiplierControl1.Name = "DifferenceMultiplierControl1"
        Me.DifferenceMultiplierControl1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl1.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl1.TabIndex = 5
        '
        'PiControllerControl1
        '
        Me.PiControllerControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl1.Location = New System.Drawing.Point(412, 42)
        Me.PiControllerControl1.Name = "PiControllerControl1"
        Me.PiControllerControl1.pbchk_ExpertMode_Visible = True
        Me.PiControllerControl1.pbCoeffSelectorImplemented = True
        Me.PiControllerControl1.pbIPartDisableComparatorActive = True
        Me.PiControllerControl1.pbP2LogicCombinedComparatorEnable = True
        Me.PiControllerControl1.pbP2PartComparatorActive = True
        Me.PiControllerControl1.pbP2PartComparatorActive_LogicCombined = True
        Me.PiControllerControl1.pbStaticValueOutActive = True
        Me.PiControllerControl1.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl1.pbUserChangedControlSettings = True
        Me.PiControllerControl1.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiControllerControl1.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiControllerControl1.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiControllerControl1.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiControllerControl1.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiControllerControl1.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiControllerControl1.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiControllerControl1.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiControllerControl1.pdMaxVoltValue = 11.0R
        Me.PiControllerControl1.pdMinVoltValue = -11.0R
        Me.PiControllerControl1.pdUoMaxValue = 10.0R
        Me.PiControllerControl1.pdUoMinValue = -10.0R
        Me.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl1.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl1.psControlName = "PI Controller 1 "
        Me.PiControllerControl1.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl1.TabIndex = 137
        '
        'PiControllerControl2
        '
        Me.PiControllerControl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl2.Location = New System.Drawing.Point(412, 194)
        Me.PiControllerControl2.Name = "PiControllerControl2"
        Me.PiControllerControl2.pbchk_ExpertMode_Visible = True
        Me.PiControllerControl2.pbCoeffSelectorImplemented = True
        Me.PiControllerControl2.pbIPartDisableComparatorActive = True
        Me.PiControllerControl2.pbP2LogicCombinedComparatorEnable = True
        Me.PiControllerControl2.pbP2PartComparatorActive = True
        Me.PiControllerControl2.pbP2PartComparatorActive_LogicCombined = True
        Me.PiControllerControl2.pbStaticValueOutActive = True
        Me.PiControllerControl2.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl2.pbUserChangedControlSettings = True
        Me.PiControllerControl2.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiControllerControl2.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiControllerControl2.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiControllerControl2.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiControllerControl2.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiControllerControl2.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiControllerControl2.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiControllerControl2.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiControllerControl2.pdMaxVoltValue = 11.0R
        Me.PiControllerControl2.pdMinVoltValue = -11.0R
        Me.PiControllerControl2.pdUoMaxValue = 10.0R
        Me.PiControllerControl2.pdUoMinValue = -10.0R
        Me.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl2.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl2.psControlName = "PI Controller 2"
        Me.PiControllerControl2.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl2.TabIndex = 134
        '
        'SlopeLimiterControl_C1
        '
        Me.SlopeLimiterControl_C1.Location = New System.Drawing.Point(187, 42)
        Me.SlopeLimiterControl_C1.Name = "SlopeLimiterControl_C1"
        Me.SlopeLimiterControl_C1.pbchk_ExpertModeVisible = False
        Me.SlopeLimiterControl_C1.pbUserChangedControlSettings = True
        Me.SlopeLimiterControl_C1.pdMaxVoltValue = 11.0R
        Me.SlopeLimiterControl_C1.pdMinVoltValue = -11.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTime_A = 0.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTime_B = 0.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTime_C = 0.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTime_D = 0.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTime_E = 0.0R
        Me.SlopeLimiterControl_C1.pdRampRiseTimeMaxValue = 10000.0R
        Me.SlopeLimiterControl_C1.pdThreshold_A = 0.0R
        Me.SlopeLimiterControl_C1.pdThreshold_B = 0.0R
        Me.SlopeLimiterControl_C1.pdThreshold_C = 0.0R
        Me.SlopeLimiterControl_C1.pdThreshold_D = 0.0R
        Me.SlopeLimiterControl_C1.pdUoMaxValue = 10.0R
        Me.SlopeLimiterControl_C1.pdUoMinValue = -10.0R
        Me.SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
        Me.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0
        Me.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
        Me.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
        Me.SlopeLimiterControl_C1.piRiseTimeUnit_E = 0
        Me.SlopeLimiterControl_C1.Size = New System.Drawing.Size(130, 25)
        Me.SlopeLimiterControl_C1.TabIndex = 11
        '
        'SlopeLimiterControl_C2
        '
        Me.SlopeLimiterControl_C2.Location = New System.Drawing.Point(187, 225)
        Me.SlopeLimiterControl_C2.Name = "SlopeLimiterControl_C2"
        Me.SlopeLimiterControl_C2.pbchk_ExpertModeVisible = False
        Me.SlopeLimiterControl_C2.pbUserChangedControlSettings = True
        Me.SlopeLimiterControl_C2.pdMaxVoltValue = 11.0R
        Me.SlopeLimiterControl_C2.pdMinVoltValue = -11.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTime_A = 0.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTime_B = 0.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTime_C = 0.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTime_D = 0.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTime_E = 0.0R
        Me.SlopeLimiterControl_C2.pdRampRiseTimeMaxValue = 10000.0R
        Me.SlopeLimiterControl_C2.pdThreshold_A = 0.0R
        Me.SlopeLimiterControl_C2.pdThreshold_B = 0.0R
        Me.SlopeLimiterControl_C2.pdThreshold_C = 0.0R
        Me.SlopeLimiterControl_C2.pdThreshold_D = 0.0R
        Me.SlopeLimiterControl_C2.pdUoMaxValue = 10.0R
        Me.SlopeLimiterControl_C2.pdUoMinValue = -10.0R
        Me.SlopeLimiterControl_C2.piRiseTimeUnit_A = 0
        Me.SlopeLimiterControl_C2.piRiseTimeUnit_B = 0
        Me.SlopeLimiterControl_C2.piRiseTimeUnit_C = 0
        Me.SlopeLimiterControl_C2.piRiseTimeUnit_D = 0
        Me.SlopeLimiterControl_C2.piRiseTimeUnit_E = 0
        Me.SlopeLimiterControl_C2.Size = New System.Drawing.Size(130, 25)
        Me.SlopeLimiterControl_C2.TabIndex = 299
        '
        'UStaticValueControl
        '
        Me.UStaticValueControl.Location = New System.Drawing.Point(517, 417)
        Me.UStaticValueControl.Name = "UStaticValueControl"
        Me.UStaticValueControl.pbDisplayValue = False
        Me.UStaticValueControl.pbUserChangedControlSettings = False
        Me.UStaticValueControl.pdExternalValue = 0.0R
        Me.UStaticValueControl.pdUoMaxValue = 11.0R
        Me.UStaticValueControl.pdUoMinValue = -11.0R
        Me.UStaticValueControl.psControlName = "Ustatic value"
        Me.UStaticValueControl.Size = New System.Drawing.Size(120, 25)
        Me.UStaticValueControl.TabIndex = 107
        '
        'mmc_Adder
        '
        Me.mmc_Adder.Location = New System.Drawing.Point(887, 172)
        Me.mmc_Adder.Name = "mmc_Adder"
        Me.mmc_Adder.pbUserChangedControlSettings = True
        Me.mmc_Adder.pdMaxVoltValue = 11.0R
        Me.mmc_Adder.pdMinVoltValue = -11.0R
        Me.mmc_Adder.pdUoMaxValue = 10.0R
        Me.mmc_Adder.pdUoMinValue = -10.0R
        Me.mmc_Adder.psControlName = "Adder 1 Thresholds"
        Me.mmc_Adder.psMaxValueLabelText = "Max. value"
        Me.mmc_Adder.psMinValueLabelText = "Min. value"
        Me.mmc_Adder.Size = New System.Drawing.Size(130, 25)
        Me.mmc_Adder.TabIndex = 108
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPSUData)
        Me.TabControl.Controls.Add(Me.TabUSIHighSpeedConfiguraton)
        Me.TabControl.Controls.Add(Me.TabSerialCom)
        Me.TabControl.Controls.Add(Me.TabEnvironmentData)
        Me.TabControl.Controls.Add(Me.TabControllerConfiguration)
        Me.TabControl.Controls.Add(Me.TabInternalScope)
        Me.TabControl.Controls.Add(Me.TabFunctionsgenerator)
        Me.TabControl.Controls.Add(Me.TabRemoteControl)
        Me.TabControl.Controls.Add(Me.TabMPS)
        Me.TabControl.Controls.Add(Me.TabLogBook)
        Me.TabControl.Controls.Add(Me.TabDatalogger)
        Me.TabControl.Controls.Add(Me.TabSystemconfiguration)
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1076, 670)
        Me.TabControl.TabIndex = 0
        '
        'TabUSIHighSpeedConfiguraton
        '
        Me.TabUSIHighSpeedConfiguraton.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabUSIHighSpeedConfiguraton.Controls.Add(Me.UserControl_MFUUSIHighSpeedConfiguration)
        Me.TabUSIHighSpeedConfiguraton.Location = New System.Drawing.Point(4, 22)
        Me.TabUSIHighSpeedConfiguraton.Name = "TabUSIHighSpeedConfiguraton"
        Me.TabUSIHighSpeedConfiguraton.Size = New System.Drawing.Size(1068, 644)
        Me.TabUSIHighSpeedConfiguraton.TabIndex = 8
        Me.TabUSIHighSpeedConfiguraton.Text = "USI highspeed configuration"
        '
        'UserControl_MFUUSIHighSpeedConfiguration
        '
        Me.UserControl_MFUUSIHighSpeedConfiguration.Location = New System.Drawing.Point(29, 33)
        Me.UserControl_MFUUSIHighSpeedConfiguration.Name = "UserControl_MFUUSIHighSpeedConfiguration"
        Me.UserControl_MFUUSIHighSpeedConfiguration.Size = New System.Drawing.Size(1007, 568)
        Me.UserControl_MFUUSIHighSpeedConfiguration.TabIndex = 0
        '
        'TabSerialCom
        '
        Me.TabSerialCom.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabSerialCom.Controls.Add(Me.UserControl_SerialCom_4x)
        Me.TabSerialCom.Location = New System.Drawing.Point(4, 22)
        Me.TabSerialCom.Name = "TabSerialCom"
        Me.TabSerialCom.Size = New System.Drawing.Size(1068, 644)
        Me.TabSerialCom.TabIndex = 12
        Me.TabSerialCom.Text = "Serial com"
        '
        'UserControl_SerialCom_4x
        '
        Me.UserControl_SerialCom_4x.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_SerialCom_4x.Name = "UserControl_SerialCom_4x"
        Me.UserControl_SerialCom_4x.Size = New System.Drawing.Size(832, 554)
        Me.UserControl_SerialCom_4x.TabIndex = 0
        '
        'TabEnvironmentData
        '
        Me.TabEnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironmentData.Controls.Add(Me.btn_SetMFURealTimeClock)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V_Desc)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V_Desc)
        Me.TabEnvironmentData.Controls.Add(Me.MFULocalTime)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.ModulePowerPad1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_RegulatorTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_DCDCConverterTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.TabEnvironmentData.Controls.Add(Me.ModulePowerPad2)
        Me.TabEnvironmentData.Controls.Add(Me.Label12)
        Me.TabEnvironmentData.Controls.Add(Me.Label29)
        Me.TabEnvironmentData.Controls.Add(Me.Label52)
        Me.TabEnvironmentData.Controls.Add(Me.Label53)
        Me.TabEnvironmentData.Controls.Add(Me.Label54)
        Me.TabEnvironmentData.Controls.Add(Me.Label55)
        Me.TabEnvironmentData.Controls.Add(Me.Label167)
        Me.TabEnvironmentData.Controls.Add(Me.Label60)
        Me.TabEnvironmentData.Controls.Add(Me.Label61)
        Me.TabEnvironmentData.Controls.Add(Me.PictureBox1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_EnvironmentRTC)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_EnvironmentAnalogSupplies)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_EnvironmentDigitalSupplies)
        Me.TabEnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Size = New System.Drawing.Size(1068, 644)
        Me.TabEnvironmentData.TabIndex = 5
        Me.TabEnvironmentData.Text = "Environment data"
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(761, 479)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 44)
        Me.chk_EnvironmentLiveView.TabIndex = 253
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(761, 393)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(131, 66)
        Me.chk_AddConfigurationToParameters.TabIndex = 252
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'btn_SetMFURealTimeClock
        '
        Me.btn_SetMFURealTimeClock.Location = New System.Drawing.Point(570, 504)
        Me.btn_SetMFURealTimeClock.Name = "btn_SetMFURealTimeClock"
        Me.btn_SetMFURealTimeClock.Size = New System.Drawing.Size(155, 23)
        Me.btn_SetMFURealTimeClock.TabIndex = 24
        Me.btn_SetMFURealTimeClock.Text = "Set MFU real-time clock"
        Me.btn_SetMFURealTimeClock.UseVisualStyleBackColor = True
        '
        'lbl_ModuleDigitalPowerPos1_2V_Desc
        '
        Me.lbl_ModuleDigitalPowerPos1_2V_Desc.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos1_2V_Desc.Location = New System.Drawing.Point(97, 485)
        Me.lbl_ModuleDigitalPowerPos1_2V_Desc.Name = "lbl_ModuleDigitalPowerPos1_2V_Desc"
        Me.lbl_ModuleDigitalPowerPos1_2V_Desc.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos1_2V_Desc.TabIndex = 23
        Me.lbl_ModuleDigitalPowerPos1_2V_Desc.Text = "+1,2V"
        '
        'lbl_ModuleDigitalPowerPos2_5V_Desc
        '
        Me.lbl_ModuleDigitalPowerPos2_5V_Desc.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos2_5V_Desc.Location = New System.Drawing.Point(97, 511)
        Me.lbl_ModuleDigitalPowerPos2_5V_Desc.Name = "lbl_ModuleDigitalPowerPos2_5V_Desc"
        Me.lbl_ModuleDigitalPowerPos2_5V_Desc.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos2_5V_Desc.TabIndex = 22
        Me.lbl_ModuleDigitalPowerPos2_5V_Desc.Text = "+2,5V"
        '
        'MFULocalTime
        '
        Me.MFULocalTime.BackColor = System.Drawing.Color.White
        Me.MFULocalTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MFULocalTime.Location = New System.Drawing.Point(570, 481)
        Me.MFULocalTime.Name = "MFULocalTime"
        Me.MFULocalTime.Size = New System.Drawing.Size(155, 20)
        Me.MFULocalTime.TabIndex = 10
        Me.MFULocalTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(138, 481)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 10
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_EnvironmentTemperatureValue
        '
        Me.lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_EnvironmentTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(595, 107)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_EnvironmentTemperatureValue.TabIndex = 9
        Me.lbl_EnvironmentTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ModulePowerPad1
        '
        Me.ModulePowerPad1.BackColor = System.Drawing.Color.White
        Me.ModulePowerPad1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ModulePowerPad1.Location = New System.Drawing.Point(372, 507)
        Me.ModulePowerPad1.Name = "ModulePowerPad1"
        Me.ModulePowerPad1.Size = New System.Drawing.Size(58, 20)
        Me.ModulePowerPad1.TabIndex = 8
        Me.ModulePowerPad1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(138, 507)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 13
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RegulatorTemperatureValue
        '
        Me.lbl_RegulatorTemperatureValue.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_RegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RegulatorTemperatureValue.Location = New System.Drawing.Point(259, 207)
        Me.lbl_RegulatorTemperatureValue.Name = "lbl_RegulatorTemperatureValue"
        Me.lbl_RegulatorTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_RegulatorTemperatureValue.TabIndex = 12
        Me.lbl_RegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(372, 481)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 11
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(248, 481)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 4
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DCDCConverterTemperatureValue
        '
        Me.lbl_DCDCConverterTemperatureValue.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_DCDCConverterTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DCDCConverterTemperatureValue.Location = New System.Drawing.Point(376, 185)
        Me.lbl_DCDCConverterTemperatureValue.Name = "lbl_DCDCConverterTemperatureValue"
        Me.lbl_DCDCConverterTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_DCDCConverterTemperatureValue.TabIndex = 3
        Me.lbl_DCDCConverterTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(490, 481)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 7
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(248, 507)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 6
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ModulePowerPad2
        '
        Me.ModulePowerPad2.BackColor = System.Drawing.Color.White
        Me.ModulePowerPad2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ModulePowerPad2.Location = New System.Drawing.Point(490, 507)
        Me.ModulePowerPad2.Name = "ModulePowerPad2"
        Me.ModulePowerPad2.Size = New System.Drawing.Size(58, 20)
        Me.ModulePowerPad2.TabIndex = 5
        Me.ModulePowerPad2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(207, 484)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "+3,3V"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(207, 510)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 13)
        Me.Label29.TabIndex = 18
        Me.Label29.Text = "+5,0V"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(331, 510)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(35, 13)
        Me.Label52.TabIndex = 21
        Me.Label52.Text = "Pad 1"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(325, 484)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(41, 13)
        Me.Label53.TabIndex = 20
        Me.Label53.Text = "+12,0V"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(454, 484)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(38, 13)
        Me.Label54.TabIndex = 15
        Me.Label54.Text = "-12,0V"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(457, 510)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(35, 13)
        Me.Label55.TabIndex = 14
        Me.Label55.Text = "Pad 2"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(567, 461)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(101, 13)
        Me.Label167.TabIndex = 16
        Me.Label167.Text = "MFU real-time clock"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(326, 461)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(113, 13)
        Me.Label60.TabIndex = 17
        Me.Label60.Text = "Analog power supplies"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(97, 461)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(109, 13)
        Me.Label61.TabIndex = 16
        Me.Label61.Text = "Digital power supplies"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(94, 73)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(571, 376)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lbl_EnvironmentRTC
        '
        Me.lbl_EnvironmentRTC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EnvironmentRTC.Location = New System.Drawing.Point(563, 468)
        Me.lbl_EnvironmentRTC.Name = "lbl_EnvironmentRTC"
        Me.lbl_EnvironmentRTC.Size = New System.Drawing.Size(168, 64)
        Me.lbl_EnvironmentRTC.TabIndex = 514
        '
        'lbl_EnvironmentAnalogSupplies
        '
        Me.lbl_EnvironmentAnalogSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EnvironmentAnalogSupplies.Location = New System.Drawing.Point(322, 468)
        Me.lbl_EnvironmentAnalogSupplies.Name = "lbl_EnvironmentAnalogSupplies"
        Me.lbl_EnvironmentAnalogSupplies.Size = New System.Drawing.Size(231, 64)
        Me.lbl_EnvironmentAnalogSupplies.TabIndex = 513
        '
        'lbl_EnvironmentDigitalSupplies
        '
        Me.lbl_EnvironmentDigitalSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EnvironmentDigitalSupplies.Location = New System.Drawing.Point(94, 468)
        Me.lbl_EnvironmentDigitalSupplies.Name = "lbl_EnvironmentDigitalSupplies"
        Me.lbl_EnvironmentDigitalSupplies.Size = New System.Drawing.Size(217, 64)
        Me.lbl_EnvironmentDigitalSupplies.TabIndex = 512
        '
        'TabInternalScope
        '
        Me.TabInternalScope.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabInternalScope.Controls.Add(Me.UserControl_MFUintScope_4ch)
        Me.TabInternalScope.Location = New System.Drawing.Point(4, 22)
        Me.TabInternalScope.Name = "TabInternalScope"
        Me.TabInternalScope.Size = New System.Drawing.Size(1068, 644)
        Me.TabInternalScope.TabIndex = 4
        Me.TabInternalScope.Text = "Internal scope"
        '
        'UserControl_MFUintScope_4ch
        '
        Me.UserControl_MFUintScope_4ch.Location = New System.Drawing.Point(3, 7)
        Me.UserControl_MFUintScope_4ch.Name = "UserControl_MFUintScope_4ch"
        Me.UserControl_MFUintScope_4ch.Size = New System.Drawing.Size(1055, 632)
        Me.UserControl_MFUintScope_4ch.TabIndex = 0
        '
        'TabFunctionsgenerator
        '
        Me.TabFunctionsgenerator.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabFunctionsgenerator.Controls.Add(Me.UserControl_intFunctionGenerator)
        Me.TabFunctionsgenerator.Location = New System.Drawing.Point(4, 22)
        Me.TabFunctionsgenerator.Name = "TabFunctionsgenerator"
        Me.TabFunctionsgenerator.Size = New System.Drawing.Size(1068, 644)
        Me.TabFunctionsgenerator.TabIndex = 6
        Me.TabFunctionsgenerator.Text = "Function generator"
        '
        'UserControl_intFunctionGenerator
        '
        Me.UserControl_intFunctionGenerator.Location = New System.Drawing.Point(30, 27)
        Me.UserControl_intFunctionGenerator.Name = "UserControl_intFunctionGenerator"
        Me.UserControl_intFunctionGenerator.Size = New System.Drawing.Size(997, 594)
        Me.UserControl_intFunctionGenerator.TabIndex = 0
        '
        'TabRemoteControl
        '
        Me.TabRemoteControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabRemoteControl.Controls.Add(Me.UserControl_MFURemoteControl)
        Me.TabRemoteControl.Location = New System.Drawing.Point(4, 22)
        Me.TabRemoteControl.Name = "TabRemoteControl"
        Me.TabRemoteControl.Size = New System.Drawing.Size(1068, 644)
        Me.TabRemoteControl.TabIndex = 7
        Me.TabRemoteControl.Text = "Remote Control"
        '
        'UserControl_MFURemoteControl
        '
        Me.UserControl_MFURemoteControl.Location = New System.Drawing.Point(12, 19)
        Me.UserControl_MFURemoteControl.Name = "UserControl_MFURemoteControl"
        Me.UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqual_Visible = False
        Me.UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqualSwitchOut_Visible = False
        Me.UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Visible = False
        Me.UserControl_MFURemoteControl.Size = New System.Drawing.Size(1038, 608)
        Me.UserControl_MFURemoteControl.TabIndex = 0
        '
        'TabMPS
        '
        Me.TabMPS.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabMPS.Controls.Add(Me.muxc_MPS_OutSel)
        Me.TabMPS.Controls.Add(Me.muxc_MPS_DeltaSel)
        Me.TabMPS.Controls.Add(Me.btn_MPS_SendTabParam)
        Me.TabMPS.Controls.Add(Me.chk_MPSLiveView)
        Me.TabMPS.Controls.Add(Me.lbl_MPS_Status)
        Me.TabMPS.Controls.Add(Me.Label1)
        Me.TabMPS.Controls.Add(Me.Label27)
        Me.TabMPS.Controls.Add(Me.lbl_MPS_StatusDisplayed)
        Me.TabMPS.Controls.Add(Me.lbl_MPS_OutSel)
        Me.TabMPS.Controls.Add(Me.Label10)
        Me.TabMPS.Controls.Add(Me.cc_MPS_Comparator)
        Me.TabMPS.Controls.Add(Me.lbl_MPS_DeltaSel)
        Me.TabMPS.Location = New System.Drawing.Point(4, 22)
        Me.TabMPS.Name = "TabMPS"
        Me.TabMPS.Size = New System.Drawing.Size(1068, 644)
        Me.TabMPS.TabIndex = 11
        Me.TabMPS.Text = "MPS"
        '
        'muxc_MPS_DeltaSel
        '
        Me.muxc_MPS_DeltaSel.Enabled = False
        Me.muxc_MPS_DeltaSel.Location = New System.Drawing.Point(19, 36)
        Me.muxc_MPS_DeltaSel.Name = "muxc_MPS_DeltaSel"
        Me.muxc_MPS_DeltaSel.pbExpandControlButtonVisible = False
        Me.muxc_MPS_DeltaSel.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_MPS_DeltaSel.pbUserChangedControlSettings = False
        Me.muxc_MPS_DeltaSel.piControlLargeWidth = 190
        Me.muxc_MPS_DeltaSel.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_MPS_DeltaSel.psControlName = "Multiplexer"
        Me.muxc_MPS_DeltaSel.Size = New System.Drawing.Size(190, 25)
        Me.muxc_MPS_DeltaSel.TabIndex = 0
        '
        'muxc_MPS_OutSel
        '
        Me.muxc_MPS_OutSel.Enabled = False
        Me.muxc_MPS_OutSel.Location = New System.Drawing.Point(322, 37)
        Me.muxc_MPS_OutSel.Name = "muxc_MPS_OutSel"
        Me.muxc_MPS_OutSel.pbExpandControlButtonVisible = False
        Me.muxc_MPS_OutSel.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_MPS_OutSel.pbUserChangedControlSettings = False
        Me.muxc_MPS_OutSel.piControlLargeWidth = 190
        Me.muxc_MPS_OutSel.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_MPS_OutSel.psControlName = "Multiplexer"
        Me.muxc_MPS_OutSel.Size = New System.Drawing.Size(190, 25)
        Me.muxc_MPS_OutSel.TabIndex = 20
        '
        'btn_MPS_SendTabParam
        '
        Me.btn_MPS_SendTabParam.Enabled = False
        Me.btn_MPS_SendTabParam.Location = New System.Drawing.Point(127, 562)
        Me.btn_MPS_SendTabParam.Name = "btn_MPS_SendTabParam"
        Me.btn_MPS_SendTabParam.Size = New System.Drawing.Size(102, 41)
        Me.btn_MPS_SendTabParam.TabIndex = 564
        Me.btn_MPS_SendTabParam.Text = "Send parameters" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " into MFU RAM"
        Me.btn_MPS_SendTabParam.UseVisualStyleBackColor = True
        '
        'chk_MPSLiveView
        '
        Me.chk_MPSLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_MPSLiveView.Enabled = False
        Me.chk_MPSLiveView.Location = New System.Drawing.Point(19, 562)
        Me.chk_MPSLiveView.Name = "chk_MPSLiveView"
        Me.chk_MPSLiveView.Size = New System.Drawing.Size(102, 41)
        Me.chk_MPSLiveView.TabIndex = 563
        Me.chk_MPSLiveView.Text = "Live View"
        Me.chk_MPSLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_MPSLiveView.UseVisualStyleBackColor = True
        '
        'lbl_MPS_Status
        '
        Me.lbl_MPS_Status.AutoSize = True
        Me.lbl_MPS_Status.Enabled = False
        Me.lbl_MPS_Status.Location = New System.Drawing.Point(472, 17)
        Me.lbl_MPS_Status.Name = "lbl_MPS_Status"
        Me.lbl_MPS_Status.Size = New System.Drawing.Size(63, 13)
        Me.lbl_MPS_Status.TabIndex = 236
        Me.lbl_MPS_Status.Text = "MPS Status"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(150, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 2)
        Me.Label1.TabIndex = 235
        Me.Label1.Text = "Label1"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Black
        Me.Label27.Enabled = False
        Me.Label27.Location = New System.Drawing.Point(452, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 2)
        Me.Label27.TabIndex = 234
        Me.Label27.Text = "Label27"
        '
        'lbl_MPS_StatusDisplayed
        '
        Me.lbl_MPS_StatusDisplayed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_MPS_StatusDisplayed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MPS_StatusDisplayed.Enabled = False
        Me.lbl_MPS_StatusDisplayed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MPS_StatusDisplayed.Location = New System.Drawing.Point(475, 37)
        Me.lbl_MPS_StatusDisplayed.Name = "lbl_MPS_StatusDisplayed"
        Me.lbl_MPS_StatusDisplayed.Size = New System.Drawing.Size(69, 24)
        Me.lbl_MPS_StatusDisplayed.TabIndex = 233
        Me.lbl_MPS_StatusDisplayed.Text = "- - -"
        Me.lbl_MPS_StatusDisplayed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MPS_OutSel
        '
        Me.lbl_MPS_OutSel.AutoSize = True
        Me.lbl_MPS_OutSel.Enabled = False
        Me.lbl_MPS_OutSel.Location = New System.Drawing.Point(319, 17)
        Me.lbl_MPS_OutSel.Name = "lbl_MPS_OutSel"
        Me.lbl_MPS_OutSel.Size = New System.Drawing.Size(103, 13)
        Me.lbl_MPS_OutSel.TabIndex = 21
        Me.lbl_MPS_OutSel.Text = "MPS output selector"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(302, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 2)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Label10"
        '
        'cc_MPS_Comparator
        '
        Me.cc_MPS_Comparator.Enabled = False
        Me.cc_MPS_Comparator.Location = New System.Drawing.Point(171, 36)
        Me.cc_MPS_Comparator.Name = "cc_MPS_Comparator"
        Me.cc_MPS_Comparator.pbchk_ComparatorActivated = True
        Me.cc_MPS_Comparator.pbDetectUserChangedControlSettingsEnabled = True
        Me.cc_MPS_Comparator.pbUserChangedControlSettings = False
        Me.cc_MPS_Comparator.pdComparatorOffThreshold = 0R
        Me.cc_MPS_Comparator.pdComparatorOnThreshold = 0R
        Me.cc_MPS_Comparator.pdMaxVoltValue = 11.0R
        Me.cc_MPS_Comparator.pdMinVoltValue = -11.0R
        Me.cc_MPS_Comparator.piControlFrameColorForLiveView = 0
        Me.cc_MPS_Comparator.piControlSizeWidthWhenControlExpanded = 130
        Me.cc_MPS_Comparator.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.cc_MPS_Comparator.psComparatorOffThresholdLabelText = "Off thresh."
        Me.cc_MPS_Comparator.psComparatorOnThresholdLabelText = "On thresh."
        Me.cc_MPS_Comparator.psControlName = "Comparator Control"
        Me.cc_MPS_Comparator.Size = New System.Drawing.Size(130, 25)
        Me.cc_MPS_Comparator.TabIndex = 18
        '
        'lbl_MPS_DeltaSel
        '
        Me.lbl_MPS_DeltaSel.AutoSize = True
        Me.lbl_MPS_DeltaSel.Enabled = False
        Me.lbl_MPS_DeltaSel.Location = New System.Drawing.Point(19, 17)
        Me.lbl_MPS_DeltaSel.Name = "lbl_MPS_DeltaSel"
        Me.lbl_MPS_DeltaSel.Size = New System.Drawing.Size(92, 13)
        Me.lbl_MPS_DeltaSel.TabIndex = 565
        Me.lbl_MPS_DeltaSel.Text = "Deviation selector"
        '
        'TabLogBook
        '
        Me.TabLogBook.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabLogBook.Controls.Add(Me.UserControl_MFULogbook)
        Me.TabLogBook.Location = New System.Drawing.Point(4, 22)
        Me.TabLogBook.Name = "TabLogBook"
        Me.TabLogBook.Size = New System.Drawing.Size(1068, 644)
        Me.TabLogBook.TabIndex = 3
        Me.TabLogBook.Text = "Logbook"
        '
        'UserControl_MFULogbook
        '
        Me.UserControl_MFULogbook.Location = New System.Drawing.Point(32, 25)
        Me.UserControl_MFULogbook.Name = "UserControl_MFULogbook"
        Me.UserControl_MFULogbook.Size = New System.Drawing.Size(998, 594)
        Me.UserControl_MFULogbook.TabIndex = 158
        '
        'TabDatalogger
        '
        Me.TabDatalogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabDatalogger.Controls.Add(Me.UserControl_DataLogger)
        Me.TabDatalogger.Location = New System.Drawing.Point(4, 22)
        Me.TabDatalogger.Name = "TabDatalogger"
        Me.TabDatalogger.Size = New System.Drawing.Size(1068, 644)
        Me.TabDatalogger.TabIndex = 10
        Me.TabDatalogger.Text = "Data logger"
        '
        'UserControl_DataLogger
        '
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(211, 34)
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.UserControl_DataLogger.Size = New System.Drawing.Size(585, 584)
        Me.UserControl_DataLogger.TabIndex = 0
        '
        'TabSystemconfiguration
        '
        Me.TabSystemconfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabSystemconfiguration.Controls.Add(Me.UserControl_MFUConfigurationDiagnosis)
        Me.TabSystemconfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabSystemconfiguration.Name = "TabSystemconfiguration"
        Me.TabSystemconfiguration.Size = New System.Drawing.Size(1068, 644)
        Me.TabSystemconfiguration.TabIndex = 9
        Me.TabSystemconfiguration.Text = "System configuration / diagnosis"
        '
        'UserControl_MFUConfigurationDiagnosis
        '
        Me.UserControl_MFUConfigurationDiagnosis.Location = New System.Drawing.Point(5, 0)
        Me.UserControl_MFUConfigurationDiagnosis.Name = "UserControl_MFUConfigurationDiagnosis"
        Me.UserControl_MFUConfigurationDiagnosis.Size = New System.Drawing.Size(1054, 644)
        Me.UserControl_MFUConfigurationDiagnosis.TabIndex = 0
        '
        'ToolTip_MFUModule
        '
        '
        'frm_MFU_LWL_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1111, 694)
        Me.Controls.Add(Me.TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_MFU_LWL_7_0"
        Me.ShowInTaskbar = False
        Me.Text = "MFU LWL"
        Me.TabPSUData.ResumeLayout(False)
        Me.TabControllerConfiguration.ResumeLayout(False)
        Me.TabControllerConfiguration.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabUSIHighSpeedConfiguraton.ResumeLayout(False)
        Me.TabSerialCom.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInternalScope.ResumeLayout(False)
        Me.TabFunctionsgenerator.ResumeLayout(False)
        Me.TabRemoteControl.ResumeLayout(False)
        Me.TabMPS.ResumeLayout(False)
        Me.TabMPS.PerformLayout()
        Me.TabLogBook.ResumeLayout(False)
        Me.TabDatalogger.ResumeLayout(False)
        Me.TabSystemconfiguration.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
