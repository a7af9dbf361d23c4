Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TS1MU1PortA_7_2))
        Me.lbl_ModuleDigitalPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_12V_d.AutoSize = True
        Me.lbl_12V_d.Location = New System.Drawing.Point(475, 173)
        Me.lbl_12V_d.Name = "lbl_12V_d"
        Me.lbl_12V_d.Size = New System.Drawing.Size(41, 13)
        Me.lbl_12V_d.TabIndex = 250
        Me.lbl_12V_d.Text = "+12,0V"
        Me.lbl_HS_Ch2_Value.BackColor = System.Drawing.Color.LightGray
        Me.lbl_HS_Ch2_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HS_Ch2_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HS_Ch2_Value.Location = New System.Drawing.Point(808, 80)
        Me.lbl_HS_Ch2_Value.Name = "lbl_HS_Ch2_Value"
        Me.lbl_HS_Ch2_Value.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HS_Ch2_Value.TabIndex = 237
        Me.lbl_HS_Ch2_Value.Text = " - - - "
        Me.lbl_HS_Ch2_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_HS_Ch1_Value.BackColor = System.Drawing.Color.LightGray
        Me.lbl_HS_Ch1_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HS_Ch1_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HS_Ch1_Value.Location = New System.Drawing.Point(745, 79)
        Me.lbl_HS_Ch1_Value.Name = "lbl_HS_Ch1_Value"
        Me.lbl_HS_Ch1_Value.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HS_Ch1_Value.TabIndex = 236
        Me.lbl_HS_Ch1_Value.Text = " - - - "
        Me.lbl_HS_Ch1_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_HS_Ch3_Value.BackColor = System.Drawing.Color.LightGray
        Me.lbl_HS_Ch3_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HS_Ch3_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HS_Ch3_Value.Location = New System.Drawing.Point(745, 213)
        Me.lbl_HS_Ch3_Value.Name = "lbl_HS_Ch3_Value"
        Me.lbl_HS_Ch3_Value.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HS_Ch3_Value.TabIndex = 235
        Me.lbl_HS_Ch3_Value.Text = " - - - "
        Me.lbl_HS_Ch3_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_HS_Ch4_Value.BackColor = System.Drawing.Color.LightGray
        Me.lbl_HS_Ch4_Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HS_Ch4_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HS_Ch4_Value.Location = New System.Drawing.Point(808, 213)
        Me.lbl_HS_Ch4_Value.Name = "lbl_HS_Ch4_Value"
        Me.lbl_HS_Ch4_Value.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HS_Ch4_Value.TabIndex = 234
        Me.lbl_HS_Ch4_Value.Text = " - - - "
        Me.lbl_HS_Ch4_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleName.AutoSize = True
        Me.lbl_ModuleName.Location = New System.Drawing.Point(1039, 305)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(71, 13)
        Me.lbl_ModuleName.TabIndex = 233
        Me.lbl_ModuleName.Text = "Module name"
        Me.tbo_ModuleName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbo_ModuleName.Location = New System.Drawing.Point(989, 321)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(168, 20)
        Me.tbo_ModuleName.TabIndex = 232
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(6, 538)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 44)
        Me.chk_EnvironmentLiveView.TabIndex = 231
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        Me.lbl_X41.Location = New System.Drawing.Point(871, 253)
        Me.lbl_X41.Name = "lbl_X41"
        Me.lbl_X41.Size = New System.Drawing.Size(58, 13)
        Me.lbl_X41.TabIndex = 230
        Me.lbl_X41.Text = "X41"
        Me.lbl_X41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_X42.Location = New System.Drawing.Point(935, 253)
        Me.lbl_X42.Name = "lbl_X42"
        Me.lbl_X42.Size = New System.Drawing.Size(58, 13)
        Me.lbl_X42.TabIndex = 230
        Me.lbl_X42.Text = "X42"
        Me.lbl_X42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_X43.Location = New System.Drawing.Point(1004, 253)
        Me.lbl_X43.Name = "lbl_X43"
        Me.lbl_X43.Size = New System.Drawing.Size(61, 13)
        Me.lbl_X43.TabIndex = 230
        Me.lbl_X43.Text = "X43"
        Me.lbl_X43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_X9.Location = New System.Drawing.Point(1004, 46)
        Me.lbl_X9.Name = "lbl_X9"
        Me.lbl_X9.Size = New System.Drawing.Size(50, 13)
        Me.lbl_X9.TabIndex = 230
        Me.lbl_X9.Text = "X9"
        Me.lbl_X9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_X8.Location = New System.Drawing.Point(943, 46)
        Me.lbl_X8.Name = "lbl_X8"
        Me.lbl_X8.Size = New System.Drawing.Size(50, 13)
        Me.lbl_X8.TabIndex = 230
        Me.lbl_X8.Text = "X8"
        Me.lbl_X8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_X7.Location = New System.Drawing.Point(878, 46)
        Me.lbl_X7.Name = "lbl_X7"
        Me.lbl_X7.Size = New System.Drawing.Size(50, 13)
        Me.lbl_X7.TabIndex = 230
        Me.lbl_X7.Text = "X7"
        Me.lbl_X7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(8, 466)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(131, 66)
        Me.chk_AddConfigurationToParameters.TabIndex = 93
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        Me.lbl_EnvirementTemperatureValue.BackColor = System.Drawing.Color.LightGray
        Me.lbl_EnvirementTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvirementTemperatureValue.Location = New System.Drawing.Point(726, 265)
        Me.lbl_EnvirementTemperatureValue.Name = "lbl_EnvirementTemperatureValue"
        Me.lbl_EnvirementTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_EnvirementTemperatureValue.TabIndex = 64
        Me.lbl_EnvirementTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_RegulatorTemperatureValue.BackColor = System.Drawing.Color.LightGray
        Me.lbl_RegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RegulatorTemperatureValue.Location = New System.Drawing.Point(130, 165)
        Me.lbl_RegulatorTemperatureValue.Name = "lbl_RegulatorTemperatureValue"
        Me.lbl_RegulatorTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_RegulatorTemperatureValue.TabIndex = 63
        Me.lbl_RegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_FPGATemperatureValue.BackColor = System.Drawing.Color.LightGray
        Me.lbl_FPGATemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FPGATemperatureValue.Location = New System.Drawing.Point(626, 192)
        Me.lbl_FPGATemperatureValue.Name = "lbl_FPGATemperatureValue"
        Me.lbl_FPGATemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_FPGATemperatureValue.TabIndex = 62
        Me.lbl_FPGATemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(409, 143)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 49
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(409, 198)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 51
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(292, 143)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 50
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(409, 169)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 45
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(292, 169)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 44
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(522, 142)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 47
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleAnalogPowerPos2_75V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(292, 196)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 46
        Me.lbl_ModuleAnalogPowerPos2_75V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_1_2V.AutoSize = True
        Me.lbl_1_2V.Location = New System.Drawing.Point(371, 147)
        Me.lbl_1_2V.Name = "lbl_1_2V"
        Me.lbl_1_2V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_1_2V.TabIndex = 58
        Me.lbl_1_2V.Text = "+1,2V"
        Me.lbl_2_5V.AutoSize = True
        Me.lbl_2_5V.Location = New System.Drawing.Point(368, 202)
        Me.lbl_2_5V.Name = "lbl_2_5V"
        Me.lbl_2_5V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_2_5V.TabIndex = 57
        Me.lbl_2_5V.Text = "+2,5V"
        Me.lbl_3_3V.AutoSize = True
        Me.lbl_3_3V.Location = New System.Drawing.Point(368, 172)
        Me.lbl_3_3V.Name = "lbl_3_3V"
        Me.lbl_3_3V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_3_3V.TabIndex = 59
        Me.lbl_3_3V.Text = "+3,3V"
        Me.lbl_5V.AutoSize = True
        Me.lbl_5V.Location = New System.Drawing.Point(481, 146)
        Me.lbl_5V.Name = "lbl_5V"
        Me.lbl_5V.Size = New System.Drawing.Size(35, 13)
        Me.lbl_5V.TabIndex = 61
        Me.lbl_5V.Text = "+5,0V"
        Me.lbl_12V_a.AutoSize = True
        Me.lbl_12V_a.Location = New System.Drawing.Point(245, 149)
        Me.lbl_12V_a.Name = "lbl_12V_a"
        Me.lbl_12V_a.Size = New System.Drawing.Size(41, 13)
        Me.lbl_12V_a.TabIndex = 53
        Me.lbl_12V_a.Text = "+12,0V"
        Me.lbl_n12V.AutoSize = True
        Me.lbl_n12V.Location = New System.Drawing.Point(244, 173)
        Me.lbl_n12V.Name = "lbl_n12V"
        Me.lbl_n12V.Size = New System.Drawing.Size(38, 13)
        Me.lbl_n12V.TabIndex = 52
        Me.lbl_n12V.Text = "-12,0V"
        Me.lbl_2_75V.AutoSize = True
        Me.lbl_2_75V.Location = New System.Drawing.Point(245, 203)
        Me.lbl_2_75V.Name = "lbl_2_75V"
        Me.lbl_2_75V.Size = New System.Drawing.Size(41, 13)
        Me.lbl_2_75V.TabIndex = 54
        Me.lbl_2_75V.Text = "+2,75V"
        Me.Label6.Location = New System.Drawing.Point(247, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 13)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Supply Analog"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Location = New System.Drawing.Point(372, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(208, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Supply Digital"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pbx_CardLayout.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pbx_CardLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbx_CardLayout.Image = CType(resources.GetObject("pbx_CardLayout.Image"), System.Drawing.Image)
        Me.pbx_CardLayout.InitialImage = Nothing
        Me.pbx_CardLayout.Location = New System.Drawing.Point(20, -10)
        Me.pbx_CardLayout.Name = "pbx_CardLayout"
        Me.pbx_CardLayout.Size = New System.Drawing.Size(1108, 333)
        Me.pbx_CardLayout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_CardLayout.TabIndex = 2
        Me.pbx_CardLayout.TabStop = False
        Me.TabInterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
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
        'InterlocklistControl
        '
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(3, 6)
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
        Me.InterlocklistControl.TabIndex = 283
        '
        'lbl_DigitalFilterValue
        '
        Me.lbl_DigitalFilterValue.AutoSize = True
        Me.lbl_DigitalFilterValue.Location = New System.Drawing.Point(850, 11)
        Me.lbl_DigitalFilterValue.Name = "lbl_DigitalFilterValue"
        Me.lbl_DigitalFilterValue.Size = New System.Drawing.Size(87, 13)
        Me.lbl_DigitalFilterValue.TabIndex = 282
        Me.lbl_DigitalFilterValue.Text = "Digital filter value"
        '
        'cbo_DigFilterDelay
        '
        Me.cbo_DigFilterDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_DigFilterDelay.FormattingEnabled = True
        Me.cbo_DigFilterDelay.Items.AddRange(New Object() {"0", "10   µs", "100 µs", "1     ms", "10   ms", "100 ms", "344 ms"})
        Me.cbo_DigFilterDelay.Location = New System.Drawing.Point(853, 27)
        Me.cbo_DigFilterDelay.Name = "cbo_DigFilterDelay"
        Me.cbo_DigFilterDelay.Size = New System.Drawing.Size(79, 21)
        Me.cbo_DigFilterDelay.TabIndex = 281
        '
        'btn_WriteInterlockMasksConfigurationIntoModuleRAM
        '
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Location = New System.Drawing.Point(853, 287)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Name = "btn_WriteInterlockMasksConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Size = New System.Drawing.Size(114, 47)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.TabIndex = 3
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Text = "Write interlock configuration into RAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'TabControllerConfiguration
        '
        Me.TabControllerConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_ActVal_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_SetVal_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlSetPWM_Value)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_SetVal_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_ActVal_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_ActVal_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_SetVal_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlADC_ActVal_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControl_SetVal_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DeltaCh2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_DeltaCh1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label25)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_Timer2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label40)
        Me.TabControllerConfiguration.Controls.Add(Me.Label30)
        Me.TabControllerConfiguration.Controls.Add(Me.Label31)
        Me.TabControllerConfiguration.Controls.Add(Me.Label2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label18)
        Me.TabControllerConfiguration.Controls.Add(Me.Label1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label10)
        Me.TabControllerConfiguration.Controls.Add(Me.Label36)
        Me.TabControllerConfiguration.Controls.Add(Me.Label37)
        Me.TabControllerConfiguration.Controls.Add(Me.Label27)
        Me.TabControllerConfiguration.Controls.Add(Me.Label4)
        Me.TabControllerConfiguration.Controls.Add(Me.Label44)
        Me.TabControllerConfiguration.Controls.Add(Me.Label22)
        Me.TabControllerConfiguration.Controls.Add(Me.Label23)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxActC2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ActValue_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label29)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ToDAC_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label39)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_SetValue_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxSetC2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label16)
        Me.TabControllerConfiguration.Controls.Add(Me.Label15)
        Me.TabControllerConfiguration.Controls.Add(Me.Label13)
        Me.TabControllerConfiguration.Controls.Add(Me.Label12)
        Me.TabControllerConfiguration.Controls.Add(Me.Label34)
        Me.TabControllerConfiguration.Controls.Add(Me.Label33)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADC_MuxActC1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ActValue_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label11)
        Me.TabControllerConfiguration.Controls.Add(Me.Label21)
        Me.TabControllerConfiguration.Controls.Add(Me.Label20)
        Me.TabControllerConfiguration.Controls.Add(Me.Label17)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ToDAC_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.Label14)
        Me.TabControllerConfiguration.Controls.Add(Me.Label8)
        Me.TabControllerConfiguration.Controls.Add(Me.Label5)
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
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierController1)
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierController2)
        Me.TabControllerConfiguration.Controls.Add(Me.PiController2Control)
        Me.TabControllerConfiguration.Controls.Add(Me.PiController1Control)
        Me.TabControllerConfiguration.Controls.Add(Me.TS1MU1SetValGenControl)
        Me.TabControllerConfiguration.Controls.Add(Me.PwmControlVariableFrequenz_TS1MU1)
        Me.TabControllerConfiguration.Controls.Add(Me.SlopeLimiterControl_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.SlopeLimiterControl_C1)
        Me.TabControllerConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabControllerConfiguration.Name = "TabControllerConfiguration"
        Me.TabControllerConfiguration.Size = New System.Drawing.Size(1252, 601)
        Me.TabControllerConfiguration.TabIndex = 2
        Me.TabControllerConfiguration.Text = "Controller Configuration"
        '
        'MuxControl_SetVal_C1
        '
        Me.MuxControl_SetVal_C1.Location = New System.Drawing.Point(128, 63)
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
        'MuxControlADC_ActVal_C2
        '
        Me.MuxControlADC_ActVal_C2.Location = New System.Drawing.Point(12, 413)
        Me.MuxControlADC_ActVal_C2.Name = "MuxControlADC_ActVal_C2"
        Me.MuxControlADC_ActVal_C2.pbExpandControlButtonVisible = False
        Me.MuxControlADC_ActVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlADC_ActVal_C2.pbUserChangedControlSettings = False
        Me.MuxControlADC_ActVal_C2.piControlLargeWidth = 190
        Me.MuxControlADC_ActVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlADC_ActVal_C2.psControlName = "Multiplexer"
        Me.MuxControlADC_ActVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlADC_ActVal_C2.TabIndex = 452
        '
        'MuxControlADC_SetVal_C2
        '
        Me.MuxControlADC_SetVal_C2.Location = New System.Drawing.Point(16, 309)
        Me.MuxControlADC_SetVal_C2.Name = "MuxControlADC_SetVal_C2"
        Me.MuxControlADC_SetVal_C2.pbExpandControlButtonVisible = False
        Me.MuxControlADC_SetVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlADC_SetVal_C2.pbUserChangedControlSettings = False
        Me.MuxControlADC_SetVal_C2.piControlLargeWidth = 190
        Me.MuxControlADC_SetVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlADC_SetVal_C2.psControlName = "Multiplexer"
        Me.MuxControlADC_SetVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlADC_SetVal_C2.TabIndex = 447
        '
        'MuxControl_ActVal_C1
        '
        Me.MuxControl_ActVal_C1.Location = New System.Drawing.Point(128, 169)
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
        'MuxControl_ActVal_C2
        '
        Me.MuxControl_ActVal_C2.Location = New System.Drawing.Point(128, 363)
        Me.MuxControl_ActVal_C2.Name = "MuxControl_ActVal_C2"
        Me.MuxControl_ActVal_C2.pbExpandControlButtonVisible = False
        Me.MuxControl_ActVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_ActVal_C2.pbUserChangedControlSettings = False
        Me.MuxControl_ActVal_C2.piControlLargeWidth = 190
        Me.MuxControl_ActVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_ActVal_C2.psControlName = "Multiplexer"
        Me.MuxControl_ActVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_ActVal_C2.TabIndex = 453
        '
        'MuxControl_SetVal_C2
        '
        Me.MuxControl_SetVal_C2.Location = New System.Drawing.Point(128, 257)
        Me.MuxControl_SetVal_C2.Name = "MuxControl_SetVal_C2"
        Me.MuxControl_SetVal_C2.pbExpandControlButtonVisible = False
        Me.MuxControl_SetVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControl_SetVal_C2.pbUserChangedControlSettings = False
        Me.MuxControl_SetVal_C2.piControlLargeWidth = 190
        Me.MuxControl_SetVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControl_SetVal_C2.psControlName = "Multiplexer"
        Me.MuxControl_SetVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControl_SetVal_C2.TabIndex = 449
        '
        'MuxControlSetPWM_Value
        '
        Me.MuxControlSetPWM_Value.Location = New System.Drawing.Point(642, 202)
        Me.MuxControlSetPWM_Value.Name = "MuxControlSetPWM_Value"
        Me.MuxControlSetPWM_Value.pbExpandControlButtonVisible = False
        Me.MuxControlSetPWM_Value.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlSetPWM_Value.pbUserChangedControlSettings = False
        Me.MuxControlSetPWM_Value.piControlLargeWidth = 190
        Me.MuxControlSetPWM_Value.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlSetPWM_Value.psControlName = "Multiplexer"
        Me.MuxControlSetPWM_Value.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlSetPWM_Value.TabIndex = 433
        '
        'MuxControlADC_SetVal_C1
        '
        Me.MuxControlADC_SetVal_C1.Location = New System.Drawing.Point(16, 27)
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
        'MuxControlADC_ActVal_C1
        '
        Me.MuxControlADC_ActVal_C1.Location = New System.Drawing.Point(16, 215)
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
        'lbl_DeltaCh2
        '
        Me.lbl_DeltaCh2.Image = Global.My.Resources.Resources.DeltaSign_40x25
        Me.lbl_DeltaCh2.Location = New System.Drawing.Point(437, 262)
        Me.lbl_DeltaCh2.Name = "lbl_DeltaCh2"
        Me.lbl_DeltaCh2.Size = New System.Drawing.Size(40, 25)
        Me.lbl_DeltaCh2.TabIndex = 635
        '
        'lbl_DeltaCh1
        '
        Me.lbl_DeltaCh1.Image = Global.My.Resources.Resources.DeltaSign_40x25
        Me.lbl_DeltaCh1.Location = New System.Drawing.Point(437, 67)
        Me.lbl_DeltaCh1.Name = "lbl_DeltaCh1"
        Me.lbl_DeltaCh1.Size = New System.Drawing.Size(40, 25)
        Me.lbl_DeltaCh1.TabIndex = 634
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Black
        Me.Label25.Enabled = False
        Me.Label25.Location = New System.Drawing.Point(177, 87)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(2, 34)
        Me.Label25.TabIndex = 511
        Me.Label25.Text = "Label25"
        '
        'lbl_Timer2
        '
        Me.lbl_Timer2.AutoSize = True
        Me.lbl_Timer2.Location = New System.Drawing.Point(29, 518)
        Me.lbl_Timer2.Name = "lbl_Timer2"
        Me.lbl_Timer2.Size = New System.Drawing.Size(39, 13)
        Me.lbl_Timer2.TabIndex = 507
        Me.lbl_Timer2.Text = "Timer2"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(255, 269)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(27, 2)
        Me.Label40.TabIndex = 506
        Me.Label40.Text = "Label40"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Black
        Me.Label30.Enabled = False
        Me.Label30.Location = New System.Drawing.Point(58, 41)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(2, 36)
        Me.Label30.TabIndex = 504
        Me.Label30.Text = "Label30"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Black
        Me.Label31.Enabled = False
        Me.Label31.Location = New System.Drawing.Point(60, 75)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 2)
        Me.Label31.TabIndex = 503
        Me.Label31.Text = "Label31"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(58, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(2, 35)
        Me.Label2.TabIndex = 499
        Me.Label2.Text = "Label2"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Black
        Me.Label18.Enabled = False
        Me.Label18.Location = New System.Drawing.Point(58, 182)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 2)
        Me.Label18.TabIndex = 498
        Me.Label18.Text = "Label18"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(60, 270)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(2, 41)
        Me.Label1.TabIndex = 494
        Me.Label1.Text = "Label1"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(62, 270)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 2)
        Me.Label10.TabIndex = 493
        Me.Label10.Text = "Label10"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(58, 373)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(2, 41)
        Me.Label36.TabIndex = 489
        Me.Label36.Text = "Label36"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(60, 373)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(68, 2)
        Me.Label37.TabIndex = 488
        Me.Label37.Text = "Label37"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Black
        Me.Label27.Enabled = False
        Me.Label27.Location = New System.Drawing.Point(409, 266)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(30, 2)
        Me.Label27.TabIndex = 484
        Me.Label27.Text = "Label27"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(455, 285)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(2, 110)
        Me.Label4.TabIndex = 470
        Me.Label4.Text = "Label4"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(682, 271)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(28, 2)
        Me.Label44.TabIndex = 469
        Me.Label44.Text = "Label44"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Black
        Me.Label22.Enabled = False
        Me.Label22.Location = New System.Drawing.Point(422, 278)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(18, 2)
        Me.Label22.TabIndex = 468
        Me.Label22.Text = "Label22"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Black
        Me.Label23.Enabled = False
        Me.Label23.Location = New System.Drawing.Point(421, 278)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(2, 92)
        Me.Label23.TabIndex = 467
        Me.Label23.Text = "Label23"
        '
        'lbl_ADC_MuxActC2
        '
        Me.lbl_ADC_MuxActC2.AutoSize = True
        Me.lbl_ADC_MuxActC2.Location = New System.Drawing.Point(62, 397)
        Me.lbl_ADC_MuxActC2.Name = "lbl_ADC_MuxActC2"
        Me.lbl_ADC_MuxActC2.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxActC2.TabIndex = 464
        Me.lbl_ADC_MuxActC2.Text = "ADC Multiplexer"
        '
        'lbl_ActValue_C2
        '
        Me.lbl_ActValue_C2.AutoSize = True
        Me.lbl_ActValue_C2.Location = New System.Drawing.Point(125, 349)
        Me.lbl_ActValue_C2.Name = "lbl_ActValue_C2"
        Me.lbl_ActValue_C2.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ActValue_C2.TabIndex = 462
        Me.lbl_ActValue_C2.Text = "Act Val"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Black
        Me.Label29.Enabled = False
        Me.Label29.Location = New System.Drawing.Point(293, 408)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(71, 2)
        Me.Label29.TabIndex = 461
        Me.Label29.Text = "Label29"
        '
        'lbl_ToDAC_C2
        '
        Me.lbl_ToDAC_C2.AutoSize = True
        Me.lbl_ToDAC_C2.Location = New System.Drawing.Point(291, 395)
        Me.lbl_ToDAC_C2.Name = "lbl_ToDAC_C2"
        Me.lbl_ToDAC_C2.Size = New System.Drawing.Size(46, 13)
        Me.lbl_ToDAC_C2.TabIndex = 457
        Me.lbl_ToDAC_C2.Text = "to DACx"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Black
        Me.Label39.Enabled = False
        Me.Label39.Location = New System.Drawing.Point(258, 369)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(165, 2)
        Me.Label39.TabIndex = 456
        Me.Label39.Text = "Label39"
        '
        'lbl_SetValue_C2
        '
        Me.lbl_SetValue_C2.AutoSize = True
        Me.lbl_SetValue_C2.Location = New System.Drawing.Point(125, 243)
        Me.lbl_SetValue_C2.Name = "lbl_SetValue_C2"
        Me.lbl_SetValue_C2.Size = New System.Drawing.Size(53, 13)
        Me.lbl_SetValue_C2.TabIndex = 451
        Me.lbl_SetValue_C2.Text = "Set Value"
        '
        'lbl_ADC_MuxSetC2
        '
        Me.lbl_ADC_MuxSetC2.AutoSize = True
        Me.lbl_ADC_MuxSetC2.Location = New System.Drawing.Point(62, 293)
        Me.lbl_ADC_MuxSetC2.Name = "lbl_ADC_MuxSetC2"
        Me.lbl_ADC_MuxSetC2.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxSetC2.TabIndex = 448
        Me.lbl_ADC_MuxSetC2.Text = "ADC Multiplexer"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(708, 225)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(2, 47)
        Me.Label16.TabIndex = 445
        Me.Label16.Text = "Label16"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(768, 212)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 2)
        Me.Label15.TabIndex = 444
        Me.Label15.Text = "Label15"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(708, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(2, 126)
        Me.Label13.TabIndex = 443
        Me.Label13.Text = "Label13"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(682, 76)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 2)
        Me.Label12.TabIndex = 442
        Me.Label12.Text = "Label12"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(422, 82)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(18, 2)
        Me.Label34.TabIndex = 441
        Me.Label34.Text = "Label34"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(421, 82)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 100)
        Me.Label33.TabIndex = 440
        Me.Label33.Text = "Label33"
        '
        'lbl_ADC_MuxActC1
        '
        Me.lbl_ADC_MuxActC1.AutoSize = True
        Me.lbl_ADC_MuxActC1.Location = New System.Drawing.Point(62, 199)
        Me.lbl_ADC_MuxActC1.Name = "lbl_ADC_MuxActC1"
        Me.lbl_ADC_MuxActC1.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxActC1.TabIndex = 437
        Me.lbl_ADC_MuxActC1.Text = "ADC Multiplexer"
        '
        'lbl_ActValue_C1
        '
        Me.lbl_ActValue_C1.AutoSize = True
        Me.lbl_ActValue_C1.Location = New System.Drawing.Point(125, 173)
        Me.lbl_ActValue_C1.Name = "lbl_ActValue_C1"
        Me.lbl_ActValue_C1.Size = New System.Drawing.Size(41, 13)
        Me.lbl_ActValue_C1.TabIndex = 435
        Me.lbl_ActValue_C1.Text = "Act Val"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(477, 273)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 2)
        Me.Label11.TabIndex = 427
        Me.Label11.Text = "Label11"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Black
        Me.Label21.Enabled = False
        Me.Label21.Location = New System.Drawing.Point(477, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 2)
        Me.Label21.TabIndex = 413
        Me.Label21.Text = "Label21"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Black
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(295, 29)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 2)
        Me.Label20.TabIndex = 412
        Me.Label20.Text = "Label20"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Black
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(410, 74)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 2)
        Me.Label17.TabIndex = 409
        Me.Label17.Text = "Label17"
        '
        'lbl_ToDAC_C1
        '
        Me.lbl_ToDAC_C1.AutoSize = True
        Me.lbl_ToDAC_C1.Location = New System.Drawing.Point(293, 16)
        Me.lbl_ToDAC_C1.Name = "lbl_ToDAC_C1"
        Me.lbl_ToDAC_C1.Size = New System.Drawing.Size(46, 13)
        Me.lbl_ToDAC_C1.TabIndex = 408
        Me.lbl_ToDAC_C1.Text = "to DACx"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(456, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(2, 27)
        Me.Label14.TabIndex = 407
        Me.Label14.Text = "Label14"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(258, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(165, 2)
        Me.Label8.TabIndex = 406
        Me.Label8.Text = "Label8"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(256, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 2)
        Me.Label5.TabIndex = 405
        Me.Label5.Text = "Label5"
        '
        'lbl_SetValue_C1
        '
        Me.lbl_SetValue_C1.AutoSize = True
        Me.lbl_SetValue_C1.Location = New System.Drawing.Point(125, 50)
        Me.lbl_SetValue_C1.Name = "lbl_SetValue_C1"
        Me.lbl_SetValue_C1.Size = New System.Drawing.Size(53, 13)
        Me.lbl_SetValue_C1.TabIndex = 400
        Me.lbl_SetValue_C1.Text = "Set Value"
        '
        'lbl_ADC_MuxSetC1
        '
        Me.lbl_ADC_MuxSetC1.AutoSize = True
        Me.lbl_ADC_MuxSetC1.Location = New System.Drawing.Point(62, 13)
        Me.lbl_ADC_MuxSetC1.Name = "lbl_ADC_MuxSetC1"
        Me.lbl_ADC_MuxSetC1.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ADC_MuxSetC1.TabIndex = 397
        Me.lbl_ADC_MuxSetC1.Text = "ADC Multiplexer"
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(871, 539)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(103, 44)
        Me.chk_ControllerLiveView.TabIndex = 393
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(413, 519)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(14, 13)
        Me.Label118.TabIndex = 279
        Me.Label118.Text = "V"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(413, 544)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(14, 13)
        Me.Label117.TabIndex = 278
        Me.Label117.Text = "V"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(413, 569)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(14, 13)
        Me.Label116.TabIndex = 277
        Me.Label116.Text = "V"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(413, 495)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(14, 13)
        Me.Label115.TabIndex = 276
        Me.Label115.Text = "V"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(276, 568)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(29, 13)
        Me.Label114.TabIndex = 275
        Me.Label114.Text = "Sec."
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(276, 543)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(29, 13)
        Me.Label113.TabIndex = 274
        Me.Label113.Text = "Sec."
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(276, 519)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(29, 13)
        Me.Label112.TabIndex = 273
        Me.Label112.Text = "Sec."
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(276, 495)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(29, 13)
        Me.Label110.TabIndex = 272
        Me.Label110.Text = "Sec."
        '
        'lbl_BlockingTimeForReclosing
        '
        Me.lbl_BlockingTimeForReclosing.AutoSize = True
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(29, 567)
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(133, 13)
        Me.lbl_BlockingTimeForReclosing.TabIndex = 271
        Me.lbl_BlockingTimeForReclosing.Text = "BlockingTimeForReclosing"
        '
        'lbl_BlockingTimeBeforeControllerEnables
        '
        Me.lbl_BlockingTimeBeforeControllerEnables.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(29, 542)
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(184, 13)
        Me.lbl_BlockingTimeBeforeControllerEnables.TabIndex = 270
        Me.lbl_BlockingTimeBeforeControllerEnables.Text = "BlockingTimeBeforeControllerEnables"
        '
        'lbl_ChargingTimeForTheCapacitorBank
        '
        Me.lbl_ChargingTimeForTheCapacitorBank.AutoSize = True
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(29, 495)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(176, 13)
        Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 269
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "ChargingTimeForTheCapacitorBank"
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(214, 564)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 252
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(214, 540)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 251
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(214, 492)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 249
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_WaitTime2Value
        '
        Me.tbo_WaitTime2Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_WaitTime2Value.Location = New System.Drawing.Point(214, 516)
        Me.tbo_WaitTime2Value.Name = "tbo_WaitTime2Value"
        Me.tbo_WaitTime2Value.Size = New System.Drawing.Size(62, 20)
        Me.tbo_WaitTime2Value.TabIndex = 250
        Me.tbo_WaitTime2Value.Text = "0"
        Me.tbo_WaitTime2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteParamToRAM
        '
        Me.btn_WriteParamToRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteParamToRAM.Location = New System.Drawing.Point(1020, 540)
        Me.btn_WriteParamToRAM.Name = "btn_WriteParamToRAM"
        Me.btn_WriteParamToRAM.Size = New System.Drawing.Size(166, 44)
        Me.btn_WriteParamToRAM.TabIndex = 248
        Me.btn_WriteParamToRAM.Text = "Write parameter to RAM"
        Me.btn_WriteParamToRAM.UseVisualStyleBackColor = True
        '
        'btn_SendSetValueD
        '
        Me.btn_SendSetValueD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueD.Location = New System.Drawing.Point(448, 564)
    End Sub


End Class
End Namespace
