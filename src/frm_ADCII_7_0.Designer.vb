Namespace Power_Config_Advanced
Partial Class frm_ADCII_7_0
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADCII_7_0))
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.TabInterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.btn_WriteInterlockSettingsIntoModuleRAM = New System.Windows.Forms.Button()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII()
        Me.TabTemperatureControl = New System.Windows.Forms.TabPage()
        Me.chk_TemperaturesLiveView = New System.Windows.Forms.CheckBox()
        Me.zgc = New ZedGraph.ZedGraphControl()
        Me.lbl_TempControl_PI_Controller_PI_Part = New System.Windows.Forms.Label()
        Me.lbl_TempControl_PI_Controller_I_Part = New System.Windows.Forms.Label()
        Me.lbl_TempControl_PI_Controller_P_Part = New System.Windows.Forms.Label()
        Me.lbl_TempControlDifferenceInV = New System.Windows.Forms.Label()
        Me.lbl_TempControlDifferenceInC = New System.Windows.Forms.Label()
        Me.lbl_TempControl_SetValue = New System.Windows.Forms.Label()
        Me.lbl_TempControl_ActValue = New System.Windows.Forms.Label()
        Me.tbo_SetValue_A = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btn_ReadTempContrPIConfiguration = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btn_SetTempContrPIConfiguration = New System.Windows.Forms.Button()
        Me.lbl_SetValueA = New System.Windows.Forms.Label()
        Me.btn_SendSetValueA = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PiControllerControl = New ACU_Controls.PIControllerControl()
        Me.TabCalibration = New System.Windows.Forms.TabPage()
        Me.UserControl_ADCCalibration = New Power_Config_Advanced.uc_ADCCalibration()
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_ModuleReady = New System.Windows.Forms.Label()
        Me.lbl_Errors = New System.Windows.Forms.Label()
        Me.lbl_Parameters = New System.Windows.Forms.Label()
        Me.lbl_Warnings = New System.Windows.Forms.Label()
        Me.lbl_CheckSum = New System.Windows.Forms.Label()
        Me.lbl_Interlocks = New System.Windows.Forms.Label()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.lbl_Environment_Status = New System.Windows.Forms.Label()
        Me.lbl_ComparatorThreshold = New System.Windows.Forms.Label()
        Me.lbl_Comparators = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumberHeadline = New System.Windows.Forms.Label()
        Me.lbl_CompNegFiltered = New System.Windows.Forms.Label()
        Me.lbl_CompPosFiltered = New System.Windows.Forms.Label()
        Me.lbl_CompNegUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_CompPosUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.lbl_MeasuredADCValue = New System.Windows.Forms.Label()
        Me.lbl_ActualValueADC = New System.Windows.Forms.Label()
        Me.lbl_ThresholdPosUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V_Value = New System.Windows.Forms.Label()
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos5_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_InputVoltagePosUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_ThresholdPosFiltered = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V_Value = New System.Windows.Forms.Label()
        Me.lbl_DigitalRegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_InputValuePosFiltered = New System.Windows.Forms.Label()
        Me.lbl_ThresholdNegUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V_Value = New System.Windows.Forms.Label()
        Me.lbl_AnalogRegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ADCTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_InputValueNegUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_ThresholdNegFiltered = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V_Value = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos2_75V_Value = New System.Windows.Forms.Label()
        Me.lbl_InputValueNegFiltered = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos5_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos2_75V = New System.Windows.Forms.Label()
        Me.lbl_SuppliesAnalog = New System.Windows.Forms.Label()
        Me.lbl_SuppliesDigital = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_ComparatorInputVoltage = New System.Windows.Forms.Label()
        Me.lbl_Environment_ADCValue = New System.Windows.Forms.Label()
        Me.lbl_Environment_Comparator = New System.Windows.Forms.Label()
        Me.lbl_Environment_DigitalSupplies = New System.Windows.Forms.Label()
        Me.lbl_Environment_AnalogSupplies = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.ADCTabControl = New System.Windows.Forms.TabControl()
        Me.TabDatalogger = New System.Windows.Forms.TabPage()
        Me.UserControl_DataLogger = New Power_Config_Advanced.uc_DataLogger()
        Me.TabInterlockConfiguration.SuspendLayout()
        Me.TabTemperatureControl.SuspendLayout()
        Me.TabCalibration.SuspendLayout()
        Me.TabEnvironmentData.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ADCTabControl.SuspendLayout()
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
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_WriteInterlockSettingsIntoModuleRAM)
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.TabInterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Size = New System.Drawing.Size(934, 596)
        Me.TabInterlockConfiguration.TabIndex = 3
        Me.TabInterlockConfiguration.Text = "Interlock configuration"
        '
        'btn_WriteInterlockSettingsIntoModuleRAM
        '
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Location = New System.Drawing.Point(816, 296)
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Name = "btn_WriteInterlockSettingsIntoModuleRAM"
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Size = New System.Drawing.Size(115, 55)
        Me.btn_WriteInterlockSettingsIntoModuleRAM.TabIndex = 4
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Text = "Write interlock settings into module RAM"
        Me.btn_WriteInterlockSettingsIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(3, 12)
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.pbCaptureMemorizedInterlock = False
        Me.InterlocklistControl.pbCapturePendingInterlock = False
        Me.InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        Me.InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        Me.InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = True
        Me.InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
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
        Me.InterlocklistControl.TabIndex = 0
        '
        'TabTemperatureControl
        '
        Me.TabTemperatureControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabTemperatureControl.Controls.Add(Me.chk_TemperaturesLiveView)
        Me.TabTemperatureControl.Controls.Add(Me.zgc)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_PI_Controller_PI_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_PI_Controller_I_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_PI_Controller_P_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControlDifferenceInV)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControlDifferenceInC)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_SetValue)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_ActValue)
        Me.TabTemperatureControl.Controls.Add(Me.tbo_SetValue_A)
        Me.TabTemperatureControl.Controls.Add(Me.Label11)
        Me.TabTemperatureControl.Controls.Add(Me.btn_ReadTempContrPIConfiguration)
        Me.TabTemperatureControl.Controls.Add(Me.Label32)
        Me.TabTemperatureControl.Controls.Add(Me.Label31)
        Me.TabTemperatureControl.Controls.Add(Me.Label33)
        Me.TabTemperatureControl.Controls.Add(Me.Label21)
        Me.TabTemperatureControl.Controls.Add(Me.Label30)
        Me.TabTemperatureControl.Controls.Add(Me.Label20)
        Me.TabTemperatureControl.Controls.Add(Me.btn_SetTempContrPIConfiguration)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_SetValueA)
        Me.TabTemperatureControl.Controls.Add(Me.btn_SendSetValueA)
        Me.TabTemperatureControl.Controls.Add(Me.Label19)
        Me.TabTemperatureControl.Controls.Add(Me.PiControllerControl)
        Me.TabTemperatureControl.Location = New System.Drawing.Point(4, 22)
        Me.TabTemperatureControl.Name = "TabTemperatureControl"
        Me.TabTemperatureControl.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTemperatureControl.Size = New System.Drawing.Size(934, 596)
        Me.TabTemperatureControl.TabIndex = 2
        Me.TabTemperatureControl.Text = "Temperature control"
        '
        'chk_TemperaturesLiveView
        '
        Me.chk_TemperaturesLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_TemperaturesLiveView.Location = New System.Drawing.Point(13, 527)
        Me.chk_TemperaturesLiveView.Name = "chk_TemperaturesLiveView"
        Me.chk_TemperaturesLiveView.Size = New System.Drawing.Size(131, 44)
        Me.chk_TemperaturesLiveView.TabIndex = 139
        Me.chk_TemperaturesLiveView.Text = "Live View"
        Me.chk_TemperaturesLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_TemperaturesLiveView.UseVisualStyleBackColor = True
        '
        'zgc
        '
        Me.zgc.Location = New System.Drawing.Point(13, 197)
        Me.zgc.Name = "zgc"
        Me.zgc.ScrollGrace = 0R
        Me.zgc.ScrollMaxX = 0R
        Me.zgc.ScrollMaxY = 0R
        Me.zgc.ScrollMaxY2 = 0R
        Me.zgc.ScrollMinX = 0R
        Me.zgc.ScrollMinY = 0R
        Me.zgc.ScrollMinY2 = 0R
        Me.zgc.Size = New System.Drawing.Size(744, 305)
        Me.zgc.TabIndex = 130
        '
        'lbl_TempControl_PI_Controller_PI_Part
        '
        Me.lbl_TempControl_PI_Controller_PI_Part.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_PI_Controller_PI_Part.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_PI_Controller_PI_Part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_PI_Controller_PI_Part.Location = New System.Drawing.Point(656, 85)
        Me.lbl_TempControl_PI_Controller_PI_Part.Name = "lbl_TempControl_PI_Controller_PI_Part"
        Me.lbl_TempControl_PI_Controller_PI_Part.Size = New System.Drawing.Size(60, 20)
        Me.lbl_TempControl_PI_Controller_PI_Part.TabIndex = 128
        Me.lbl_TempControl_PI_Controller_PI_Part.Text = "0,0"
        Me.lbl_TempControl_PI_Controller_PI_Part.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControl_PI_Controller_I_Part
        '
        Me.lbl_TempControl_PI_Controller_I_Part.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_PI_Controller_I_Part.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_PI_Controller_I_Part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_PI_Controller_I_Part.Location = New System.Drawing.Point(656, 62)
        Me.lbl_TempControl_PI_Controller_I_Part.Name = "lbl_TempControl_PI_Controller_I_Part"
        Me.lbl_TempControl_PI_Controller_I_Part.Size = New System.Drawing.Size(60, 20)
        Me.lbl_TempControl_PI_Controller_I_Part.TabIndex = 126
        Me.lbl_TempControl_PI_Controller_I_Part.Text = "0,0"
        Me.lbl_TempControl_PI_Controller_I_Part.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControl_PI_Controller_P_Part
        '
        Me.lbl_TempControl_PI_Controller_P_Part.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_PI_Controller_P_Part.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_PI_Controller_P_Part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_PI_Controller_P_Part.Location = New System.Drawing.Point(656, 38)
        Me.lbl_TempControl_PI_Controller_P_Part.Name = "lbl_TempControl_PI_Controller_P_Part"
        Me.lbl_TempControl_PI_Controller_P_Part.Size = New System.Drawing.Size(60, 20)
        Me.lbl_TempControl_PI_Controller_P_Part.TabIndex = 124
        Me.lbl_TempControl_PI_Controller_P_Part.Text = "0,0"
        Me.lbl_TempControl_PI_Controller_P_Part.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControlDifferenceInV
        '
        Me.lbl_TempControlDifferenceInV.BackColor = System.Drawing.Color.White
        Me.lbl_TempControlDifferenceInV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControlDifferenceInV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControlDifferenceInV.Location = New System.Drawing.Point(176, 62)
        Me.lbl_TempControlDifferenceInV.Name = "lbl_TempControlDifferenceInV"
        Me.lbl_TempControlDifferenceInV.Size = New System.Drawing.Size(58, 20)
        Me.lbl_TempControlDifferenceInV.TabIndex = 122
        Me.lbl_TempControlDifferenceInV.Text = "0,0"
        Me.lbl_TempControlDifferenceInV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControlDifferenceInC
        '
        Me.lbl_TempControlDifferenceInC.BackColor = System.Drawing.Color.White
        Me.lbl_TempControlDifferenceInC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControlDifferenceInC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControlDifferenceInC.Location = New System.Drawing.Point(176, 37)
        Me.lbl_TempControlDifferenceInC.Name = "lbl_TempControlDifferenceInC"
        Me.lbl_TempControlDifferenceInC.Size = New System.Drawing.Size(58, 20)
        Me.lbl_TempControlDifferenceInC.TabIndex = 122
        Me.lbl_TempControlDifferenceInC.Text = "0,0"
        Me.lbl_TempControlDifferenceInC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControl_SetValue
        '
        Me.lbl_TempControl_SetValue.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_SetValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_SetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_SetValue.Location = New System.Drawing.Point(86, 37)
        Me.lbl_TempControl_SetValue.Name = "lbl_TempControl_SetValue"
        Me.lbl_TempControl_SetValue.Size = New System.Drawing.Size(59, 20)
        Me.lbl_TempControl_SetValue.TabIndex = 119
        Me.lbl_TempControl_SetValue.Text = "0,0"
        Me.lbl_TempControl_SetValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TempControl_ActValue
        '
        Me.lbl_TempControl_ActValue.BackColor = System.Drawing.Color.White
        Me.lbl_TempControl_ActValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TempControl_ActValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempControl_ActValue.Location = New System.Drawing.Point(86, 63)
        Me.lbl_TempControl_ActValue.Name = "lbl_TempControl_ActValue"
        Me.lbl_TempControl_ActValue.Size = New System.Drawing.Size(59, 20)
        Me.lbl_TempControl_ActValue.TabIndex = 116
        Me.lbl_TempControl_ActValue.Text = "0,0"
        Me.lbl_TempControl_ActValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_SetValue_A
        '
        Me.tbo_SetValue_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValue_A.Location = New System.Drawing.Point(529, 139)
        Me.tbo_SetValue_A.Name = "tbo_SetValue_A"
        Me.tbo_SetValue_A.Size = New System.Drawing.Size(41, 20)
        Me.tbo_SetValue_A.TabIndex = 110
        Me.tbo_SetValue_A.Text = "20"
        Me.tbo_SetValue_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(617, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 133
        Me.Label11.Text = "Controller Output"
        '
        'btn_ReadTempContrPIConfiguration
        '
        Me.btn_ReadTempContrPIConfiguration.Location = New System.Drawing.Point(249, 165)
        Me.btn_ReadTempContrPIConfiguration.Name = "btn_ReadTempContrPIConfiguration"
        Me.btn_ReadTempContrPIConfiguration.Size = New System.Drawing.Size(163, 21)
        Me.btn_ReadTempContrPIConfiguration.TabIndex = 131
        Me.btn_ReadTempContrPIConfiguration.Text = "Read configuration "
        Me.btn_ReadTempContrPIConfiguration.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(603, 88)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(35, 13)
        Me.Label32.TabIndex = 129
        Me.Label32.Text = "PIpart"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(603, 65)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(28, 13)
        Me.Label31.TabIndex = 129
        Me.Label31.Text = "Ipart"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(178, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(56, 13)
        Me.Label33.TabIndex = 129
        Me.Label33.Text = "Difference"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(603, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 13)
        Me.Label21.TabIndex = 129
        Me.Label21.Text = "Ppart"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(15, 41)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 121
        Me.Label30.Text = "Set value"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(15, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 13)
        Me.Label20.TabIndex = 118
        Me.Label20.Text = "Actual value"
        '
        'btn_SetTempContrPIConfiguration
        '
        Me.btn_SetTempContrPIConfiguration.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SetTempContrPIConfiguration.Location = New System.Drawing.Point(249, 137)
        Me.btn_SetTempContrPIConfiguration.Name = "btn_SetTempContrPIConfiguration"
        Me.btn_SetTempContrPIConfiguration.Size = New System.Drawing.Size(163, 22)
        Me.btn_SetTempContrPIConfiguration.TabIndex = 114
        Me.btn_SetTempContrPIConfiguration.Text = "Set configuration"
        Me.btn_SetTempContrPIConfiguration.UseVisualStyleBackColor = False
        '
        'lbl_SetValueA
        '
        Me.lbl_SetValueA.AutoSize = True
        Me.lbl_SetValueA.Location = New System.Drawing.Point(572, 143)
        Me.lbl_SetValueA.Name = "lbl_SetValueA"
        Me.lbl_SetValueA.Size = New System.Drawing.Size(18, 13)
        Me.lbl_SetValueA.TabIndex = 112
        Me.lbl_SetValueA.Text = "°C"
        '
        'btn_SendSetValueA
        '
        Me.btn_SendSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueA.Location = New System.Drawing.Point(474, 165)
        Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
        Me.btn_SendSetValueA.Size = New System.Drawing.Size(116, 20)
        Me.btn_SendSetValueA.TabIndex = 111
        Me.btn_SendSetValueA.Text = "Set Temp."
        Me.btn_SendSetValueA.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(471, 143)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 13)
        Me.Label19.TabIndex = 115
        Me.Label19.Text = "Set value"
        '
        'PiControllerControl
        '
        Me.PiControllerControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl.Location = New System.Drawing.Point(249, 6)
        Me.PiControllerControl.Name = "PiControllerControl"
        Me.PiControllerControl.pbIControllerSlowActive = True
        Me.PiControllerControl.pbIPartDisableComparatorActive = True
        Me.PiControllerControl.pbP2PartComparatorActive = True
        Me.PiControllerControl.pbStaticValueOutActive = True
        Me.PiControllerControl.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl.pbUserChangedControlSettings = False
        Me.PiControllerControl.pdMaxVoltValue = 11.0R
        Me.PiControllerControl.pdMinVoltValue = -11.0R
        Me.PiControllerControl.pdUoMaxValue = 10.0R
        Me.PiControllerControl.pdUoMinValue = -10.0R
        Me.PiControllerControl.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl.psControlName = Nothing
        Me.PiControllerControl.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl.TabIndex = 134
        '
        'TabCalibration
        '
        Me.TabCalibration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabCalibration.Controls.Add(Me.UserControl_ADCCalibration)
        Me.TabCalibration.Location = New System.Drawing.Point(4, 22)
        Me.TabCalibration.Name = "TabCalibration"
        Me.TabCalibration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCalibration.Size = New System.Drawing.Size(934, 596)
        Me.TabCalibration.TabIndex = 1
        Me.TabCalibration.Text = "ADC calibration"
        '
        'UserControl_ADCCalibration
        '
        Me.UserControl_ADCCalibration.Location = New System.Drawing.Point(23, 4)
        Me.UserControl_ADCCalibration.Name = "UserControl_ADCCalibration"
        Me.UserControl_ADCCalibration.Size = New System.Drawing.Size(891, 589)
        Me.UserControl_ADCCalibration.TabIndex = 0
        '
        'TabEnvironmentData
        '
        Me.TabEnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Errors)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Parameters)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Warnings)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CheckSum)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Interlocks)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Status)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_Status)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorThreshold)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Comparators)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumber)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumberHeadline)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompNegFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompPosFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompNegUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompPosUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_MeasuredADCValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ActualValueADC)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ThresholdPosUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos5_0V_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_InputVoltagePosUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ThresholdPosFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_DigitalRegulatorTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_InputValuePosFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ThresholdNegUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_AnalogRegulatorTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ADCTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_InputValueNegUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ThresholdNegFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V_Value)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_InputValueNegFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos5_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_SuppliesAnalog)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_SuppliesDigital)
        Me.TabEnvironmentData.Controls.Add(Me.PictureBox1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorInputVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ADCValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_Comparator)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_DigitalSupplies)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_AnalogSupplies)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ModuleSerialNumber)
        Me.TabEnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironmentData.Size = New System.Drawing.Size(934, 596)
        Me.TabEnvironmentData.TabIndex = 0
        Me.TabEnvironmentData.Text = "Environment data"
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(756, 228)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(150, 15)
        Me.lbl_USIInHighspeed.TabIndex = 520
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(756, 180)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ModuleReady.TabIndex = 519
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Errors
        '
        Me.lbl_Errors.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Errors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Errors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Errors.Location = New System.Drawing.Point(756, 285)
        Me.lbl_Errors.Name = "lbl_Errors"
        Me.lbl_Errors.Size = New System.Drawing.Size(150, 15)
        Me.lbl_Errors.TabIndex = 515
        Me.lbl_Errors.Text = "- - -"
        Me.lbl_Errors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Parameters
        '
        Me.lbl_Parameters.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Parameters.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Parameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Parameters.Location = New System.Drawing.Point(756, 164)
        Me.lbl_Parameters.Name = "lbl_Parameters"
        Me.lbl_Parameters.Size = New System.Drawing.Size(150, 15)
        Me.lbl_Parameters.TabIndex = 515
        Me.lbl_Parameters.Text = "- - -"
        Me.lbl_Parameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Warnings
        '
        Me.lbl_Warnings.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Warnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Warnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Warnings.Location = New System.Drawing.Point(756, 270)
        Me.lbl_Warnings.Name = "lbl_Warnings"
        Me.lbl_Warnings.Size = New System.Drawing.Size(150, 15)
        Me.lbl_Warnings.TabIndex = 515
        Me.lbl_Warnings.Text = "- - -"
        Me.lbl_Warnings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSum
        '
        Me.lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSum.Location = New System.Drawing.Point(756, 212)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(150, 15)
        Me.lbl_CheckSum.TabIndex = 514
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Interlocks
        '
        Me.lbl_Interlocks.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Interlocks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Interlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Interlocks.Location = New System.Drawing.Point(756, 196)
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
        Me.lbl_Status.Location = New System.Drawing.Point(753, 148)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Status.TabIndex = 511
        Me.lbl_Status.Text = "Status"
        '
        'lbl_Environment_Status
        '
        Me.lbl_Environment_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Status.Location = New System.Drawing.Point(749, 155)
        Me.lbl_Environment_Status.Name = "lbl_Environment_Status"
        Me.lbl_Environment_Status.Size = New System.Drawing.Size(163, 166)
        Me.lbl_Environment_Status.TabIndex = 521
        '
        'lbl_ComparatorThreshold
        '
        Me.lbl_ComparatorThreshold.AutoSize = True
        Me.lbl_ComparatorThreshold.Location = New System.Drawing.Point(42, 135)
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
        Me.lbl_Comparators.Location = New System.Drawing.Point(42, 117)
        Me.lbl_Comparators.Name = "lbl_Comparators"
        Me.lbl_Comparators.Size = New System.Drawing.Size(77, 13)
        Me.lbl_Comparators.TabIndex = 287
        Me.lbl_Comparators.Text = "Comparators"
        Me.lbl_Comparators.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ModuleSerialNumber
        '
        Me.lbl_ModuleSerialNumber.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleSerialNumber.Location = New System.Drawing.Point(756, 113)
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
        Me.lbl_ModuleSerialNumberHeadline.Location = New System.Drawing.Point(753, 97)
        Me.lbl_ModuleSerialNumberHeadline.Name = "lbl_ModuleSerialNumberHeadline"
        Me.lbl_ModuleSerialNumberHeadline.Size = New System.Drawing.Size(127, 13)
        Me.lbl_ModuleSerialNumberHeadline.TabIndex = 284
        Me.lbl_ModuleSerialNumberHeadline.Text = "Module serial number"
        '
        'lbl_CompNegFiltered
        '
        Me.lbl_CompNegFiltered.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CompNegFiltered.Location = New System.Drawing.Point(228, 300)
        Me.lbl_CompNegFiltered.Name = "lbl_CompNegFiltered"
        Me.lbl_CompNegFiltered.Size = New System.Drawing.Size(95, 20)
        Me.lbl_CompNegFiltered.TabIndex = 282
        Me.lbl_CompNegFiltered.Text = "Comp. neg. filtered"
        Me.lbl_CompNegFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CompPosFiltered
        '
        Me.lbl_CompPosFiltered.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CompPosFiltered.Location = New System.Drawing.Point(228, 236)
        Me.lbl_CompPosFiltered.Name = "lbl_CompPosFiltered"
        Me.lbl_CompPosFiltered.Size = New System.Drawing.Size(95, 20)
        Me.lbl_CompPosFiltered.TabIndex = 282
        Me.lbl_CompPosFiltered.Text = "Comp. pos. filtered"
        Me.lbl_CompPosFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CompNegUnfiltered
        '
        Me.lbl_CompNegUnfiltered.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CompNegUnfiltered.Location = New System.Drawing.Point(228, 267)
        Me.lbl_CompNegUnfiltered.Name = "lbl_CompNegUnfiltered"
        Me.lbl_CompNegUnfiltered.Size = New System.Drawing.Size(95, 20)
        Me.lbl_CompNegUnfiltered.TabIndex = 282
        Me.lbl_CompNegUnfiltered.Text = "Comp. neg."
        Me.lbl_CompNegUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CompPosUnfiltered
        '
        Me.lbl_CompPosUnfiltered.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CompPosUnfiltered.Location = New System.Drawing.Point(228, 204)
        Me.lbl_CompPosUnfiltered.Name = "lbl_CompPosUnfiltered"
        Me.lbl_CompPosUnfiltered.Size = New System.Drawing.Size(95, 20)
        Me.lbl_CompPosUnfiltered.TabIndex = 282
        Me.lbl_CompPosUnfiltered.Text = "Comp. pos."
        Me.lbl_CompPosUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.AutoSize = True
        Me.lbl_ModuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleName.Location = New System.Drawing.Point(753, 54)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ModuleName.TabIndex = 41
        Me.lbl_ModuleName.Text = "Module name"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(756, 67)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(150, 20)
        Me.tbo_ModuleName.TabIndex = 40
        Me.tbo_ModuleName.Text = "- - -"
        Me.tbo_ModuleName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(749, 359)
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
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(749, 415)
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
        Me.lbl_MeasuredADCValue.Location = New System.Drawing.Point(42, 54)
        Me.lbl_MeasuredADCValue.Name = "lbl_MeasuredADCValue"
        Me.lbl_MeasuredADCValue.Size = New System.Drawing.Size(127, 13)
        Me.lbl_MeasuredADCValue.TabIndex = 30
        Me.lbl_MeasuredADCValue.Text = "Measured ADC Value"
        Me.lbl_MeasuredADCValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ActualValueADC
        '
        Me.lbl_ActualValueADC.BackColor = System.Drawing.Color.White
        Me.lbl_ActualValueADC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ActualValueADC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActualValueADC.Location = New System.Drawing.Point(45, 74)
        Me.lbl_ActualValueADC.Name = "lbl_ActualValueADC"
        Me.lbl_ActualValueADC.Size = New System.Drawing.Size(159, 32)
        Me.lbl_ActualValueADC.TabIndex = 29
        Me.lbl_ActualValueADC.Text = "0,00000V"
        Me.lbl_ActualValueADC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ThresholdPosUnfiltered
        '
        Me.lbl_ThresholdPosUnfiltered.BackColor = System.Drawing.Color.White
        Me.lbl_ThresholdPosUnfiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ThresholdPosUnfiltered.Location = New System.Drawing.Point(45, 159)
        Me.lbl_ThresholdPosUnfiltered.Name = "lbl_ThresholdPosUnfiltered"
        Me.lbl_ThresholdPosUnfiltered.Size = New System.Drawing.Size(74, 20)
        Me.lbl_ThresholdPosUnfiltered.TabIndex = 0
        Me.lbl_ThresholdPosUnfiltered.Text = "- - -"
        Me.lbl_ThresholdPosUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V_Value
        '
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V_Value.Location = New System.Drawing.Point(266, 426)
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
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(320, 367)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_EnvironmentTemperatureValue.TabIndex = 0
        Me.lbl_EnvironmentTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos5_0V_Value
        '
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Location = New System.Drawing.Point(507, 426)
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Name = "lbl_ModuleAnalogPowerPos5_0V_Value"
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.TabIndex = 0
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos5_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InputVoltagePosUnfiltered
        '
        Me.lbl_InputVoltagePosUnfiltered.BackColor = System.Drawing.Color.White
        Me.lbl_InputVoltagePosUnfiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_InputVoltagePosUnfiltered.Location = New System.Drawing.Point(125, 159)
        Me.lbl_InputVoltagePosUnfiltered.Name = "lbl_InputVoltagePosUnfiltered"
        Me.lbl_InputVoltagePosUnfiltered.Size = New System.Drawing.Size(79, 20)
        Me.lbl_InputVoltagePosUnfiltered.TabIndex = 0
        Me.lbl_InputVoltagePosUnfiltered.Text = "- - -"
        Me.lbl_InputVoltagePosUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ThresholdPosFiltered
        '
        Me.lbl_ThresholdPosFiltered.BackColor = System.Drawing.Color.White
        Me.lbl_ThresholdPosFiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ThresholdPosFiltered.Location = New System.Drawing.Point(45, 191)
        Me.lbl_ThresholdPosFiltered.Name = "lbl_ThresholdPosFiltered"
        Me.lbl_ThresholdPosFiltered.Size = New System.Drawing.Size(74, 20)
        Me.lbl_ThresholdPosFiltered.TabIndex = 0
        Me.lbl_ThresholdPosFiltered.Text = "- - -"
        Me.lbl_ThresholdPosFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V_Value
        '
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V_Value.Location = New System.Drawing.Point(266, 452)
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
        Me.lbl_DigitalRegulatorTemperatureValue.Location = New System.Drawing.Point(548, 155)
        Me.lbl_DigitalRegulatorTemperatureValue.Name = "lbl_DigitalRegulatorTemperatureValue"
        Me.lbl_DigitalRegulatorTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_DigitalRegulatorTemperatureValue.TabIndex = 0
        Me.lbl_DigitalRegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos12_0V_Value
        '
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.Location = New System.Drawing.Point(507, 452)
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.Name = "lbl_ModuleAnalogPowerPos12_0V_Value"
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.TabIndex = 0
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos12_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InputValuePosFiltered
        '
        Me.lbl_InputValuePosFiltered.BackColor = System.Drawing.Color.White
        Me.lbl_InputValuePosFiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_InputValuePosFiltered.Location = New System.Drawing.Point(125, 191)
        Me.lbl_InputValuePosFiltered.Name = "lbl_InputValuePosFiltered"
        Me.lbl_InputValuePosFiltered.Size = New System.Drawing.Size(79, 20)
        Me.lbl_InputValuePosFiltered.TabIndex = 0
        Me.lbl_InputValuePosFiltered.Text = "- - -"
        Me.lbl_InputValuePosFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ThresholdNegUnfiltered
        '
        Me.lbl_ThresholdNegUnfiltered.BackColor = System.Drawing.Color.White
        Me.lbl_ThresholdNegUnfiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ThresholdNegUnfiltered.Location = New System.Drawing.Point(45, 222)
        Me.lbl_ThresholdNegUnfiltered.Name = "lbl_ThresholdNegUnfiltered"
        Me.lbl_ThresholdNegUnfiltered.Size = New System.Drawing.Size(74, 20)
        Me.lbl_ThresholdNegUnfiltered.TabIndex = 0
        Me.lbl_ThresholdNegUnfiltered.Text = "- - -"
        Me.lbl_ThresholdNegUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V_Value
        '
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V_Value.Location = New System.Drawing.Point(376, 426)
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
        Me.lbl_AnalogRegulatorTemperatureValue.Location = New System.Drawing.Point(583, 267)
        Me.lbl_AnalogRegulatorTemperatureValue.Name = "lbl_AnalogRegulatorTemperatureValue"
        Me.lbl_AnalogRegulatorTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_AnalogRegulatorTemperatureValue.TabIndex = 0
        Me.lbl_AnalogRegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCTemperatureValue
        '
        Me.lbl_ADCTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ADCTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADCTemperatureValue.Location = New System.Drawing.Point(393, 300)
        Me.lbl_ADCTemperatureValue.Name = "lbl_ADCTemperatureValue"
        Me.lbl_ADCTemperatureValue.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ADCTemperatureValue.TabIndex = 0
        Me.lbl_ADCTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V_Value
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Location = New System.Drawing.Point(615, 426)
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Name = "lbl_ModuleAnalogPowerNeg12_0V_Value"
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.TabIndex = 0
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerNeg12_0V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InputValueNegUnfiltered
        '
        Me.lbl_InputValueNegUnfiltered.BackColor = System.Drawing.Color.White
        Me.lbl_InputValueNegUnfiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_InputValueNegUnfiltered.Location = New System.Drawing.Point(125, 222)
        Me.lbl_InputValueNegUnfiltered.Name = "lbl_InputValueNegUnfiltered"
        Me.lbl_InputValueNegUnfiltered.Size = New System.Drawing.Size(79, 20)
        Me.lbl_InputValueNegUnfiltered.TabIndex = 0
        Me.lbl_InputValueNegUnfiltered.Text = "- - -"
        Me.lbl_InputValueNegUnfiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ThresholdNegFiltered
        '
        Me.lbl_ThresholdNegFiltered.BackColor = System.Drawing.Color.White
        Me.lbl_ThresholdNegFiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ThresholdNegFiltered.Location = New System.Drawing.Point(45, 255)
        Me.lbl_ThresholdNegFiltered.Name = "lbl_ThresholdNegFiltered"
        Me.lbl_ThresholdNegFiltered.Size = New System.Drawing.Size(74, 20)
        Me.lbl_ThresholdNegFiltered.TabIndex = 0
        Me.lbl_ThresholdNegFiltered.Text = "- - -"
        Me.lbl_ThresholdNegFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V_Value
        '
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V_Value.Location = New System.Drawing.Point(376, 452)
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
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Location = New System.Drawing.Point(615, 452)
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Name = "lbl_ModuleAnalogPowerPos2_75V_Value"
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.TabIndex = 0
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos2_75V_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InputValueNegFiltered
        '
        Me.lbl_InputValueNegFiltered.BackColor = System.Drawing.Color.White
        Me.lbl_InputValueNegFiltered.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_InputValueNegFiltered.Location = New System.Drawing.Point(125, 255)
        Me.lbl_InputValueNegFiltered.Name = "lbl_InputValueNegFiltered"
        Me.lbl_InputValueNegFiltered.Size = New System.Drawing.Size(79, 20)
        Me.lbl_InputValueNegFiltered.TabIndex = 0
        Me.lbl_InputValueNegFiltered.Text = "- - -"
        Me.lbl_InputValueNegFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(225, 429)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos1_2V.Text = "+1,2V"
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(225, 455)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos2_5V.Text = "+2,5V"
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(335, 429)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos3_3V.Text = "+3,3V"
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.AutoSize = True
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(335, 455)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 1
        Me.lbl_ModuleDigitalPowerPos5_0V.Text = "+5,0V"
        '
        'lbl_ModuleAnalogPowerPos5_0V
        '
        Me.lbl_ModuleAnalogPowerPos5_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos5_0V.Location = New System.Drawing.Point(466, 429)
        Me.lbl_ModuleAnalogPowerPos5_0V.Name = "lbl_ModuleAnalogPowerPos5_0V"
        Me.lbl_ModuleAnalogPowerPos5_0V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ModuleAnalogPowerPos5_0V.TabIndex = 1
        Me.lbl_ModuleAnalogPowerPos5_0V.Text = "+5,0V"
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(460, 455)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 1
        Me.lbl_ModuleAnalogPowerPos12_0V.Text = "+12,0V"
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.AutoSize = True
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(571, 429)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 1
        Me.lbl_ModuleAnalogPowerNeg12_0V.Text = "-12,0V"
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.AutoSize = True
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(568, 455)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 1
        Me.lbl_ModuleAnalogPowerPos2_75V.Text = "+2,75V"
        '
        'lbl_SuppliesAnalog
        '
        Me.lbl_SuppliesAnalog.AutoSize = True
        Me.lbl_SuppliesAnalog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SuppliesAnalog.Location = New System.Drawing.Point(460, 407)
        Me.lbl_SuppliesAnalog.Name = "lbl_SuppliesAnalog"
        Me.lbl_SuppliesAnalog.Size = New System.Drawing.Size(96, 13)
        Me.lbl_SuppliesAnalog.TabIndex = 1
        Me.lbl_SuppliesAnalog.Text = "Analog supplies"
        '
        'lbl_SuppliesDigital
        '
        Me.lbl_SuppliesDigital.AutoSize = True
        Me.lbl_SuppliesDigital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SuppliesDigital.Location = New System.Drawing.Point(221, 407)
        Me.lbl_SuppliesDigital.Name = "lbl_SuppliesDigital"
        Me.lbl_SuppliesDigital.Size = New System.Drawing.Size(93, 13)
        Me.lbl_SuppliesDigital.TabIndex = 1
        Me.lbl_SuppliesDigital.Text = "Digital supplies"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(217, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(526, 336)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'lbl_ComparatorInputVoltage
        '
        Me.lbl_ComparatorInputVoltage.Location = New System.Drawing.Point(122, 126)
        Me.lbl_ComparatorInputVoltage.Name = "lbl_ComparatorInputVoltage"
        Me.lbl_ComparatorInputVoltage.Size = New System.Drawing.Size(70, 31)
        Me.lbl_ComparatorInputVoltage.TabIndex = 1
        Me.lbl_ComparatorInputVoltage.Text = "Input voltage"
        Me.lbl_ComparatorInputVoltage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Environment_ADCValue
        '
        Me.lbl_Environment_ADCValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ADCValue.Location = New System.Drawing.Point(39, 60)
        Me.lbl_Environment_ADCValue.Name = "lbl_Environment_ADCValue"
        Me.lbl_Environment_ADCValue.Size = New System.Drawing.Size(171, 50)
        Me.lbl_Environment_ADCValue.TabIndex = 505
        '
        'lbl_Environment_Comparator
        '
        Me.lbl_Environment_Comparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Comparator.Location = New System.Drawing.Point(37, 123)
        Me.lbl_Environment_Comparator.Name = "lbl_Environment_Comparator"
        Me.lbl_Environment_Comparator.Size = New System.Drawing.Size(172, 164)
        Me.lbl_Environment_Comparator.TabIndex = 506
        '
        'lbl_Environment_DigitalSupplies
        '
        Me.lbl_Environment_DigitalSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_DigitalSupplies.Location = New System.Drawing.Point(217, 415)
        Me.lbl_Environment_DigitalSupplies.Name = "lbl_Environment_DigitalSupplies"
        Me.lbl_Environment_DigitalSupplies.Size = New System.Drawing.Size(230, 65)
        Me.lbl_Environment_DigitalSupplies.TabIndex = 507
        '
        'lbl_Environment_AnalogSupplies
        '
        Me.lbl_Environment_AnalogSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_AnalogSupplies.Location = New System.Drawing.Point(456, 415)
        Me.lbl_Environment_AnalogSupplies.Name = "lbl_Environment_AnalogSupplies"
        Me.lbl_Environment_AnalogSupplies.Size = New System.Drawing.Size(242, 65)
        Me.lbl_Environment_AnalogSupplies.TabIndex = 508
        '
        'lbl_Environment_ModuleName
        '
        Me.lbl_Environment_ModuleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleName.Location = New System.Drawing.Point(749, 60)
        Me.lbl_Environment_ModuleName.Name = "lbl_Environment_ModuleName"
        Me.lbl_Environment_ModuleName.Size = New System.Drawing.Size(163, 32)
        Me.lbl_Environment_ModuleName.TabIndex = 509
        '
        'lbl_Environment_ModuleSerialNumber
        '
        Me.lbl_Environment_ModuleSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleSerialNumber.Location = New System.Drawing.Point(749, 105)
        Me.lbl_Environment_ModuleSerialNumber.Name = "lbl_Environment_ModuleSerialNumber"
        Me.lbl_Environment_ModuleSerialNumber.Size = New System.Drawing.Size(163, 34)
        Me.lbl_Environment_ModuleSerialNumber.TabIndex = 510
        '
        'ADCTabControl
        '
        Me.ADCTabControl.Controls.Add(Me.TabEnvironmentData)
        Me.ADCTabControl.Controls.Add(Me.TabTemperatureControl)
        Me.ADCTabControl.Controls.Add(Me.TabInterlockConfiguration)
        Me.ADCTabControl.Controls.Add(Me.TabDatalogger)
        Me.ADCTabControl.Controls.Add(Me.TabCalibration)
        Me.ADCTabControl.Location = New System.Drawing.Point(12, 12)
        Me.ADCTabControl.Name = "ADCTabControl"
        Me.ADCTabControl.SelectedIndex = 0
        Me.ADCTabControl.Size = New System.Drawing.Size(942, 622)
        Me.ADCTabControl.TabIndex = 114
        '
        'TabDatalogger
        '
        Me.TabDatalogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabDatalogger.Controls.Add(Me.UserControl_DataLogger)
        Me.TabDatalogger.Location = New System.Drawing.Point(4, 22)
        Me.TabDatalogger.Name = "TabDatalogger"
        Me.TabDatalogger.Size = New System.Drawing.Size(934, 596)
        Me.TabDatalogger.TabIndex = 4
        Me.TabDatalogger.Text = "Data logger"
        '
        'UserControl_DataLogger
        '
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(165, 7)
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.UserControl_DataLogger.Size = New System.Drawing.Size(585, 584)
        Me.UserControl_DataLogger.TabIndex = 0
        '
        'frm_ADCII_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(966, 646)
        Me.Controls.Add(Me.ADCTabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_ADCII_7_0"
        Me.ShowInTaskbar = False
        Me.Text = "18Bit ADC Module Version II"
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabTemperatureControl.ResumeLayout(False)
        Me.TabTemperatureControl.PerformLayout()
        Me.TabCalibration.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ADCTabControl.ResumeLayout(False)
        Me.TabDatalogger.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
