Namespace Power_Config_Advanced
Partial Class frm_WICM_7_0
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_WICM_7_0))
        Me.Tab_Control_Select = New System.Windows.Forms.TabControl()
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.lbl_WICM_SN = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_D = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_C = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_B = New System.Windows.Forms.Label()
        Me.lbl_ExtTempSensor_A = New System.Windows.Forms.Label()
        Me.lbl_PowerSupplyStatus = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_ModuleReady = New System.Windows.Forms.Label()
        Me.lbl_CheckSumm = New System.Windows.Forms.Label()
        Me.lbl_NoInterlock = New System.Windows.Forms.Label()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_RegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_FPGATemperatureValue = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabInterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.btn_WriteInterlockSettingsIntoRAM = New System.Windows.Forms.Button()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII()
        Me.lbl_SwapEvenAndOddInterlockBitSettings = New System.Windows.Forms.Label()
        Me.btn_SwapEvenAndOddInterlockBitSettings = New System.Windows.Forms.Button()
        Me.TabControllerConfiguration = New System.Windows.Forms.TabPage()
        Me.MuxControlSetValue1 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValue1 = New ACU_Controls.MuxControl()
        Me.MuxControlSetValue2 = New ACU_Controls.MuxControl()
        Me.MuxControlActualValue2 = New ACU_Controls.MuxControl()
        Me.MuxControlAdder1 = New ACU_Controls.MuxControl()
        Me.MuxControlAdder2 = New ACU_Controls.MuxControl()
        Me.MuxControlWaterValve = New ACU_Controls.MuxControl()
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btn_WriteSetValueB = New System.Windows.Forms.Button()
        Me.btn_WriteSetValueA = New System.Windows.Forms.Button()
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox()
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox()
        Me.btn_WriteControllerConfigurationIntoRAM = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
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
        Me.DifferenceMultiplierControl1 = New ACU_Controls.DifferenceMultiplierControl()
        Me.PiControllerControl1 = New ACU_Controls.PIControllerControl()
        Me.DifferenceMultiplierControl2 = New ACU_Controls.DifferenceMultiplierControl()
        Me.PiControllerControl2 = New ACU_Controls.PIControllerControl()
        Me.AdderControl1 = New ACU_Controls.MinMaxControl()
        Me.WaterValveControl = New ACU_Controls.WaterValveControl()
        Me.TabWaterflowConfigurationData = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName10 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName09 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName08 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName07 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName06 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName05 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName04 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName03 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName02 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName01 = New System.Windows.Forms.TextBox()
        Me.chk_WaterFlowLiveView = New System.Windows.Forms.CheckBox()
        Me.WaterFlowConfiguration = New System.Windows.Forms.Button()
        Me.WaterMeasurementControl10 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl09 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl08 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl07 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl06 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl05 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl04 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl03 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl02 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl01 = New ACU_Controls.WaterMeasurementControl()
        Me.TabUSIConfiguration = New System.Windows.Forms.TabPage()
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits = New ACU_Controls.MuxControl()
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits = New ACU_Controls.MuxControl()
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.btn_USIHighSpeedTransferChannelFromWICM = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Timer500ms = New System.Windows.Forms.Timer(Me.components)
        Me.Tab_Control_Select.SuspendLayout()
        Me.TabEnvironmentData.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInterlockConfiguration.SuspendLayout()
        Me.TabControllerConfiguration.SuspendLayout()
        Me.TabWaterflowConfigurationData.SuspendLayout()
        Me.TabUSIConfiguration.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_Control_Select
        '
        Me.Tab_Control_Select.Controls.Add(Me.TabEnvironmentData)
        Me.Tab_Control_Select.Controls.Add(Me.TabInterlockConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabControllerConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabWaterflowConfigurationData)
        Me.Tab_Control_Select.Controls.Add(Me.TabUSIConfiguration)
        Me.Tab_Control_Select.Location = New System.Drawing.Point(12, 12)
        Me.Tab_Control_Select.Name = "Tab_Control_Select"
        Me.Tab_Control_Select.SelectedIndex = 0
        Me.Tab_Control_Select.Size = New System.Drawing.Size(981, 627)
        Me.Tab_Control_Select.TabIndex = 116
        '
        'TabEnvironmentData
        '
        Me.TabEnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironmentData.Controls.Add(Me.Label75)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_WICM_SN)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_D)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_C)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_B)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ExtTempSensor_A)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_PowerSupplyStatus)
        Me.TabEnvironmentData.Controls.Add(Me.Label146)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CheckSumm)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_NoInterlock)
        Me.TabEnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_RegulatorTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FPGATemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.PictureBox1)
        Me.TabEnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironmentData.Size = New System.Drawing.Size(973, 601)
        Me.TabEnvironmentData.TabIndex = 0
        Me.TabEnvironmentData.Text = "Environment data"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(554, 340)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(145, 15)
        Me.Label75.TabIndex = 290
        Me.Label75.Text = "WICM ID"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_WICM_SN
        '
        Me.lbl_WICM_SN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_WICM_SN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_WICM_SN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_WICM_SN.Location = New System.Drawing.Point(554, 359)
        Me.lbl_WICM_SN.Name = "lbl_WICM_SN"
        Me.lbl_WICM_SN.Size = New System.Drawing.Size(150, 20)
        Me.lbl_WICM_SN.TabIndex = 289
        Me.lbl_WICM_SN.Text = " - - - "
        Me.lbl_WICM_SN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_D
        '
        Me.lbl_ExtTempSensor_D.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_D.Location = New System.Drawing.Point(476, 467)
        Me.lbl_ExtTempSensor_D.Name = "lbl_ExtTempSensor_D"
        Me.lbl_ExtTempSensor_D.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_D.TabIndex = 263
        Me.lbl_ExtTempSensor_D.Text = "- - -"
        Me.lbl_ExtTempSensor_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_C
        '
        Me.lbl_ExtTempSensor_C.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_C.Location = New System.Drawing.Point(476, 446)
        Me.lbl_ExtTempSensor_C.Name = "lbl_ExtTempSensor_C"
        Me.lbl_ExtTempSensor_C.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_C.TabIndex = 264
        Me.lbl_ExtTempSensor_C.Text = "- - -"
        Me.lbl_ExtTempSensor_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_B
        '
        Me.lbl_ExtTempSensor_B.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_B.Location = New System.Drawing.Point(476, 425)
        Me.lbl_ExtTempSensor_B.Name = "lbl_ExtTempSensor_B"
        Me.lbl_ExtTempSensor_B.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_B.TabIndex = 261
        Me.lbl_ExtTempSensor_B.Text = "- - -"
        Me.lbl_ExtTempSensor_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtTempSensor_A
        '
        Me.lbl_ExtTempSensor_A.BackColor = System.Drawing.Color.White
        Me.lbl_ExtTempSensor_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTempSensor_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtTempSensor_A.Location = New System.Drawing.Point(476, 404)
        Me.lbl_ExtTempSensor_A.Name = "lbl_ExtTempSensor_A"
        Me.lbl_ExtTempSensor_A.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ExtTempSensor_A.TabIndex = 262
        Me.lbl_ExtTempSensor_A.Text = "- - -"
        Me.lbl_ExtTempSensor_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PowerSupplyStatus
        '
        Me.lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_PowerSupplyStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PowerSupplyStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PowerSupplyStatus.Location = New System.Drawing.Point(554, 464)
        Me.lbl_PowerSupplyStatus.Name = "lbl_PowerSupplyStatus"
        Me.lbl_PowerSupplyStatus.Size = New System.Drawing.Size(150, 23)
        Me.lbl_PowerSupplyStatus.TabIndex = 260
        Me.lbl_PowerSupplyStatus.Text = "- - -"
        Me.lbl_PowerSupplyStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(554, 301)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(71, 13)
        Me.Label146.TabIndex = 255
        Me.Label146.Text = "Module name"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(554, 317)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(150, 20)
        Me.tbo_ModuleName.TabIndex = 254
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(15, 515)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 44)
        Me.chk_EnvironmentLiveView.TabIndex = 253
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(554, 431)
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
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(554, 416)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(150, 15)
        Me.lbl_ModuleReady.TabIndex = 236
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSumm
        '
        Me.lbl_CheckSumm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSumm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSumm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSumm.Location = New System.Drawing.Point(554, 401)
        Me.lbl_CheckSumm.Name = "lbl_CheckSumm"
        Me.lbl_CheckSumm.Size = New System.Drawing.Size(150, 15)
        Me.lbl_CheckSumm.TabIndex = 232
        Me.lbl_CheckSumm.Text = "- - -"
        Me.lbl_CheckSumm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_NoInterlock
        '
        Me.lbl_NoInterlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_NoInterlock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NoInterlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NoInterlock.Location = New System.Drawing.Point(554, 386)
        Me.lbl_NoInterlock.Name = "lbl_NoInterlock"
        Me.lbl_NoInterlock.Size = New System.Drawing.Size(150, 15)
        Me.lbl_NoInterlock.TabIndex = 231
        Me.lbl_NoInterlock.Text = "- - -"
        Me.lbl_NoInterlock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(15, 443)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(131, 66)
        Me.chk_AddConfigurationToParameters.TabIndex = 93
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'lbl_EnvironmentTemperatureValue
        '
        Me.lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_EnvironmentTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(147, 116)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_EnvironmentTemperatureValue.TabIndex = 64
        Me.lbl_EnvironmentTemperatureValue.Text = "- - -"
        Me.lbl_EnvironmentTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RegulatorTemperatureValue
        '
        Me.lbl_RegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RegulatorTemperatureValue.Location = New System.Drawing.Point(385, 178)
        Me.lbl_RegulatorTemperatureValue.Name = "lbl_RegulatorTemperatureValue"
        Me.lbl_RegulatorTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_RegulatorTemperatureValue.TabIndex = 63
        Me.lbl_RegulatorTemperatureValue.Text = "- - -"
        Me.lbl_RegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FPGATemperatureValue
        '
        Me.lbl_FPGATemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FPGATemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FPGATemperatureValue.Location = New System.Drawing.Point(46, 280)
        Me.lbl_FPGATemperatureValue.Name = "lbl_FPGATemperatureValue"
        Me.lbl_FPGATemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_FPGATemperatureValue.TabIndex = 62
        Me.lbl_FPGATemperatureValue.Text = "- - -"
        Me.lbl_FPGATemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(15, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(519, 389)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 252
        Me.PictureBox1.TabStop = False
        '
        'TabInterlockConfiguration
        '
        Me.TabInterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_WriteInterlockSettingsIntoRAM)
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.TabInterlockConfiguration.Controls.Add(Me.lbl_SwapEvenAndOddInterlockBitSettings)
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_SwapEvenAndOddInterlockBitSettings)
        Me.TabInterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInterlockConfiguration.Size = New System.Drawing.Size(973, 601)
        Me.TabInterlockConfiguration.TabIndex = 1
        Me.TabInterlockConfiguration.Text = "Interlock configuration"
        '
        'btn_WriteInterlockSettingsIntoRAM
        '
        Me.btn_WriteInterlockSettingsIntoRAM.Location = New System.Drawing.Point(820, 302)
        Me.btn_WriteInterlockSettingsIntoRAM.Name = "btn_WriteInterlockSettingsIntoRAM"
        Me.btn_WriteInterlockSettingsIntoRAM.Size = New System.Drawing.Size(102, 48)
        Me.btn_WriteInterlockSettingsIntoRAM.TabIndex = 4
        Me.btn_WriteInterlockSettingsIntoRAM.Text = "Write interlock settings into RAM"
        Me.btn_WriteInterlockSettingsIntoRAM.UseVisualStyleBackColor = True
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(6, 15)
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.pbCaptureMemorizedInterlock = False
        Me.InterlocklistControl.pbCapturePendingInterlock = False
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
        Me.InterlocklistControl.piInterlockType = ACU_Controls.InterlocklistControlIII.InterlockType.ACUS_InterlockType
        Me.InterlocklistControl.piMaxNumberOfTripLines = CType(1, Short)
        Me.InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        Me.InterlocklistControl.psInterlockName = Nothing
        Me.InterlocklistControl.psInterlockNamePreFix = ""
        Me.InterlocklistControl.psInterlockTFTDisplayedName = Nothing
        Me.InterlocklistControl.Size = New System.Drawing.Size(808, 571)
        Me.InterlocklistControl.TabIndex = 3
        '
        'lbl_SwapEvenAndOddInterlockBitSettings
        '
        Me.lbl_SwapEvenAndOddInterlockBitSettings.AutoSize = True
        Me.lbl_SwapEvenAndOddInterlockBitSettings.Location = New System.Drawing.Point(820, 37)
        Me.lbl_SwapEvenAndOddInterlockBitSettings.Name = "lbl_SwapEvenAndOddInterlockBitSettings"
        Me.lbl_SwapEvenAndOddInterlockBitSettings.Size = New System.Drawing.Size(139, 78)
        Me.lbl_SwapEvenAndOddInterlockBitSettings.TabIndex = 2
        Me.lbl_SwapEvenAndOddInterlockBitSettings.Text = "The button below is used " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to migrate an ""old"" WICM " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "configuration. Do not forget " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to save the parameters and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "send them to the ACU " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "afterwards."
        '
        'btn_SwapEvenAndOddInterlockBitSettings
        '
        Me.btn_SwapEvenAndOddInterlockBitSettings.Location = New System.Drawing.Point(823, 135)
        Me.btn_SwapEvenAndOddInterlockBitSettings.Name = "btn_SwapEvenAndOddInterlockBitSettings"
        Me.btn_SwapEvenAndOddInterlockBitSettings.Size = New System.Drawing.Size(99, 58)
        Me.btn_SwapEvenAndOddInterlockBitSettings.TabIndex = 1
        Me.btn_SwapEvenAndOddInterlockBitSettings.Text = "Swap even and odd interlock bit settings"
        Me.btn_SwapEvenAndOddInterlockBitSettings.UseVisualStyleBackColor = True
        '
        'TabControllerConfiguration
        '
        Me.TabControllerConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlWaterValve)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlAdder2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlAdder1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlActualValue2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlSetValue2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlActualValue1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlSetValue1)
        Me.TabControllerConfiguration.Controls.Add(Me.chk_ControllerLiveView)
        Me.TabControllerConfiguration.Controls.Add(Me.Label51)
        Me.TabControllerConfiguration.Controls.Add(Me.Label21)
        Me.TabControllerConfiguration.Controls.Add(Me.Label19)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_WriteSetValueB)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_WriteSetValueA)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueA)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueB)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_WriteControllerConfigurationIntoRAM)
        Me.TabControllerConfiguration.Controls.Add(Me.Label14)
        Me.TabControllerConfiguration.Controls.Add(Me.Label9)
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
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierControl1)
        Me.TabControllerConfiguration.Controls.Add(Me.PiControllerControl1)
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierControl2)
        Me.TabControllerConfiguration.Controls.Add(Me.PiControllerControl2)
        Me.TabControllerConfiguration.Controls.Add(Me.AdderControl1)
        Me.TabControllerConfiguration.Controls.Add(Me.WaterValveControl)
        Me.TabControllerConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabControllerConfiguration.Name = "TabControllerConfiguration"
        Me.TabControllerConfiguration.Size = New System.Drawing.Size(973, 601)
        Me.TabControllerConfiguration.TabIndex = 3
        Me.TabControllerConfiguration.Text = "Controller configuration"
        '
        'MuxControlSetValue1
        '
        Me.MuxControlSetValue1.Location = New System.Drawing.Point(7, 13)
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
        'MuxControlActualValue1
        '
        Me.MuxControlActualValue1.Location = New System.Drawing.Point(7, 73)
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
        'MuxControlSetValue2
        '
        Me.MuxControlSetValue2.Location = New System.Drawing.Point(7, 165)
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
        'MuxControlActualValue2
        '
        Me.MuxControlActualValue2.Location = New System.Drawing.Point(7, 225)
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
        'MuxControlAdder1
        '
        Me.MuxControlAdder1.Location = New System.Drawing.Point(594, 72)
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
        Me.MuxControlAdder2.Location = New System.Drawing.Point(594, 225)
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
        'MuxControlWaterValve
        '
        Me.MuxControlWaterValve.Location = New System.Drawing.Point(561, 377)
        Me.MuxControlWaterValve.Name = "MuxControlWaterValve"
        Me.MuxControlWaterValve.pbExpandControlButtonVisible = False
        Me.MuxControlWaterValve.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlWaterValve.pbUserChangedControlSettings = False
        Me.MuxControlWaterValve.piControlLargeWidth = 190
        Me.MuxControlWaterValve.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlWaterValve.psControlName = "Multiplexer"
        Me.MuxControlWaterValve.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlWaterValve.TabIndex = 426
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(469, 538)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(103, 44)
        Me.chk_ControllerLiveView.TabIndex = 455
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Black
        Me.Label51.Enabled = False
        Me.Label51.Location = New System.Drawing.Point(172, 179)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(2, 57)
        Me.Label51.TabIndex = 451
        Me.Label51.Text = "Label51"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(578, 503)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(14, 13)
        Me.Label21.TabIndex = 445
        Me.Label21.Text = "V"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(578, 479)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(14, 13)
        Me.Label19.TabIndex = 444
        Me.Label19.Text = "V"
        '
        'btn_WriteSetValueB
        '
        Me.btn_WriteSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueB.Location = New System.Drawing.Point(623, 499)
        Me.btn_WriteSetValueB.Name = "btn_WriteSetValueB"
        Me.btn_WriteSetValueB.Size = New System.Drawing.Size(180, 21)
        Me.btn_WriteSetValueB.TabIndex = 437
        Me.btn_WriteSetValueB.Text = "Setvalue B"
        Me.btn_WriteSetValueB.UseVisualStyleBackColor = True
        '
        'btn_WriteSetValueA
        '
        Me.btn_WriteSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteSetValueA.Location = New System.Drawing.Point(623, 476)
        Me.btn_WriteSetValueA.Name = "btn_WriteSetValueA"
        Me.btn_WriteSetValueA.Size = New System.Drawing.Size(180, 20)
        Me.btn_WriteSetValueA.TabIndex = 435
        Me.btn_WriteSetValueA.Text = "Setvalue A"
        Me.btn_WriteSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(469, 476)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueA.TabIndex = 434
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(469, 500)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueB.TabIndex = 436
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteControllerConfigurationIntoRAM
        '
        Me.btn_WriteControllerConfigurationIntoRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteControllerConfigurationIntoRAM.Location = New System.Drawing.Point(623, 538)
        Me.btn_WriteControllerConfigurationIntoRAM.Name = "btn_WriteControllerConfigurationIntoRAM"
        Me.btn_WriteControllerConfigurationIntoRAM.Size = New System.Drawing.Size(180, 44)
        Me.btn_WriteControllerConfigurationIntoRAM.TabIndex = 430
        Me.btn_WriteControllerConfigurationIntoRAM.Text = "Write controller configuration into RAM"
        Me.btn_WriteControllerConfigurationIntoRAM.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(689, 389)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 2)
        Me.Label14.TabIndex = 429
        Me.Label14.Text = "Label15"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Enabled = False
        Me.Label9.Location = New System.Drawing.Point(135, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 2)
        Me.Label9.TabIndex = 425
        Me.Label9.Text = "Label9"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(171, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(2, 57)
        Me.Label12.TabIndex = 424
        Me.Label12.Text = "Label12"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(171, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 2)
        Me.Label13.TabIndex = 423
        Me.Label13.Text = "Label13"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(878, 156)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 2)
        Me.Label38.TabIndex = 417
        Me.Label38.Text = "Label38"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(722, 237)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(10, 2)
        Me.Label35.TabIndex = 416
        Me.Label35.Text = "Label35"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(731, 163)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(2, 75)
        Me.Label36.TabIndex = 415
        Me.Label36.Text = "Label36"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(731, 161)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 2)
        Me.Label37.TabIndex = 414
        Me.Label37.Text = "Label37"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(723, 83)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 2)
        Me.Label32.TabIndex = 413
        Me.Label32.Text = "Label32"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(731, 85)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 68)
        Me.Label33.TabIndex = 412
        Me.Label33.Text = "Label33"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(732, 151)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 2)
        Me.Label34.TabIndex = 411
        Me.Label34.Text = "Label34"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(311, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 2)
        Me.Label15.TabIndex = 399
        Me.Label15.Text = "Label15"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(136, 87)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 2)
        Me.Label16.TabIndex = 398
        Me.Label16.Text = "Label16"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Black
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(312, 237)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(25, 2)
        Me.Label20.TabIndex = 409
        Me.Label20.Text = "Label20"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Black
        Me.Label52.Enabled = False
        Me.Label52.Location = New System.Drawing.Point(136, 178)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(37, 2)
        Me.Label52.TabIndex = 404
        Me.Label52.Text = "Label52"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Black
        Me.Label55.Enabled = False
        Me.Label55.Location = New System.Drawing.Point(172, 234)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(23, 2)
        Me.Label55.TabIndex = 402
        Me.Label55.Text = "Label55"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Black
        Me.Label56.Enabled = False
        Me.Label56.Location = New System.Drawing.Point(135, 242)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(60, 2)
        Me.Label56.TabIndex = 400
        Me.Label56.Text = "Label56"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(515, 237)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(80, 2)
        Me.Label60.TabIndex = 408
        Me.Label60.Text = "Label60"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Black
        Me.Label63.Enabled = False
        Me.Label63.Location = New System.Drawing.Point(515, 85)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(80, 2)
        Me.Label63.TabIndex = 407
        Me.Label63.Text = "Label63"
        '
        'DifferenceMultiplierControl1
        '
        Me.DifferenceMultiplierControl1.Location = New System.Drawing.Point(193, 73)
        Me.DifferenceMultiplierControl1.Name = "DifferenceMultiplierControl1"
        Me.DifferenceMultiplierControl1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl1.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl1.TabIndex = 453
        '
        'PiControllerControl1
        '
        Me.PiControllerControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl1.Location = New System.Drawing.Point(337, 13)
        Me.PiControllerControl1.Name = "PiControllerControl1"
        Me.PiControllerControl1.pbIPartDisableComparatorActive = True
        Me.PiControllerControl1.pbP2PartComparatorActive = True
        Me.PiControllerControl1.pbStaticValueOutActive = True
        Me.PiControllerControl1.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl1.pbUserChangedControlSettings = False
        Me.PiControllerControl1.pdMaxVoltValue = 11.0R
        Me.PiControllerControl1.pdMinVoltValue = -11.0R
        Me.PiControllerControl1.pdUoMaxValue = 10.0R
        Me.PiControllerControl1.pdUoMinValue = -10.0R
        Me.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl1.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl1.psControlName = Nothing
        Me.PiControllerControl1.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl1.TabIndex = 421
        '
        'DifferenceMultiplierControl2
        '
        Me.DifferenceMultiplierControl2.Location = New System.Drawing.Point(193, 227)
        Me.DifferenceMultiplierControl2.Name = "DifferenceMultiplierControl2"
        Me.DifferenceMultiplierControl2.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl2.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl2.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl2.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl2.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl2.TabIndex = 452
        '
        'PiControllerControl2
        '
        Me.PiControllerControl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl2.Location = New System.Drawing.Point(337, 165)
        Me.PiControllerControl2.Name = "PiControllerControl2"
        Me.PiControllerControl2.pbIPartDisableComparatorActive = True
        Me.PiControllerControl2.pbP2PartComparatorActive = True
        Me.PiControllerControl2.pbStaticValueOutActive = True
        Me.PiControllerControl2.pbStaticValueOutComparatorEnable = True
        Me.PiControllerControl2.pbUserChangedControlSettings = False
        Me.PiControllerControl2.pdMaxVoltValue = 11.0R
        Me.PiControllerControl2.pdMinVoltValue = -11.0R
        Me.PiControllerControl2.pdUoMaxValue = 10.0R
        Me.PiControllerControl2.pdUoMinValue = -10.0R
        Me.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiControllerControl2.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiControllerControl2.psControlName = Nothing
        Me.PiControllerControl2.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl2.TabIndex = 420
        '
        'AdderControl1
        '
        Me.AdderControl1.Location = New System.Drawing.Point(750, 145)
        Me.AdderControl1.Name = "AdderControl1"
        Me.AdderControl1.pbUserChangedControlSettings = False
        Me.AdderControl1.pdMaxVoltValue = 11.0R
        Me.AdderControl1.pdMinVoltValue = -11.0R
        Me.AdderControl1.pdUoMaxValue = 10.0R
        Me.AdderControl1.pdUoMinValue = -10.0R
        Me.AdderControl1.psControlName = "Adder"
        Me.AdderControl1.psMaxValueLabelText = "Max. value"
        Me.AdderControl1.psMinValueLabelText = "Min. value"
        Me.AdderControl1.Size = New System.Drawing.Size(130, 25)
        Me.AdderControl1.TabIndex = 410
        '
        'WaterValveControl
        '
        Me.WaterValveControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WaterValveControl.Location = New System.Drawing.Point(705, 377)
        Me.WaterValveControl.Name = "WaterValveControl"
        Me.WaterValveControl.pbOut2_Mode = False
        Me.WaterValveControl.pbPWMModeActive = False
        Me.WaterValveControl.pbUserChangedControlSettings = False
        Me.WaterValveControl.pdHysteresis = 0.0R
        Me.WaterValveControl.pdMaxVoltValue = 11.0R
        Me.WaterValveControl.pdMinVoltValue = -11.0R
        Me.WaterValveControl.pdMotorStartValue = 0.0R
        Me.WaterValveControl.pdUoMaxValue = 0.0R
        Me.WaterValveControl.pdUoMinValue = 0.0R
        Me.WaterValveControl.psMaxValueLabelText = "Max. value"
        Me.WaterValveControl.psMinValueLabelText = "Min. value"
        Me.WaterValveControl.psMotorStartValueLabel = "Motor slip value"
        Me.WaterValveControl.Size = New System.Drawing.Size(180, 25)
        Me.WaterValveControl.TabIndex = 428
        '
        'TabWaterflowConfigurationData
        '
        Me.TabWaterflowConfigurationData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label11)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName10)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label10)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName09)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label8)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName08)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label7)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName07)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label6)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName06)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label5)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName05)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label4)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName04)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label3)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName03)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label2)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName02)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label1)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName01)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.chk_WaterFlowLiveView)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterFlowConfiguration)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl10)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl09)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl08)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl07)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl06)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl05)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl04)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl03)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl02)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl01)
        Me.TabWaterflowConfigurationData.Location = New System.Drawing.Point(4, 22)
        Me.TabWaterflowConfigurationData.Name = "TabWaterflowConfigurationData"
        Me.TabWaterflowConfigurationData.Size = New System.Drawing.Size(973, 601)
        Me.TabWaterflowConfigurationData.TabIndex = 2
        Me.TabWaterflowConfigurationData.Text = "Waterflow configuration"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(87, 464)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 273
        Me.Label11.Text = "X14.6"
        '
        'tbo_WaterMeasurementFlowMeterName10
        '
        Me.tbo_WaterMeasurementFlowMeterName10.Location = New System.Drawing.Point(128, 461)
        Me.tbo_WaterMeasurementFlowMeterName10.Name = "tbo_WaterMeasurementFlowMeterName10"
        Me.tbo_WaterMeasurementFlowMeterName10.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName10.TabIndex = 272
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(87, 419)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 271
        Me.Label10.Text = "X14.5"
        '
        'tbo_WaterMeasurementFlowMeterName09
        '
        Me.tbo_WaterMeasurementFlowMeterName09.Location = New System.Drawing.Point(128, 416)
        Me.tbo_WaterMeasurementFlowMeterName09.Name = "tbo_WaterMeasurementFlowMeterName09"
        Me.tbo_WaterMeasurementFlowMeterName09.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName09.TabIndex = 270
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(102, 374)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.TabIndex = 269
        Me.Label8.Text = "X8"
        '
        'tbo_WaterMeasurementFlowMeterName08
        '
        Me.tbo_WaterMeasurementFlowMeterName08.Location = New System.Drawing.Point(128, 371)
        Me.tbo_WaterMeasurementFlowMeterName08.Name = "tbo_WaterMeasurementFlowMeterName08"
        Me.tbo_WaterMeasurementFlowMeterName08.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName08.TabIndex = 268
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(102, 331)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 267
        Me.Label7.Text = "X7"
        '
        'tbo_WaterMeasurementFlowMeterName07
        '
        Me.tbo_WaterMeasurementFlowMeterName07.Location = New System.Drawing.Point(128, 328)
        Me.tbo_WaterMeasurementFlowMeterName07.Name = "tbo_WaterMeasurementFlowMeterName07"
        Me.tbo_WaterMeasurementFlowMeterName07.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName07.TabIndex = 266
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(102, 286)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 265
        Me.Label6.Text = "X6"
        '
        'tbo_WaterMeasurementFlowMeterName06
        '
        Me.tbo_WaterMeasurementFlowMeterName06.Location = New System.Drawing.Point(128, 283)
        Me.tbo_WaterMeasurementFlowMeterName06.Name = "tbo_WaterMeasurementFlowMeterName06"
        Me.tbo_WaterMeasurementFlowMeterName06.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName06.TabIndex = 264
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(102, 245)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 263
        Me.Label5.Text = "X5"
        '
        'tbo_WaterMeasurementFlowMeterName05
        '
        Me.tbo_WaterMeasurementFlowMeterName05.Location = New System.Drawing.Point(128, 242)
        Me.tbo_WaterMeasurementFlowMeterName05.Name = "tbo_WaterMeasurementFlowMeterName05"
        Me.tbo_WaterMeasurementFlowMeterName05.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName05.TabIndex = 262
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(102, 204)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 261
        Me.Label4.Text = "X4"
        '
        'tbo_WaterMeasurementFlowMeterName04
        '
        Me.tbo_WaterMeasurementFlowMeterName04.Location = New System.Drawing.Point(128, 201)
        Me.tbo_WaterMeasurementFlowMeterName04.Name = "tbo_WaterMeasurementFlowMeterName04"
        Me.tbo_WaterMeasurementFlowMeterName04.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName04.TabIndex = 260
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(102, 162)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 259
        Me.Label3.Text = "X3"
        '
        'tbo_WaterMeasurementFlowMeterName03
        '
        Me.tbo_WaterMeasurementFlowMeterName03.Location = New System.Drawing.Point(128, 159)
        Me.tbo_WaterMeasurementFlowMeterName03.Name = "tbo_WaterMeasurementFlowMeterName03"
        Me.tbo_WaterMeasurementFlowMeterName03.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName03.TabIndex = 258
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(102, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 257
        Me.Label2.Text = "X2"
        '
        'tbo_WaterMeasurementFlowMeterName02
        '
        Me.tbo_WaterMeasurementFlowMeterName02.Location = New System.Drawing.Point(128, 117)
        Me.tbo_WaterMeasurementFlowMeterName02.Name = "tbo_WaterMeasurementFlowMeterName02"
        Me.tbo_WaterMeasurementFlowMeterName02.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName02.TabIndex = 256
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(102, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 255
        Me.Label1.Text = "X1"
        '
        'tbo_WaterMeasurementFlowMeterName01
        '
        Me.tbo_WaterMeasurementFlowMeterName01.Location = New System.Drawing.Point(128, 75)
        Me.tbo_WaterMeasurementFlowMeterName01.Name = "tbo_WaterMeasurementFlowMeterName01"
        Me.tbo_WaterMeasurementFlowMeterName01.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName01.TabIndex = 254
        '
        'chk_WaterFlowLiveView
        '
        Me.chk_WaterFlowLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_WaterFlowLiveView.Location = New System.Drawing.Point(270, 515)
        Me.chk_WaterFlowLiveView.Name = "chk_WaterFlowLiveView"
        Me.chk_WaterFlowLiveView.Size = New System.Drawing.Size(194, 44)
        Me.chk_WaterFlowLiveView.TabIndex = 253
        Me.chk_WaterFlowLiveView.Text = "Live View"
        Me.chk_WaterFlowLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_WaterFlowLiveView.UseVisualStyleBackColor = True
        '
        'WaterFlowConfiguration
        '
        Me.WaterFlowConfiguration.BackColor = System.Drawing.Color.WhiteSmoke
        Me.WaterFlowConfiguration.Location = New System.Drawing.Point(560, 515)
        Me.WaterFlowConfiguration.Name = "WaterFlowConfiguration"
        Me.WaterFlowConfiguration.Size = New System.Drawing.Size(166, 44)
        Me.WaterFlowConfiguration.TabIndex = 252
        Me.WaterFlowConfiguration.Text = "Write configuration into module RAM"
        Me.WaterFlowConfiguration.UseVisualStyleBackColor = True
        '
        'WaterMeasurementControl10
        '
        Me.WaterMeasurementControl10.Location = New System.Drawing.Point(270, 459)
        Me.WaterMeasurementControl10.Name = "WaterMeasurementControl10"
        Me.WaterMeasurementControl10.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl10.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl10.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl10.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl10.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl10.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl10.psControlName = "Waterflow Control 10"
        Me.WaterMeasurementControl10.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl10.TabIndex = 9
        '
        'WaterMeasurementControl09
        '
        Me.WaterMeasurementControl09.Location = New System.Drawing.Point(270, 414)
        Me.WaterMeasurementControl09.Name = "WaterMeasurementControl09"
        Me.WaterMeasurementControl09.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl09.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl09.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl09.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl09.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl09.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl09.psControlName = "Waterflow Control 9"
        Me.WaterMeasurementControl09.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl09.TabIndex = 8
        '
        'WaterMeasurementControl08
        '
        Me.WaterMeasurementControl08.Location = New System.Drawing.Point(270, 369)
        Me.WaterMeasurementControl08.Name = "WaterMeasurementControl08"
        Me.WaterMeasurementControl08.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl08.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl08.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl08.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl08.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl08.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl08.psControlName = "Waterflow Control 8"
        Me.WaterMeasurementControl08.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl08.TabIndex = 7
        '
        'WaterMeasurementControl07
        '
        Me.WaterMeasurementControl07.Location = New System.Drawing.Point(270, 326)
        Me.WaterMeasurementControl07.Name = "WaterMeasurementControl07"
        Me.WaterMeasurementControl07.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl07.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl07.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl07.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl07.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl07.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl07.psControlName = "Waterflow Control 7"
        Me.WaterMeasurementControl07.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl07.TabIndex = 6
        '
        'WaterMeasurementControl06
        '
        Me.WaterMeasurementControl06.Location = New System.Drawing.Point(270, 281)
        Me.WaterMeasurementControl06.Name = "WaterMeasurementControl06"
        Me.WaterMeasurementControl06.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl06.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl06.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl06.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl06.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl06.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl06.psControlName = "Waterflow Control 6"
        Me.WaterMeasurementControl06.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl06.TabIndex = 5
        '
        'WaterMeasurementControl05
        '
        Me.WaterMeasurementControl05.Location = New System.Drawing.Point(270, 240)
        Me.WaterMeasurementControl05.Name = "WaterMeasurementControl05"
        Me.WaterMeasurementControl05.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl05.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl05.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl05.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl05.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl05.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl05.psControlName = "Waterflow Control 5"
        Me.WaterMeasurementControl05.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl05.TabIndex = 4
        '
        'WaterMeasurementControl04
        '
        Me.WaterMeasurementControl04.Location = New System.Drawing.Point(270, 199)
        Me.WaterMeasurementControl04.Name = "WaterMeasurementControl04"
        Me.WaterMeasurementControl04.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl04.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl04.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl04.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl04.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl04.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl04.psControlName = "Waterflow Control 4"
        Me.WaterMeasurementControl04.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl04.TabIndex = 3
        '
        'WaterMeasurementControl03
        '
        Me.WaterMeasurementControl03.Location = New System.Drawing.Point(270, 157)
        Me.WaterMeasurementControl03.Name = "WaterMeasurementControl03"
        Me.WaterMeasurementControl03.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl03.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl03.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl03.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl03.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl03.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl03.psControlName = "Waterflow Control 3"
        Me.WaterMeasurementControl03.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl03.TabIndex = 2
        '
        'WaterMeasurementControl02
        '
        Me.WaterMeasurementControl02.Location = New System.Drawing.Point(270, 115)
        Me.WaterMeasurementControl02.Name = "WaterMeasurementControl02"
        Me.WaterMeasurementControl02.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl02.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl02.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl02.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl02.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl02.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl02.psControlName = "Waterflow Control 2"
        Me.WaterMeasurementControl02.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl02.TabIndex = 1
        '
        'WaterMeasurementControl01
        '
        Me.WaterMeasurementControl01.Location = New System.Drawing.Point(270, 73)
        Me.WaterMeasurementControl01.Name = "WaterMeasurementControl01"
        Me.WaterMeasurementControl01.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl01.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl01.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl01.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl01.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl01.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl01.psControlName = "Waterflow Control 1"
        Me.WaterMeasurementControl01.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl01.TabIndex = 0
        '
        'TabUSIConfiguration
        '
        Me.TabUSIConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabUSIConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits)
        Me.TabUSIConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedTransferChannelLower14Bits)
        Me.TabUSIConfiguration.Controls.Add(Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM)
        Me.TabUSIConfiguration.Controls.Add(Me.Label166)
        Me.TabUSIConfiguration.Controls.Add(Me.Label78)
        Me.TabUSIConfiguration.Controls.Add(Me.Label76)
        Me.TabUSIConfiguration.Controls.Add(Me.Label45)
        Me.TabUSIConfiguration.Controls.Add(Me.Label44)
        Me.TabUSIConfiguration.Controls.Add(Me.btn_USIHighSpeedTransferChannelFromWICM)
        Me.TabUSIConfiguration.Controls.Add(Me.Label43)
        Me.TabUSIConfiguration.Controls.Add(Me.Label42)
        Me.TabUSIConfiguration.Controls.Add(Me.Label41)
        Me.TabUSIConfiguration.Controls.Add(Me.Label40)
        Me.TabUSIConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabUSIConfiguration.Name = "TabUSIConfiguration"
        Me.TabUSIConfiguration.Size = New System.Drawing.Size(973, 601)
        Me.TabUSIConfiguration.TabIndex = 4
        Me.TabUSIConfiguration.Text = "USI highspeed configuration"
        '
        'MuxControlUSIHighSpeedTransferChannelLower14Bits
        '
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.Location = New System.Drawing.Point(334, 317)
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.Name = "MuxControlUSIHighSpeedTransferChannelLower14Bits"
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.pbExpandControlButtonVisible = False
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.pbUserChangedControlSettings = False
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.piControlLargeWidth = 190
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.psControlName = "Multiplexer"
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.TabIndex = 290
        '
        'MuxControlUSIHighSpeedTransferChannelUpper14Bits
        '
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.Location = New System.Drawing.Point(334, 245)
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.Name = "MuxControlUSIHighSpeedTransferChannelUpper14Bits"
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbExpandControlButtonVisible = False
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbUserChangedControlSettings = False
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.piControlLargeWidth = 190
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.psControlName = "Multiplexer"
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.TabIndex = 289
        '
        'btn_SendUSIHighSpeedConfigurationIntoModuleRAM
        '
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(792, 533)
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_SendUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Size = New System.Drawing.Size(158, 48)
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.TabIndex = 605
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Text = "Send USI high speed configuration into module RAM"
        Me.btn_SendUSIHighSpeedConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'Label166
        '
        Me.Label166.Location = New System.Drawing.Point(92, 171)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(591, 59)
        Me.Label166.TabIndex = 296
        Me.Label166.Text = resources.GetString("Label166.Text")
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(92, 321)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(239, 13)
        Me.Label78.TabIndex = 295
        Me.Label78.Text = "Lower 14 Bits of USI HighSpeed transfer channel"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(92, 249)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(239, 13)
        Me.Label76.TabIndex = 294
        Me.Label76.Text = "Upper 14 Bits of USI HighSpeed transfer channel"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Black
        Me.Label45.Enabled = False
        Me.Label45.Location = New System.Drawing.Point(463, 329)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(10, 2)
        Me.Label45.TabIndex = 293
        Me.Label45.Text = "Label45"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(463, 260)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(10, 2)
        Me.Label44.TabIndex = 292
        Me.Label44.Text = "Label44"
        '
        'btn_USIHighSpeedTransferChannelFromWICM
        '
        Me.btn_USIHighSpeedTransferChannelFromWICM.Enabled = False
        Me.btn_USIHighSpeedTransferChannelFromWICM.Location = New System.Drawing.Point(490, 281)
        Me.btn_USIHighSpeedTransferChannelFromWICM.Name = "btn_USIHighSpeedTransferChannelFromWICM"
        Me.btn_USIHighSpeedTransferChannelFromWICM.Size = New System.Drawing.Size(227, 25)
        Me.btn_USIHighSpeedTransferChannelFromWICM.TabIndex = 291
        Me.btn_USIHighSpeedTransferChannelFromWICM.Text = "USI HighSpeed transfer channel from WICM"
        Me.btn_USIHighSpeedTransferChannelFromWICM.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(471, 300)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(2, 30)
        Me.Label43.TabIndex = 288
        Me.Label43.Text = "Label36"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(471, 298)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(20, 2)
        Me.Label42.TabIndex = 287
        Me.Label42.Text = "Label37"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(472, 260)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(2, 30)
        Me.Label41.TabIndex = 286
        Me.Label41.Text = "Label33"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(472, 288)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 2)
        Me.Label40.TabIndex = 285
        Me.Label40.Text = "Label34"
        '
        'Timer500ms
        '
        Me.Timer500ms.Interval = 500
        '
        'frm_WICM_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1005, 668)
        Me.Controls.Add(Me.Tab_Control_Select)
        Me.Name = "frm_WICM_7_0"
        Me.ShowInTaskbar = False
        Me.Text = "ToolWICM"
        Me.Tab_Control_Select.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabInterlockConfiguration.PerformLayout()
        Me.TabControllerConfiguration.ResumeLayout(False)
        Me.TabControllerConfiguration.PerformLayout()
        Me.TabWaterflowConfigurationData.ResumeLayout(False)
        Me.TabWaterflowConfigurationData.PerformLayout()
        Me.TabUSIConfiguration.ResumeLayout(False)
        Me.TabUSIConfiguration.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
