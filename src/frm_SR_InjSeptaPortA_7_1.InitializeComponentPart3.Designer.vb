Namespace Power_Config_Advanced
Partial Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten ist mit dem Code-Editor nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SR_InjSeptaPortA_7_1))
        Me.lbl_ComparatorModulePosThresholdValue5.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue5.TabIndex = 294
        Me.lbl_ComparatorModulePosThresholdValue5.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X36
        '
        Me.lbl_X36.Location = New System.Drawing.Point(769, 253)
        Me.lbl_X36.Name = "lbl_X36"
        Me.lbl_X36.Size = New System.Drawing.Size(96, 13)
        Me.lbl_X36.TabIndex = 268
        Me.lbl_X36.Text = "X36"
        Me.lbl_X36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X13
        '
        Me.lbl_X13.Location = New System.Drawing.Point(762, 46)
        Me.lbl_X13.Name = "lbl_X13"
        Me.lbl_X13.Size = New System.Drawing.Size(96, 13)
        Me.lbl_X13.TabIndex = 267
        Me.lbl_X13.Text = "X13"
        Me.lbl_X13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HS_Ch3
        '
        Me.lbl_HS_Ch3.Location = New System.Drawing.Point(734, 192)
        Me.lbl_HS_Ch3.Name = "lbl_HS_Ch3"
        Me.lbl_HS_Ch3.Size = New System.Drawing.Size(61, 16)
        Me.lbl_HS_Ch3.TabIndex = 263
        Me.lbl_HS_Ch3.Text = "HS Ch 3"
        '
        'lbl_ModuleDigitalPowerPos12_0V
        '
        Me.lbl_ModuleDigitalPowerPos12_0V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleDigitalPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos12_0V.Location = New System.Drawing.Point(522, 170)
        Me.lbl_ModuleDigitalPowerPos12_0V.Name = "lbl_ModuleDigitalPowerPos12_0V"
        Me.lbl_ModuleDigitalPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos12_0V.TabIndex = 249
        Me.lbl_ModuleDigitalPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_12V_d
        '
        Me.lbl_12V_d.AutoSize = True
        Me.lbl_12V_d.Location = New System.Drawing.Point(475, 173)
        Me.lbl_12V_d.Name = "lbl_12V_d"
        Me.lbl_12V_d.Size = New System.Drawing.Size(41, 13)
        Me.lbl_12V_d.TabIndex = 250
        Me.lbl_12V_d.Text = "+12,0V"
        '
        'lbl_HS_Ch2_Value
        '
        Me.lbl_HS_Ch2_Value.BackColor = System.Drawing.Color.LightGray
        Me.lbl_HS_Ch2_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HS_Ch2_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HS_Ch2_Value.Location = New System.Drawing.Point(808, 80)
        Me.lbl_HS_Ch2_Value.Name = "lbl_HS_Ch2_Value"
        Me.lbl_HS_Ch2_Value.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HS_Ch2_Value.TabIndex = 237
        Me.lbl_HS_Ch2_Value.Text = " - - - "
        Me.lbl_HS_Ch2_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HS_Ch1_Value
        '
        Me.lbl_HS_Ch1_Value.BackColor = System.Drawing.Color.LightGray
        Me.lbl_HS_Ch1_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HS_Ch1_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HS_Ch1_Value.Location = New System.Drawing.Point(745, 79)
        Me.lbl_HS_Ch1_Value.Name = "lbl_HS_Ch1_Value"
        Me.lbl_HS_Ch1_Value.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HS_Ch1_Value.TabIndex = 236
        Me.lbl_HS_Ch1_Value.Text = " - - - "
        Me.lbl_HS_Ch1_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HS_Ch3_Value
        '
        Me.lbl_HS_Ch3_Value.BackColor = System.Drawing.Color.LightGray
        Me.lbl_HS_Ch3_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HS_Ch3_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HS_Ch3_Value.Location = New System.Drawing.Point(745, 213)
        Me.lbl_HS_Ch3_Value.Name = "lbl_HS_Ch3_Value"
        Me.lbl_HS_Ch3_Value.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HS_Ch3_Value.TabIndex = 235
        Me.lbl_HS_Ch3_Value.Text = " - - - "
        Me.lbl_HS_Ch3_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HS_Ch4_Value
        '
        Me.lbl_HS_Ch4_Value.BackColor = System.Drawing.Color.LightGray
        Me.lbl_HS_Ch4_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HS_Ch4_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HS_Ch4_Value.Location = New System.Drawing.Point(808, 213)
        Me.lbl_HS_Ch4_Value.Name = "lbl_HS_Ch4_Value"
        Me.lbl_HS_Ch4_Value.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HS_Ch4_Value.TabIndex = 234
        Me.lbl_HS_Ch4_Value.Text = " - - - "
        Me.lbl_HS_Ch4_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.AutoSize = True
        Me.lbl_ModuleName.Location = New System.Drawing.Point(1039, 315)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(71, 13)
        Me.lbl_ModuleName.TabIndex = 233
        Me.lbl_ModuleName.Text = "Module name"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbo_ModuleName.Location = New System.Drawing.Point(989, 331)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(168, 20)
        Me.tbo_ModuleName.TabIndex = 232
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(6, 548)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 44)
        Me.chk_EnvironmentLiveView.TabIndex = 231
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'lbl_X41
        '
        Me.lbl_X41.Location = New System.Drawing.Point(871, 253)
        Me.lbl_X41.Name = "lbl_X41"
        Me.lbl_X41.Size = New System.Drawing.Size(58, 13)
        Me.lbl_X41.TabIndex = 230
        Me.lbl_X41.Text = "X41"
        Me.lbl_X41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X42
        '
        Me.lbl_X42.Location = New System.Drawing.Point(935, 253)
        Me.lbl_X42.Name = "lbl_X42"
        Me.lbl_X42.Size = New System.Drawing.Size(58, 13)
        Me.lbl_X42.TabIndex = 230
        Me.lbl_X42.Text = "X42"
        Me.lbl_X42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X43
        '
        Me.lbl_X43.Location = New System.Drawing.Point(1004, 253)
        Me.lbl_X43.Name = "lbl_X43"
        Me.lbl_X43.Size = New System.Drawing.Size(61, 13)
        Me.lbl_X43.TabIndex = 230
        Me.lbl_X43.Text = "X43"
        Me.lbl_X43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X9
        '
        Me.lbl_X9.Location = New System.Drawing.Point(1004, 46)
        Me.lbl_X9.Name = "lbl_X9"
        Me.lbl_X9.Size = New System.Drawing.Size(50, 13)
        Me.lbl_X9.TabIndex = 230
        Me.lbl_X9.Text = "X9"
        Me.lbl_X9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X8
        '
        Me.lbl_X8.Location = New System.Drawing.Point(943, 46)
        Me.lbl_X8.Name = "lbl_X8"
        Me.lbl_X8.Size = New System.Drawing.Size(50, 13)
        Me.lbl_X8.TabIndex = 230
        Me.lbl_X8.Text = "X8"
        Me.lbl_X8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X7
        '
        Me.lbl_X7.Location = New System.Drawing.Point(878, 46)
        Me.lbl_X7.Name = "lbl_X7"
        Me.lbl_X7.Size = New System.Drawing.Size(50, 13)
        Me.lbl_X7.TabIndex = 230
        Me.lbl_X7.Text = "X7"
        Me.lbl_X7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(8, 476)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(131, 66)
        Me.chk_AddConfigurationToParameters.TabIndex = 93
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'lbl_EnvirementTemperatureValue
        '
        Me.lbl_EnvirementTemperatureValue.BackColor = System.Drawing.Color.LightGray
        Me.lbl_EnvirementTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvirementTemperatureValue.Location = New System.Drawing.Point(726, 265)
        Me.lbl_EnvirementTemperatureValue.Name = "lbl_EnvirementTemperatureValue"
        Me.lbl_EnvirementTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_EnvirementTemperatureValue.TabIndex = 64
        Me.lbl_EnvirementTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_RegulatorTemperatureValue
        '
        Me.lbl_RegulatorTemperatureValue.BackColor = System.Drawing.Color.LightGray
        Me.lbl_RegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RegulatorTemperatureValue.Location = New System.Drawing.Point(130, 165)
        Me.lbl_RegulatorTemperatureValue.Name = "lbl_RegulatorTemperatureValue"
        Me.lbl_RegulatorTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_RegulatorTemperatureValue.TabIndex = 63
        Me.lbl_RegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FPGATemperatureValue
        '
        Me.lbl_FPGATemperatureValue.BackColor = System.Drawing.Color.LightGray
        Me.lbl_FPGATemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FPGATemperatureValue.Location = New System.Drawing.Point(626, 192)
        Me.lbl_FPGATemperatureValue.Name = "lbl_FPGATemperatureValue"
        Me.lbl_FPGATemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_FPGATemperatureValue.TabIndex = 62
        Me.lbl_FPGATemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(409, 143)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 49
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(409, 198)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 51
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(292, 143)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 50
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(409, 169)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 45
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(292, 169)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 44
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(522, 142)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 47
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleAnalogPowerPos2_75V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(292, 196)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 46
        Me.lbl_ModuleAnalogPowerPos2_75V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_1_2V
        '
        Me.lbl_1_2V.AutoSize = True
        Me.lbl_1_2V.Location = New System.Drawing.Point(371, 147)
        Me.lbl_1_2V.Name = "lbl_1_2V"
        Me.lbl_1_2V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_1_2V.TabIndex = 58
        Me.lbl_1_2V.Text = "+1,2V"
        '
        'lbl_2_5V
        '
        Me.lbl_2_5V.AutoSize = True
        Me.lbl_2_5V.Location = New System.Drawing.Point(368, 202)
        Me.lbl_2_5V.Name = "lbl_2_5V"
        Me.lbl_2_5V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_2_5V.TabIndex = 57
        Me.lbl_2_5V.Text = "+2,5V"
        '
        'lbl_3_3V
        '
        Me.lbl_3_3V.AutoSize = True
        Me.lbl_3_3V.Location = New System.Drawing.Point(368, 172)
        Me.lbl_3_3V.Name = "lbl_3_3V"
        Me.lbl_3_3V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_3_3V.TabIndex = 59
        Me.lbl_3_3V.Text = "+3,3V"
        '
        'lbl_5V
        '
        Me.lbl_5V.AutoSize = True
        Me.lbl_5V.Location = New System.Drawing.Point(481, 146)
        Me.lbl_5V.Name = "lbl_5V"
        Me.lbl_5V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_5V.TabIndex = 61
        Me.lbl_5V.Text = "+5,0V"
        '
        'lbl_12V_a
        '
        Me.lbl_12V_a.AutoSize = True
        Me.lbl_12V_a.Location = New System.Drawing.Point(245, 149)
        Me.lbl_12V_a.Name = "lbl_12V_a"
        Me.lbl_12V_a.Size = New System.Drawing.Size(41, 13)
        Me.lbl_12V_a.TabIndex = 53
        Me.lbl_12V_a.Text = "+12,0V"
        '
        'lbl_n12V
        '
        Me.lbl_n12V.AutoSize = True
        Me.lbl_n12V.Location = New System.Drawing.Point(244, 173)
        Me.lbl_n12V.Name = "lbl_n12V"
        Me.lbl_n12V.Size = New System.Drawing.Size(38, 13)
        Me.lbl_n12V.TabIndex = 52
        Me.lbl_n12V.Text = "-12,0V"
        '
        'lbl_2_75V
        '
        Me.lbl_2_75V.AutoSize = True
        Me.lbl_2_75V.Location = New System.Drawing.Point(245, 203)
        Me.lbl_2_75V.Name = "lbl_2_75V"
        Me.lbl_2_75V.Size = New System.Drawing.Size(41, 13)
        Me.lbl_2_75V.TabIndex = 54
        Me.lbl_2_75V.Text = "+2,75V"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(247, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 13)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Supply Analog"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(372, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(208, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Supply Digital"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbx_CardLayout
        '
        Me.pbx_CardLayout.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pbx_CardLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbx_CardLayout.Image = CType(resources.GetObject("pbx_CardLayout.Image"), System.Drawing.Image)
        Me.pbx_CardLayout.InitialImage = Nothing
        Me.pbx_CardLayout.Location = New System.Drawing.Point(20, -15)
        Me.pbx_CardLayout.Name = "pbx_CardLayout"
        Me.pbx_CardLayout.Size = New System.Drawing.Size(1108, 333)
        Me.pbx_CardLayout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_CardLayout.TabIndex = 2
        Me.pbx_CardLayout.TabStop = False
        '
        'TabInterlockConfiguration
        '
        Me.TabInterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabInterlockConfiguration.Controls.Add(Me.chk_X28ExtensionModuleConnected)
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.TabInterlockConfiguration.Controls.Add(Me.lbl_DigitalFilterValue)
        Me.TabInterlockConfiguration.Controls.Add(Me.cbo_DigFilterDelay)
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Me.TabInterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInterlockConfiguration.Size = New System.Drawing.Size(1252, 601)
        Me.TabInterlockConfiguration.TabIndex = 1
        Me.TabInterlockConfiguration.Text = "Interlock Configuration"
        '
        'chk_X28ExtensionModuleConnected
        '
        Me.chk_X28ExtensionModuleConnected.Location = New System.Drawing.Point(856, 37)
        Me.chk_X28ExtensionModuleConnected.Name = "chk_X28ExtensionModuleConnected"
        Me.chk_X28ExtensionModuleConnected.Size = New System.Drawing.Size(79, 82)
        Me.chk_X28ExtensionModuleConnected.TabIndex = 10
        Me.chk_X28ExtensionModuleConnected.Text = "X28 Extension Module connected"
        Me.chk_X28ExtensionModuleConnected.UseVisualStyleBackColor = True
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(6, 21)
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
        Me.InterlocklistControl.piInterlockType = CType(0, Byte)
        Me.InterlocklistControl.piMaxNumberOfTripLines = CType(1, Byte)
        Me.InterlocklistControl.plInterlockComparatorFilterModuleID = CType(0, Long)
        Me.InterlocklistControl.psInterlockName = Nothing
        Me.InterlocklistControl.psInterlockTFTDisplayedName = Nothing
        Me.InterlocklistControl.Size = New System.Drawing.Size(844, 571)
        Me.InterlocklistControl.TabIndex = 9
        '
        'lbl_DigitalFilterValue
        '
        Me.lbl_DigitalFilterValue.AutoSize = True
        Me.lbl_DigitalFilterValue.Location = New System.Drawing.Point(856, 147)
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
        Me.cbo_DigFilterDelay.Location = New System.Drawing.Point(856, 163)
        Me.cbo_DigFilterDelay.Name = "cbo_DigFilterDelay"
        Me.cbo_DigFilterDelay.Size = New System.Drawing.Size(79, 21)
        Me.cbo_DigFilterDelay.TabIndex = 7
        '
        'btn_WriteInterlockMasksConfigurationIntoModuleRAM
        '
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Location = New System.Drawing.Point(859, 282)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Name = "btn_WriteInterlockMasksConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Size = New System.Drawing.Size(114, 47)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.TabIndex = 3
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Text = "Write interlock configuration into RAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'TabControllerConfiguration
        '
        Me.TabControllerConfiguration.AutoScroll = True
        Me.TabControllerConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_ActVal_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_ActVal_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_SetVal_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_SetVal_C3)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_ActVal_C3)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_SetVal_C4)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_ActVal_C4)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_ActVal_C4)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_SetVal_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_ActVal_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_ActVal_C3)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_ActVal_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlSetPWM_90_Value)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlSetPWM_0_Value)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlSetPWM_270_Value)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlSetPWM_180_Value)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_SetVal_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_SetVal_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_SetVal_C3)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_SetVal_C4)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_Delta4)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_Delta3)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_Delta2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_Delta1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label47)
        Me.TabControllerConfiguration.Controls.Add(Me.Label45)
        Me.TabControllerConfiguration.Controls.Add(Me.Label44)
        Me.TabControllerConfiguration.Controls.Add(Me.Label37)
        Me.TabControllerConfiguration.Controls.Add(Me.Label36)
        Me.TabControllerConfiguration.Controls.Add(Me.Label33)
        Me.TabControllerConfiguration.Controls.Add(Me.Label32)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_270Degrees)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_180Degrees)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_90Degrees)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ZeroDegrees)
        Me.TabControllerConfiguration.Controls.Add(Me.Label15)
        Me.TabControllerConfiguration.Controls.Add(Me.Label52)
        Me.TabControllerConfiguration.Controls.Add(Me.Label53)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ToDAC_C4)
        Me.TabControllerConfiguration.Controls.Add(Me.Label49)
        Me.TabControllerConfiguration.Controls.Add(Me.Label50)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ToDAC_C3)
        Me.TabControllerConfiguration.Controls.Add(Me.Label38)
        Me.TabControllerConfiguration.Controls.Add(Me.Label40)
        Me.TabControllerConfiguration.Controls.Add(Me.Label41)
        Me.TabControllerConfiguration.Controls.Add(Me.Label42)
        Me.TabControllerConfiguration.Controls.Add(Me.Label43)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxActC4)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ActValue_C4)
        Me.TabControllerConfiguration.Controls.Add(Me.Label46)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SetValue_C4)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxSetC4)
        Me.TabControllerConfiguration.Controls.Add(Me.Label26)
        Me.TabControllerConfiguration.Controls.Add(Me.Label28)
        Me.TabControllerConfiguration.Controls.Add(Me.Label29)
        Me.TabControllerConfiguration.Controls.Add(Me.Label30)
        Me.TabControllerConfiguration.Controls.Add(Me.Label31)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxActC3)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ActValue_C3)
        Me.TabControllerConfiguration.Controls.Add(Me.Label35)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SetValue_C3)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxSetC3)
        Me.TabControllerConfiguration.Controls.Add(Me.Label27)
        Me.TabControllerConfiguration.Controls.Add(Me.Label18)
        Me.TabControllerConfiguration.Controls.Add(Me.Label19)
        Me.TabControllerConfiguration.Controls.Add(Me.Label23)
        Me.TabControllerConfiguration.Controls.Add(Me.Label24)
        Me.TabControllerConfiguration.Controls.Add(Me.Label25)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ToDAC_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label10)
        Me.TabControllerConfiguration.Controls.Add(Me.Label11)
        Me.TabControllerConfiguration.Controls.Add(Me.Label13)
        Me.TabControllerConfiguration.Controls.Add(Me.Label16)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxActC2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ActValue_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label22)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SetValue_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxSetC2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label5)
        Me.TabControllerConfiguration.Controls.Add(Me.Label8)
        Me.TabControllerConfiguration.Controls.Add(Me.Label4)
        Me.TabControllerConfiguration.Controls.Add(Me.Label2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label39)
        Me.TabControllerConfiguration.Controls.Add(Me.Label20)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ToDAC_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label12)
        Me.TabControllerConfiguration.Controls.Add(Me.Label21)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_Timer2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label34)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxActC1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ActValue_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label17)
        Me.TabControllerConfiguration.Controls.Add(Me.Label14)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SetValue_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxSetC1)
        Me.TabControllerConfiguration.Controls.Add(Me.chk_ControllerLiveView)
        Me.TabControllerConfiguration.Controls.Add(Me.Label118)
        Me.TabControllerConfiguration.Controls.Add(Me.Label117)
        Me.TabControllerConfiguration.Controls.Add(Me.Label116)
        Me.TabControllerConfiguration.Controls.Add(Me.Label115)
        Me.TabControllerConfiguration.Controls.Add(Me.Label114)
        Me.TabControllerConfiguration.Controls.Add(Me.Label113)
        Me.TabControllerConfiguration.Controls.Add(Me.Label112)
        Me.TabControllerConfiguration.Controls.Add(Me.Label110)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosing)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnables)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ChargingTimeForTheCapacitorBank)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_WaitTime2Value)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_WriteParamToRAM)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_SendSetValueD)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueD)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_SendSetValueC)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueC)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_SendSetValueB)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_SendSetValueA)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueA)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueB)
        Me.TabControllerConfiguration.Controls.Add(Me.PWM_GeneratorInjSepta_7_2)
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierC2)
        Me.TabControllerConfiguration.Controls.Add(Me.PiController_C4)
        Me.TabControllerConfiguration.Controls.Add(Me.PiController_C3)
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierC3)
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierC4)
        Me.TabControllerConfiguration.Controls.Add(Me.PiController_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.PiController_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierC1)
        Me.TabControllerConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabControllerConfiguration.Name = "TabControllerConfiguration"
        Me.TabControllerConfiguration.Size = New System.Drawing.Size(1252, 601)
        Me.TabControllerConfiguration.TabIndex = 2
        Me.TabControllerConfiguration.Text = "Controller Configuration"
        '
        'MuxControl_SetVal_C4
        '
        Me.MuxControl_SetVal_C4.Location = New System.Drawing.Point(176, 460)
        Me.MuxControl_SetVal_C4.Name = "MuxControl_SetVal_C4"
        Me.MuxControl_SetVal_C4.pbExpandControlButtonVisible = False
        Me.MuxControl_SetVal_C4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SetVal_C4.pbUserChangedControlSettings = False
        Me.MuxControl_SetVal_C4.piControlLargeWidth = 190
        Me.MuxControl_SetVal_C4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SetVal_C4.psControlName = "Multiplexer"
        Me.MuxControl_SetVal_C4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SetVal_C4.TabIndex = 601
        '
        'MuxControl_SetVal_C3
        '
        Me.MuxControl_SetVal_C3.Location = New System.Drawing.Point(176, 314)
        Me.MuxControl_SetVal_C3.Name = "MuxControl_SetVal_C3"
        Me.MuxControl_SetVal_C3.pbExpandControlButtonVisible = False
        Me.MuxControl_SetVal_C3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SetVal_C3.pbUserChangedControlSettings = False
        Me.MuxControl_SetVal_C3.piControlLargeWidth = 190
        Me.MuxControl_SetVal_C3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SetVal_C3.psControlName = "Multiplexer"
        Me.MuxControl_SetVal_C3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SetVal_C3.TabIndex = 587
        '
        'MuxControl_SetVal_C2
        '
        Me.MuxControl_SetVal_C2.Location = New System.Drawing.Point(176, 168)
        Me.MuxControl_SetVal_C2.Name = "MuxControl_SetVal_C2"
        Me.MuxControl_SetVal_C2.pbExpandControlButtonVisible = False
        Me.MuxControl_SetVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SetVal_C2.pbUserChangedControlSettings = False
        Me.MuxControl_SetVal_C2.piControlLargeWidth = 190
        Me.MuxControl_SetVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SetVal_C2.psControlName = "Multiplexer"
        Me.MuxControl_SetVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SetVal_C2.TabIndex = 558
        '
        'MuxControl_SetVal_C1
        '
        Me.MuxControl_SetVal_C1.Location = New System.Drawing.Point(176, 22)
        Me.MuxControl_SetVal_C1.Name = "MuxControl_SetVal_C1"
        Me.MuxControl_SetVal_C1.pbExpandControlButtonVisible = False
        Me.MuxControl_SetVal_C1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SetVal_C1.pbUserChangedControlSettings = False
        Me.MuxControl_SetVal_C1.piControlLargeWidth = 190
        Me.MuxControl_SetVal_C1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SetVal_C1.psControlName = "Multiplexer"
        Me.MuxControl_SetVal_C1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SetVal_C1.TabIndex = 398
        '
        'MuxControlSetPWM_180_Value
        '
        Me.MuxControlSetPWM_180_Value.Location = New System.Drawing.Point(614, 312)
        Me.MuxControlSetPWM_180_Value.Name = "MuxControlSetPWM_180_Value"
        Me.MuxControlSetPWM_180_Value.pbExpandControlButtonVisible = False
        Me.MuxControlSetPWM_180_Value.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlSetPWM_180_Value.pbUserChangedControlSettings = False
        Me.MuxControlSetPWM_180_Value.piControlLargeWidth = 190
        Me.MuxControlSetPWM_180_Value.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlSetPWM_180_Value.psControlName = "Multiplexer"
        Me.MuxControlSetPWM_180_Value.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlSetPWM_180_Value.TabIndex = 577
        '
        'MuxControlSetPWM_270_Value
        '
        Me.MuxControlSetPWM_270_Value.Location = New System.Drawing.Point(614, 458)
        Me.MuxControlSetPWM_270_Value.Name = "MuxControlSetPWM_270_Value"
        Me.MuxControlSetPWM_270_Value.pbExpandControlButtonVisible = False
        Me.MuxControlSetPWM_270_Value.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlSetPWM_270_Value.pbUserChangedControlSettings = False
        Me.MuxControlSetPWM_270_Value.piControlLargeWidth = 190
        Me.MuxControlSetPWM_270_Value.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlSetPWM_270_Value.psControlName = "Multiplexer"
        Me.MuxControlSetPWM_270_Value.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlSetPWM_270_Value.TabIndex = 581
        '
        'MuxControlSetPWM_0_Value
        '
        Me.MuxControlSetPWM_0_Value.Location = New System.Drawing.Point(614, 20)
        Me.MuxControlSetPWM_0_Value.Name = "MuxControlSetPWM_0_Value"
        Me.MuxControlSetPWM_0_Value.pbExpandControlButtonVisible = False
        Me.MuxControlSetPWM_0_Value.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlSetPWM_0_Value.pbUserChangedControlSettings = False
        Me.MuxControlSetPWM_0_Value.piControlLargeWidth = 190
        Me.MuxControlSetPWM_0_Value.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlSetPWM_0_Value.psControlName = "Multiplexer"
        Me.MuxControlSetPWM_0_Value.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlSetPWM_0_Value.TabIndex = 433
        '
        'MuxControlSetPWM_90_Value
        '
        Me.MuxControlSetPWM_90_Value.Location = New System.Drawing.Point(614, 166)
        Me.MuxControlSetPWM_90_Value.Name = "MuxControlSetPWM_90_Value"
        Me.MuxControlSetPWM_90_Value.pbExpandControlButtonVisible = False
        Me.MuxControlSetPWM_90_Value.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlSetPWM_90_Value.pbUserChangedControlSettings = False
        Me.MuxControlSetPWM_90_Value.piControlLargeWidth = 190
        Me.MuxControlSetPWM_90_Value.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlSetPWM_90_Value.psControlName = "Multiplexer"
        Me.MuxControlSetPWM_90_Value.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlSetPWM_90_Value.TabIndex = 554
        '
        'MuxControl_ActVal_C2
        '
        Me.MuxControl_ActVal_C2.Location = New System.Drawing.Point(176, 223)
        Me.MuxControl_ActVal_C2.Name = "MuxControl_ActVal_C2"
        Me.MuxControl_ActVal_C2.pbExpandControlButtonVisible = False
        Me.MuxControl_ActVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_ActVal_C2.pbUserChangedControlSettings = False
        Me.MuxControl_ActVal_C2.piControlLargeWidth = 190
        Me.MuxControl_ActVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_ActVal_C2.psControlName = "Multiplexer"
        Me.MuxControl_ActVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_ActVal_C2.TabIndex = 561
        '
        'MuxControl_ActVal_C3
        '
        Me.MuxControl_ActVal_C3.Location = New System.Drawing.Point(176, 369)
        Me.MuxControl_ActVal_C3.Name = "MuxControl_ActVal_C3"
        Me.MuxControl_ActVal_C3.pbExpandControlButtonVisible = False
        Me.MuxControl_ActVal_C3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_ActVal_C3.pbUserChangedControlSettings = False
        Me.MuxControl_ActVal_C3.piControlLargeWidth = 190
        Me.MuxControl_ActVal_C3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_ActVal_C3.psControlName = "Multiplexer"
        Me.MuxControl_ActVal_C3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_ActVal_C3.TabIndex = 590
        '
        'MuxControlADC_ActVal_C2
        '
        Me.MuxControlADC_ActVal_C2.Location = New System.Drawing.Point(11, 223)
        Me.MuxControlADC_ActVal_C2.Name = "MuxControlADC_ActVal_C2"
        Me.MuxControlADC_ActVal_C2.pbExpandControlButtonVisible = False
        Me.MuxControlADC_ActVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlADC_ActVal_C2.pbUserChangedControlSettings = False
        Me.MuxControlADC_ActVal_C2.piControlLargeWidth = 190
        Me.MuxControlADC_ActVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlADC_ActVal_C2.psControlName = "Multiplexer"
        Me.MuxControlADC_ActVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlADC_ActVal_C2.TabIndex = 560
        '
        'MuxControlADC_SetVal_C2
        '
        Me.MuxControlADC_SetVal_C2.Location = New System.Drawing.Point(11, 167)
        Me.MuxControlADC_SetVal_C2.Name = "MuxControlADC_SetVal_C2"
        Me.MuxControlADC_SetVal_C2.pbExpandControlButtonVisible = False
        Me.MuxControlADC_SetVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlADC_SetVal_C2.pbUserChangedControlSettings = False
        Me.MuxControlADC_SetVal_C2.piControlLargeWidth = 190
        Me.MuxControlADC_SetVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlADC_SetVal_C2.psControlName = "Multiplexer"
        Me.MuxControlADC_SetVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlADC_SetVal_C2.TabIndex = 556
        '
        'MuxControl_ActVal_C4
        '
        Me.MuxControl_ActVal_C4.Location = New System.Drawing.Point(176, 515)
        Me.MuxControl_ActVal_C4.Name = "MuxControl_ActVal_C4"
        Me.MuxControl_ActVal_C4.pbExpandControlButtonVisible = False
        Me.MuxControl_ActVal_C4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_ActVal_C4.pbUserChangedControlSettings = False
        Me.MuxControl_ActVal_C4.piControlLargeWidth = 190
        Me.MuxControl_ActVal_C4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_ActVal_C4.psControlName = "Multiplexer"
        Me.MuxControl_ActVal_C4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_ActVal_C4.TabIndex = 604
        '
        'MuxControlADC_ActVal_C4
        '
        Me.MuxControlADC_ActVal_C4.Location = New System.Drawing.Point(11, 515)
        Me.MuxControlADC_ActVal_C4.Name = "MuxControlADC_ActVal_C4"
        Me.MuxControlADC_ActVal_C4.pbExpandControlButtonVisible = False
        Me.MuxControlADC_ActVal_C4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlADC_ActVal_C4.pbUserChangedControlSettings = False
        Me.MuxControlADC_ActVal_C4.piControlLargeWidth = 190
        Me.MuxControlADC_ActVal_C4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlADC_ActVal_C4.psControlName = "Multiplexer"
        Me.MuxControlADC_ActVal_C4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlADC_ActVal_C4.TabIndex = 603
        '
        'MuxControlADC_SetVal_C4
        '
        Me.MuxControlADC_SetVal_C4.Location = New System.Drawing.Point(11, 460)
        Me.MuxControlADC_SetVal_C4.Name = "MuxControlADC_SetVal_C4"
        Me.MuxControlADC_SetVal_C4.pbExpandControlButtonVisible = False
        Me.MuxControlADC_SetVal_C4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlADC_SetVal_C4.pbUserChangedControlSettings = False
        Me.MuxControlADC_SetVal_C4.piControlLargeWidth = 190
        Me.MuxControlADC_SetVal_C4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlADC_SetVal_C4.psControlName = "Multiplexer"
        Me.MuxControlADC_SetVal_C4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlADC_SetVal_C4.TabIndex = 599
        '
        'MuxControlADC_ActVal_C3
        '
        Me.MuxControlADC_ActVal_C3.Location = New System.Drawing.Point(11, 369)
        Me.MuxControlADC_ActVal_C3.Name = "MuxControlADC_ActVal_C3"
        Me.MuxControlADC_ActVal_C3.pbExpandControlButtonVisible = False
        Me.MuxControlADC_ActVal_C3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlADC_ActVal_C3.pbUserChangedControlSettings = False
        Me.MuxControlADC_ActVal_C3.piControlLargeWidth = 190
        Me.MuxControlADC_ActVal_C3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlADC_ActVal_C3.psControlName = "Multiplexer"
        Me.MuxControlADC_ActVal_C3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlADC_ActVal_C3.TabIndex = 589
        '
        'MuxControlADC_SetVal_C3
        '
        Me.MuxControlADC_SetVal_C3.Location = New System.Drawing.Point(11, 314)
        Me.MuxControlADC_SetVal_C3.Name = "MuxControlADC_SetVal_C3"
        Me.MuxControlADC_SetVal_C3.pbExpandControlButtonVisible = False
        Me.MuxControlADC_SetVal_C3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlADC_SetVal_C3.pbUserChangedControlSettings = False
        Me.MuxControlADC_SetVal_C3.piControlLargeWidth = 190
        Me.MuxControlADC_SetVal_C3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlADC_SetVal_C3.psControlName = "Multiplexer"
        Me.MuxControlADC_SetVal_C3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlADC_SetVal_C3.TabIndex = 585
        '
        'MuxControlADC_SetVal_C1
        '
        Me.MuxControlADC_SetVal_C1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MuxControlADC_SetVal_C1.Location = New System.Drawing.Point(11, 22)
        Me.MuxControlADC_SetVal_C1.Name = "MuxControlADC_SetVal_C1"
        Me.MuxControlADC_SetVal_C1.pbExpandControlButtonVisible = False
        Me.MuxControlADC_SetVal_C1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlADC_SetVal_C1.pbUserChangedControlSettings = False
        Me.MuxControlADC_SetVal_C1.piControlLargeWidth = 190
        Me.MuxControlADC_SetVal_C1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlADC_SetVal_C1.psControlName = "Multiplexer"
        Me.MuxControlADC_SetVal_C1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlADC_SetVal_C1.TabIndex = 142
        '
        'MuxControl_ActVal_C1
        '
        Me.MuxControl_ActVal_C1.Location = New System.Drawing.Point(176, 77)
        Me.MuxControl_ActVal_C1.Name = "MuxControl_ActVal_C1"
        Me.MuxControl_ActVal_C1.pbExpandControlButtonVisible = False
        Me.MuxControl_ActVal_C1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_ActVal_C1.pbUserChangedControlSettings = False
        Me.MuxControl_ActVal_C1.piControlLargeWidth = 190
        Me.MuxControl_ActVal_C1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_ActVal_C1.psControlName = "Multiplexer"
        Me.MuxControl_ActVal_C1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_ActVal_C1.TabIndex = 402
        '
        'MuxControlADC_ActVal_C1
        '
        Me.MuxControlADC_ActVal_C1.Location = New System.Drawing.Point(11, 77)
        Me.MuxControlADC_ActVal_C1.Name = "MuxControlADC_ActVal_C1"
        Me.MuxControlADC_ActVal_C1.pbExpandControlButtonVisible = False
        Me.MuxControlADC_ActVal_C1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlADC_ActVal_C1.pbUserChangedControlSettings = False
        Me.MuxControlADC_ActVal_C1.piControlLargeWidth = 190
        Me.MuxControlADC_ActVal_C1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlADC_ActVal_C1.psControlName = "Multiplexer"
        Me.MuxControlADC_ActVal_C1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlADC_ActVal_C1.TabIndex = 401
        '
        'lbl_Delta4
        '
        Me.lbl_Delta4.Image = Global.My.Resources.Resources.DeltaSign_40x25
        Me.lbl_Delta4.Location = New System.Drawing.Point(337, 459)
        Me.lbl_Delta4.Name = "lbl_Delta4"
        Me.lbl_Delta4.Size = New System.Drawing.Size(40, 25)
        Me.lbl_Delta4.TabIndex = 638
        '
        'lbl_Delta3
        '
        Me.lbl_Delta3.Image = Global.My.Resources.Resources.DeltaSign_40x25
        Me.lbl_Delta3.Location = New System.Drawing.Point(337, 312)
        Me.lbl_Delta3.Name = "lbl_Delta3"
        Me.lbl_Delta3.Size = New System.Drawing.Size(40, 25)
        Me.lbl_Delta3.TabIndex = 637
        '
        'lbl_Delta2
        '
        Me.lbl_Delta2.Image = Global.My.Resources.Resources.DeltaSign_40x25
        Me.lbl_Delta2.Location = New System.Drawing.Point(337, 166)
        Me.lbl_Delta2.Name = "lbl_Delta2"
        Me.lbl_Delta2.Size = New System.Drawing.Size(40, 25)
        Me.lbl_Delta2.TabIndex = 636
        '
        'lbl_Delta1
        '
        Me.lbl_Delta1.Image = Global.My.Resources.Resources.DeltaSign_40x25
        Me.lbl_Delta1.Location = New System.Drawing.Point(337, 20)
        Me.lbl_Delta1.Name = "lbl_Delta1"
        Me.lbl_Delta1.Size = New System.Drawing.Size(40, 25)
        Me.lbl_Delta1.TabIndex = 635
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Black
        Me.Label47.Enabled = False
        Me.Label47.Location = New System.Drawing.Point(879, 46)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(2, 422)
        Me.Label47.TabIndex = 630
        Me.Label47.Text = "Label47"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Black
        Me.Label45.Enabled = False
        Me.Label45.Location = New System.Drawing.Point(859, 46)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(2, 277)
        Me.Label45.TabIndex = 629
        Me.Label45.Text = "Label45"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(839, 46)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(2, 131)
        Me.Label44.TabIndex = 628
        Me.Label44.Text = "Label44"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(743, 468)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(138, 2)
        Me.Label37.TabIndex = 627
        Me.Label37.Text = "Label37"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(743, 323)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(118, 2)
        Me.Label36.TabIndex = 626
        Me.Label36.Text = "Label36"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(743, 177)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(98, 2)
        Me.Label33.TabIndex = 625
        Me.Label33.Text = "Label33"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(743, 31)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(78, 2)
        Me.Label32.TabIndex = 624
        Me.Label32.Text = "Label32"
        '
        'PWM_GeneratorInjSepta_7_2
        '
        Me.PWM_GeneratorInjSepta_7_2.Location = New System.Drawing.Point(822, 20)
        Me.PWM_GeneratorInjSepta_7_2.Name = "PWM_GeneratorInjSepta_7_2"
        Me.PWM_GeneratorInjSepta_7_2.pbHighPresicionModeActive = False
        Me.PWM_GeneratorInjSepta_7_2.pbModeEnable = True
        Me.PWM_GeneratorInjSepta_7_2.pbUserChangedControlSettings = False
        Me.PWM_GeneratorInjSepta_7_2.pdDeltaIThrOff = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdDeltaIThrOn = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdIGBTGateOffResistorV1V4 = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdIGBTGateOffResistorV5 = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdIGBTGateOffResistorV6 = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdIGBTGateOffResistorV9V12 = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdIGBTGateOnResistorV1V4 = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdIGBTGateOnResistorV5 = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdIGBTGateOnResistorV6 = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdIGBTGateOnResistorV9V12 = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdIGBTResistorMaxValue = 100.0R
        Me.PWM_GeneratorInjSepta_7_2.pdMaxVoltValue = 11.0R
        Me.PWM_GeneratorInjSepta_7_2.pdMinVoltValue = -11.0R
        Me.PWM_GeneratorInjSepta_7_2.pdOutputFrequency = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdUoControllerBlockValue = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdUoMaxValue = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdUoMinValue = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdV5OnThreshold = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.pdV6OnThreshold = 0.0R
        Me.PWM_GeneratorInjSepta_7_2.piBlockModeSelectedIndex = 0
        Me.PWM_GeneratorInjSepta_7_2.piDeadtimeV1V4SelectedIndex = 3
        Me.PWM_GeneratorInjSepta_7_2.piDeadtimeV5SelectedIndex = 3
        Me.PWM_GeneratorInjSepta_7_2.piDeadtimeV6SelectedIndex = 3
        Me.PWM_GeneratorInjSepta_7_2.piDeadtimeV9V12SelectedIndex = 3
        Me.PWM_GeneratorInjSepta_7_2.piMco_Delta_I_CompInputMuxSelectedIndex = 0
        Me.PWM_GeneratorInjSepta_7_2.piModeSelectedIndex = 0
        Me.PWM_GeneratorInjSepta_7_2.piV5V6BlocktimeSelectedIndex = 0
        Me.PWM_GeneratorInjSepta_7_2.psControlName = "PWM"
    End Sub

End Class
End Namespace
