Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.TabInterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.InterlocklistControlVII_7_1 = New ACU_Controls.InterlocklistControlVII_7_1()
        Me.btn_WriteInterlockSettingsIntoModuleRAM = New System.Windows.Forms.Button()
        Me.TabTemperatureControl = New System.Windows.Forms.TabPage()
        Me.tbo_SetValue_A = New System.Windows.Forms.TextBox()
        Me.lbl_SetValueA = New System.Windows.Forms.Label()
        Me.PiControllerControl = New ACU_Controls.PIControllerControl()
        Me.chk_TemperaturesLiveView = New System.Windows.Forms.CheckBox()
        Me.zgc = New ZedGraph.ZedGraphControl()
        Me.lbl_TempControl_PI_Controller_PI_Part = New System.Windows.Forms.Label()
        Me.lbl_TempControl_PI_Controller_I_Part = New System.Windows.Forms.Label()
        Me.lbl_TempControl_PI_Controller_P_Part = New System.Windows.Forms.Label()
        Me.lbl_TempControl_Difference = New System.Windows.Forms.Label()
        Me.lbl_TempControl_SetValue = New System.Windows.Forms.Label()
        Me.lbl_TempControl_ActValue = New System.Windows.Forms.Label()
        Me.lbl_Values_Headline = New System.Windows.Forms.Label()
        Me.lbl_ControllerOutputs_Headline = New System.Windows.Forms.Label()
        Me.btn_ReadTempContrPIConfiguration = New System.Windows.Forms.Button()
        Me.lbl_PI = New System.Windows.Forms.Label()
        Me.lbl_I = New System.Windows.Forms.Label()
        Me.lbl_Difference = New System.Windows.Forms.Label()
        Me.lbl_P = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btn_SetTempContrPIConfiguration = New System.Windows.Forms.Button()
        Me.lbl_SetValueA_C = New System.Windows.Forms.Label()
        Me.btn_SendSetValueA = New System.Windows.Forms.Button()
        Me.lbl_Settings_Headline = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_Values_Rect = New System.Windows.Forms.Label()
        Me.lbl_ControllerOutputs_Rect = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_Settings_Rect = New System.Windows.Forms.Label()
        Me.TabCalibration = New System.Windows.Forms.TabPage()
        Me.UserControl_ADCCalibration_24Bits = New Power_Config_Advanced.uc_ADCCalibration_24Bits()
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage()
        Me.mux_CorrFactorSelector = New ACU_Controls.MuxControl()
        Me.lbl_DCCTTemeprature_Headline = New System.Windows.Forms.Label()
        Me.lbl_DCCT = New System.Windows.Forms.Label()
        Me.tbo_DCCTSerialNumberExpected = New System.Windows.Forms.TextBox()
        Me.lbl_DCCTTemperature = New System.Windows.Forms.Label()
        Me.tbo_DCCTSerialNumber_Headline = New System.Windows.Forms.Label()
        Me.btn_MigrateReadDCCTSNIntoExpectedSN = New System.Windows.Forms.Button()
        Me.lbl_DCCTSerialNumberRead = New System.Windows.Forms.Label()
        Me.lbl_DCCTSerialNumberExpected_Desc = New System.Windows.Forms.Label()
        Me.lbl_DCCTSerialNumberRead_Desc = New System.Windows.Forms.Label()
        Me.lbl_DCCT_Rect = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_INA237TempSensSetThreshold = New System.Windows.Forms.Button()
        Me.chk_INA237TempSensEnable = New System.Windows.Forms.CheckBox()
        Me.lbl_INA237TempSensorMeasAlarm = New System.Windows.Forms.Label()
        Me.lbl_INA237TempSensorMeasValue = New System.Windows.Forms.Label()
        Me.lbl_TabEnvironment_SelectedCorrFactor = New System.Windows.Forms.Label()
        Me.lbl_INA237TempSensSettings = New System.Windows.Forms.Label()
        Me.lbl_CorrFator = New System.Windows.Forms.Label()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_ModuleReady = New System.Windows.Forms.Label()
        Me.lbl_Errors = New System.Windows.Forms.Label()
        Me.lbl_Parameters = New System.Windows.Forms.Label()
        Me.lbl_Warnings = New System.Windows.Forms.Label()
        Me.lbl_CheckSum = New System.Windows.Forms.Label()
        Me.lbl_Interlocks = New System.Windows.Forms.Label()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.lbl_Environment_Status = New System.Windows.Forms.Label()
        Me.lbl_INA237TempSensThresholdValueUnit = New System.Windows.Forms.Label()
        Me.lbl_INA237TempSensThresholdValue = New System.Windows.Forms.Label()
        Me.lbl_ComparatorThreshold = New System.Windows.Forms.Label()
        Me.lbl_Comparators = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumberHeadline = New System.Windows.Forms.Label()
        Me.lbl_CompNegFiltered = New System.Windows.Forms.Label()
        Me.lbl_CompPosFiltered = New System.Windows.Forms.Label()
        Me.lbl_CompNegUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_CompPosUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.tbo_INA237TempSensThresholdValue = New System.Windows.Forms.TextBox()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.lbl_MeasuredADCValue = New System.Windows.Forms.Label()
        Me.lbl_Environment_ActualValueADC = New System.Windows.Forms.Label()
        Me.lbl_Environment_ThresholdPosUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_InputVoltagePosUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_ThresholdPosFiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_InputValuePosFiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_ThresholdNegUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_TabEnvironmentADCTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_Environment_InputValueNegUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_ThresholdNegFiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_InputValueNegFiltered = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_ComparatorInputVoltage = New System.Windows.Forms.Label()
        Me.lbl_Environment_ADCValue = New System.Windows.Forms.Label()
        Me.lbl_INA237TempSensSettings_Line = New System.Windows.Forms.Label()
        Me.lbl_CorrFatorRect = New System.Windows.Forms.Label()
        Me.lbl_Environment_Comparator = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.ADCTabControl = New System.Windows.Forms.TabControl()
        Me.TabSerialCom = New System.Windows.Forms.TabPage()
        Me.UserControl_SerialCom_2x = New Power_Config_Advanced.uc_SerialCom_2x()
        Me.TabDatalogger = New System.Windows.Forms.TabPage()
        Me.UserControl_DataLogger = New Power_Config_Advanced.uc_DataLogger()
        Me.TabDataStorage = New System.Windows.Forms.TabPage()
        Me.UserControl_DataStorage = New Power_Config_Advanced.uc_DataStorage()
        Me.TabRedundantDCCT = New System.Windows.Forms.TabPage()
        Me.cbo_DataSource_Difference_Calculator_Redundant = New System.Windows.Forms.ComboBox()
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM = New System.Windows.Forms.Button()
        Me.chk_RedundantDCCTLiveView = New System.Windows.Forms.CheckBox()
        Me.cc_Redundant_DCCT_Thrs = New ACU_Controls.ComparatorControl()
        Me.rdo_RedundantDCCT = New System.Windows.Forms.RadioButton()
        Me.lbl_DeltaAct = New System.Windows.Forms.Label()
        Me.lbl_DeltaAct_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP085 = New System.Windows.Forms.Label()
        Me.lbl_FSP084 = New System.Windows.Forms.Label()
        Me.lbl_FSP083 = New System.Windows.Forms.Label()
        Me.lbl_DataSource_Difference_Calculator_Redundant_Check = New System.Windows.Forms.Label()
        Me.lbl_Redundant_DCCT_Status_Headline = New System.Windows.Forms.Label()
        Me.lbl_RedundantDCCTSettings_Headline = New System.Windows.Forms.Label()
        Me.lbl_Redundant_DCCT_Status_Rect = New System.Windows.Forms.Label()
        Me.lbl_RedundantDCCTSettings_Rect = New System.Windows.Forms.Label()
        Me.tltp_ADC_7_1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabInterlockConfiguration.SuspendLayout()
        Me.TabTemperatureControl.SuspendLayout()
        Me.TabCalibration.SuspendLayout()
        Me.TabEnvironmentData.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ADCTabControl.SuspendLayout()
        Me.TabSerialCom.SuspendLayout()
        Me.TabDatalogger.SuspendLayout()
        Me.TabDataStorage.SuspendLayout()
        Me.TabRedundantDCCT.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerXXXms
        '
        Me.TimerXXXms.Interval = 600
        '
        'TabInterlockConfiguration
        '
        Me.TabInterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControlVII_7_1)
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_WriteInterlockSettingsIntoModuleRAM)
        Me.TabInterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Size = New System.Drawing.Size(993, 596)
        Me.TabInterlockConfiguration.TabIndex = 3
        Me.TabInterlockConfiguration.Text = "Interlock configuration"
        '
        'InterlocklistControlVII_7_1
        '
        Me.InterlocklistControlVII_7_1.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControlVII_7_1.Location = New System.Drawing.Point(3, 3)
        Me.InterlocklistControlVII_7_1.Name = "InterlocklistControlVII_7_1"
        Me.InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = False
        Me.InterlocklistControlVII_7_1.pbCapturePendingInterlock = False
        Me.InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Visible = False
        Me.InterlocklistControlVII_7_1.pbInterlockComparatorValuePositive = False
        Me.InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = False
        Me.InterlocklistControlVII_7_1.pbInterlockDigitalFilterIsEnabled = False
        Me.InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = False
        Me.InterlocklistControlVII_7_1.pbInterlockNotMemorized = False
        Me.InterlocklistControlVII_7_1.pbInterlockNotPending = False
        Me.InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False
        Me.InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
        Me.InterlocklistControlVII_7_1.pbThisModuleHasDigitalFilters = False
        Me.InterlocklistControlVII_7_1.pbUserChangedControlSettings = False
        Me.InterlocklistControlVII_7_1.piInterlockBitNumberForExternalControllerLock = -1
        Me.InterlocklistControlVII_7_1.piInterlockBitNumberForMainContactor = -1
        Me.InterlocklistControlVII_7_1.piInterlockBitNumberForModuleControllerLock = -1
        Me.InterlocklistControlVII_7_1.piInterlockBitNumberForPSS = -1
        Me.InterlocklistControlVII_7_1.piInterlockType = 0
        Me.InterlocklistControlVII_7_1.piMaxNumberOfTripLines = 1
        Me.InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0L
        Me.InterlocklistControlVII_7_1.psInterlockName = Nothing
        Me.InterlocklistControlVII_7_1.psInterlockNamePreFix = ""
        Me.InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = Nothing
        Me.InterlocklistControlVII_7_1.Size = New System.Drawing.Size(844, 571)
        Me.InterlocklistControlVII_7_1.TabIndex = 5
        '
        'btn_WriteInterlockSettingsIntoModuleRAM
        '
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Location = New System.Drawing.Point(848, 256)
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Name = "btn_WriteInterlockSettingsIntoModuleRAM"
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Size = New System.Drawing.Size(115, 55)
        Me.btn_WriteInterlockSettingsIntoModuleRAM.TabIndex = 4
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Text = "Write interlock settings into module RAM"
        Me.btn_WriteInterlockSettingsIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'TabTemperatureControl
        '
        Me.TabTemperatureControl.BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
        Me.TabTemperatureControl.Controls.Add(Me.tbo_SetValue_A)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_SetValueA)
        Me.TabTemperatureControl.Controls.Add(Me.PiControllerControl)
        Me.TabTemperatureControl.Controls.Add(Me.chk_TemperaturesLiveView)
        Me.TabTemperatureControl.Controls.Add(Me.zgc)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_PI_Controller_PI_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_PI_Controller_I_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_PI_Controller_P_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_Difference)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_SetValue)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_ActValue)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Values_Headline)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_ControllerOutputs_Headline)
        Me.TabTemperatureControl.Controls.Add(Me.btn_ReadTempContrPIConfiguration)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_PI)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_I)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Difference)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_P)
        Me.TabTemperatureControl.Controls.Add(Me.Label30)
        Me.TabTemperatureControl.Controls.Add(Me.Label20)
        Me.TabTemperatureControl.Controls.Add(Me.btn_SetTempContrPIConfiguration)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_SetValueA_C)
        Me.TabTemperatureControl.Controls.Add(Me.btn_SendSetValueA)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Settings_Headline)
        Me.TabTemperatureControl.Controls.Add(Me.Label2)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Values_Rect)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_ControllerOutputs_Rect)
        Me.TabTemperatureControl.Controls.Add(Me.Label1)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Settings_Rect)
        Me.TabTemperatureControl.Location = New System.Drawing.Point(4, 22)
        Me.TabTemperatureControl.Name = "TabTemperatureControl"
        Me.TabTemperatureControl.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTemperatureControl.Size = New System.Drawing.Size(993, 596)
        Me.TabTemperatureControl.TabIndex = 2
        Me.TabTemperatureControl.Text = "Temperature control"
        '
        'tbo_SetValue_A
        '
        Me.tbo_SetValue_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValue_A.Location = New System.Drawing.Point(853, 123)
        Me.tbo_SetValue_A.Name = "tbo_SetValue_A"
        Me.tbo_SetValue_A.Size = New System.Drawing.Size(41, 20)
        Me.tbo_SetValue_A.TabIndex = 512
        Me.tbo_SetValue_A.Text = "20"
        Me.tbo_SetValue_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_SetValueA
        '
        Me.lbl_SetValueA.AutoSize = True
        Me.lbl_SetValueA.Location = New System.Drawing.Point(771, 126)
        Me.lbl_SetValueA.Name = "lbl_SetValueA"
        Me.lbl_SetValueA.Size = New System.Drawing.Size(83, 13)
        Me.lbl_SetValueA.TabIndex = 563
        Me.lbl_SetValueA.Text = "Temp. set value"
        '
        'PiControllerControl
        '
        Me.PiControllerControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl.Location = New System.Drawing.Point(21, 32)
        Me.PiControllerControl.Name = "PiControllerControl"
        Me.PiControllerControl.pbIControllerSlowActive = True
        Me.PiControllerControl.pbIPartDisableComparatorActive = True
        Me.PiControllerControl.pbP2PartSupported = False
        Me.PiControllerControl.pbStaticValueOutActive = True
        Me.PiControllerControl.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl.pbUserChangedControlSettings = True
        Me.PiControllerControl.pdMaxVoltValue = 11.0R
        Me.PiControllerControl.pdMinVoltValue = -11.0R
        Me.PiControllerControl.pdUoMaxValue = 10.0R
        Me.PiControllerControl.pdUoMinValue = -10.0R
        Me.PiControllerControl.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl.psControlName = Nothing
        Me.PiControllerControl.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl.TabIndex = 534
        '
        'chk_TemperaturesLiveView
        '
        Me.chk_TemperaturesLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_TemperaturesLiveView.Location = New System.Drawing.Point(21, 532)
        Me.chk_TemperaturesLiveView.Name = "chk_TemperaturesLiveView"
        Me.chk_TemperaturesLiveView.Size = New System.Drawing.Size(131, 44)
        Me.chk_TemperaturesLiveView.TabIndex = 535
        Me.chk_TemperaturesLiveView.Text = "Live View"
        Me.chk_TemperaturesLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_TemperaturesLiveView.UseVisualStyleBackColor = True
        '
        'zgc
        '
        Me.zgc.Location = New System.Drawing.Point(21, 193)
        Me.zgc.Name = "zgc"
        Me.zgc.ScrollGrace = 0.0R
        Me.zgc.ScrollMaxX = 0.0R
        Me.zgc.ScrollMaxY = 0.0R
        Me.zgc.ScrollMaxY2 = 0.0R
        Me.zgc.ScrollMinX = 0.0R
        Me.zgc.ScrollMinY = 0.0R
        Me.zgc.ScrollMinY2 = 0.0R
        Me.zgc.Size = New System.Drawing.Size(890, 290)
        Me.zgc.TabIndex = 530
        '
        'lbl_TempControl_PI_Controller_PI_Part
        '
        Me.lbl_TempControl_PI_Controller_PI_Part.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_PI_Controller_PI_Part.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_PI_Controller_PI_Part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_PI_Controller_PI_Part.Location = New System.Drawing.Point(813, 550)
        Me.lbl_TempControl_PI_Controller_PI_Part.Name = "lbl_TempControl_PI_Controller_PI_Part"
        Me.lbl_TempControl_PI_Controller_PI_Part.Size = New System.Drawing.Size(60, 20)
        Me.lbl_TempControl_PI_Controller_PI_Part.TabIndex = 525
        Me.lbl_TempControl_PI_Controller_PI_Part.Text = "- - -"
        Me.lbl_TempControl_PI_Controller_PI_Part.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControl_PI_Controller_I_Part
        '
        Me.lbl_TempControl_PI_Controller_I_Part.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_PI_Controller_I_Part.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_PI_Controller_I_Part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_PI_Controller_I_Part.Location = New System.Drawing.Point(813, 527)
        Me.lbl_TempControl_PI_Controller_I_Part.Name = "lbl_TempControl_PI_Controller_I_Part"
        Me.lbl_TempControl_PI_Controller_I_Part.Size = New System.Drawing.Size(60, 20)
        Me.lbl_TempControl_PI_Controller_I_Part.TabIndex = 524
        Me.lbl_TempControl_PI_Controller_I_Part.Text = "- - -"
        Me.lbl_TempControl_PI_Controller_I_Part.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControl_PI_Controller_P_Part
        '
        Me.lbl_TempControl_PI_Controller_P_Part.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_PI_Controller_P_Part.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_PI_Controller_P_Part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_PI_Controller_P_Part.Location = New System.Drawing.Point(813, 504)
        Me.lbl_TempControl_PI_Controller_P_Part.Name = "lbl_TempControl_PI_Controller_P_Part"
        Me.lbl_TempControl_PI_Controller_P_Part.Size = New System.Drawing.Size(60, 20)
        Me.lbl_TempControl_PI_Controller_P_Part.TabIndex = 523
        Me.lbl_TempControl_PI_Controller_P_Part.Text = "- - -"
        Me.lbl_TempControl_PI_Controller_P_Part.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControl_Difference
        '
        Me.lbl_TempControl_Difference.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_Difference.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_Difference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_Difference.Location = New System.Drawing.Point(692, 504)
        Me.lbl_TempControl_Difference.Name = "lbl_TempControl_Difference"
        Me.lbl_TempControl_Difference.Size = New System.Drawing.Size(58, 20)
        Me.lbl_TempControl_Difference.TabIndex = 521
        Me.lbl_TempControl_Difference.Text = "- - -"
        Me.lbl_TempControl_Difference.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControl_SetValue
        '
        Me.lbl_TempControl_SetValue.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_SetValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_SetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_SetValue.Location = New System.Drawing.Point(602, 504)
        Me.lbl_TempControl_SetValue.Name = "lbl_TempControl_SetValue"
        Me.lbl_TempControl_SetValue.Size = New System.Drawing.Size(59, 20)
        Me.lbl_TempControl_SetValue.TabIndex = 519
        Me.lbl_TempControl_SetValue.Text = "- - -"
        Me.lbl_TempControl_SetValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControl_ActValue
        '
        Me.lbl_TempControl_ActValue.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_ActValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_ActValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_ActValue.Location = New System.Drawing.Point(602, 527)
        Me.lbl_TempControl_ActValue.Name = "lbl_TempControl_ActValue"
        Me.lbl_TempControl_ActValue.Size = New System.Drawing.Size(59, 20)
        Me.lbl_TempControl_ActValue.TabIndex = 517
        Me.lbl_TempControl_ActValue.Text = "- - -"
        Me.lbl_TempControl_ActValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Values_Headline
        '
        Me.lbl_Values_Headline.AutoSize = True
        Me.lbl_Values_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Values_Headline.Location = New System.Drawing.Point(530, 486)
        Me.lbl_Values_Headline.Name = "lbl_Values_Headline"
        Me.lbl_Values_Headline.Size = New System.Drawing.Size(45, 13)
        Me.lbl_Values_Headline.TabIndex = 533
        Me.lbl_Values_Headline.Text = "Values"
        '
        'lbl_ControllerOutputs_Headline
        '
        Me.lbl_ControllerOutputs_Headline.AutoSize = True
        Me.lbl_ControllerOutputs_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerOutputs_Headline.Location = New System.Drawing.Point(793, 486)
        Me.lbl_ControllerOutputs_Headline.Name = "lbl_ControllerOutputs_Headline"
        Me.lbl_ControllerOutputs_Headline.Size = New System.Drawing.Size(109, 13)
        Me.lbl_ControllerOutputs_Headline.TabIndex = 532
        Me.lbl_ControllerOutputs_Headline.Text = "Controller Outputs"
        '
        'btn_ReadTempContrPIConfiguration
        '
        Me.btn_ReadTempContrPIConfiguration.Location = New System.Drawing.Point(771, 61)
        Me.btn_ReadTempContrPIConfiguration.Name = "btn_ReadTempContrPIConfiguration"
        Me.btn_ReadTempContrPIConfiguration.Size = New System.Drawing.Size(140, 26)
        Me.btn_ReadTempContrPIConfiguration.TabIndex = 531
        Me.btn_ReadTempContrPIConfiguration.Text = "Read PI configuration "
        Me.btn_ReadTempContrPIConfiguration.UseVisualStyleBackColor = True
        '
        'lbl_PI
        '
        Me.lbl_PI.AutoSize = True
        Me.lbl_PI.Location = New System.Drawing.Point(793, 554)
        Me.lbl_PI.Name = "lbl_PI"
        Me.lbl_PI.Size = New System.Drawing.Size(17, 13)
        Me.lbl_PI.TabIndex = 528
        Me.lbl_PI.Text = "PI"
        '
        'lbl_I
        '
        Me.lbl_I.AutoSize = True
        Me.lbl_I.Location = New System.Drawing.Point(793, 531)
        Me.lbl_I.Name = "lbl_I"
        Me.lbl_I.Size = New System.Drawing.Size(10, 13)
        Me.lbl_I.TabIndex = 529
        Me.lbl_I.Text = "I"
        '
        'lbl_Difference
        '
        Me.lbl_Difference.AutoSize = True
        Me.lbl_Difference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Difference.Location = New System.Drawing.Point(689, 486)
        Me.lbl_Difference.Name = "lbl_Difference"
        Me.lbl_Difference.Size = New System.Drawing.Size(66, 13)
        Me.lbl_Difference.TabIndex = 526
        Me.lbl_Difference.Text = "Difference"
        '
        'lbl_P
        '
        Me.lbl_P.AutoSize = True
        Me.lbl_P.Location = New System.Drawing.Point(793, 508)
        Me.lbl_P.Name = "lbl_P"
        Me.lbl_P.Size = New System.Drawing.Size(14, 13)
        Me.lbl_P.TabIndex = 527
        Me.lbl_P.Text = "P"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(530, 508)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 520
        Me.Label30.Text = "Set value"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(530, 531)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 13)
        Me.Label20.TabIndex = 518
        Me.Label20.Text = "Actual value"
        '
        'btn_SetTempContrPIConfiguration
        '
        Me.btn_SetTempContrPIConfiguration.Location = New System.Drawing.Point(771, 29)
        Me.btn_SetTempContrPIConfiguration.Name = "btn_SetTempContrPIConfiguration"
        Me.btn_SetTempContrPIConfiguration.Size = New System.Drawing.Size(140, 26)
        Me.btn_SetTempContrPIConfiguration.TabIndex = 515
        Me.btn_SetTempContrPIConfiguration.Text = "Set PI configuration"
        Me.btn_SetTempContrPIConfiguration.UseVisualStyleBackColor = True
        '
        'lbl_SetValueA_C
        '
        Me.lbl_SetValueA_C.AutoSize = True
        Me.lbl_SetValueA_C.Location = New System.Drawing.Point(893, 126)
        Me.lbl_SetValueA_C.Name = "lbl_SetValueA_C"
        Me.lbl_SetValueA_C.Size = New System.Drawing.Size(18, 13)
        Me.lbl_SetValueA_C.TabIndex = 514
        Me.lbl_SetValueA_C.Text = "°C"
        '
        'btn_SendSetValueA
        '
        Me.btn_SendSetValueA.BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
        Me.btn_SendSetValueA.Location = New System.Drawing.Point(771, 143)
        Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
        Me.btn_SendSetValueA.Size = New System.Drawing.Size(140, 26)
        Me.btn_SendSetValueA.TabIndex = 513
        Me.btn_SendSetValueA.Text = "Set temperature set value"
        Me.btn_SendSetValueA.UseVisualStyleBackColor = True
        '
        'lbl_Settings_Headline
        '
        Me.lbl_Settings_Headline.AutoSize = True
        Me.lbl_Settings_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Settings_Headline.Location = New System.Drawing.Point(18, 14)
        Me.lbl_Settings_Headline.Name = "lbl_Settings_Headline"
        Me.lbl_Settings_Headline.Size = New System.Drawing.Size(53, 13)
        Me.lbl_Settings_Headline.TabIndex = 516
        Me.lbl_Settings_Headline.Text = "Settings"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(686, 493)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 83)
        Me.Label2.TabIndex = 539
        '
        'lbl_Values_Rect
        '
        Me.lbl_Values_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Values_Rect.Location = New System.Drawing.Point(527, 493)
        Me.lbl_Values_Rect.Name = "lbl_Values_Rect"
        Me.lbl_Values_Rect.Size = New System.Drawing.Size(150, 83)
        Me.lbl_Values_Rect.TabIndex = 540
        '
        'lbl_ControllerOutputs_Rect
        '
        Me.lbl_ControllerOutputs_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerOutputs_Rect.Location = New System.Drawing.Point(790, 493)
        Me.lbl_ControllerOutputs_Rect.Name = "lbl_ControllerOutputs_Rect"
        Me.lbl_ControllerOutputs_Rect.Size = New System.Drawing.Size(121, 83)
        Me.lbl_ControllerOutputs_Rect.TabIndex = 538
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(15, 186)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(905, 396)
        Me.Label1.TabIndex = 536
        '
        'lbl_Settings_Rect
        '
        Me.lbl_Settings_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Settings_Rect.Location = New System.Drawing.Point(15, 21)
        Me.lbl_Settings_Rect.Name = "lbl_Settings_Rect"
        Me.lbl_Settings_Rect.Size = New System.Drawing.Size(905, 157)
        Me.lbl_Settings_Rect.TabIndex = 537
        '
        'TabCalibration
        '
        Me.TabCalibration.BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
        Me.TabCalibration.Controls.Add(Me.UserControl_ADCCalibration_24Bits)
        Me.TabCalibration.Location = New System.Drawing.Point(4, 22)
        Me.TabCalibration.Name = "TabCalibration"
        Me.TabCalibration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCalibration.Size = New System.Drawing.Size(993, 596)
        Me.TabCalibration.TabIndex = 1
        Me.TabCalibration.Text = "ADC calibration"
        '
        'UserControl_ADCCalibration_24Bits
        '
        Me.UserControl_ADCCalibration_24Bits.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_ADCCalibration_24Bits.Name = "UserControl_ADCCalibration_24Bits"
        Me.UserControl_ADCCalibration_24Bits.Size = New System.Drawing.Size(854, 584)
        Me.UserControl_ADCCalibration_24Bits.TabIndex = 0
        '
        'TabEnvironmentData
        '
        Me.TabEnvironmentData.BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
        Me.TabEnvironmentData.Controls.Add(Me.mux_CorrFactorSelector)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_DCCTTemeprature_Headline)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_DCCT)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_DCCTSerialNumberExpected)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_DCCTTemperature)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_DCCTSerialNumber_Headline)
        Me.TabEnvironmentData.Controls.Add(Me.btn_MigrateReadDCCTSNIntoExpectedSN)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_DCCTSerialNumberRead)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_DCCTSerialNumberExpected_Desc)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_DCCTSerialNumberRead_Desc)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_DCCT_Rect)
        Me.TabEnvironmentData.Controls.Add(Me.Label3)
        Me.TabEnvironmentData.Controls.Add(Me.btn_INA237TempSensSetThreshold)
        Me.TabEnvironmentData.Controls.Add(Me.chk_INA237TempSensEnable)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensorMeasAlarm)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensorMeasValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_TabEnvironment_SelectedCorrFactor)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensSettings)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CorrFator)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Errors)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Parameters)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Warnings)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CheckSum)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Interlocks)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Status)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_Status)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensThresholdValueUnit)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensThresholdValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorThreshold)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Comparators)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumber)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumberHeadline)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompNegFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompPosFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompNegUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompPosUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_INA237TempSensThresholdValue)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_MeasuredADCValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ActualValueADC)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ThresholdPosUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_InputVoltagePosUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ThresholdPosFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_InputValuePosFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ThresholdNegUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_TabEnvironmentADCTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_InputValueNegUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ThresholdNegFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_InputValueNegFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.PictureBox1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorInputVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ADCValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensSettings_Line)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CorrFatorRect)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_Comparator)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ModuleSerialNumber)
        Me.TabEnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironmentData.Size = New System.Drawing.Size(993, 596)
        Me.TabEnvironmentData.TabIndex = 0
        Me.TabEnvironmentData.Text = "Environment data"
        '
        'mux_CorrFactorSelector
        '
        Me.mux_CorrFactorSelector.Location = New System.Drawing.Point(9, 398)
        Me.mux_CorrFactorSelector.Name = "mux_CorrFactorSelector"
        Me.mux_CorrFactorSelector.pbExpandControlButtonVisible = False
        Me.mux_CorrFactorSelector.pbInvertedOutputCheckBoxVisible = False
        Me.mux_CorrFactorSelector.pbUserChangedControlSettings = False
        Me.mux_CorrFactorSelector.piControlLargeWidth = 190
        Me.mux_CorrFactorSelector.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_CorrFactorSelector.piMuxSelectedIndex = -1
        Me.mux_CorrFactorSelector.psControlName = "Multiplexer"
        Me.mux_CorrFactorSelector.psMuxSelectedItem = Nothing
        Me.mux_CorrFactorSelector.Size = New System.Drawing.Size(190, 25)
        Me.mux_CorrFactorSelector.TabIndex = 526
        Me.tltp_ADC_7_1.SetToolTip(Me.mux_CorrFactorSelector, "Select wich correction factor (A or B) has to be used." & vbCrLf & "For more information about the correction factor values," & vbCrLf & "please check MFU PSU Data tab.")
        '
        'lbl_DCCTTemeprature_Headline
        '
        Me.lbl_DCCTTemeprature_Headline.AutoSize = True
        Me.lbl_DCCTTemeprature_Headline.Location = New System.Drawing.Point(157, 456)
        Me.lbl_DCCTTemeprature_Headline.Name = "lbl_DCCTTemeprature_Headline"
        Me.lbl_DCCTTemeprature_Headline.Size = New System.Drawing.Size(85, 13)
        Me.lbl_DCCTTemeprature_Headline.TabIndex = 661
        Me.lbl_DCCTTemeprature_Headline.Text = "-- Temperature --"
        Me.lbl_DCCTTemeprature_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DCCT
        '
        Me.lbl_DCCT.AutoSize = True
        Me.lbl_DCCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DCCT.Location = New System.Drawing.Point(10, 442)
        Me.lbl_DCCT.Name = "lbl_DCCT"
        Me.lbl_DCCT.Size = New System.Drawing.Size(40, 13)
        Me.lbl_DCCT.TabIndex = 660
        Me.lbl_DCCT.Text = "DCCT"
        '
        'tbo_DCCTSerialNumberExpected
        '
        Me.tbo_DCCTSerialNumberExpected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DCCTSerialNumberExpected.Location = New System.Drawing.Point(65, 471)
        Me.tbo_DCCTSerialNumberExpected.Name = "tbo_DCCTSerialNumberExpected"
        Me.tbo_DCCTSerialNumberExpected.Size = New System.Drawing.Size(88, 20)
        Me.tbo_DCCTSerialNumberExpected.TabIndex = 658
        Me.tbo_DCCTSerialNumberExpected.Text = "- - -"
        Me.tbo_DCCTSerialNumberExpected.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_DCCTTemperature
        '
        Me.lbl_DCCTTemperature.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_DCCTTemperature.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DCCTTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DCCTTemperature.Location = New System.Drawing.Point(155, 492)
        Me.lbl_DCCTTemperature.Name = "lbl_DCCTTemperature"
        Me.lbl_DCCTTemperature.Size = New System.Drawing.Size(88, 20)
        Me.lbl_DCCTTemperature.TabIndex = 655
        Me.lbl_DCCTTemperature.Text = " - - - "
        Me.lbl_DCCTTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_DCCTSerialNumber_Headline
        '
        Me.tbo_DCCTSerialNumber_Headline.AutoSize = True
        Me.tbo_DCCTSerialNumber_Headline.Location = New System.Drawing.Point(64, 456)
        Me.tbo_DCCTSerialNumber_Headline.Name = "tbo_DCCTSerialNumber_Headline"
        Me.tbo_DCCTSerialNumber_Headline.Size = New System.Drawing.Size(92, 13)
        Me.tbo_DCCTSerialNumber_Headline.TabIndex = 654
        Me.tbo_DCCTSerialNumber_Headline.Text = "------ Serial Nr. ------"
        Me.tbo_DCCTSerialNumber_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_MigrateReadDCCTSNIntoExpectedSN
        '
        Me.btn_MigrateReadDCCTSNIntoExpectedSN.Location = New System.Drawing.Point(249, 471)
        Me.btn_MigrateReadDCCTSNIntoExpectedSN.Name = "btn_MigrateReadDCCTSNIntoExpectedSN"
        Me.btn_MigrateReadDCCTSNIntoExpectedSN.Size = New System.Drawing.Size(152, 43)
        Me.btn_MigrateReadDCCTSNIntoExpectedSN.TabIndex = 652
        Me.btn_MigrateReadDCCTSNIntoExpectedSN.Text = "Migrate read module s/n into expected module s/n"
        Me.btn_MigrateReadDCCTSNIntoExpectedSN.UseVisualStyleBackColor = True
        '
        'lbl_DCCTSerialNumberRead
        '
        Me.lbl_DCCTSerialNumberRead.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_DCCTSerialNumberRead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DCCTSerialNumberRead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DCCTSerialNumberRead.Location = New System.Drawing.Point(65, 492)
        Me.lbl_DCCTSerialNumberRead.Name = "lbl_DCCTSerialNumberRead"
        Me.lbl_DCCTSerialNumberRead.Size = New System.Drawing.Size(88, 20)
        Me.lbl_DCCTSerialNumberRead.TabIndex = 653
        Me.lbl_DCCTSerialNumberRead.Text = " - - - "
        Me.lbl_DCCTSerialNumberRead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DCCTSerialNumberExpected_Desc
        '
        Me.lbl_DCCTSerialNumberExpected_Desc.AutoSize = True
        Me.lbl_DCCTSerialNumberExpected_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DCCTSerialNumberExpected_Desc.Location = New System.Drawing.Point(13, 474)
        Me.lbl_DCCTSerialNumberExpected_Desc.Name = "lbl_DCCTSerialNumberExpected_Desc"
        Me.lbl_DCCTSerialNumberExpected_Desc.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DCCTSerialNumberExpected_Desc.TabIndex = 651
        Me.lbl_DCCTSerialNumberExpected_Desc.Text = "Expected"
        '
        'lbl_DCCTSerialNumberRead_Desc
        '
        Me.lbl_DCCTSerialNumberRead_Desc.AutoSize = True
        Me.lbl_DCCTSerialNumberRead_Desc.Location = New System.Drawing.Point(13, 496)
        Me.lbl_DCCTSerialNumberRead_Desc.Name = "lbl_DCCTSerialNumberRead_Desc"
        Me.lbl_DCCTSerialNumberRead_Desc.Size = New System.Drawing.Size(33, 13)
        Me.lbl_DCCTSerialNumberRead_Desc.TabIndex = 650
        Me.lbl_DCCTSerialNumberRead_Desc.Text = "Read"
        '
        'lbl_DCCT_Rect
        '
        Me.lbl_DCCT_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DCCT_Rect.Location = New System.Drawing.Point(7, 449)
        Me.lbl_DCCT_Rect.Name = "lbl_DCCT_Rect"
        Me.lbl_DCCT_Rect.Size = New System.Drawing.Size(400, 69)
        Me.lbl_DCCT_Rect.TabIndex = 659
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSalmon
        Me.Label3.Location = New System.Drawing.Point(731, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(2, 347)
        Me.Label3.TabIndex = 506
        '
        'btn_INA237TempSensSetThreshold
        '
        Me.btn_INA237TempSensSetThreshold.Location = New System.Drawing.Point(636, 462)
        Me.btn_INA237TempSensSetThreshold.Name = "btn_INA237TempSensSetThreshold"
        Me.btn_INA237TempSensSetThreshold.Size = New System.Drawing.Size(75, 23)
        Me.btn_INA237TempSensSetThreshold.TabIndex = 530
        Me.btn_INA237TempSensSetThreshold.Text = "Set"
        Me.btn_INA237TempSensSetThreshold.UseVisualStyleBackColor = True
        '
        'chk_INA237TempSensEnable
        '
        Me.chk_INA237TempSensEnable.AutoSize = True
        Me.chk_INA237TempSensEnable.Location = New System.Drawing.Point(528, 491)
        Me.chk_INA237TempSensEnable.Name = "chk_INA237TempSensEnable"
        Me.chk_INA237TempSensEnable.Size = New System.Drawing.Size(59, 17)
        Me.chk_INA237TempSensEnable.TabIndex = 529
        Me.chk_INA237TempSensEnable.Text = "Enable"
        Me.chk_INA237TempSensEnable.UseVisualStyleBackColor = True
        '
        'lbl_INA237TempSensorMeasAlarm
        '
        Me.lbl_INA237TempSensorMeasAlarm.BackColor = System.Drawing.Color.Beige
        Me.lbl_INA237TempSensorMeasAlarm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_INA237TempSensorMeasAlarm.Location = New System.Drawing.Point(653, 78)
        Me.lbl_INA237TempSensorMeasAlarm.Name = "lbl_INA237TempSensorMeasAlarm"
        Me.lbl_INA237TempSensorMeasAlarm.Size = New System.Drawing.Size(80, 5)
        Me.lbl_INA237TempSensorMeasAlarm.TabIndex = 528
        Me.lbl_INA237TempSensorMeasAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_INA237TempSensorMeasValue
        '
        Me.lbl_INA237TempSensorMeasValue.BackColor = System.Drawing.Color.Beige
        Me.lbl_INA237TempSensorMeasValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_INA237TempSensorMeasValue.Location = New System.Drawing.Point(653, 82)
        Me.lbl_INA237TempSensorMeasValue.Name = "lbl_INA237TempSensorMeasValue"
        Me.lbl_INA237TempSensorMeasValue.Size = New System.Drawing.Size(80, 20)
        Me.lbl_INA237TempSensorMeasValue.TabIndex = 528
        Me.lbl_INA237TempSensorMeasValue.Text = "- - -"
        Me.lbl_INA237TempSensorMeasValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TabEnvironment_SelectedCorrFactor
        '
        Me.lbl_TabEnvironment_SelectedCorrFactor.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_TabEnvironment_SelectedCorrFactor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TabEnvironment_SelectedCorrFactor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TabEnvironment_SelectedCorrFactor.Location = New System.Drawing.Point(12, 374)
        Me.lbl_TabEnvironment_SelectedCorrFactor.Name = "lbl_TabEnvironment_SelectedCorrFactor"
        Me.lbl_TabEnvironment_SelectedCorrFactor.Size = New System.Drawing.Size(183, 19)
        Me.lbl_TabEnvironment_SelectedCorrFactor.TabIndex = 527
        Me.lbl_TabEnvironment_SelectedCorrFactor.Text = "- - -"
        Me.lbl_TabEnvironment_SelectedCorrFactor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_INA237TempSensSettings
        '
        Me.lbl_INA237TempSensSettings.AutoSize = True
        Me.lbl_INA237TempSensSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_INA237TempSensSettings.Location = New System.Drawing.Point(468, 443)
        Me.lbl_INA237TempSensSettings.Name = "lbl_INA237TempSensSettings"
        Me.lbl_INA237TempSensSettings.Size = New System.Drawing.Size(160, 13)
        Me.lbl_INA237TempSensSettings.TabIndex = 523
        Me.lbl_INA237TempSensSettings.Text = "Temperatur sensor settings"
        Me.lbl_INA237TempSensSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CorrFator
        '
        Me.lbl_CorrFator.AutoSize = True
        Me.lbl_CorrFator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CorrFator.Location = New System.Drawing.Point(10, 352)
        Me.lbl_CorrFator.Name = "lbl_CorrFator"
        Me.lbl_CorrFator.Size = New System.Drawing.Size(102, 13)
        Me.lbl_CorrFator.TabIndex = 523
        Me.lbl_CorrFator.Text = "Correction factor"
        Me.lbl_CorrFator.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(823, 180)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_USIInHighspeed.TabIndex = 520
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(823, 132)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ModuleReady.TabIndex = 519
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Errors
        '
        Me.lbl_Errors.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_Errors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Errors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Errors.Location = New System.Drawing.Point(823, 237)
        Me.lbl_Errors.Name = "lbl_Errors"
        Me.lbl_Errors.Size = New System.Drawing.Size(150, 15)
        Me.lbl_Errors.TabIndex = 515
        Me.lbl_Errors.Text = "- - -"
        Me.lbl_Errors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Parameters
        '
        Me.lbl_Parameters.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_Parameters.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Parameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Parameters.Location = New System.Drawing.Point(823, 116)
        Me.lbl_Parameters.Name = "lbl_Parameters"
        Me.lbl_Parameters.Size = New System.Drawing.Size(150, 15)
        Me.lbl_Parameters.TabIndex = 515
        Me.lbl_Parameters.Text = "- - -"
        Me.lbl_Parameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Warnings
        '
        Me.lbl_Warnings.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_Warnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Warnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Warnings.Location = New System.Drawing.Point(823, 222)
        Me.lbl_Warnings.Name = "lbl_Warnings"
        Me.lbl_Warnings.Size = New System.Drawing.Size(150, 15)
        Me.lbl_Warnings.TabIndex = 515
        Me.lbl_Warnings.Text = "- - -"
        Me.lbl_Warnings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSum
        '
        Me.lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_CheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSum.Location = New System.Drawing.Point(823, 164)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(150, 15)
        Me.lbl_CheckSum.TabIndex = 514
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Interlocks
        '
        Me.lbl_Interlocks.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_Interlocks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Interlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Interlocks.Location = New System.Drawing.Point(823, 148)
        Me.lbl_Interlocks.Name = "lbl_Interlocks"
        Me.lbl_Interlocks.Size = New System.Drawing.Size(150, 15)
        Me.lbl_Interlocks.TabIndex = 513
        Me.lbl_Interlocks.Text = "- - -"
        Me.lbl_Interlocks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status.Location = New System.Drawing.Point(820, 100)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Status.TabIndex = 511
        Me.lbl_Status.Text = "Status"
        '
        'lbl_Environment_Status
        '
        Me.lbl_Environment_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Status.Location = New System.Drawing.Point(816, 107)
        Me.lbl_Environment_Status.Name = "lbl_Environment_Status"
        Me.lbl_Environment_Status.Size = New System.Drawing.Size(163, 166)
        Me.lbl_Environment_Status.TabIndex = 521
        '
        'lbl_INA237TempSensThresholdValueUnit
        '
        Me.lbl_INA237TempSensThresholdValueUnit.AutoSize = True
        Me.lbl_INA237TempSensThresholdValueUnit.Location = New System.Drawing.Point(612, 467)
        Me.lbl_INA237TempSensThresholdValueUnit.Name = "lbl_INA237TempSensThresholdValueUnit"
        Me.lbl_INA237TempSensThresholdValueUnit.Size = New System.Drawing.Size(18, 13)
        Me.lbl_INA237TempSensThresholdValueUnit.TabIndex = 1
        Me.lbl_INA237TempSensThresholdValueUnit.Text = "°C"
        Me.lbl_INA237TempSensThresholdValueUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_INA237TempSensThresholdValue
        '
        Me.lbl_INA237TempSensThresholdValue.AutoSize = True
        Me.lbl_INA237TempSensThresholdValue.Location = New System.Drawing.Point(468, 466)
        Me.lbl_INA237TempSensThresholdValue.Name = "lbl_INA237TempSensThresholdValue"
        Me.lbl_INA237TempSensThresholdValue.Size = New System.Drawing.Size(54, 13)
        Me.lbl_INA237TempSensThresholdValue.TabIndex = 1
        Me.lbl_INA237TempSensThresholdValue.Text = "Threshold"
        Me.lbl_INA237TempSensThresholdValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorThreshold
        '
        Me.lbl_ComparatorThreshold.AutoSize = True
        Me.lbl_ComparatorThreshold.Location = New System.Drawing.Point(6, 160)
        Me.lbl_ComparatorThreshold.Name = "lbl_ComparatorThreshold"
        Me.lbl_ComparatorThreshold.Size = New System.Drawing.Size(54, 13)
        Me.lbl_ComparatorThreshold.TabIndex = 1
        Me.lbl_ComparatorThreshold.Text = "Threshold"
        Me.lbl_ComparatorThreshold.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparators
        '
        Me.lbl_Comparators.AutoSize = True
        Me.lbl_Comparators.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparators.Location = New System.Drawing.Point(5, 143)
        Me.lbl_Comparators.Name = "lbl_Comparators"
        Me.lbl_Comparators.Size = New System.Drawing.Size(77, 13)
        Me.lbl_Comparators.TabIndex = 287
        Me.lbl_Comparators.Text = "Comparators"
        Me.lbl_Comparators.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ModuleSerialNumber
        '
        Me.lbl_ModuleSerialNumber.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleSerialNumber.Location = New System.Drawing.Point(823, 65)
        Me.lbl_ModuleSerialNumber.Name = "lbl_ModuleSerialNumber"
        Me.lbl_ModuleSerialNumber.Size = New System.Drawing.Size(150, 20)
        Me.lbl_ModuleSerialNumber.TabIndex = 285
        Me.lbl_ModuleSerialNumber.Text = "- - -"
        Me.lbl_ModuleSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleSerialNumberHeadline
        '
        Me.lbl_ModuleSerialNumberHeadline.AutoSize = True
        Me.lbl_ModuleSerialNumberHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleSerialNumberHeadline.Location = New System.Drawing.Point(820, 49)
        Me.lbl_ModuleSerialNumberHeadline.Name = "lbl_ModuleSerialNumberHeadline"
        Me.lbl_ModuleSerialNumberHeadline.Size = New System.Drawing.Size(127, 13)
        Me.lbl_ModuleSerialNumberHeadline.TabIndex = 284
        Me.lbl_ModuleSerialNumberHeadline.Text = "Module serial number"
        '
        'lbl_CompNegFiltered
        '
        Me.lbl_CompNegFiltered.BackColor = System.Drawing.Color.FromArgb(255, 192, 128)
        Me.lbl_CompNegFiltered.Location = New System.Drawing.Point(182, 278)
        Me.lbl_CompNegFiltered.Name = "lbl_CompNegFiltered"
        Me.lbl_CompNegFiltered.Size = New System.Drawing.Size(62, 15)
        Me.lbl_CompNegFiltered.TabIndex = 282
        Me.lbl_CompNegFiltered.Text = "neg. filtered"
        Me.lbl_CompNegFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CompPosFiltered
        '
        Me.lbl_CompPosFiltered.BackColor = System.Drawing.Color.FromArgb(255, 192, 128)
        Me.lbl_CompPosFiltered.Location = New System.Drawing.Point(182, 210)
        Me.lbl_CompPosFiltered.Name = "lbl_CompPosFiltered"
        Me.lbl_CompPosFiltered.Size = New System.Drawing.Size(62, 15)
        Me.lbl_CompPosFiltered.TabIndex = 282
        Me.lbl_CompPosFiltered.Text = "pos. filtered"
        Me.lbl_CompPosFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CompNegUnfiltered
        '
        Me.lbl_CompNegUnfiltered.BackColor = System.Drawing.Color.FromArgb(255, 192, 128)
        Me.lbl_CompNegUnfiltered.Location = New System.Drawing.Point(182, 244)
        Me.lbl_CompNegUnfiltered.Name = "lbl_CompNegUnfiltered"
        Me.lbl_CompNegUnfiltered.Size = New System.Drawing.Size(62, 15)
        Me.lbl_CompNegUnfiltered.TabIndex = 282
        Me.lbl_CompNegUnfiltered.Text = "neg."
        Me.lbl_CompNegUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CompPosUnfiltered
        '
        Me.lbl_CompPosUnfiltered.BackColor = System.Drawing.Color.FromArgb(255, 192, 128)
        Me.lbl_CompPosUnfiltered.Location = New System.Drawing.Point(182, 176)
        Me.lbl_CompPosUnfiltered.Name = "lbl_CompPosUnfiltered"
        Me.lbl_CompPosUnfiltered.Size = New System.Drawing.Size(62, 15)
        Me.lbl_CompPosUnfiltered.TabIndex = 282
        Me.lbl_CompPosUnfiltered.Text = "pos."
        Me.lbl_CompPosUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.AutoSize = True
        Me.lbl_ModuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleName.Location = New System.Drawing.Point(820, 6)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ModuleName.TabIndex = 41
        Me.lbl_ModuleName.Text = "Module name"
        '
        'tbo_INA237TempSensThresholdValue
        '
        Me.tbo_INA237TempSensThresholdValue.Location = New System.Drawing.Point(528, 463)
        Me.tbo_INA237TempSensThresholdValue.Name = "tbo_INA237TempSensThresholdValue"
        Me.tbo_INA237TempSensThresholdValue.Size = New System.Drawing.Size(84, 20)
        Me.tbo_INA237TempSensThresholdValue.TabIndex = 40
        Me.tbo_INA237TempSensThresholdValue.Text = "0"
        Me.tbo_INA237TempSensThresholdValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(823, 19)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(150, 20)
        Me.tbo_ModuleName.TabIndex = 40
        Me.tbo_ModuleName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(816, 449)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(163, 69)
        Me.chk_EnvironmentLiveView.TabIndex = 39
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(816, 524)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(164, 65)
        Me.chk_AddConfigurationToParameters.TabIndex = 31
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'lbl_MeasuredADCValue
        '
        Me.lbl_MeasuredADCValue.AutoSize = True
        Me.lbl_MeasuredADCValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MeasuredADCValue.Location = New System.Drawing.Point(5, 6)
        Me.lbl_MeasuredADCValue.Name = "lbl_MeasuredADCValue"
        Me.lbl_MeasuredADCValue.Size = New System.Drawing.Size(127, 13)
        Me.lbl_MeasuredADCValue.TabIndex = 30
        Me.lbl_MeasuredADCValue.Text = "Measured ADC Value"
        Me.lbl_MeasuredADCValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Environment_ActualValueADC
        '
        Me.lbl_Environment_ActualValueADC.BackColor = System.Drawing.Color.White
        Me.lbl_Environment_ActualValueADC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Environment_ActualValueADC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Environment_ActualValueADC.Location = New System.Drawing.Point(8, 26)
        Me.lbl_Environment_ActualValueADC.Name = "lbl_Environment_ActualValueADC"
        Me.lbl_Environment_ActualValueADC.Size = New System.Drawing.Size(161, 32)
        Me.lbl_Environment_ActualValueADC.TabIndex = 29
        Me.lbl_Environment_ActualValueADC.Text = "0,00000V"
        Me.lbl_Environment_ActualValueADC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Environment_ThresholdPosUnfiltered
        '
        Me.lbl_Environment_ThresholdPosUnfiltered.BackColor = System.Drawing.Color.White
        Me.lbl_Environment_ThresholdPosUnfiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Environment_ThresholdPosUnfiltered.Location = New System.Drawing.Point(8, 173)
        Me.lbl_Environment_ThresholdPosUnfiltered.Name = "lbl_Environment_ThresholdPosUnfiltered"
        Me.lbl_Environment_ThresholdPosUnfiltered.Size = New System.Drawing.Size(74, 20)
        Me.lbl_Environment_ThresholdPosUnfiltered.TabIndex = 0
        Me.lbl_Environment_ThresholdPosUnfiltered.Text = "- - -"
        Me.lbl_Environment_ThresholdPosUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Environment_InputVoltagePosUnfiltered
        '
        Me.lbl_Environment_InputVoltagePosUnfiltered.BackColor = System.Drawing.Color.White
        Me.lbl_Environment_InputVoltagePosUnfiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Environment_InputVoltagePosUnfiltered.Location = New System.Drawing.Point(90, 173)
        Me.lbl_Environment_InputVoltagePosUnfiltered.Name = "lbl_Environment_InputVoltagePosUnfiltered"
        Me.lbl_Environment_InputVoltagePosUnfiltered.Size = New System.Drawing.Size(79, 20)
        Me.lbl_Environment_InputVoltagePosUnfiltered.TabIndex = 0
        Me.lbl_Environment_InputVoltagePosUnfiltered.Text = "- - -"
        Me.lbl_Environment_InputVoltagePosUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Environment_ThresholdPosFiltered
        '
        Me.lbl_Environment_ThresholdPosFiltered.BackColor = System.Drawing.Color.White
        Me.lbl_Environment_ThresholdPosFiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Environment_ThresholdPosFiltered.Location = New System.Drawing.Point(8, 207)
        Me.lbl_Environment_ThresholdPosFiltered.Name = "lbl_Environment_ThresholdPosFiltered"
        Me.lbl_Environment_ThresholdPosFiltered.Size = New System.Drawing.Size(74, 20)
        Me.lbl_Environment_ThresholdPosFiltered.TabIndex = 0
        Me.lbl_Environment_ThresholdPosFiltered.Text = "- - -"
        Me.lbl_Environment_ThresholdPosFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Environment_InputValuePosFiltered
        '
        Me.lbl_Environment_InputValuePosFiltered.BackColor = System.Drawing.Color.White
        Me.lbl_Environment_InputValuePosFiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Environment_InputValuePosFiltered.Location = New System.Drawing.Point(90, 207)
        Me.lbl_Environment_InputValuePosFiltered.Name = "lbl_Environment_InputValuePosFiltered"
        Me.lbl_Environment_InputValuePosFiltered.Size = New System.Drawing.Size(79, 20)
        Me.lbl_Environment_InputValuePosFiltered.TabIndex = 0
        Me.lbl_Environment_InputValuePosFiltered.Text = "- - -"
        Me.lbl_Environment_InputValuePosFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Environment_ThresholdNegUnfiltered
        '
        Me.lbl_Environment_ThresholdNegUnfiltered.BackColor = System.Drawing.Color.White
        Me.lbl_Environment_ThresholdNegUnfiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Environment_ThresholdNegUnfiltered.Location = New System.Drawing.Point(8, 241)
        Me.lbl_Environment_ThresholdNegUnfiltered.Name = "lbl_Environment_ThresholdNegUnfiltered"
        Me.lbl_Environment_ThresholdNegUnfiltered.Size = New System.Drawing.Size(74, 20)
        Me.lbl_Environment_ThresholdNegUnfiltered.TabIndex = 0
        Me.lbl_Environment_ThresholdNegUnfiltered.Text = "- - -"
        Me.lbl_Environment_ThresholdNegUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TabEnvironmentADCTemperatureValue
        '
        Me.lbl_TabEnvironmentADCTemperatureValue.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_TabEnvironmentADCTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TabEnvironmentADCTemperatureValue.Location = New System.Drawing.Point(494, 253)
        Me.lbl_TabEnvironmentADCTemperatureValue.Name = "lbl_TabEnvironmentADCTemperatureValue"
        Me.lbl_TabEnvironmentADCTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_TabEnvironmentADCTemperatureValue.TabIndex = 0
        Me.lbl_TabEnvironmentADCTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Environment_InputValueNegUnfiltered
        '
        Me.lbl_Environment_InputValueNegUnfiltered.BackColor = System.Drawing.Color.White
        Me.lbl_Environment_InputValueNegUnfiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Environment_InputValueNegUnfiltered.Location = New System.Drawing.Point(90, 241)
        Me.lbl_Environment_InputValueNegUnfiltered.Name = "lbl_Environment_InputValueNegUnfiltered"
        Me.lbl_Environment_InputValueNegUnfiltered.Size = New System.Drawing.Size(79, 20)
        Me.lbl_Environment_InputValueNegUnfiltered.TabIndex = 0
        Me.lbl_Environment_InputValueNegUnfiltered.Text = "- - -"
        Me.lbl_Environment_InputValueNegUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Environment_ThresholdNegFiltered
        '
        Me.lbl_Environment_ThresholdNegFiltered.BackColor = System.Drawing.Color.White
        Me.lbl_Environment_ThresholdNegFiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Environment_ThresholdNegFiltered.Location = New System.Drawing.Point(8, 275)
        Me.lbl_Environment_ThresholdNegFiltered.Name = "lbl_Environment_ThresholdNegFiltered"
        Me.lbl_Environment_ThresholdNegFiltered.Size = New System.Drawing.Size(74, 20)
        Me.lbl_Environment_ThresholdNegFiltered.TabIndex = 0
        Me.lbl_Environment_ThresholdNegFiltered.Text = "- - -"
        Me.lbl_Environment_ThresholdNegFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Environment_InputValueNegFiltered
        '
        Me.lbl_Environment_InputValueNegFiltered.BackColor = System.Drawing.Color.White
        Me.lbl_Environment_InputValueNegFiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Environment_InputValueNegFiltered.Location = New System.Drawing.Point(90, 275)
        Me.lbl_Environment_InputValueNegFiltered.Name = "lbl_Environment_InputValueNegFiltered"
        Me.lbl_Environment_InputValueNegFiltered.Size = New System.Drawing.Size(79, 20)
        Me.lbl_Environment_InputValueNegFiltered.TabIndex = 0
        Me.lbl_Environment_InputValueNegFiltered.Text = "- - -"
        Me.lbl_Environment_InputValueNegFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources._ADC_Class2_FG660_424
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(233, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(570, 420)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'lbl_ComparatorInputVoltage
        '
        Me.lbl_ComparatorInputVoltage.Location = New System.Drawing.Point(88, 160)
        Me.lbl_ComparatorInputVoltage.Name = "lbl_ComparatorInputVoltage"
        Me.lbl_ComparatorInputVoltage.Size = New System.Drawing.Size(70, 13)
        Me.lbl_ComparatorInputVoltage.TabIndex = 1
        Me.lbl_ComparatorInputVoltage.Text = "Input voltage"
        Me.lbl_ComparatorInputVoltage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Environment_ADCValue
        '
        Me.lbl_Environment_ADCValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ADCValue.Location = New System.Drawing.Point(2, 12)
        Me.lbl_Environment_ADCValue.Name = "lbl_Environment_ADCValue"
        Me.lbl_Environment_ADCValue.Size = New System.Drawing.Size(174, 50)
        Me.lbl_Environment_ADCValue.TabIndex = 505
        '
        'lbl_INA237TempSensSettings_Line
        '
        Me.lbl_INA237TempSensSettings_Line.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_INA237TempSensSettings_Line.Location = New System.Drawing.Point(465, 449)
        Me.lbl_INA237TempSensSettings_Line.Name = "lbl_INA237TempSensSettings_Line"
        Me.lbl_INA237TempSensSettings_Line.Size = New System.Drawing.Size(268, 69)
        Me.lbl_INA237TempSensSettings_Line.TabIndex = 506
        '
        'lbl_CorrFatorRect
        '
        Me.lbl_CorrFatorRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CorrFatorRect.Location = New System.Drawing.Point(7, 358)
        Me.lbl_CorrFatorRect.Name = "lbl_CorrFatorRect"
        Me.lbl_CorrFatorRect.Size = New System.Drawing.Size(194, 73)
        Me.lbl_CorrFatorRect.TabIndex = 506
        '
        'lbl_Environment_Comparator
        '
        Me.lbl_Environment_Comparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Comparator.Location = New System.Drawing.Point(2, 149)
        Me.lbl_Environment_Comparator.Name = "lbl_Environment_Comparator"
        Me.lbl_Environment_Comparator.Size = New System.Drawing.Size(174, 156)
        Me.lbl_Environment_Comparator.TabIndex = 506
        '
        'lbl_Environment_ModuleName
        '
        Me.lbl_Environment_ModuleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleName.Location = New System.Drawing.Point(816, 12)
        Me.lbl_Environment_ModuleName.Name = "lbl_Environment_ModuleName"
        Me.lbl_Environment_ModuleName.Size = New System.Drawing.Size(163, 32)
        Me.lbl_Environment_ModuleName.TabIndex = 509
        '
        'lbl_Environment_ModuleSerialNumber
        '
        Me.lbl_Environment_ModuleSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleSerialNumber.Location = New System.Drawing.Point(816, 57)
        Me.lbl_Environment_ModuleSerialNumber.Name = "lbl_Environment_ModuleSerialNumber"
        Me.lbl_Environment_ModuleSerialNumber.Size = New System.Drawing.Size(163, 34)
        Me.lbl_Environment_ModuleSerialNumber.TabIndex = 510
        '
        'ADCTabControl
        '
        Me.ADCTabControl.Controls.Add(Me.TabEnvironmentData)
        Me.ADCTabControl.Controls.Add(Me.TabInterlockConfiguration)
        Me.ADCTabControl.Controls.Add(Me.TabSerialCom)
        Me.ADCTabControl.Controls.Add(Me.TabTemperatureControl)
        Me.ADCTabControl.Controls.Add(Me.TabDatalogger)
        Me.ADCTabControl.Controls.Add(Me.TabDataStorage)
        Me.ADCTabControl.Controls.Add(Me.TabRedundantDCCT)
        Me.ADCTabControl.Controls.Add(Me.TabCalibration)
        Me.ADCTabControl.Location = New System.Drawing.Point(12, 12)
        Me.ADCTabControl.Name = "ADCTabControl"
        Me.ADCTabControl.SelectedIndex = 0
        Me.ADCTabControl.Size = New System.Drawing.Size(1001, 622)
        Me.ADCTabControl.TabIndex = 114
        '
        'TabSerialCom
        '
        Me.TabSerialCom.BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
        Me.TabSerialCom.Controls.Add(Me.UserControl_SerialCom_2x)
        Me.TabSerialCom.Location = New System.Drawing.Point(4, 22)
        Me.TabSerialCom.Name = "TabSerialCom"
        Me.TabSerialCom.Size = New System.Drawing.Size(993, 596)
        Me.TabSerialCom.TabIndex = 5
        Me.TabSerialCom.Text = "Serial com"
        '
        'UserControl_SerialCom_2x
        '
        Me.UserControl_SerialCom_2x.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_SerialCom_2x.Name = "UserControl_SerialCom_2x"
        Me.UserControl_SerialCom_2x.Size = New System.Drawing.Size(828, 306)
        Me.UserControl_SerialCom_2x.TabIndex = 0
        '
        'TabDatalogger
        '
        Me.TabDatalogger.BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
        Me.TabDatalogger.Controls.Add(Me.UserControl_DataLogger)
        Me.TabDatalogger.Location = New System.Drawing.Point(4, 22)
        Me.TabDatalogger.Name = "TabDatalogger"
        Me.TabDatalogger.Size = New System.Drawing.Size(993, 596)
        Me.TabDatalogger.TabIndex = 4
        Me.TabDatalogger.Text = "Data logger"
        '
        'UserControl_DataLogger
        '
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.UserControl_DataLogger.Size = New System.Drawing.Size(585, 584)
        Me.UserControl_DataLogger.TabIndex = 0
        '
        'TabDataStorage
        '
        Me.TabDataStorage.BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
        Me.TabDataStorage.Controls.Add(Me.UserControl_DataStorage)
        Me.TabDataStorage.Location = New System.Drawing.Point(4, 22)
        Me.TabDataStorage.Name = "TabDataStorage"
        Me.TabDataStorage.Size = New System.Drawing.Size(993, 596)
        Me.TabDataStorage.TabIndex = 6
        Me.TabDataStorage.Text = "Data storage"
        '
        'UserControl_DataStorage
        '
        Me.UserControl_DataStorage.Location = New System.Drawing.Point(1, 1)
        Me.UserControl_DataStorage.Name = "UserControl_DataStorage"
        Me.UserControl_DataStorage.Size = New System.Drawing.Size(990, 520)
        Me.UserControl_DataStorage.TabIndex = 0
        '
        'TabRedundantDCCT
        '
        Me.TabRedundantDCCT.BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
        Me.TabRedundantDCCT.Controls.Add(Me.cbo_DataSource_Difference_Calculator_Redundant)
        Me.TabRedundantDCCT.Controls.Add(Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM)
        Me.TabRedundantDCCT.Controls.Add(Me.chk_RedundantDCCTLiveView)
        Me.TabRedundantDCCT.Controls.Add(Me.cc_Redundant_DCCT_Thrs)
        Me.TabRedundantDCCT.Controls.Add(Me.rdo_RedundantDCCT)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_DeltaAct)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_DeltaAct_Desc)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_FSP085)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_FSP084)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_FSP083)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_DataSource_Difference_Calculator_Redundant_Check)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_Redundant_DCCT_Status_Headline)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_RedundantDCCTSettings_Headline)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_Redundant_DCCT_Status_Rect)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_RedundantDCCTSettings_Rect)
        Me.TabRedundantDCCT.Location = New System.Drawing.Point(4, 22)
        Me.TabRedundantDCCT.Name = "TabRedundantDCCT"
        Me.TabRedundantDCCT.Size = New System.Drawing.Size(993, 596)
        Me.TabRedundantDCCT.TabIndex = 7
        Me.TabRedundantDCCT.Text = "Redundant DCCT"
        '
        'cbo_DataSource_Difference_Calculator_Redundant
        '
        Me.cbo_DataSource_Difference_Calculator_Redundant.FormattingEnabled = True
        Me.cbo_DataSource_Difference_Calculator_Redundant.Location = New System.Drawing.Point(283, 57)
        Me.cbo_DataSource_Difference_Calculator_Redundant.Name = "cbo_DataSource_Difference_Calculator_Redundant"
        Me.cbo_DataSource_Difference_Calculator_Redundant.Size = New System.Drawing.Size(153, 21)
        Me.cbo_DataSource_Difference_Calculator_Redundant.TabIndex = 527
        '
        'btn_WriteRedundantDCCTSettingsIntoModuleRAM
        '
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM.Location = New System.Drawing.Point(283, 91)
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM.Name = "btn_WriteRedundantDCCTSettingsIntoModuleRAM"
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM.Size = New System.Drawing.Size(153, 37)
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM.TabIndex = 526
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM.Text = "Write Redundant DCCT settings into module RAM"
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'chk_RedundantDCCTLiveView
        '
        Me.chk_RedundantDCCTLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_RedundantDCCTLiveView.Location = New System.Drawing.Point(585, 91)
        Me.chk_RedundantDCCTLiveView.Name = "chk_RedundantDCCTLiveView"
        Me.chk_RedundantDCCTLiveView.Size = New System.Drawing.Size(163, 37)
        Me.chk_RedundantDCCTLiveView.TabIndex = 525
        Me.chk_RedundantDCCTLiveView.Text = "Live View"
        Me.chk_RedundantDCCTLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_RedundantDCCTLiveView.UseVisualStyleBackColor = True
        '
        'cc_Redundant_DCCT_Thrs
        '
        Me.cc_Redundant_DCCT_Thrs.Location = New System.Drawing.Point(8, 25)
        Me.cc_Redundant_DCCT_Thrs.Name = "cc_Redundant_DCCT_Thrs"
        Me.cc_Redundant_DCCT_Thrs.pbchk_ComparatorActivated = True
        Me.cc_Redundant_DCCT_Thrs.pbDetectUserChangedControlSettingsEnabled = False
        Me.cc_Redundant_DCCT_Thrs.pbUserChangedControlSettings = False
        Me.cc_Redundant_DCCT_Thrs.pdComparatorOffThreshold = 0.0R
        Me.cc_Redundant_DCCT_Thrs.pdComparatorOnThreshold = 0.0R
        Me.cc_Redundant_DCCT_Thrs.pdMaxVoltValue = 11.0R
        Me.cc_Redundant_DCCT_Thrs.pdMinVoltValue = -11.0R
        Me.cc_Redundant_DCCT_Thrs.piControlFrameColorForLiveView = 0
        Me.cc_Redundant_DCCT_Thrs.piControlSizeWidthWhenControlExpanded = 200
        Me.cc_Redundant_DCCT_Thrs.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 200
        Me.cc_Redundant_DCCT_Thrs.psComparatorOffThresholdLabelText = "Off thresh."
        Me.cc_Redundant_DCCT_Thrs.psComparatorOnThresholdLabelText = "On thresh."
        Me.cc_Redundant_DCCT_Thrs.psControlName = "Redundant DCCT Thresholds"
        Me.cc_Redundant_DCCT_Thrs.Size = New System.Drawing.Size(200, 25)
        Me.cc_Redundant_DCCT_Thrs.TabIndex = 524
        '
        'rdo_RedundantDCCT
        '
        Me.rdo_RedundantDCCT.AutoSize = True
        Me.rdo_RedundantDCCT.Checked = True
        Me.rdo_RedundantDCCT.Enabled = False
        Me.rdo_RedundantDCCT.Location = New System.Drawing.Point(473, 49)
        Me.rdo_RedundantDCCT.Name = "rdo_RedundantDCCT"
        Me.rdo_RedundantDCCT.Size = New System.Drawing.Size(113, 17)
        Me.rdo_RedundantDCCT.TabIndex = 523
        Me.rdo_RedundantDCCT.TabStop = True
        Me.rdo_RedundantDCCT.Text = "Redundant DCCT "
        Me.rdo_RedundantDCCT.UseVisualStyleBackColor = True
        '
        'lbl_DeltaAct
        '
        Me.lbl_DeltaAct.BackColor = System.Drawing.Color.White
        Me.lbl_DeltaAct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DeltaAct.Location = New System.Drawing.Point(524, 25)
        Me.lbl_DeltaAct.Name = "lbl_DeltaAct"
        Me.lbl_DeltaAct.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DeltaAct.TabIndex = 522
        Me.lbl_DeltaAct.Text = "- - -"
        Me.lbl_DeltaAct.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DeltaAct_Desc
        '
        Me.lbl_DeltaAct_Desc.AutoSize = True
        Me.lbl_DeltaAct_Desc.Location = New System.Drawing.Point(470, 29)
        Me.lbl_DeltaAct_Desc.Name = "lbl_DeltaAct_Desc"
        Me.lbl_DeltaAct_Desc.Size = New System.Drawing.Size(48, 13)
        Me.lbl_DeltaAct_Desc.TabIndex = 521
        Me.lbl_DeltaAct_Desc.Text = "DeltaAct"
        '
        'lbl_FSP085
        '
        Me.lbl_FSP085.AutoSize = True
        Me.lbl_FSP085.Location = New System.Drawing.Point(663, 51)
        Me.lbl_FSP085.Name = "lbl_FSP085"
        Me.lbl_FSP085.Size = New System.Drawing.Size(45, 13)
        Me.lbl_FSP085.TabIndex = 519
        Me.lbl_FSP085.Text = "FSP085"
        '
        'lbl_FSP084
        '
        Me.lbl_FSP084.AutoSize = True
        Me.lbl_FSP084.Location = New System.Drawing.Point(345, 32)
        Me.lbl_FSP084.Name = "lbl_FSP084"
        Me.lbl_FSP084.Size = New System.Drawing.Size(45, 13)
        Me.lbl_FSP084.TabIndex = 519
        Me.lbl_FSP084.Text = "FSP084"
        '
        'lbl_FSP083
        '
        Me.lbl_FSP083.AutoSize = True
        Me.lbl_FSP083.Location = New System.Drawing.Point(294, 32)
        Me.lbl_FSP083.Name = "lbl_FSP083"
        Me.lbl_FSP083.Size = New System.Drawing.Size(45, 13)
        Me.lbl_FSP083.TabIndex = 519
        Me.lbl_FSP083.Text = "FSP083"
        '
        'lbl_DataSource_Difference_Calculator_Redundant_Check
        '
        Me.lbl_DataSource_Difference_Calculator_Redundant_Check.AutoSize = True
        Me.lbl_DataSource_Difference_Calculator_Redundant_Check.Location = New System.Drawing.Point(5, 60)
        Me.lbl_DataSource_Difference_Calculator_Redundant_Check.Name = "lbl_DataSource_Difference_Calculator_Redundant_Check"
        Me.lbl_DataSource_Difference_Calculator_Redundant_Check.Size = New System.Drawing.Size(272, 13)
        Me.lbl_DataSource_Difference_Calculator_Redundant_Check.TabIndex = 519
        Me.lbl_DataSource_Difference_Calculator_Redundant_Check.Text = "Data source for Redundant Check Difference Calculator"
        '
        'lbl_Redundant_DCCT_Status_Headline
        '
        Me.lbl_Redundant_DCCT_Status_Headline.AutoSize = True
        Me.lbl_Redundant_DCCT_Status_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Redundant_DCCT_Status_Headline.Location = New System.Drawing.Point(470, 7)
        Me.lbl_Redundant_DCCT_Status_Headline.Name = "lbl_Redundant_DCCT_Status_Headline"
        Me.lbl_Redundant_DCCT_Status_Headline.Size = New System.Drawing.Size(144, 13)
        Me.lbl_Redundant_DCCT_Status_Headline.TabIndex = 514
        Me.lbl_Redundant_DCCT_Status_Headline.Text = "Redundant DCCT status"
        '
        'lbl_RedundantDCCTSettings_Headline
        '
        Me.lbl_RedundantDCCTSettings_Headline.AutoSize = True
        Me.lbl_RedundantDCCTSettings_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RedundantDCCTSettings_Headline.Location = New System.Drawing.Point(5, 7)
        Me.lbl_RedundantDCCTSettings_Headline.Name = "lbl_RedundantDCCTSettings_Headline"
        Me.lbl_RedundantDCCTSettings_Headline.Size = New System.Drawing.Size(154, 13)
        Me.lbl_RedundantDCCTSettings_Headline.TabIndex = 514
        Me.lbl_RedundantDCCTSettings_Headline.Text = "Redundant DCCT settings"
        '
        'lbl_Redundant_DCCT_Status_Rect
        '
        Me.lbl_Redundant_DCCT_Status_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Redundant_DCCT_Status_Rect.Location = New System.Drawing.Point(466, 12)
        Me.lbl_Redundant_DCCT_Status_Rect.Name = "lbl_Redundant_DCCT_Status_Rect"
        Me.lbl_Redundant_DCCT_Status_Rect.Size = New System.Drawing.Size(291, 121)
        Me.lbl_Redundant_DCCT_Status_Rect.TabIndex = 515
        '
        'lbl_RedundantDCCTSettings_Rect
        '
        Me.lbl_RedundantDCCTSettings_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RedundantDCCTSettings_Rect.Location = New System.Drawing.Point(2, 12)
        Me.lbl_RedundantDCCTSettings_Rect.Name = "lbl_RedundantDCCTSettings_Rect"
        Me.lbl_RedundantDCCTSettings_Rect.Size = New System.Drawing.Size(444, 121)
        Me.lbl_RedundantDCCTSettings_Rect.TabIndex = 515
        '
        'frm_ADC_24Bits_Class2_7_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(211, 225, 250)
        Me.ClientSize = New System.Drawing.Size(1025, 646)
        Me.Controls.Add(Me.ADCTabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_ADC_24Bits_Class2_7_2"
        Me.ShowInTaskbar = False
        Me.Text = "ADC 24 Bits Class2"
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabTemperatureControl.ResumeLayout(False)
        Me.TabTemperatureControl.PerformLayout()
        Me.TabCalibration.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ADCTabControl.ResumeLayout(False)
        Me.TabSerialCom.ResumeLayout(False)
        Me.TabDatalogger.ResumeLayout(False)
        Me.TabDataStorage.ResumeLayout(False)
        Me.TabRedundantDCCT.ResumeLayout(False)
        Me.TabRedundantDCCT.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TimerXXXms As System.Windows.Forms.Timer
    Friend WithEvents components As System.ComponentModel.IContainer
    Friend WithEvents TabInterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents InterlocklistControlVII_7_1 As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents btn_WriteInterlockSettingsIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents TabTemperatureControl As System.Windows.Forms.TabPage
    Friend WithEvents tbo_SetValue_A As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SetValueA As System.Windows.Forms.Label
    Friend WithEvents PiControllerControl As ACU_Controls.PIControllerControl
    Friend WithEvents chk_TemperaturesLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents zgc As ZedGraph.ZedGraphControl
    Friend WithEvents lbl_TempControl_PI_Controller_PI_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_PI_Controller_I_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_PI_Controller_P_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_Difference As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_SetValue As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_ActValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Values_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerOutputs_Headline As System.Windows.Forms.Label
    Friend WithEvents btn_ReadTempContrPIConfiguration As System.Windows.Forms.Button
    Friend WithEvents lbl_PI As System.Windows.Forms.Label
    Friend WithEvents lbl_I As System.Windows.Forms.Label
    Friend WithEvents lbl_Difference As System.Windows.Forms.Label
    Friend WithEvents lbl_P As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btn_SetTempContrPIConfiguration As System.Windows.Forms.Button
    Friend WithEvents lbl_SetValueA_C As System.Windows.Forms.Label
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents lbl_Settings_Headline As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Values_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerOutputs_Rect As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Settings_Rect As System.Windows.Forms.Label
    Friend WithEvents TabCalibration As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_ADCCalibration_24Bits As Power_Config_Advanced.uc_ADCCalibration_24Bits
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    Friend WithEvents mux_CorrFactorSelector As ACU_Controls.MuxControl
    Friend WithEvents lbl_DCCTTemeprature_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_DCCT As System.Windows.Forms.Label
    Friend WithEvents tbo_DCCTSerialNumberExpected As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DCCTTemperature As System.Windows.Forms.Label
    Friend WithEvents tbo_DCCTSerialNumber_Headline As System.Windows.Forms.Label
    Friend WithEvents btn_MigrateReadDCCTSNIntoExpectedSN As System.Windows.Forms.Button
    Friend WithEvents lbl_DCCTSerialNumberRead As System.Windows.Forms.Label
    Friend WithEvents lbl_DCCTSerialNumberExpected_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_DCCTSerialNumberRead_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_DCCT_Rect As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_INA237TempSensSetThreshold As System.Windows.Forms.Button
    Friend WithEvents chk_INA237TempSensEnable As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_INA237TempSensorMeasAlarm As System.Windows.Forms.Label
    Friend WithEvents lbl_INA237TempSensorMeasValue As System.Windows.Forms.Label
    Friend WithEvents lbl_TabEnvironment_SelectedCorrFactor As System.Windows.Forms.Label
    Friend WithEvents lbl_INA237TempSensSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_CorrFator As System.Windows.Forms.Label
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_Errors As System.Windows.Forms.Label
    Friend WithEvents lbl_Parameters As System.Windows.Forms.Label
    Friend WithEvents lbl_Warnings As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_Interlocks As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_INA237TempSensThresholdValueUnit As System.Windows.Forms.Label
    Friend WithEvents lbl_INA237TempSensThresholdValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThreshold As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparators As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumberHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_CompNegFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_CompPosFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_CompNegUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_CompPosUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tbo_INA237TempSensThresholdValue As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_MeasuredADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ActualValueADC As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ThresholdPosUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_InputVoltagePosUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ThresholdPosFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_InputValuePosFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ThresholdNegUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_TabEnvironmentADCTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_InputValueNegUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ThresholdNegFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_InputValueNegFiltered As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_ComparatorInputVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_INA237TempSensSettings_Line As System.Windows.Forms.Label
    Friend WithEvents lbl_CorrFatorRect As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Comparator As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents ADCTabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabSerialCom As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_SerialCom_2x As Power_Config_Advanced.uc_SerialCom_2x
    Friend WithEvents TabDatalogger As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger
    Friend WithEvents TabDataStorage As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_DataStorage As Power_Config_Advanced.uc_DataStorage
    Friend WithEvents TabRedundantDCCT As System.Windows.Forms.TabPage
    Friend WithEvents cbo_DataSource_Difference_Calculator_Redundant As System.Windows.Forms.ComboBox
    Friend WithEvents btn_WriteRedundantDCCTSettingsIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents chk_RedundantDCCTLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents cc_Redundant_DCCT_Thrs As ACU_Controls.ComparatorControl
    Friend WithEvents rdo_RedundantDCCT As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_DeltaAct As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaAct_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP085 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP084 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP083 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataSource_Difference_Calculator_Redundant_Check As System.Windows.Forms.Label
    Friend WithEvents lbl_Redundant_DCCT_Status_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_RedundantDCCTSettings_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Redundant_DCCT_Status_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_RedundantDCCTSettings_Rect As System.Windows.Forms.Label
    Friend WithEvents tltp_ADC_7_1 As System.Windows.Forms.ToolTip
End Class
End Namespace
