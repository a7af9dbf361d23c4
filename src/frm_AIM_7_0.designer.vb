Imports Power_Config_Advanced
Imports ShowMsg
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.Drawing.Imaging
Imports System.Diagnostics.CodeAnalysis
Imports System.ComponentModel
Imports System.Threading
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.tab_InterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII()
        Me.tab_EnvironmentData = New System.Windows.Forms.TabPage()
        Me.tbo_ComparatorToleranceBand = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceLine1 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceLine5 = New System.Windows.Forms.Label()
        Me.lbl_ToleranceLine2 = New System.Windows.Forms.Label()
        Me.lbl_Info = New System.Windows.Forms.Label()
        Me.lbl_Name2 = New System.Windows.Forms.Label()
        Me.lbl_Name1 = New System.Windows.Forms.Label()
        Me.lbl_measRCfiltered2 = New System.Windows.Forms.Label()
        Me.lbl_measRCfiltered1 = New System.Windows.Forms.Label()
        Me.lbl_VoltagesHeadline2 = New System.Windows.Forms.Label()
        Me.lbl_VoltagesHeadline1 = New System.Windows.Forms.Label()
        Me.lbl_measRAW2 = New System.Windows.Forms.Label()
        Me.lbl_measRAW1 = New System.Windows.Forms.Label()
        Me.lbl_OffThresMeas = New System.Windows.Forms.Label()
        Me.lbl_OffThresSet = New System.Windows.Forms.Label()
        Me.lbl_negSet = New System.Windows.Forms.Label()
        Me.lbl_OnThresMeas = New System.Windows.Forms.Label()
        Me.lbl_OnThresSet = New System.Windows.Forms.Label()
        Me.lbl_posSet = New System.Windows.Forms.Label()
        Me.lbl_negMeas = New System.Windows.Forms.Label()
        Me.lbl_posMeas = New System.Windows.Forms.Label()
        Me.lbl_ThresholdHeadline2 = New System.Windows.Forms.Label()
        Me.lbl_ThresholdHeadline1 = New System.Windows.Forms.Label()
        Me.lbl_InfoComparatorPCAEqualModule = New System.Windows.Forms.Label()
        Me.lbl_InfoComparatorPCAUnequalModule = New System.Windows.Forms.Label()
        Me.lbl_InfoComparatorDisabled = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdSetValue10 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorFilteredInputValue10 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdMeasured10 = New System.Windows.Forms.Label()
        Me.lbl_InterlockNameComp10 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorUnfilteredInputValue09 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdSetValue09 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdMeasured10 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorFilteredInputValue09 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorUnfilteredInputValue10 = New System.Windows.Forms.Label()
        Me.lbl_Comparator09 = New System.Windows.Forms.Label()
        Me.lbl_Comparator10 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdMeasured09 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdSetValue10 = New System.Windows.Forms.Label()
        Me.lbl_InterlockNameComp09 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdMeasured09 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdSetValue09 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdSetValue08 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdMeasured08 = New System.Windows.Forms.Label()
        Me.lbl_InterlockNameComp08 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdMeasured08 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorUnfilteredInputValue08 = New System.Windows.Forms.Label()
        Me.lbl_Comparator08 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdSetValue08 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorFilteredInputValue08 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdSetValue07 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdMeasured07 = New System.Windows.Forms.Label()
        Me.lbl_InterlockNameComp07 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdMeasured07 = New System.Windows.Forms.Label()
        Me.lbl_Comparator07 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorFilteredInputValue07 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdSetValue07 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorUnfilteredInputValue07 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdSetValue06 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdMeasured06 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdMeasured06 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorFilteredInputValue06 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorUnfilteredInputValue06 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdSetValue06 = New System.Windows.Forms.Label()
        Me.lbl_Comparator06 = New System.Windows.Forms.Label()
        Me.lbl_InterlockNameComp06 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdSetValue05 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorOFFThresholdMeasured05 = New System.Windows.Forms.Label()
        Me.tbo_ComparatorToleranceBand_mV = New System.Windows.Forms.Label()
        Me.lbl_ComparatorToleranceBand = New System.Windows.Forms.Label()
        Me.tbo_AIMExpectedModuleSN = New System.Windows.Forms.TextBox()
        Me.tbo_ExtesionExpectedModuleSN = New System.Windows.Forms.TextBox()
        Me.lbl_ExtesionModuleID_Text = New System.Windows.Forms.Label()
        Me.lbl_ExtesionReadModuleSN = New System.Windows.Forms.Label()
        Me.lbl_AIM_SN_Text = New System.Windows.Forms.Label()
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN = New System.Windows.Forms.Button()
        Me.lbl_AIMReadModuleSN = New System.Windows.Forms.Label()
        Me.lbl_InterlockNameComp05 = New System.Windows.Forms.Label()
        Me.lbl_InterlockNameComp04 = New System.Windows.Forms.Label()
        Me.lbl_InterlockNameComp03 = New System.Windows.Forms.Label()
        Me.lbl_InterlockNameComp02 = New System.Windows.Forms.Label()
        Me.lbl_InterlockNameComp01 = New System.Windows.Forms.Label()
        Me.lbl_Comparator05 = New System.Windows.Forms.Label()
        Me.lbl_Comparator04 = New System.Windows.Forms.Label()
        Me.lbl_Comparator03 = New System.Windows.Forms.Label()
        Me.lbl_Comparator02 = New System.Windows.Forms.Label()
        Me.lbl_Comparator01 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdSetValue04 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdSetValue03 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdSetValue02 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleNegThresholdSetValue01 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdSetValue04 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdSetValue03 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdSetValue02 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModulePosThresholdSetValue01 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdSetValue05 = New System.Windows.Forms.Label()
        Me.tbo_ComparatorExpectedModuleSN04 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorExpectedModuleSN03 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorExpectedModuleSN02 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorExpectedModuleSN01 = New System.Windows.Forms.TextBox()
        Me.lbl_ExpectedModuleSN = New System.Windows.Forms.Label()
        Me.lbl_ReadModuleSN = New System.Windows.Forms.Label()
        Me.lbl_ComparatorReadModuleSN04 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorReadModuleSN02 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorReadModuleSN03 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorReadModuleSN01 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue04 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorUnfilteredInputValue04 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorFilteredInputValue04 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue04 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue03 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorUnfilteredInputValue03 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorFilteredInputValue03 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue03 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue02 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorUnfilteredInputValue02 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorFilteredInputValue02 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue02 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasNegThresholdValue01 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorUnfilteredInputValue01 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorFilteredInputValue01 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorModuleMeasPosThresholdValue01 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorUnfilteredInputValue05 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorFilteredInputValue05 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorONThresholdMeasured05 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorsHeadline = New System.Windows.Forms.Label()
        Me.lbl_ComparatorsRect = New System.Windows.Forms.Label()
        Me.lbl_SerialNumbersHeadline = New System.Windows.Forms.Label()
        Me.lbl_SerialNumbersRect = New System.Windows.Forms.Label()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.btn_WriteTemperaturesThresholdSetValue = New System.Windows.Forms.Button()
        Me.lbl_Environment = New System.Windows.Forms.Label()
        Me.lbl_FPGA = New System.Windows.Forms.Label()
        Me.lbl_Regulators = New System.Windows.Forms.Label()
        Me.tbo_TemperaturesThresholdEnvironmentSetValue = New System.Windows.Forms.TextBox()
        Me.lbl_TemperaturesThresholdEnvironmentActualValue = New System.Windows.Forms.Label()
        Me.tbo_TemperaturesThresholdFPGASetValue = New System.Windows.Forms.TextBox()
        Me.lbl_TemperaturesThresholdFPGAActualValue = New System.Windows.Forms.Label()
        Me.lbl_TemperaturesThresholds = New System.Windows.Forms.Label()
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue = New System.Windows.Forms.Label()
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue = New System.Windows.Forms.TextBox()
        Me.lbl_ADT7410_ExtTempSensor_D = New System.Windows.Forms.Label()
        Me.lbl_ADT7410_ExtTempSensor_C = New System.Windows.Forms.Label()
        Me.lbl_ADT7410_ExtTempSensor_B = New System.Windows.Forms.Label()
        Me.lbl_ADT7410_ExtTempSensor_A = New System.Windows.Forms.Label()
        Me.lbl_ADT7410ExternalTemperatureSensors = New System.Windows.Forms.Label()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.lbl_TripLine = New System.Windows.Forms.Label()
        Me.lbl_CheckSum = New System.Windows.Forms.Label()
        Me.lbl_ControllerEnable = New System.Windows.Forms.Label()
        Me.lbl_ModuleReady = New System.Windows.Forms.Label()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label()
        Me.lbl_EnvironmentTemperature = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label()
        Me.lbl_FPGATemperature = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_AnalogRegulatorTemperature = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos2_75V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V_Text = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V_Text = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V_Text = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V_Text = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V_Text = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V_Text = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos2_75V_Text = New System.Windows.Forms.Label()
        Me.lbl_AnalogSupply = New System.Windows.Forms.Label()
        Me.lbl_DigitalSupply = New System.Windows.Forms.Label()
        Me.lbl_TemperaturesThresholdsRect = New System.Windows.Forms.Label()
        Me.lbl_AnalogSupplyRect = New System.Windows.Forms.Label()
        Me.lbl_DigitalSupplyRect = New System.Windows.Forms.Label()
        Me.lbl_StatusRect = New System.Windows.Forms.Label()
        Me.lbl_ModuleNameRect = New System.Windows.Forms.Label()
        Me.tabctl_AnalogInterlockModule = New System.Windows.Forms.TabControl()
        Me.tab_ComparatorSettings = New System.Windows.Forms.TabPage()
        Me.pb_On_equal_Off = New System.Windows.Forms.PictureBox()
        Me.pb_Off_greater_On = New System.Windows.Forms.PictureBox()
        Me.pb_On_greater_Off = New System.Windows.Forms.PictureBox()
        Me.lbl_InfoComparator5To10 = New System.Windows.Forms.Label()
        Me.lbl_Comparator5To10 = New System.Windows.Forms.Label()
        Me.btn_WriteComparatorSettingsIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_ComparatorNameX6 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameX5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameX4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameX3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameX2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNameX1 = New System.Windows.Forms.Label()
        Me.chk_ComparatorEnableX6 = New System.Windows.Forms.CheckBox()
        Me.chk_ComparatorEnableX5 = New System.Windows.Forms.CheckBox()
        Me.chk_ComparatorEnableX4 = New System.Windows.Forms.CheckBox()
        Me.chk_ComparatorEnableX3 = New System.Windows.Forms.CheckBox()
        Me.chk_ComparatorEnableX2 = New System.Windows.Forms.CheckBox()
        Me.chk_ComparatorEnableX1 = New System.Windows.Forms.CheckBox()
        Me.lbl_NegThresholdSetValueXn = New System.Windows.Forms.Label()
        Me.lbl_ComparatorXnName = New System.Windows.Forms.Label()
        Me.lbl_PosThresholdSetValueXn = New System.Windows.Forms.Label()
        Me.lbl_ComparatorX6 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorX5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorX4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorX3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorX2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPosThresholdSetValueVX6 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPosThresholdSetValueVX5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPosThresholdSetValueVX4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPosThresholdSetValueVX3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegThresholdSetValueVX6 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegThresholdSetValueVX5 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegThresholdSetValueVX4 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegThresholdSetValueVX3 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegThresholdSetValueVX2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorNegThresholdSetValueVX1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPosThresholdSetValueVX1 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorPosThresholdSetValueVX2 = New System.Windows.Forms.Label()
        Me.lbl_ComparatorX1 = New System.Windows.Forms.Label()
        Me.tbo_ComparatorPosThresholdSetValueX6 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorPosThresholdSetValueX5 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorPosThresholdSetValueX4 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorPosThresholdSetValueX3 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorPosThresholdSetValueX2 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorNegThresholdSetValueX6 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorNegThresholdSetValueX5 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorNegThresholdSetValueX4 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorNegThresholdSetValueX3 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorNegThresholdSetValueX2 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorNegThresholdSetValueX1 = New System.Windows.Forms.TextBox()
        Me.tbo_ComparatorPosThresholdSetValueX1 = New System.Windows.Forms.TextBox()
        Me.lbl_Comparator5To10Rect = New System.Windows.Forms.Label()
        Me.tab_DACs = New System.Windows.Forms.TabPage()
        Me.MuxControlDAC4 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC2 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC1 = New ACU_Controls.MuxControl()
        Me.MuxControlDAC3 = New ACU_Controls.MuxControl()
        Me.btn_WriteDACSettingsIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_DACGain = New System.Windows.Forms.Label()
        Me.lbl_DACSettings = New System.Windows.Forms.Label()
        Me.lbl_DACOffset = New System.Windows.Forms.Label()
        Me.tbo_DACGain4 = New System.Windows.Forms.TextBox()
        Me.tbo_DACGain3 = New System.Windows.Forms.TextBox()
        Me.tbo_DACGain1 = New System.Windows.Forms.TextBox()
        Me.tbo_DACGain2 = New System.Windows.Forms.TextBox()
        Me.lbl_DACOffsetV2 = New System.Windows.Forms.Label()
        Me.lbl_DACOffsetV3 = New System.Windows.Forms.Label()
        Me.lbl_DACOffsetV4 = New System.Windows.Forms.Label()
        Me.lbl_DACOffsetV1 = New System.Windows.Forms.Label()
        Me.tbo_DACOffset4 = New System.Windows.Forms.TextBox()
        Me.tbo_DACOffset3 = New System.Windows.Forms.TextBox()
        Me.tbo_DACOffset1 = New System.Windows.Forms.TextBox()
        Me.tbo_DACOffset2 = New System.Windows.Forms.TextBox()
        Me.lbl_DACMultiplexer = New System.Windows.Forms.Label()
        Me.lbl_DACSettingsRect = New System.Windows.Forms.Label()
        Me.lbl_DAC1Desc = New System.Windows.Forms.Label()
        Me.lbl_DAC2Desc = New System.Windows.Forms.Label()
        Me.lbl_DAC3Desc = New System.Windows.Forms.Label()
        Me.lbl_DAC4Desc = New System.Windows.Forms.Label()
        Me.lbl_Comparator10_1 = New System.Windows.Forms.Label()
        Me.lbl_Comparator09_1 = New System.Windows.Forms.Label()
        Me.lbl_Comparator08_1 = New System.Windows.Forms.Label()
        Me.lbl_Comparator07_1 = New System.Windows.Forms.Label()
        Me.lbl_Comparator06_1 = New System.Windows.Forms.Label()
        Me.lbl_Comparator05_1 = New System.Windows.Forms.Label()
        Me.lbl_Comparator04_1 = New System.Windows.Forms.Label()
        Me.lbl_Comparator02_1 = New System.Windows.Forms.Label()
        Me.lbl_Comparator03_1 = New System.Windows.Forms.Label()
        Me.lbl_Comparator01_1 = New System.Windows.Forms.Label()
        Me.lbl_DAC4 = New System.Windows.Forms.Label()
        Me.lbl_DAC3 = New System.Windows.Forms.Label()
        Me.lbl_DAC2 = New System.Windows.Forms.Label()
        Me.lbl_DAC1 = New System.Windows.Forms.Label()
        Me.pb_ModuleImage = New System.Windows.Forms.PictureBox()
        Me.lbl_DAC1Desc2 = New System.Windows.Forms.Label()
        Me.Label4lbl_DAC2Desc2 = New System.Windows.Forms.Label()
        Me.lbl_DAC3Desc2 = New System.Windows.Forms.Label()
        Me.lbl_DAC4Desc2 = New System.Windows.Forms.Label()
        Me.pb_DACs = New System.Windows.Forms.PictureBox()
        Me.tab_InterlockConfiguration.SuspendLayout()
        Me.tab_EnvironmentData.SuspendLayout()
        Me.tabctl_AnalogInterlockModule.SuspendLayout()
        Me.tab_ComparatorSettings.SuspendLayout()
        CType(Me.pb_On_equal_Off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Off_greater_On, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_On_greater_Off, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_DACs.SuspendLayout()
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_DACs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer
        '
        Me.Timer.Interval = 600
        '
        'tab_InterlockConfiguration
        '
        Me.tab_InterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tab_InterlockConfiguration.Controls.Add(Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Me.tab_InterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.tab_InterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tab_InterlockConfiguration.Name = "tab_InterlockConfiguration"
        Me.tab_InterlockConfiguration.Size = New System.Drawing.Size(1201, 663)
        Me.tab_InterlockConfiguration.TabIndex = 3
        Me.tab_InterlockConfiguration.Text = "Interlock configuration"
        '
        'btn_WriteInterlockMasksConfigurationIntoModuleRAM
        '
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Location = New System.Drawing.Point(817, 302)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Name = "btn_WriteInterlockMasksConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Size = New System.Drawing.Size(114, 47)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.TabIndex = 3
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Text = "Write interlock masks configuration into module RAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(3, 12)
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
        Me.InterlocklistControl.piInterlockType = CType(0, UShort)
        Me.InterlocklistControl.piMaxNumberOfTripLines = CType(1, Long)
        Me.InterlocklistControl.plInterlockComparatorFilterModuleID = CType(0, Long)
        Me.InterlocklistControl.psInterlockName = Nothing
        Me.InterlocklistControl.psInterlockTFTDisplayedName = Nothing
        Me.InterlocklistControl.Size = New System.Drawing.Size(808, 571)
        Me.InterlocklistControl.TabIndex = 2
        '
        'tab_EnvironmentData
        '
        Me.tab_EnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_DAC1Desc)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_DAC2Desc)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_DAC3Desc)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_DAC4Desc)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator10_1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator09_1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator08_1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator07_1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator06_1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator05_1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator04_1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator02_1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator03_1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator01_1)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_ComparatorToleranceBand)
        Me.tab_EnvironmentData.Controls.Add(Me.Label3)
        Me.tab_EnvironmentData.Controls.Add(Me.Label6)
        Me.tab_EnvironmentData.Controls.Add(Me.Label9)
        Me.tab_EnvironmentData.Controls.Add(Me.Label10)
        Me.tab_EnvironmentData.Controls.Add(Me.Label7)
        Me.tab_EnvironmentData.Controls.Add(Me.Label1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine5)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ToleranceLine2)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Info)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Name2)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Name1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_measRCfiltered2)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_measRCfiltered1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_VoltagesHeadline2)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_VoltagesHeadline1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_measRAW2)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_measRAW1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_OffThresMeas)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_OffThresSet)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_negSet)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_OnThresMeas)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_OnThresSet)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_posSet)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_negMeas)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_posMeas)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ThresholdHeadline2)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ThresholdHeadline1)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InfoComparatorPCAEqualModule)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InfoComparatorPCAUnequalModule)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InfoComparatorDisabled)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdSetValue10)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorFilteredInputValue10)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdMeasured10)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InterlockNameComp10)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorUnfilteredInputValue09)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdSetValue09)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdMeasured10)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorFilteredInputValue09)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorUnfilteredInputValue10)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator09)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator10)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdMeasured09)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdSetValue10)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InterlockNameComp09)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdMeasured09)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdSetValue09)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdSetValue08)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdMeasured08)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InterlockNameComp08)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdMeasured08)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorUnfilteredInputValue08)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator08)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdSetValue08)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorFilteredInputValue08)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdSetValue07)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdMeasured07)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InterlockNameComp07)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdMeasured07)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator07)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorFilteredInputValue07)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdSetValue07)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorUnfilteredInputValue07)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdSetValue06)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdMeasured06)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdMeasured06)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorFilteredInputValue06)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorUnfilteredInputValue06)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdSetValue06)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator06)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InterlockNameComp06)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdSetValue05)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorOFFThresholdMeasured05)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_ComparatorToleranceBand_mV)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorToleranceBand)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_AIMExpectedModuleSN)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_ExtesionExpectedModuleSN)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ExtesionModuleID_Text)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ExtesionReadModuleSN)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_AIM_SN_Text)
        Me.tab_EnvironmentData.Controls.Add(Me.btn_MigrateReadModuleSNIntoExpectedModuleSN)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_AIMReadModuleSN)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InterlockNameComp05)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InterlockNameComp04)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InterlockNameComp03)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InterlockNameComp02)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_InterlockNameComp01)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator05)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator04)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator03)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator02)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Comparator01)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue04)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue03)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue02)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdSetValue01)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue04)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue03)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue02)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdSetValue01)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdSetValue05)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_ComparatorExpectedModuleSN04)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_ComparatorExpectedModuleSN03)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_ComparatorExpectedModuleSN02)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_ComparatorExpectedModuleSN01)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ExpectedModuleSN)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ReadModuleSN)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorReadModuleSN04)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorReadModuleSN02)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorReadModuleSN03)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorReadModuleSN01)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue04)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorUnfilteredInputValue04)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorFilteredInputValue04)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue04)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue03)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorUnfilteredInputValue03)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorFilteredInputValue03)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue03)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue02)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorUnfilteredInputValue02)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorFilteredInputValue02)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue02)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasNegThresholdValue01)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorUnfilteredInputValue01)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorFilteredInputValue01)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorModuleMeasPosThresholdValue01)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorUnfilteredInputValue05)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorFilteredInputValue05)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorONThresholdMeasured05)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorsHeadline)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ComparatorsRect)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_SerialNumbersHeadline)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_SerialNumbersRect)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleName)
        Me.tab_EnvironmentData.Controls.Add(Me.btn_WriteTemperaturesThresholdSetValue)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Environment)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_FPGA)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Regulators)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_TemperaturesThresholdEnvironmentSetValue)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_TemperaturesThresholdEnvironmentActualValue)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_TemperaturesThresholdFPGASetValue)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_TemperaturesThresholdFPGAActualValue)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_TemperaturesThresholds)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ADT7410_ExtTempSensor_D)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ADT7410_ExtTempSensor_C)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ADT7410_ExtTempSensor_B)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ADT7410_ExtTempSensor_A)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ADT7410ExternalTemperatureSensors)
        Me.tab_EnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.tab_EnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_Status)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_TripLine)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_CheckSum)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ControllerEnable)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.tab_EnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_EnvironmentTemperature)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_FPGATemperature)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_AnalogRegulatorTemperature)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V_Text)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V_Text)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V_Text)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V_Text)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V_Text)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V_Text)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V_Text)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_AnalogSupply)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_DigitalSupply)
        Me.tab_EnvironmentData.Controls.Add(Me.pb_ModuleImage)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_TemperaturesThresholdsRect)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_AnalogSupplyRect)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_DigitalSupplyRect)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_StatusRect)
        Me.tab_EnvironmentData.Controls.Add(Me.lbl_ModuleNameRect)
        Me.tab_EnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.tab_EnvironmentData.Name = "tab_EnvironmentData"
        Me.tab_EnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_EnvironmentData.Size = New System.Drawing.Size(1201, 663)
        Me.tab_EnvironmentData.TabIndex = 0
        Me.tab_EnvironmentData.Text = "Environment data"
        '
        'tbo_ComparatorToleranceBand
        '
        Me.tbo_ComparatorToleranceBand.Location = New System.Drawing.Point(861, 462)
        Me.tbo_ComparatorToleranceBand.Name = "tbo_ComparatorToleranceBand"
        Me.tbo_ComparatorToleranceBand.Size = New System.Drawing.Size(30, 20)
        Me.tbo_ComparatorToleranceBand.TabIndex = 784
        Me.tbo_ComparatorToleranceBand.Text = "50"
        Me.tbo_ComparatorToleranceBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(866, 499)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 1)
        Me.Label3.TabIndex = 913
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(866, 486)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1, 28)
        Me.Label6.TabIndex = 912
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(857, 513)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 1)
        Me.Label9.TabIndex = 911
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(857, 486)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 1)
        Me.Label10.TabIndex = 910
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(866, 444)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 1)
        Me.Label7.TabIndex = 909
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(866, 431)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 28)
        Me.Label1.TabIndex = 908
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ToleranceLine1
        '
        Me.lbl_ToleranceLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine1.Location = New System.Drawing.Point(857, 458)
        Me.lbl_ToleranceLine1.Name = "lbl_ToleranceLine1"
        Me.lbl_ToleranceLine1.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine1.TabIndex = 907
        Me.lbl_ToleranceLine1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ToleranceLine5
        '
        Me.lbl_ToleranceLine5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine5.Location = New System.Drawing.Point(857, 431)
        Me.lbl_ToleranceLine5.Name = "lbl_ToleranceLine5"
        Me.lbl_ToleranceLine5.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine5.TabIndex = 906
        Me.lbl_ToleranceLine5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ToleranceLine2
        '
        Me.lbl_ToleranceLine2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine2.Location = New System.Drawing.Point(876, 445)
        Me.lbl_ToleranceLine2.Name = "lbl_ToleranceLine2"
        Me.lbl_ToleranceLine2.Size = New System.Drawing.Size(1, 55)
        Me.lbl_ToleranceLine2.TabIndex = 905
        Me.lbl_ToleranceLine2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Info
        '
        Me.lbl_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Info.Location = New System.Drawing.Point(974, 410)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(217, 48)
        Me.lbl_Info.TabIndex = 904
        Me.lbl_Info.Text = "Italic values are informal only and can be changed on the Interlock configuration" & _
            " and/or Comparators 5 to 10 tab."
        '
        'lbl_Name2
        '
        Me.lbl_Name2.AutoSize = True
        Me.lbl_Name2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Name2.Location = New System.Drawing.Point(435, 364)
        Me.lbl_Name2.Name = "lbl_Name2"
        Me.lbl_Name2.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Name2.TabIndex = 902
        Me.lbl_Name2.Text = "Name"
        '
        'lbl_Name1
        '
        Me.lbl_Name1.AutoSize = True
        Me.lbl_Name1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Name1.Location = New System.Drawing.Point(96, 364)
        Me.lbl_Name1.Name = "lbl_Name1"
        Me.lbl_Name1.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Name1.TabIndex = 903
        Me.lbl_Name1.Text = "Name"
        '
        'lbl_measRCfiltered2
        '
        Me.lbl_measRCfiltered2.AutoSize = True
        Me.lbl_measRCfiltered2.Location = New System.Drawing.Point(414, 561)
        Me.lbl_measRCfiltered2.Name = "lbl_measRCfiltered2"
        Me.lbl_measRCfiltered2.Size = New System.Drawing.Size(56, 13)
        Me.lbl_measRCfiltered2.TabIndex = 899
        Me.lbl_measRCfiltered2.Text = "RC filtered"
        Me.lbl_measRCfiltered2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_measRCfiltered1
        '
        Me.lbl_measRCfiltered1.AutoSize = True
        Me.lbl_measRCfiltered1.Location = New System.Drawing.Point(75, 561)
        Me.lbl_measRCfiltered1.Name = "lbl_measRCfiltered1"
        Me.lbl_measRCfiltered1.Size = New System.Drawing.Size(56, 13)
        Me.lbl_measRCfiltered1.TabIndex = 898
        Me.lbl_measRCfiltered1.Text = "RC filtered"
        Me.lbl_measRCfiltered1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_VoltagesHeadline2
        '
        Me.lbl_VoltagesHeadline2.AutoSize = True
        Me.lbl_VoltagesHeadline2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VoltagesHeadline2.Location = New System.Drawing.Point(391, 519)
        Me.lbl_VoltagesHeadline2.Name = "lbl_VoltagesHeadline2"
        Me.lbl_VoltagesHeadline2.Size = New System.Drawing.Size(64, 13)
        Me.lbl_VoltagesHeadline2.TabIndex = 901
        Me.lbl_VoltagesHeadline2.Text = "-------------------"
        Me.lbl_VoltagesHeadline2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_VoltagesHeadline1
        '
        Me.lbl_VoltagesHeadline1.AutoSize = True
        Me.lbl_VoltagesHeadline1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VoltagesHeadline1.Location = New System.Drawing.Point(14, 519)
        Me.lbl_VoltagesHeadline1.Name = "lbl_VoltagesHeadline1"
        Me.lbl_VoltagesHeadline1.Size = New System.Drawing.Size(117, 13)
        Me.lbl_VoltagesHeadline1.TabIndex = 900
        Me.lbl_VoltagesHeadline1.Text = "-- Voltages -------------------"
        Me.lbl_VoltagesHeadline1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_measRAW2
        '
        Me.lbl_measRAW2.AutoSize = True
        Me.lbl_measRAW2.Location = New System.Drawing.Point(391, 534)
        Me.lbl_measRAW2.Name = "lbl_measRAW2"
        Me.lbl_measRAW2.Size = New System.Drawing.Size(79, 13)
        Me.lbl_measRAW2.TabIndex = 896
        Me.lbl_measRAW2.Text = "measured (raw)"
        Me.lbl_measRAW2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_measRAW1
        '
        Me.lbl_measRAW1.AutoSize = True
        Me.lbl_measRAW1.Location = New System.Drawing.Point(52, 534)
        Me.lbl_measRAW1.Name = "lbl_measRAW1"
        Me.lbl_measRAW1.Size = New System.Drawing.Size(79, 13)
        Me.lbl_measRAW1.TabIndex = 897
        Me.lbl_measRAW1.Text = "measured (raw)"
        Me.lbl_measRAW1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_OffThresMeas
        '
        Me.lbl_OffThresMeas.AutoSize = True
        Me.lbl_OffThresMeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OffThresMeas.Location = New System.Drawing.Point(400, 507)
        Me.lbl_OffThresMeas.Name = "lbl_OffThresMeas"
        Me.lbl_OffThresMeas.Size = New System.Drawing.Size(70, 13)
        Me.lbl_OffThresMeas.TabIndex = 895
        Me.lbl_OffThresMeas.Text = "Off measured"
        Me.lbl_OffThresMeas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_OffThresSet
        '
        Me.lbl_OffThresSet.AutoSize = True
        Me.lbl_OffThresSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OffThresSet.Location = New System.Drawing.Point(403, 479)
        Me.lbl_OffThresSet.Name = "lbl_OffThresSet"
        Me.lbl_OffThresSet.Size = New System.Drawing.Size(67, 13)
        Me.lbl_OffThresSet.TabIndex = 894
        Me.lbl_OffThresSet.Text = "Off set value"
        Me.lbl_OffThresSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_negSet
        '
        Me.lbl_negSet.AutoSize = True
        Me.lbl_negSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_negSet.Location = New System.Drawing.Point(57, 479)
        Me.lbl_negSet.Name = "lbl_negSet"
        Me.lbl_negSet.Size = New System.Drawing.Size(74, 13)
        Me.lbl_negSet.TabIndex = 893
        Me.lbl_negSet.Text = "neg. set value"
        Me.lbl_negSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_OnThresMeas
        '
        Me.lbl_OnThresMeas.AutoSize = True
        Me.lbl_OnThresMeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnThresMeas.Location = New System.Drawing.Point(400, 452)
        Me.lbl_OnThresMeas.Name = "lbl_OnThresMeas"
        Me.lbl_OnThresMeas.Size = New System.Drawing.Size(70, 13)
        Me.lbl_OnThresMeas.TabIndex = 890
        Me.lbl_OnThresMeas.Text = "On measured"
        Me.lbl_OnThresMeas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_OnThresSet
        '
        Me.lbl_OnThresSet.AutoSize = True
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
End Namespace
