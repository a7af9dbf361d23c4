Namespace Power_Config_Advanced
Partial Class frm_40xDIM_7_1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_40xDIM_7_1))
        Me.Tab_Control_Select = New System.Windows.Forms.TabControl()
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_ModuleReady = New System.Windows.Forms.Label()
        Me.lbl_CheckSumm = New System.Windows.Forms.Label()
        Me.lbl_NoInterlock = New System.Windows.Forms.Label()
        Me.lbl_PowerSupplyStatus = New System.Windows.Forms.Label()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_RegulatorTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_FPGATemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label()
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label()
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_SuppliesDigital = New System.Windows.Forms.Label()
        Me.lbl_Environment_DigitalSupplies = New System.Windows.Forms.Label()
        Me.lbl_SuppliesAnalog = New System.Windows.Forms.Label()
        Me.lbl_Environment_AnalogSupplies = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.lbl_Environment_Status = New System.Windows.Forms.Label()
        Me.TabInterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII_7_1()
        Me.lbl_DigitalFilterValue = New System.Windows.Forms.Label()
        Me.cbo_DigFilterDelay = New System.Windows.Forms.ComboBox()
        Me.btn_SwapEvenAndOddInterlockBitSettings = New System.Windows.Forms.Button()
        Me.lbl_SwapEvenAndOddInterlockBitSettings = New System.Windows.Forms.Label()
        Me.lbl_InterlockBlockTime = New System.Windows.Forms.Label()
        Me.lbl_InterlockBlockTimeSec = New System.Windows.Forms.Label()
        Me.tbo_InterlockBlockTime = New System.Windows.Forms.TextBox()
        Me.btn_WriteInterlockConfigIntoModuleRAM = New System.Windows.Forms.Button()
        Me.TabWaterflowConfigurationData = New System.Windows.Forms.TabPage()
        Me.lbl_Connector_2 = New System.Windows.Forms.Label()
        Me.lbl_Settings_2 = New System.Windows.Forms.Label()
        Me.lbl_ChannelName_2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName20 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName19 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName18 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName17 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName16 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName15 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName14 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName13 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName12 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName11 = New System.Windows.Forms.TextBox()
        Me.lbl_Connector_1 = New System.Windows.Forms.Label()
        Me.lbl_Settings_1 = New System.Windows.Forms.Label()
        Me.lbl_AassociatedInterlockBit_1 = New System.Windows.Forms.Label()
        Me.lbl_ChannelName_1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName10 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName09 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName08 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName07 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName06 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName05 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName04 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName03 = New System.Windows.Forms.TextBox()
        Me.lbl_Bit00 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName02 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbo_WaterMeasurementFlowMeterName01 = New System.Windows.Forms.TextBox()
        Me.chk_WaterFlowLiveView = New System.Windows.Forms.CheckBox()
        Me.btn_WriteWaterFlowConfigurationIntoRAM = New System.Windows.Forms.Button()
        Me.WaterMeasurementControl03 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl18 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl16 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl14 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl12 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl10 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl08 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl06 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl04 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl02 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl20 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl17 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl13 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl09 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl05 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl01 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl15 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl07 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl19 = New ACU_Controls.WaterMeasurementControl()
        Me.WaterMeasurementControl11 = New ACU_Controls.WaterMeasurementControl()
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Bit02 = New System.Windows.Forms.Label()
        Me.lbl_Bit04 = New System.Windows.Forms.Label()
        Me.lbl_Bit06 = New System.Windows.Forms.Label()
        Me.lbl_Bit08 = New System.Windows.Forms.Label()
        Me.lbl_Bit10 = New System.Windows.Forms.Label()
        Me.lbl_Bit12 = New System.Windows.Forms.Label()
        Me.lbl_Bit14 = New System.Windows.Forms.Label()
        Me.lbl_Bit16 = New System.Windows.Forms.Label()
        Me.lbl_Bit18 = New System.Windows.Forms.Label()
        Me.lbl_Bit20 = New System.Windows.Forms.Label()
        Me.lbl_Bit22 = New System.Windows.Forms.Label()
        Me.lbl_Bit24 = New System.Windows.Forms.Label()
        Me.lbl_Bit26 = New System.Windows.Forms.Label()
        Me.lbl_Bit28 = New System.Windows.Forms.Label()
        Me.lbl_Bit30 = New System.Windows.Forms.Label()
        Me.lbl_Bit32 = New System.Windows.Forms.Label()
        Me.lbl_Bit34 = New System.Windows.Forms.Label()
        Me.lbl_Bit36 = New System.Windows.Forms.Label()
        Me.lbl_Bit38 = New System.Windows.Forms.Label()
        Me.lbl_AassociatedInterlockBit_2 = New System.Windows.Forms.Label()
        Me.Tab_Control_Select.SuspendLayout()
        Me.TabEnvironmentData.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInterlockConfiguration.SuspendLayout()
        Me.TabWaterflowConfigurationData.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_Control_Select
        '
        Me.Tab_Control_Select.Controls.Add(Me.TabEnvironmentData)
        Me.Tab_Control_Select.Controls.Add(Me.TabInterlockConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabWaterflowConfigurationData)
        Me.Tab_Control_Select.Location = New System.Drawing.Point(12, 12)
        Me.Tab_Control_Select.Name = "Tab_Control_Select"
        Me.Tab_Control_Select.SelectedIndex = 0
        Me.Tab_Control_Select.Size = New System.Drawing.Size(983, 627)
        Me.Tab_Control_Select.TabIndex = 115
        '
        'TabEnvironmentData
        '
        Me.TabEnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CheckSumm)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_NoInterlock)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_PowerSupplyStatus)
        Me.TabEnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_RegulatorTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FPGATemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.TabEnvironmentData.Controls.Add(Me.Label22)
        Me.TabEnvironmentData.Controls.Add(Me.Label23)
        Me.TabEnvironmentData.Controls.Add(Me.Label24)
        Me.TabEnvironmentData.Controls.Add(Me.Label25)
        Me.TabEnvironmentData.Controls.Add(Me.Label27)
        Me.TabEnvironmentData.Controls.Add(Me.Label28)
        Me.TabEnvironmentData.Controls.Add(Me.PictureBox1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_SuppliesDigital)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_DigitalSupplies)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_SuppliesAnalog)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_AnalogSupplies)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Status)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_Status)
        Me.TabEnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironmentData.Size = New System.Drawing.Size(975, 601)
        Me.TabEnvironmentData.TabIndex = 0
        Me.TabEnvironmentData.Text = "Environment Data"
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.AutoSize = True
        Me.lbl_ModuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleName.Location = New System.Drawing.Point(750, 396)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ModuleName.TabIndex = 512
        Me.lbl_ModuleName.Text = "Module name"
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.CausesValidation = False
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(162, 520)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 65)
        Me.chk_EnvironmentLiveView.TabIndex = 249
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(753, 412)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(150, 20)
        Me.tbo_ModuleName.TabIndex = 241
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(753, 541)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(150, 20)
        Me.lbl_USIInHighspeed.TabIndex = 237
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(753, 520)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(150, 20)
        Me.lbl_ModuleReady.TabIndex = 236
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSumm
        '
        Me.lbl_CheckSumm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSumm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSumm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSumm.Location = New System.Drawing.Point(753, 499)
        Me.lbl_CheckSumm.Name = "lbl_CheckSumm"
        Me.lbl_CheckSumm.Size = New System.Drawing.Size(150, 20)
        Me.lbl_CheckSumm.TabIndex = 232
        Me.lbl_CheckSumm.Text = "- - -"
        Me.lbl_CheckSumm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_NoInterlock
        '
        Me.lbl_NoInterlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_NoInterlock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NoInterlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NoInterlock.Location = New System.Drawing.Point(753, 478)
        Me.lbl_NoInterlock.Name = "lbl_NoInterlock"
        Me.lbl_NoInterlock.Size = New System.Drawing.Size(150, 20)
        Me.lbl_NoInterlock.TabIndex = 231
        Me.lbl_NoInterlock.Text = "- - -"
        Me.lbl_NoInterlock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PowerSupplyStatus
        '
        Me.lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PowerSupplyStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PowerSupplyStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PowerSupplyStatus.Location = New System.Drawing.Point(753, 457)
        Me.lbl_PowerSupplyStatus.Name = "lbl_PowerSupplyStatus"
        Me.lbl_PowerSupplyStatus.Size = New System.Drawing.Size(150, 20)
        Me.lbl_PowerSupplyStatus.TabIndex = 230
        Me.lbl_PowerSupplyStatus.Text = "- - -"
        Me.lbl_PowerSupplyStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(25, 520)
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
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(866, 231)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_EnvironmentTemperatureValue.TabIndex = 64
        Me.lbl_EnvironmentTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RegulatorTemperatureValue
        '
        Me.lbl_RegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_RegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RegulatorTemperatureValue.Location = New System.Drawing.Point(195, 171)
        Me.lbl_RegulatorTemperatureValue.Name = "lbl_RegulatorTemperatureValue"
        Me.lbl_RegulatorTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_RegulatorTemperatureValue.TabIndex = 63
        Me.lbl_RegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FPGATemperatureValue
        '
        Me.lbl_FPGATemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FPGATemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FPGATemperatureValue.Location = New System.Drawing.Point(529, 189)
        Me.lbl_FPGATemperatureValue.Name = "lbl_FPGATemperatureValue"
        Me.lbl_FPGATemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_FPGATemperatureValue.TabIndex = 62
        Me.lbl_FPGATemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(74, 412)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 49
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(74, 441)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 51
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(309, 441)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 50
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(186, 412)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 45
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(309, 412)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 44
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(186, 441)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 47
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(29, 416)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "+1,2V"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(29, 445)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "+2,5V"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(145, 416)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "+3,3V"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(145, 445)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 13)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "+5,0V"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(265, 445)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 13)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "+12,0V"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(265, 416)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "-12,0V"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(25, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(884, 341)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 238
        Me.PictureBox1.TabStop = False
        '
        'lbl_SuppliesDigital
        '
        Me.lbl_SuppliesDigital.AutoSize = True
        Me.lbl_SuppliesDigital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SuppliesDigital.Location = New System.Drawing.Point(29, 396)
        Me.lbl_SuppliesDigital.Name = "lbl_SuppliesDigital"
        Me.lbl_SuppliesDigital.Size = New System.Drawing.Size(93, 13)
        Me.lbl_SuppliesDigital.TabIndex = 508
        Me.lbl_SuppliesDigital.Text = "Digital supplies"
        '
        'lbl_Environment_DigitalSupplies
        '
        Me.lbl_Environment_DigitalSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_DigitalSupplies.Location = New System.Drawing.Point(25, 403)
        Me.lbl_Environment_DigitalSupplies.Name = "lbl_Environment_DigitalSupplies"
        Me.lbl_Environment_DigitalSupplies.Size = New System.Drawing.Size(230, 65)
        Me.lbl_Environment_DigitalSupplies.TabIndex = 509
        '
        'lbl_SuppliesAnalog
        '
        Me.lbl_SuppliesAnalog.AutoSize = True
        Me.lbl_SuppliesAnalog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SuppliesAnalog.Location = New System.Drawing.Point(265, 396)
        Me.lbl_SuppliesAnalog.Name = "lbl_SuppliesAnalog"
        Me.lbl_SuppliesAnalog.Size = New System.Drawing.Size(96, 13)
        Me.lbl_SuppliesAnalog.TabIndex = 510
        Me.lbl_SuppliesAnalog.Text = "Analog supplies"
        '
        'lbl_Environment_AnalogSupplies
        '
        Me.lbl_Environment_AnalogSupplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_AnalogSupplies.Location = New System.Drawing.Point(261, 403)
        Me.lbl_Environment_AnalogSupplies.Name = "lbl_Environment_AnalogSupplies"
        Me.lbl_Environment_AnalogSupplies.Size = New System.Drawing.Size(120, 65)
        Me.lbl_Environment_AnalogSupplies.TabIndex = 511
        '
        'lbl_Environment_ModuleName
        '
        Me.lbl_Environment_ModuleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_ModuleName.Location = New System.Drawing.Point(746, 403)
        Me.lbl_Environment_ModuleName.Name = "lbl_Environment_ModuleName"
        Me.lbl_Environment_ModuleName.Size = New System.Drawing.Size(163, 32)
        Me.lbl_Environment_ModuleName.TabIndex = 513
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status.Location = New System.Drawing.Point(750, 437)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Status.TabIndex = 522
        Me.lbl_Status.Text = "Status"
        '
        'lbl_Environment_Status
        '
        Me.lbl_Environment_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Environment_Status.Location = New System.Drawing.Point(746, 444)
        Me.lbl_Environment_Status.Name = "lbl_Environment_Status"
        Me.lbl_Environment_Status.Size = New System.Drawing.Size(163, 125)
        Me.lbl_Environment_Status.TabIndex = 523
        '
        'TabInterlockConfiguration
        '
        Me.TabInterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.TabInterlockConfiguration.Controls.Add(Me.lbl_DigitalFilterValue)
        Me.TabInterlockConfiguration.Controls.Add(Me.cbo_DigFilterDelay)
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_SwapEvenAndOddInterlockBitSettings)
        Me.TabInterlockConfiguration.Controls.Add(Me.lbl_SwapEvenAndOddInterlockBitSettings)
        Me.TabInterlockConfiguration.Controls.Add(Me.lbl_InterlockBlockTime)
        Me.TabInterlockConfiguration.Controls.Add(Me.lbl_InterlockBlockTimeSec)
        Me.TabInterlockConfiguration.Controls.Add(Me.tbo_InterlockBlockTime)
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_WriteInterlockConfigIntoModuleRAM)
        Me.TabInterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInterlockConfiguration.Size = New System.Drawing.Size(975, 601)
        Me.TabInterlockConfiguration.TabIndex = 1
        Me.TabInterlockConfiguration.Text = "Interlock configuration"
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(6, 6)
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
        Me.InterlocklistControl.Size = New System.Drawing.Size(839, 571)
        Me.InterlocklistControl.TabIndex = 281
        '
        'lbl_DigitalFilterValue
        '
        Me.lbl_DigitalFilterValue.AutoSize = True
        Me.lbl_DigitalFilterValue.Location = New System.Drawing.Point(846, 20)
        Me.lbl_DigitalFilterValue.Name = "lbl_DigitalFilterValue"
        Me.lbl_DigitalFilterValue.Size = New System.Drawing.Size(87, 13)
        Me.lbl_DigitalFilterValue.TabIndex = 280
        Me.lbl_DigitalFilterValue.Text = "Digital filter value"
        '
        'cbo_DigFilterDelay
        '
        Me.cbo_DigFilterDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_DigFilterDelay.FormattingEnabled = True
        Me.cbo_DigFilterDelay.Items.AddRange(New Object() {"0", "10   µs", "100 µs", "1     ms", "10   ms", "100 ms", "344 ms"})
        Me.cbo_DigFilterDelay.Location = New System.Drawing.Point(849, 36)
        Me.cbo_DigFilterDelay.Name = "cbo_DigFilterDelay"
        Me.cbo_DigFilterDelay.Size = New System.Drawing.Size(79, 21)
        Me.cbo_DigFilterDelay.TabIndex = 279
        '
        'btn_SwapEvenAndOddInterlockBitSettings
        '
        Me.btn_SwapEvenAndOddInterlockBitSettings.Location = New System.Drawing.Point(846, 253)
        Me.btn_SwapEvenAndOddInterlockBitSettings.Name = "btn_SwapEvenAndOddInterlockBitSettings"
        Me.btn_SwapEvenAndOddInterlockBitSettings.Size = New System.Drawing.Size(121, 73)
        Me.btn_SwapEvenAndOddInterlockBitSettings.TabIndex = 278
        Me.btn_SwapEvenAndOddInterlockBitSettings.Text = "Swap even and odd interlock bit settings for the water flow meassurement interlock" & _
    "s"
        Me.btn_SwapEvenAndOddInterlockBitSettings.UseVisualStyleBackColor = True
        '
        'lbl_SwapEvenAndOddInterlockBitSettings
        '
        Me.lbl_SwapEvenAndOddInterlockBitSettings.AutoSize = True
        Me.lbl_SwapEvenAndOddInterlockBitSettings.Location = New System.Drawing.Point(846, 133)
        Me.lbl_SwapEvenAndOddInterlockBitSettings.Name = "lbl_SwapEvenAndOddInterlockBitSettings"
        Me.lbl_SwapEvenAndOddInterlockBitSettings.Size = New System.Drawing.Size(121, 117)
        Me.lbl_SwapEvenAndOddInterlockBitSettings.TabIndex = 277
        Me.lbl_SwapEvenAndOddInterlockBitSettings.Text = resources.GetString("lbl_SwapEvenAndOddInterlockBitSettings.Text")
        '
        'lbl_InterlockBlockTime
        '
        Me.lbl_InterlockBlockTime.Location = New System.Drawing.Point(847, 382)
        Me.lbl_InterlockBlockTime.Name = "lbl_InterlockBlockTime"
        Me.lbl_InterlockBlockTime.Size = New System.Drawing.Size(123, 69)
        Me.lbl_InterlockBlockTime.TabIndex = 275
        Me.lbl_InterlockBlockTime.Text = "Time duration after the ON command until the interlock is activated if its mode i" & _
    "s ""Conditional""."
        '
        'lbl_InterlockBlockTimeSec
        '
        Me.lbl_InterlockBlockTimeSec.AutoSize = True
        Me.lbl_InterlockBlockTimeSec.Location = New System.Drawing.Point(940, 461)
        Me.lbl_InterlockBlockTimeSec.Name = "lbl_InterlockBlockTimeSec"
        Me.lbl_InterlockBlockTimeSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_InterlockBlockTimeSec.TabIndex = 276
        Me.lbl_InterlockBlockTimeSec.Text = "sec."
        '
        'tbo_InterlockBlockTime
        '
        Me.tbo_InterlockBlockTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_InterlockBlockTime.Location = New System.Drawing.Point(846, 454)
        Me.tbo_InterlockBlockTime.Name = "tbo_InterlockBlockTime"
        Me.tbo_InterlockBlockTime.Size = New System.Drawing.Size(62, 20)
        Me.tbo_InterlockBlockTime.TabIndex = 270
        Me.tbo_InterlockBlockTime.Text = "0"
        Me.tbo_InterlockBlockTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteInterlockConfigIntoModuleRAM
        '
        Me.btn_WriteInterlockConfigIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteInterlockConfigIntoModuleRAM.Location = New System.Drawing.Point(847, 498)
        Me.btn_WriteInterlockConfigIntoModuleRAM.Name = "btn_WriteInterlockConfigIntoModuleRAM"
        Me.btn_WriteInterlockConfigIntoModuleRAM.Size = New System.Drawing.Size(121, 68)
        Me.btn_WriteInterlockConfigIntoModuleRAM.TabIndex = 250
        Me.btn_WriteInterlockConfigIntoModuleRAM.Text = "Write interlock configuration into RAM"
        Me.btn_WriteInterlockConfigIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'TabWaterflowConfigurationData
        '
        Me.TabWaterflowConfigurationData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Connector_2)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Settings_2)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_ChannelName_2)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label13)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName20)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label14)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName19)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label15)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName18)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label16)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName17)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label17)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName16)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label18)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName15)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label19)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName14)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label20)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName13)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label21)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName12)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label29)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName11)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Connector_1)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Settings_1)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_AassociatedInterlockBit_2)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_AassociatedInterlockBit_1)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_ChannelName_1)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label11)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName10)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label10)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName09)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label8)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName08)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label7)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName07)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label1)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName06)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label5)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName05)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label4)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName04)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label2)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName03)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit38)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit18)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit36)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit16)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit34)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit14)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit32)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit12)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit30)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit10)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit28)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit08)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit26)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit06)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit24)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit04)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit22)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit02)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit20)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.lbl_Bit00)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label9)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName02)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.Label12)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName01)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.chk_WaterFlowLiveView)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.btn_WriteWaterFlowConfigurationIntoRAM)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl03)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl18)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl16)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl14)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl12)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl10)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl08)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl06)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl04)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl02)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl20)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl17)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl13)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl09)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl05)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl01)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl15)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl07)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl19)
        Me.TabWaterflowConfigurationData.Controls.Add(Me.WaterMeasurementControl11)
        Me.TabWaterflowConfigurationData.Location = New System.Drawing.Point(4, 22)
        Me.TabWaterflowConfigurationData.Name = "TabWaterflowConfigurationData"
        Me.TabWaterflowConfigurationData.Size = New System.Drawing.Size(975, 601)
        Me.TabWaterflowConfigurationData.TabIndex = 2
        Me.TabWaterflowConfigurationData.Text = "Waterflow configuration"
        '
        'lbl_Connector_2
        '
        Me.lbl_Connector_2.AutoSize = True
        Me.lbl_Connector_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Connector_2.Location = New System.Drawing.Point(503, 11)
        Me.lbl_Connector_2.Name = "lbl_Connector_2"
        Me.lbl_Connector_2.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Connector_2.TabIndex = 338
        Me.lbl_Connector_2.Text = "Con."
        '
        'lbl_Settings_2
        '
        Me.lbl_Settings_2.AutoSize = True
        Me.lbl_Settings_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Settings_2.Location = New System.Drawing.Point(663, 11)
        Me.lbl_Settings_2.Name = "lbl_Settings_2"
        Me.lbl_Settings_2.Size = New System.Drawing.Size(53, 13)
        Me.lbl_Settings_2.TabIndex = 337
        Me.lbl_Settings_2.Text = "Settings"
        '
        'lbl_ChannelName_2
        '
        Me.lbl_ChannelName_2.AutoSize = True
        Me.lbl_ChannelName_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ChannelName_2.Location = New System.Drawing.Point(538, 11)
        Me.lbl_ChannelName_2.Name = "lbl_ChannelName_2"
        Me.lbl_ChannelName_2.Size = New System.Drawing.Size(87, 13)
        Me.lbl_ChannelName_2.TabIndex = 336
        Me.lbl_ChannelName_2.Text = "Channel name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(503, 403)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 13)
        Me.Label13.TabIndex = 335
        Me.Label13.Text = "X21"
        '
        'tbo_WaterMeasurementFlowMeterName20
        '
        Me.tbo_WaterMeasurementFlowMeterName20.Location = New System.Drawing.Point(541, 400)
        Me.tbo_WaterMeasurementFlowMeterName20.Name = "tbo_WaterMeasurementFlowMeterName20"
        Me.tbo_WaterMeasurementFlowMeterName20.Size = New System.Drawing.Size(116, 20)
        Me.tbo_WaterMeasurementFlowMeterName20.TabIndex = 334
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(503, 363)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 333
        Me.Label14.Text = "X20"
        '
        'tbo_WaterMeasurementFlowMeterName19
        '
        Me.tbo_WaterMeasurementFlowMeterName19.Location = New System.Drawing.Point(541, 360)
        Me.tbo_WaterMeasurementFlowMeterName19.Name = "tbo_WaterMeasurementFlowMeterName19"
        Me.tbo_WaterMeasurementFlowMeterName19.Size = New System.Drawing.Size(116, 20)
        Me.tbo_WaterMeasurementFlowMeterName19.TabIndex = 332
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(503, 323)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 13)
        Me.Label15.TabIndex = 331
        Me.Label15.Text = "X19"
        '
        'tbo_WaterMeasurementFlowMeterName18
        '
        Me.tbo_WaterMeasurementFlowMeterName18.Location = New System.Drawing.Point(541, 320)
        Me.tbo_WaterMeasurementFlowMeterName18.Name = "tbo_WaterMeasurementFlowMeterName18"
        Me.tbo_WaterMeasurementFlowMeterName18.Size = New System.Drawing.Size(116, 20)
        Me.tbo_WaterMeasurementFlowMeterName18.TabIndex = 330
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(503, 283)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 13)
        Me.Label16.TabIndex = 329
        Me.Label16.Text = "X18"
        '
        'tbo_WaterMeasurementFlowMeterName17
        '
        Me.tbo_WaterMeasurementFlowMeterName17.Location = New System.Drawing.Point(541, 280)
        Me.tbo_WaterMeasurementFlowMeterName17.Name = "tbo_WaterMeasurementFlowMeterName17"
        Me.tbo_WaterMeasurementFlowMeterName17.Size = New System.Drawing.Size(116, 20)
        Me.tbo_WaterMeasurementFlowMeterName17.TabIndex = 328
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(505, 243)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 13)
        Me.Label17.TabIndex = 327
        Me.Label17.Text = "X17"
        '
        'tbo_WaterMeasurementFlowMeterName16
        '
        Me.tbo_WaterMeasurementFlowMeterName16.Location = New System.Drawing.Point(541, 240)
        Me.tbo_WaterMeasurementFlowMeterName16.Name = "tbo_WaterMeasurementFlowMeterName16"
        Me.tbo_WaterMeasurementFlowMeterName16.Size = New System.Drawing.Size(116, 20)
        Me.tbo_WaterMeasurementFlowMeterName16.TabIndex = 326
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(505, 203)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(26, 13)
        Me.Label18.TabIndex = 325
        Me.Label18.Text = "X16"
        '
        'tbo_WaterMeasurementFlowMeterName15
        '
        Me.tbo_WaterMeasurementFlowMeterName15.Location = New System.Drawing.Point(541, 200)
        Me.tbo_WaterMeasurementFlowMeterName15.Name = "tbo_WaterMeasurementFlowMeterName15"
        Me.tbo_WaterMeasurementFlowMeterName15.Size = New System.Drawing.Size(116, 20)
        Me.tbo_WaterMeasurementFlowMeterName15.TabIndex = 324
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(505, 163)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 323
        Me.Label19.Text = "X15"
        '
        'tbo_WaterMeasurementFlowMeterName14
        '
        Me.tbo_WaterMeasurementFlowMeterName14.Location = New System.Drawing.Point(541, 160)
        Me.tbo_WaterMeasurementFlowMeterName14.Name = "tbo_WaterMeasurementFlowMeterName14"
        Me.tbo_WaterMeasurementFlowMeterName14.Size = New System.Drawing.Size(116, 20)
        Me.tbo_WaterMeasurementFlowMeterName14.TabIndex = 322
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(505, 123)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(26, 13)
        Me.Label20.TabIndex = 321
        Me.Label20.Text = "X14"
        '
        'tbo_WaterMeasurementFlowMeterName13
        '
        Me.tbo_WaterMeasurementFlowMeterName13.Location = New System.Drawing.Point(541, 120)
        Me.tbo_WaterMeasurementFlowMeterName13.Name = "tbo_WaterMeasurementFlowMeterName13"
        Me.tbo_WaterMeasurementFlowMeterName13.Size = New System.Drawing.Size(116, 20)
        Me.tbo_WaterMeasurementFlowMeterName13.TabIndex = 320
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(505, 83)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(26, 13)
        Me.Label21.TabIndex = 319
        Me.Label21.Text = "X13"
        '
        'tbo_WaterMeasurementFlowMeterName12
        '
        Me.tbo_WaterMeasurementFlowMeterName12.Location = New System.Drawing.Point(541, 80)
        Me.tbo_WaterMeasurementFlowMeterName12.Name = "tbo_WaterMeasurementFlowMeterName12"
        Me.tbo_WaterMeasurementFlowMeterName12.Size = New System.Drawing.Size(116, 20)
        Me.tbo_WaterMeasurementFlowMeterName12.TabIndex = 318
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(505, 43)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(26, 13)
        Me.Label29.TabIndex = 317
        Me.Label29.Text = "X12"
        '
        'tbo_WaterMeasurementFlowMeterName11
        '
        Me.tbo_WaterMeasurementFlowMeterName11.Location = New System.Drawing.Point(541, 40)
        Me.tbo_WaterMeasurementFlowMeterName11.Name = "tbo_WaterMeasurementFlowMeterName11"
        Me.tbo_WaterMeasurementFlowMeterName11.Size = New System.Drawing.Size(116, 20)
        Me.tbo_WaterMeasurementFlowMeterName11.TabIndex = 316
        '
        'lbl_Connector_1
        '
        Me.lbl_Connector_1.AutoSize = True
        Me.lbl_Connector_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Connector_1.Location = New System.Drawing.Point(5, 11)
        Me.lbl_Connector_1.Name = "lbl_Connector_1"
        Me.lbl_Connector_1.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Connector_1.TabIndex = 305
        Me.lbl_Connector_1.Text = "Con."
        '
        'lbl_Settings_1
        '
        Me.lbl_Settings_1.AutoSize = True
        Me.lbl_Settings_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Settings_1.Location = New System.Drawing.Point(165, 11)
        Me.lbl_Settings_1.Name = "lbl_Settings_1"
        Me.lbl_Settings_1.Size = New System.Drawing.Size(53, 13)
        Me.lbl_Settings_1.TabIndex = 305
        Me.lbl_Settings_1.Text = "Settings"
        '
        'lbl_AassociatedInterlockBit_1
        '
        Me.lbl_AassociatedInterlockBit_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AassociatedInterlockBit_1.Location = New System.Drawing.Point(391, 6)
        Me.lbl_AassociatedInterlockBit_1.Name = "lbl_AassociatedInterlockBit_1"
        Me.lbl_AassociatedInterlockBit_1.Size = New System.Drawing.Size(87, 30)
        Me.lbl_AassociatedInterlockBit_1.TabIndex = 305
        Me.lbl_AassociatedInterlockBit_1.Text = "Associated interlock bit"
        '
        'lbl_ChannelName_1
        '
        Me.lbl_ChannelName_1.AutoSize = True
        Me.lbl_ChannelName_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ChannelName_1.Location = New System.Drawing.Point(40, 11)
        Me.lbl_ChannelName_1.Name = "lbl_ChannelName_1"
        Me.lbl_ChannelName_1.Size = New System.Drawing.Size(87, 13)
        Me.lbl_ChannelName_1.TabIndex = 305
        Me.lbl_ChannelName_1.Text = "Channel name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 403)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 305
        Me.Label11.Text = "X11"
        '
        'tbo_WaterMeasurementFlowMeterName10
        '
        Me.tbo_WaterMeasurementFlowMeterName10.Location = New System.Drawing.Point(43, 400)
        Me.tbo_WaterMeasurementFlowMeterName10.Name = "tbo_WaterMeasurementFlowMeterName10"
        Me.tbo_WaterMeasurementFlowMeterName10.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName10.TabIndex = 304
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 363)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 13)
        Me.Label10.TabIndex = 303
        Me.Label10.Text = "X10"
        '
        'tbo_WaterMeasurementFlowMeterName09
        '
        Me.tbo_WaterMeasurementFlowMeterName09.Location = New System.Drawing.Point(43, 360)
        Me.tbo_WaterMeasurementFlowMeterName09.Name = "tbo_WaterMeasurementFlowMeterName09"
        Me.tbo_WaterMeasurementFlowMeterName09.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName09.TabIndex = 302
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 283)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.TabIndex = 301
        Me.Label8.Text = "X8"
        '
        'tbo_WaterMeasurementFlowMeterName08
        '
        Me.tbo_WaterMeasurementFlowMeterName08.Location = New System.Drawing.Point(43, 320)
        Me.tbo_WaterMeasurementFlowMeterName08.Name = "tbo_WaterMeasurementFlowMeterName08"
        Me.tbo_WaterMeasurementFlowMeterName08.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName08.TabIndex = 300
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 243)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 299
        Me.Label7.Text = "X7"
        '
        'tbo_WaterMeasurementFlowMeterName07
        '
        Me.tbo_WaterMeasurementFlowMeterName07.Location = New System.Drawing.Point(43, 280)
        Me.tbo_WaterMeasurementFlowMeterName07.Name = "tbo_WaterMeasurementFlowMeterName07"
        Me.tbo_WaterMeasurementFlowMeterName07.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName07.TabIndex = 298
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 203)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 297
        Me.Label1.Text = "X6"
        '
        'tbo_WaterMeasurementFlowMeterName06
        '
        Me.tbo_WaterMeasurementFlowMeterName06.Location = New System.Drawing.Point(43, 240)
        Me.tbo_WaterMeasurementFlowMeterName06.Name = "tbo_WaterMeasurementFlowMeterName06"
        Me.tbo_WaterMeasurementFlowMeterName06.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName06.TabIndex = 296
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 295
        Me.Label5.Text = "X5"
        '
        'tbo_WaterMeasurementFlowMeterName05
        '
        Me.tbo_WaterMeasurementFlowMeterName05.Location = New System.Drawing.Point(43, 200)
        Me.tbo_WaterMeasurementFlowMeterName05.Name = "tbo_WaterMeasurementFlowMeterName05"
        Me.tbo_WaterMeasurementFlowMeterName05.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName05.TabIndex = 294
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 293
        Me.Label4.Text = "X4"
        '
        'tbo_WaterMeasurementFlowMeterName04
        '
        Me.tbo_WaterMeasurementFlowMeterName04.Location = New System.Drawing.Point(43, 160)
        Me.tbo_WaterMeasurementFlowMeterName04.Name = "tbo_WaterMeasurementFlowMeterName04"
        Me.tbo_WaterMeasurementFlowMeterName04.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName04.TabIndex = 292
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 291
        Me.Label2.Text = "X3"
        '
        'tbo_WaterMeasurementFlowMeterName03
        '
        Me.tbo_WaterMeasurementFlowMeterName03.Location = New System.Drawing.Point(43, 120)
        Me.tbo_WaterMeasurementFlowMeterName03.Name = "tbo_WaterMeasurementFlowMeterName03"
        Me.tbo_WaterMeasurementFlowMeterName03.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName03.TabIndex = 290
        '
        'lbl_Bit00
        '
        Me.lbl_Bit00.AutoSize = True
        Me.lbl_Bit00.Location = New System.Drawing.Point(391, 43)
        Me.lbl_Bit00.Name = "lbl_Bit00"
        Me.lbl_Bit00.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit00.TabIndex = 289
        Me.lbl_Bit00.Text = "Bit 00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 289
        Me.Label9.Text = "X2"
        '
        'tbo_WaterMeasurementFlowMeterName02
        '
        Me.tbo_WaterMeasurementFlowMeterName02.Location = New System.Drawing.Point(43, 80)
        Me.tbo_WaterMeasurementFlowMeterName02.Name = "tbo_WaterMeasurementFlowMeterName02"
        Me.tbo_WaterMeasurementFlowMeterName02.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName02.TabIndex = 288
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 323)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 13)
        Me.Label12.TabIndex = 287
        Me.Label12.Text = "X9"
        '
        'tbo_WaterMeasurementFlowMeterName01
        '
        Me.tbo_WaterMeasurementFlowMeterName01.Location = New System.Drawing.Point(43, 40)
        Me.tbo_WaterMeasurementFlowMeterName01.Name = "tbo_WaterMeasurementFlowMeterName01"
        Me.tbo_WaterMeasurementFlowMeterName01.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName01.TabIndex = 286
        '
        'chk_WaterFlowLiveView
        '
        Me.chk_WaterFlowLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_WaterFlowLiveView.Location = New System.Drawing.Point(802, 496)
        Me.chk_WaterFlowLiveView.Name = "chk_WaterFlowLiveView"
        Me.chk_WaterFlowLiveView.Size = New System.Drawing.Size(156, 44)
        Me.chk_WaterFlowLiveView.TabIndex = 285
        Me.chk_WaterFlowLiveView.Text = "Live View"
        Me.chk_WaterFlowLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_WaterFlowLiveView.UseVisualStyleBackColor = True
        '
        'btn_WriteWaterFlowConfigurationIntoRAM
        '
        Me.btn_WriteWaterFlowConfigurationIntoRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteWaterFlowConfigurationIntoRAM.Location = New System.Drawing.Point(802, 446)
        Me.btn_WriteWaterFlowConfigurationIntoRAM.Name = "btn_WriteWaterFlowConfigurationIntoRAM"
        Me.btn_WriteWaterFlowConfigurationIntoRAM.Size = New System.Drawing.Size(156, 44)
        Me.btn_WriteWaterFlowConfigurationIntoRAM.TabIndex = 284
        Me.btn_WriteWaterFlowConfigurationIntoRAM.Text = "Write water flow configuration into module RAM"
        Me.btn_WriteWaterFlowConfigurationIntoRAM.UseVisualStyleBackColor = True
        '
        'WaterMeasurementControl03
        '
        Me.WaterMeasurementControl03.Location = New System.Drawing.Point(168, 118)
        Me.WaterMeasurementControl03.Name = "WaterMeasurementControl03"
        Me.WaterMeasurementControl03.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl03.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl03.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl03.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl03.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl03.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl03.psControlName = "Waterflow Control 3"
        Me.WaterMeasurementControl03.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl03.TabIndex = 276
        '
        'WaterMeasurementControl18
        '
        Me.WaterMeasurementControl18.Location = New System.Drawing.Point(666, 318)
        Me.WaterMeasurementControl18.Name = "WaterMeasurementControl18"
        Me.WaterMeasurementControl18.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl18.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl18.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl18.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl18.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl18.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl18.psControlName = "Waterflow Control 18"
        Me.WaterMeasurementControl18.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl18.TabIndex = 313
        '
        'WaterMeasurementControl16
        '
        Me.WaterMeasurementControl16.Location = New System.Drawing.Point(666, 238)
        Me.WaterMeasurementControl16.Name = "WaterMeasurementControl16"
        Me.WaterMeasurementControl16.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl16.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl16.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl16.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl16.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl16.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl16.psControlName = "Waterflow Control 16"
        Me.WaterMeasurementControl16.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl16.TabIndex = 311
        '
        'WaterMeasurementControl14
        '
        Me.WaterMeasurementControl14.Location = New System.Drawing.Point(666, 158)
        Me.WaterMeasurementControl14.Name = "WaterMeasurementControl14"
        Me.WaterMeasurementControl14.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl14.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl14.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl14.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl14.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl14.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl14.psControlName = "Waterflow Control 14"
        Me.WaterMeasurementControl14.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl14.TabIndex = 309
        '
        'WaterMeasurementControl12
        '
        Me.WaterMeasurementControl12.Location = New System.Drawing.Point(666, 78)
        Me.WaterMeasurementControl12.Name = "WaterMeasurementControl12"
        Me.WaterMeasurementControl12.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl12.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl12.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl12.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl12.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl12.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl12.psControlName = "Waterflow Control 12"
        Me.WaterMeasurementControl12.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl12.TabIndex = 307
        '
        'WaterMeasurementControl10
        '
        Me.WaterMeasurementControl10.Location = New System.Drawing.Point(168, 398)
        Me.WaterMeasurementControl10.Name = "WaterMeasurementControl10"
        Me.WaterMeasurementControl10.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl10.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl10.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl10.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl10.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl10.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl10.psControlName = "Waterflow Control 10"
        Me.WaterMeasurementControl10.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl10.TabIndex = 283
        '
        'WaterMeasurementControl08
        '
        Me.WaterMeasurementControl08.Location = New System.Drawing.Point(168, 318)
        Me.WaterMeasurementControl08.Name = "WaterMeasurementControl08"
        Me.WaterMeasurementControl08.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl08.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl08.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl08.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl08.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl08.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl08.psControlName = "Waterflow Control 8"
        Me.WaterMeasurementControl08.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl08.TabIndex = 281
        '
        'WaterMeasurementControl06
        '
        Me.WaterMeasurementControl06.Location = New System.Drawing.Point(168, 238)
        Me.WaterMeasurementControl06.Name = "WaterMeasurementControl06"
        Me.WaterMeasurementControl06.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl06.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl06.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl06.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl06.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl06.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl06.psControlName = "Waterflow Control 6"
        Me.WaterMeasurementControl06.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl06.TabIndex = 279
        '
        'WaterMeasurementControl04
        '
        Me.WaterMeasurementControl04.Location = New System.Drawing.Point(168, 158)
        Me.WaterMeasurementControl04.Name = "WaterMeasurementControl04"
        Me.WaterMeasurementControl04.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl04.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl04.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl04.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl04.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl04.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl04.psControlName = "Waterflow Control 4"
        Me.WaterMeasurementControl04.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl04.TabIndex = 277
        '
        'WaterMeasurementControl02
        '
        Me.WaterMeasurementControl02.Location = New System.Drawing.Point(168, 78)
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
        'WaterMeasurementControl20
        '
        Me.WaterMeasurementControl20.Location = New System.Drawing.Point(666, 398)
        Me.WaterMeasurementControl20.Name = "WaterMeasurementControl20"
        Me.WaterMeasurementControl20.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl20.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl20.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl20.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl20.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl20.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl20.psControlName = "Waterflow Control 20"
        Me.WaterMeasurementControl20.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl20.TabIndex = 315
        '
        'WaterMeasurementControl17
        '
        Me.WaterMeasurementControl17.Location = New System.Drawing.Point(666, 278)
        Me.WaterMeasurementControl17.Name = "WaterMeasurementControl17"
        Me.WaterMeasurementControl17.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl17.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl17.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl17.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl17.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl17.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl17.psControlName = "Waterflow Control 17"
        Me.WaterMeasurementControl17.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl17.TabIndex = 312
        '
        'WaterMeasurementControl13
        '
        Me.WaterMeasurementControl13.Location = New System.Drawing.Point(666, 118)
        Me.WaterMeasurementControl13.Name = "WaterMeasurementControl13"
        Me.WaterMeasurementControl13.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl13.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl13.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl13.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl13.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl13.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl13.psControlName = "Waterflow Control 13"
        Me.WaterMeasurementControl13.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl13.TabIndex = 308
        '
        'WaterMeasurementControl09
        '
        Me.WaterMeasurementControl09.Location = New System.Drawing.Point(168, 358)
        Me.WaterMeasurementControl09.Name = "WaterMeasurementControl09"
        Me.WaterMeasurementControl09.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl09.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl09.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl09.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl09.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl09.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl09.psControlName = "Waterflow Control 9"
        Me.WaterMeasurementControl09.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl09.TabIndex = 282
        '
        'WaterMeasurementControl05
        '
        Me.WaterMeasurementControl05.Location = New System.Drawing.Point(168, 198)
        Me.WaterMeasurementControl05.Name = "WaterMeasurementControl05"
        Me.WaterMeasurementControl05.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl05.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl05.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl05.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl05.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl05.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl05.psControlName = "Waterflow Control 5"
        Me.WaterMeasurementControl05.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl05.TabIndex = 278
        '
        'WaterMeasurementControl01
        '
        Me.WaterMeasurementControl01.Location = New System.Drawing.Point(168, 38)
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
        'WaterMeasurementControl15
        '
        Me.WaterMeasurementControl15.Location = New System.Drawing.Point(666, 198)
        Me.WaterMeasurementControl15.Name = "WaterMeasurementControl15"
        Me.WaterMeasurementControl15.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl15.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl15.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl15.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl15.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl15.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl15.psControlName = "Waterflow Control 15"
        Me.WaterMeasurementControl15.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl15.TabIndex = 310
        '
        'WaterMeasurementControl07
        '
        Me.WaterMeasurementControl07.Location = New System.Drawing.Point(168, 278)
        Me.WaterMeasurementControl07.Name = "WaterMeasurementControl07"
        Me.WaterMeasurementControl07.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl07.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl07.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl07.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl07.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl07.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl07.psControlName = "Waterflow Control 7"
        Me.WaterMeasurementControl07.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl07.TabIndex = 280
        '
        'WaterMeasurementControl19
        '
        Me.WaterMeasurementControl19.Location = New System.Drawing.Point(666, 358)
        Me.WaterMeasurementControl19.Name = "WaterMeasurementControl19"
        Me.WaterMeasurementControl19.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl19.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl19.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl19.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl19.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl19.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl19.psControlName = "Waterflow Control 19"
        Me.WaterMeasurementControl19.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl19.TabIndex = 314
        '
        'WaterMeasurementControl11
        '
        Me.WaterMeasurementControl11.Location = New System.Drawing.Point(666, 38)
        Me.WaterMeasurementControl11.Name = "WaterMeasurementControl11"
        Me.WaterMeasurementControl11.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl11.pdMaxWaterFlow = 500.0R
        Me.WaterMeasurementControl11.pdMaxWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl11.pdMinWaterFlow = 0.0R
        Me.WaterMeasurementControl11.pdMinWaterFlowThreshold = 0.0R
        Me.WaterMeasurementControl11.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl11.psControlName = "Waterflow Control 11"
        Me.WaterMeasurementControl11.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl11.TabIndex = 306
        '
        'TimerXXXms
        '
        Me.TimerXXXms.Interval = 500
        '
        'lbl_Bit02
        '
        Me.lbl_Bit02.AutoSize = True
        Me.lbl_Bit02.Location = New System.Drawing.Point(391, 83)
        Me.lbl_Bit02.Name = "lbl_Bit02"
        Me.lbl_Bit02.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit02.TabIndex = 289
        Me.lbl_Bit02.Text = "Bit 02"
        '
        'lbl_Bit04
        '
        Me.lbl_Bit04.AutoSize = True
        Me.lbl_Bit04.Location = New System.Drawing.Point(391, 123)
        Me.lbl_Bit04.Name = "lbl_Bit04"
        Me.lbl_Bit04.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit04.TabIndex = 289
        Me.lbl_Bit04.Text = "Bit 04"
        '
        'lbl_Bit06
        '
        Me.lbl_Bit06.AutoSize = True
        Me.lbl_Bit06.Location = New System.Drawing.Point(391, 163)
        Me.lbl_Bit06.Name = "lbl_Bit06"
        Me.lbl_Bit06.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit06.TabIndex = 289
        Me.lbl_Bit06.Text = "Bit 06"
        '
        'lbl_Bit08
        '
        Me.lbl_Bit08.AutoSize = True
        Me.lbl_Bit08.Location = New System.Drawing.Point(391, 203)
        Me.lbl_Bit08.Name = "lbl_Bit08"
        Me.lbl_Bit08.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit08.TabIndex = 289
        Me.lbl_Bit08.Text = "Bit 08"
        '
        'lbl_Bit10
        '
        Me.lbl_Bit10.AutoSize = True
        Me.lbl_Bit10.Location = New System.Drawing.Point(391, 243)
        Me.lbl_Bit10.Name = "lbl_Bit10"
        Me.lbl_Bit10.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit10.TabIndex = 289
        Me.lbl_Bit10.Text = "Bit 10"
        '
        'lbl_Bit12
        '
        Me.lbl_Bit12.AutoSize = True
        Me.lbl_Bit12.Location = New System.Drawing.Point(391, 283)
        Me.lbl_Bit12.Name = "lbl_Bit12"
        Me.lbl_Bit12.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit12.TabIndex = 289
        Me.lbl_Bit12.Text = "Bit 12"
        '
        'lbl_Bit14
        '
        Me.lbl_Bit14.AutoSize = True
        Me.lbl_Bit14.Location = New System.Drawing.Point(391, 323)
        Me.lbl_Bit14.Name = "lbl_Bit14"
        Me.lbl_Bit14.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit14.TabIndex = 289
        Me.lbl_Bit14.Text = "Bit 14"
        '
        'lbl_Bit16
        '
        Me.lbl_Bit16.AutoSize = True
        Me.lbl_Bit16.Location = New System.Drawing.Point(391, 363)
        Me.lbl_Bit16.Name = "lbl_Bit16"
        Me.lbl_Bit16.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit16.TabIndex = 289
        Me.lbl_Bit16.Text = "Bit 16"
        '
        'lbl_Bit18
        '
        Me.lbl_Bit18.AutoSize = True
        Me.lbl_Bit18.Location = New System.Drawing.Point(391, 403)
        Me.lbl_Bit18.Name = "lbl_Bit18"
        Me.lbl_Bit18.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit18.TabIndex = 289
        Me.lbl_Bit18.Text = "Bit 18"
        '
        'lbl_Bit20
        '
        Me.lbl_Bit20.AutoSize = True
        Me.lbl_Bit20.Location = New System.Drawing.Point(889, 43)
        Me.lbl_Bit20.Name = "lbl_Bit20"
        Me.lbl_Bit20.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit20.TabIndex = 289
        Me.lbl_Bit20.Text = "Bit 20"
        '
        'lbl_Bit22
        '
        Me.lbl_Bit22.AutoSize = True
        Me.lbl_Bit22.Location = New System.Drawing.Point(889, 83)
        Me.lbl_Bit22.Name = "lbl_Bit22"
        Me.lbl_Bit22.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit22.TabIndex = 289
        Me.lbl_Bit22.Text = "Bit 22"
        '
        'lbl_Bit24
        '
        Me.lbl_Bit24.AutoSize = True
        Me.lbl_Bit24.Location = New System.Drawing.Point(889, 123)
        Me.lbl_Bit24.Name = "lbl_Bit24"
        Me.lbl_Bit24.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit24.TabIndex = 289
        Me.lbl_Bit24.Text = "Bit 24"
        '
        'lbl_Bit26
        '
        Me.lbl_Bit26.AutoSize = True
        Me.lbl_Bit26.Location = New System.Drawing.Point(889, 163)
        Me.lbl_Bit26.Name = "lbl_Bit26"
        Me.lbl_Bit26.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit26.TabIndex = 289
        Me.lbl_Bit26.Text = "Bit 26"
        '
        'lbl_Bit28
        '
        Me.lbl_Bit28.AutoSize = True
        Me.lbl_Bit28.Location = New System.Drawing.Point(889, 203)
        Me.lbl_Bit28.Name = "lbl_Bit28"
        Me.lbl_Bit28.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit28.TabIndex = 289
        Me.lbl_Bit28.Text = "Bit 28"
        '
        'lbl_Bit30
        '
        Me.lbl_Bit30.AutoSize = True
        Me.lbl_Bit30.Location = New System.Drawing.Point(889, 243)
        Me.lbl_Bit30.Name = "lbl_Bit30"
        Me.lbl_Bit30.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit30.TabIndex = 289
        Me.lbl_Bit30.Text = "Bit 30"
        '
        'lbl_Bit32
        '
        Me.lbl_Bit32.AutoSize = True
        Me.lbl_Bit32.Location = New System.Drawing.Point(889, 283)
        Me.lbl_Bit32.Name = "lbl_Bit32"
        Me.lbl_Bit32.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit32.TabIndex = 289
        Me.lbl_Bit32.Text = "Bit 32"
        '
        'lbl_Bit34
        '
        Me.lbl_Bit34.AutoSize = True
        Me.lbl_Bit34.Location = New System.Drawing.Point(889, 323)
        Me.lbl_Bit34.Name = "lbl_Bit34"
        Me.lbl_Bit34.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit34.TabIndex = 289
        Me.lbl_Bit34.Text = "Bit 34"
        '
        'lbl_Bit36
        '
        Me.lbl_Bit36.AutoSize = True
        Me.lbl_Bit36.Location = New System.Drawing.Point(889, 363)
        Me.lbl_Bit36.Name = "lbl_Bit36"
        Me.lbl_Bit36.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit36.TabIndex = 289
        Me.lbl_Bit36.Text = "Bit 36"
        '
        'lbl_Bit38
        '
        Me.lbl_Bit38.AutoSize = True
        Me.lbl_Bit38.Location = New System.Drawing.Point(889, 403)
        Me.lbl_Bit38.Name = "lbl_Bit38"
        Me.lbl_Bit38.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Bit38.TabIndex = 289
        Me.lbl_Bit38.Text = "Bit 38"
        '
        'lbl_AassociatedInterlockBit_2
        '
        Me.lbl_AassociatedInterlockBit_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AassociatedInterlockBit_2.Location = New System.Drawing.Point(889, 6)
        Me.lbl_AassociatedInterlockBit_2.Name = "lbl_AassociatedInterlockBit_2"
        Me.lbl_AassociatedInterlockBit_2.Size = New System.Drawing.Size(87, 30)
        Me.lbl_AassociatedInterlockBit_2.TabIndex = 305
        Me.lbl_AassociatedInterlockBit_2.Text = "Associated interlock bit"
        '
        'frm_40xDIM_7_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1007, 650)
        Me.Controls.Add(Me.Tab_Control_Select)
        Me.Name = "frm_40xDIM_7_1"
        Me.ShowInTaskbar = False
        Me.Text = "40-times Digital Interlock Module"
        Me.Tab_Control_Select.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabInterlockConfiguration.PerformLayout()
        Me.TabWaterflowConfigurationData.ResumeLayout(False)
        Me.TabWaterflowConfigurationData.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
