Imports ACU_Controls
Namespace Power_Config_Advanced

Partial Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters
    '============================================================================================================
    '====== CONTROLLER CONFIGURATION =========================================================================
    '============================================================================================================
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'TabPControllerConfiguration
        '
        Me.TabPControllerConfiguration.Controls.Add(Me.Label63)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label211)
        Me.TabPControllerConfiguration.Controls.Add(Me.PiControllerControl5)
        Me.TabPControllerConfiguration.Controls.Add(Me.DifferenceMultiplierController5)
        Me.TabPControllerConfiguration.Controls.Add(Me.PiControllerControl1)
        Me.TabPControllerConfiguration.Controls.Add(Me.DifferenceMultiplierControl1)
        Me.TabPControllerConfiguration.Controls.Add(Me.DifferenceMultiplierControl3)
        Me.TabPControllerConfiguration.Controls.Add(Me.PiControllerControl3)
        Me.TabPControllerConfiguration.Controls.Add(Me.PwmControl_PF)
        Me.TabPControllerConfiguration.Controls.Add(Me.PilotControllerControl1)
        Me.TabPControllerConfiguration.Controls.Add(Me.Adder2Controller5Control)
        Me.TabPControllerConfiguration.Controls.Add(Me.Adder1Controller5Control)
        Me.TabPControllerConfiguration.Controls.Add(Me.AdderControl2)
        Me.TabPControllerConfiguration.Controls.Add(Me.AdderControl1)
        Me.TabPControllerConfiguration.Controls.Add(Me.LimitControllerControl1)
        Me.TabPControllerConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabPControllerConfiguration.Name = "TabPControllerConfiguration"
        Me.TabPControllerConfiguration.Size = New System.Drawing.Size(1263, 587)
        Me.TabPControllerConfiguration.TabIndex = 2
        Me.TabPControllerConfiguration.Text = "Controller configuration"
        '
        'MuxControlLimitController1
        '
        Me.MuxControlLimitController1.Location = New System.Drawing.Point(330, 234)
        Me.MuxControlLimitController1.Name = "MuxControlLimitController1"
        Me.MuxControlLimitController1.pbExpandControlButtonVisible = False
        Me.MuxControlLimitController1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlLimitController1.pbUserChangedControlSettings = False
        Me.MuxControlLimitController1.piControlLargeWidth = 190
        Me.MuxControlLimitController1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlLimitController1.psControlName = "Multiplexer"
        Me.MuxControlLimitController1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlLimitController1.TabIndex = 304
        '
        'MuxControlAdder1
        '
        Me.MuxControlAdder1.Location = New System.Drawing.Point(529, 84)
        Me.MuxControlAdder1.Name = "MuxControlAdder1"
        Me.MuxControlAdder1.pbExpandControlButtonVisible = False
        Me.MuxControlAdder1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlAdder1.pbUserChangedControlSettings = False
        Me.MuxControlAdder1.piControlLargeWidth = 190
        Me.MuxControlAdder1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlAdder1.psControlName = "Multiplexer"
        Me.MuxControlAdder1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlAdder1.TabIndex = 164
        '
        'MuxControlAdder2
        '
        Me.MuxControlAdder2.Location = New System.Drawing.Point(529, 136)
        Me.MuxControlAdder2.Name = "MuxControlAdder2"
        Me.MuxControlAdder2.pbExpandControlButtonVisible = False
        Me.MuxControlAdder2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlAdder2.pbUserChangedControlSettings = False
        Me.MuxControlAdder2.piControlLargeWidth = 190
        Me.MuxControlAdder2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlAdder2.psControlName = "Multiplexer"
        Me.MuxControlAdder2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlAdder2.TabIndex = 165
        '
        'MuxControlAdder4
        '
        Me.MuxControlAdder4.Location = New System.Drawing.Point(838, 163)
        Me.MuxControlAdder4.Name = "MuxControlAdder4"
        Me.MuxControlAdder4.pbExpandControlButtonVisible = False
        Me.MuxControlAdder4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlAdder4.pbUserChangedControlSettings = False
        Me.MuxControlAdder4.piControlLargeWidth = 190
        Me.MuxControlAdder4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlAdder4.psControlName = "Multiplexer"
        Me.MuxControlAdder4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlAdder4.TabIndex = 214
        '
        'MuxControlAdder3
        '
        Me.MuxControlAdder3.Location = New System.Drawing.Point(838, 111)
        Me.MuxControlAdder3.Name = "MuxControlAdder3"
        Me.MuxControlAdder3.pbExpandControlButtonVisible = False
        Me.MuxControlAdder3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlAdder3.pbUserChangedControlSettings = False
        Me.MuxControlAdder3.piControlLargeWidth = 190
        Me.MuxControlAdder3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlAdder3.psControlName = "Multiplexer"
        Me.MuxControlAdder3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlAdder3.TabIndex = 213
        '
        'MuxControlPEActualValue2
        '
        Me.MuxControlPEActualValue2.Location = New System.Drawing.Point(18, 507)
        Me.MuxControlPEActualValue2.Name = "MuxControlPEActualValue2"
        Me.MuxControlPEActualValue2.pbExpandControlButtonVisible = False
        Me.MuxControlPEActualValue2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlPEActualValue2.pbUserChangedControlSettings = False
        Me.MuxControlPEActualValue2.piControlLargeWidth = 190
        Me.MuxControlPEActualValue2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlPEActualValue2.psControlName = "Multiplexer"
        Me.MuxControlPEActualValue2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlPEActualValue2.TabIndex = 311
        '
        'MuxControlPESetValue1
        '
        Me.MuxControlPESetValue1.Location = New System.Drawing.Point(18, 476)
        Me.MuxControlPESetValue1.Name = "MuxControlPESetValue1"
        Me.MuxControlPESetValue1.pbExpandControlButtonVisible = False
        Me.MuxControlPESetValue1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlPESetValue1.pbUserChangedControlSettings = False
        Me.MuxControlPESetValue1.piControlLargeWidth = 190
        Me.MuxControlPESetValue1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlPESetValue1.psControlName = "Multiplexer"
        Me.MuxControlPESetValue1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlPESetValue1.TabIndex = 309
        '
        'MuxControlPilotControllerSetValue
        '
        Me.MuxControlPilotControllerSetValue.Location = New System.Drawing.Point(17, 137)
        Me.MuxControlPilotControllerSetValue.Name = "MuxControlPilotControllerSetValue"
        Me.MuxControlPilotControllerSetValue.pbExpandControlButtonVisible = False
        Me.MuxControlPilotControllerSetValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlPilotControllerSetValue.pbUserChangedControlSettings = False
        Me.MuxControlPilotControllerSetValue.piControlLargeWidth = 190
        Me.MuxControlPilotControllerSetValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlPilotControllerSetValue.psControlName = "Multiplexer"
        Me.MuxControlPilotControllerSetValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlPilotControllerSetValue.TabIndex = 280
        '
        'MuxControlActualValue1
        '
        Me.MuxControlActualValue1.Location = New System.Drawing.Point(17, 87)
        Me.MuxControlActualValue1.Name = "MuxControlActualValue1"
        Me.MuxControlActualValue1.pbExpandControlButtonVisible = False
        Me.MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlActualValue1.pbUserChangedControlSettings = False
        Me.MuxControlActualValue1.piControlLargeWidth = 190
        Me.MuxControlActualValue1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlActualValue1.psControlName = "Multiplexer"
        Me.MuxControlActualValue1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlActualValue1.TabIndex = 192
        '
        'MuxControlSetValue1
        '
        Me.MuxControlSetValue1.Location = New System.Drawing.Point(17, 27)
        Me.MuxControlSetValue1.Name = "MuxControlSetValue1"
        Me.MuxControlSetValue1.pbExpandControlButtonVisible = False
        Me.MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlSetValue1.pbUserChangedControlSettings = False
        Me.MuxControlSetValue1.piControlLargeWidth = 190
        Me.MuxControlSetValue1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlSetValue1.psControlName = "Multiplexer"
        Me.MuxControlSetValue1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlSetValue1.TabIndex = 142
        '
        'MuxControlPilotControllerD
        '
        Me.MuxControlPilotControllerD.Location = New System.Drawing.Point(17, 275)
        Me.MuxControlPilotControllerD.Name = "MuxControlPilotControllerD"
        Me.MuxControlPilotControllerD.pbExpandControlButtonVisible = False
        Me.MuxControlPilotControllerD.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlPilotControllerD.pbUserChangedControlSettings = False
        Me.MuxControlPilotControllerD.piControlLargeWidth = 190
        Me.MuxControlPilotControllerD.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlPilotControllerD.psControlName = "Multiplexer"
        Me.MuxControlPilotControllerD.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlPilotControllerD.TabIndex = 283
        '
        'MuxControlPilotControllerC
        '
        Me.MuxControlPilotControllerC.Location = New System.Drawing.Point(17, 244)
        Me.MuxControlPilotControllerC.Name = "MuxControlPilotControllerC"
        Me.MuxControlPilotControllerC.pbExpandControlButtonVisible = False
        Me.MuxControlPilotControllerC.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlPilotControllerC.pbUserChangedControlSettings = False
        Me.MuxControlPilotControllerC.piControlLargeWidth = 190
        Me.MuxControlPilotControllerC.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlPilotControllerC.psControlName = "Multiplexer"
        Me.MuxControlPilotControllerC.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlPilotControllerC.TabIndex = 282
        '
        'MuxControlPilotControllerB
        '
        Me.MuxControlPilotControllerB.Location = New System.Drawing.Point(17, 213)
        Me.MuxControlPilotControllerB.Name = "MuxControlPilotControllerB"
        Me.MuxControlPilotControllerB.pbExpandControlButtonVisible = False
        Me.MuxControlPilotControllerB.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlPilotControllerB.pbUserChangedControlSettings = False
        Me.MuxControlPilotControllerB.piControlLargeWidth = 190
        Me.MuxControlPilotControllerB.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlPilotControllerB.psControlName = "Multiplexer"
        Me.MuxControlPilotControllerB.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlPilotControllerB.TabIndex = 281
        '
        'MuxControlPilotControllerA
        '
        Me.MuxControlPilotControllerA.Location = New System.Drawing.Point(17, 180)
        Me.MuxControlPilotControllerA.Name = "MuxControlPilotControllerA"
        Me.MuxControlPilotControllerA.pbExpandControlButtonVisible = False
        Me.MuxControlPilotControllerA.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlPilotControllerA.pbUserChangedControlSettings = False
        Me.MuxControlPilotControllerA.piControlLargeWidth = 190
        Me.MuxControlPilotControllerA.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlPilotControllerA.psControlName = "Multiplexer"
        Me.MuxControlPilotControllerA.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlPilotControllerA.TabIndex = 280
        '
        'MuxControlController5SetValue
        '
        Me.MuxControlController5SetValue.Location = New System.Drawing.Point(18, 323)
        Me.MuxControlController5SetValue.Name = "MuxControlController5SetValue"
        Me.MuxControlController5SetValue.pbExpandControlButtonVisible = False
        Me.MuxControlController5SetValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController5SetValue.pbUserChangedControlSettings = False
        Me.MuxControlController5SetValue.piControlLargeWidth = 190
        Me.MuxControlController5SetValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController5SetValue.psControlName = "Multiplexer"
        Me.MuxControlController5SetValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController5SetValue.TabIndex = 430
        '
        'MuxControlController5ActualValue
        '
        Me.MuxControlController5ActualValue.Location = New System.Drawing.Point(18, 354)
        Me.MuxControlController5ActualValue.Name = "MuxControlController5ActualValue"
        Me.MuxControlController5ActualValue.pbExpandControlButtonVisible = False
        Me.MuxControlController5ActualValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController5ActualValue.pbUserChangedControlSettings = False
        Me.MuxControlController5ActualValue.piControlLargeWidth = 190
        Me.MuxControlController5ActualValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController5ActualValue.psControlName = "Multiplexer"
        Me.MuxControlController5ActualValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController5ActualValue.TabIndex = 432
        '
        'MuxControlController5Adder2Mux1
        '
        Me.MuxControlController5Adder2Mux1.Location = New System.Drawing.Point(548, 420)
        Me.MuxControlController5Adder2Mux1.Name = "MuxControlController5Adder2Mux1"
        Me.MuxControlController5Adder2Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController5Adder2Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController5Adder2Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController5Adder2Mux1.piControlLargeWidth = 190
        Me.MuxControlController5Adder2Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController5Adder2Mux1.psControlName = "Multiplexer"
        Me.MuxControlController5Adder2Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController5Adder2Mux1.TabIndex = 418
        '
        'MuxControlController5Adder1Mux1
        '
        Me.MuxControlController5Adder1Mux1.Location = New System.Drawing.Point(548, 337)
        Me.MuxControlController5Adder1Mux1.Name = "MuxControlController5Adder1Mux1"
        Me.MuxControlController5Adder1Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController5Adder1Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController5Adder1Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController5Adder1Mux1.piControlLargeWidth = 190
        Me.MuxControlController5Adder1Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController5Adder1Mux1.psControlName = "Multiplexer"
        Me.MuxControlController5Adder1Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController5Adder1Mux1.TabIndex = 406
        '
        'MuxControlController5Adder2Mux2
        '
        Me.MuxControlController5Adder2Mux2.Location = New System.Drawing.Point(548, 456)
        Me.MuxControlController5Adder2Mux2.Name = "MuxControlController5Adder2Mux2"
        Me.MuxControlController5Adder2Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController5Adder2Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController5Adder2Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController5Adder2Mux2.piControlLargeWidth = 190
        Me.MuxControlController5Adder2Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController5Adder2Mux2.psControlName = "Multiplexer"
        Me.MuxControlController5Adder2Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController5Adder2Mux2.TabIndex = 419
        '
        'MuxControlController5Adder1Mux2
        '
        Me.MuxControlController5Adder1Mux2.Location = New System.Drawing.Point(548, 373)
        Me.MuxControlController5Adder1Mux2.Name = "MuxControlController5Adder1Mux2"
        Me.MuxControlController5Adder1Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController5Adder1Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController5Adder1Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController5Adder1Mux2.piControlLargeWidth = 190
        Me.MuxControlController5Adder1Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController5Adder1Mux2.psControlName = "Multiplexer"
        Me.MuxControlController5Adder1Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController5Adder1Mux2.TabIndex = 407
        '
        'muxc_STFPTF_FiringSignalsCfg
        '
        Me.muxc_STFPTF_FiringSignalsCfg.Location = New System.Drawing.Point(1046, 275)
        Me.muxc_STFPTF_FiringSignalsCfg.Name = "muxc_STFPTF_FiringSignalsCfg"
        Me.muxc_STFPTF_FiringSignalsCfg.pbExpandControlButtonVisible = False
        Me.muxc_STFPTF_FiringSignalsCfg.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_STFPTF_FiringSignalsCfg.pbUserChangedControlSettings = False
        Me.muxc_STFPTF_FiringSignalsCfg.piControlLargeWidth = 190
        Me.muxc_STFPTF_FiringSignalsCfg.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_STFPTF_FiringSignalsCfg.psControlName = "Multiplexer"
        Me.muxc_STFPTF_FiringSignalsCfg.Size = New System.Drawing.Size(190, 25)
        Me.muxc_STFPTF_FiringSignalsCfg.TabIndex = 467
        '
        'lbl_FiringSignals
        '
        Me.lbl_FiringSignals.AutoSize = True
        Me.lbl_FiringSignals.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FiringSignals.Location = New System.Drawing.Point(1120, 405)
        Me.lbl_FiringSignals.Name = "lbl_FiringSignals"
        Me.lbl_FiringSignals.Size = New System.Drawing.Size(83, 13)
        Me.lbl_FiringSignals.TabIndex = 465
        Me.lbl_FiringSignals.Text = "Firing Signals"
        '
        'lbl_PTF_orizBarDwn
        '
        Me.lbl_PTF_orizBarDwn.BackColor = System.Drawing.Color.Black
        Me.lbl_PTF_orizBarDwn.Enabled = False
        Me.lbl_PTF_orizBarDwn.Location = New System.Drawing.Point(1067, 454)
        Me.lbl_PTF_orizBarDwn.Name = "lbl_PTF_orizBarDwn"
        Me.lbl_PTF_orizBarDwn.Size = New System.Drawing.Size(56, 2)
        Me.lbl_PTF_orizBarDwn.TabIndex = 464
        Me.lbl_PTF_orizBarDwn.Text = "Label228"
        '
        'lbl_PTF_vertBar
        '
        Me.lbl_PTF_vertBar.BackColor = System.Drawing.Color.Black
        Me.lbl_PTF_vertBar.Enabled = False
        Me.lbl_PTF_vertBar.Location = New System.Drawing.Point(1067, 370)
        Me.lbl_PTF_vertBar.Name = "lbl_PTF_vertBar"
        Me.lbl_PTF_vertBar.Size = New System.Drawing.Size(2, 86)
        Me.lbl_PTF_vertBar.TabIndex = 463
        Me.lbl_PTF_vertBar.Text = "Label12"
        '
        'lbl_STF_orizBar
        '
        Me.lbl_STF_orizBar.BackColor = System.Drawing.Color.Black
        Me.lbl_STF_orizBar.Enabled = False
        Me.lbl_STF_orizBar.Location = New System.Drawing.Point(1025, 454)
        Me.lbl_STF_orizBar.Name = "lbl_STF_orizBar"
        Me.lbl_STF_orizBar.Size = New System.Drawing.Size(97, 2)
        Me.lbl_STF_orizBar.TabIndex = 462
        Me.lbl_STF_orizBar.Text = "Label228"
        '
        'lbl_STF_Cfg
        '
        Me.lbl_STF_Cfg.AutoSize = True
        Me.lbl_STF_Cfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_STF_Cfg.Location = New System.Drawing.Point(1043, 343)
        Me.lbl_STF_Cfg.Name = "lbl_STF_Cfg"
        Me.lbl_STF_Cfg.Size = New System.Drawing.Size(53, 13)
        Me.lbl_STF_Cfg.TabIndex = 461
        Me.lbl_STF_Cfg.Text = "STF Cfg"
        '
        'lbl_PTF_Cfg
        '
        Me.lbl_PTF_Cfg.AutoSize = True
        Me.lbl_PTF_Cfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PTF_Cfg.Location = New System.Drawing.Point(1043, 342)
        Me.lbl_PTF_Cfg.Name = "lbl_PTF_Cfg"
        Me.lbl_PTF_Cfg.Size = New System.Drawing.Size(53, 13)
        Me.lbl_PTF_Cfg.TabIndex = 460
        Me.lbl_PTF_Cfg.Text = "PTF Cfg"
        '
        'lbl_PTF_orizBarUp
        '
        Me.lbl_PTF_orizBarUp.BackColor = System.Drawing.Color.Black
        Me.lbl_PTF_orizBarUp.Enabled = False
        Me.lbl_PTF_orizBarUp.Location = New System.Drawing.Point(1025, 368)
        Me.lbl_PTF_orizBarUp.Name = "lbl_PTF_orizBarUp"
        Me.lbl_PTF_orizBarUp.Size = New System.Drawing.Size(97, 2)
        Me.lbl_PTF_orizBarUp.TabIndex = 459
        Me.lbl_PTF_orizBarUp.Text = "Label228"
        '
        'lbl_PTF_Node
        '
        Me.lbl_PTF_Node.BackColor = System.Drawing.Color.Black
        Me.lbl_PTF_Node.Enabled = False
        Me.lbl_PTF_Node.Location = New System.Drawing.Point(1065, 366)
        Me.lbl_PTF_Node.Name = "lbl_PTF_Node"
        Me.lbl_PTF_Node.Size = New System.Drawing.Size(6, 6)
        Me.lbl_PTF_Node.TabIndex = 458
        Me.lbl_PTF_Node.Text = "Label228"
        '
        'Label227
        '
        Me.Label227.BackColor = System.Drawing.Color.Black
        Me.Label227.Enabled = False
        Me.Label227.Location = New System.Drawing.Point(533, 342)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(6, 6)
        Me.Label227.TabIndex = 457
        Me.Label227.Text = "Label227"
        '
        'Label226
        '
        Me.Label226.BackColor = System.Drawing.Color.Black
        Me.Label226.Enabled = False
        Me.Label226.Location = New System.Drawing.Point(537, 344)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(14, 2)
        Me.Label226.TabIndex = 456
        Me.Label226.Text = "Label226"
        '
        'Label225
        '
        Me.Label225.BackColor = System.Drawing.Color.Black
        Me.Label225.Enabled = False
        Me.Label225.Location = New System.Drawing.Point(529, 388)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(23, 2)
        Me.Label225.TabIndex = 455
        Me.Label225.Text = "Label225"
        '
        'Label224
        '
        Me.Label224.BackColor = System.Drawing.Color.Black
        Me.Label224.Enabled = False
        Me.Label224.Location = New System.Drawing.Point(524, 430)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(6, 6)
        Me.Label224.TabIndex = 454
        Me.Label224.Text = "Label224"
        '
        'Label223
        '
        Me.Label223.BackColor = System.Drawing.Color.Black
        Me.Label223.Enabled = False
        Me.Label223.Location = New System.Drawing.Point(527, 471)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(23, 2)
        Me.Label223.TabIndex = 453
        Me.Label223.Text = "Label223"
        '
        'Label222
        '
        Me.Label222.BackColor = System.Drawing.Color.Black
        Me.Label222.Enabled = False
        Me.Label222.Location = New System.Drawing.Point(524, 386)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(6, 6)
        Me.Label222.TabIndex = 452
        Me.Label222.Text = "Label222"
        '
        'Label220
        '
        Me.Label220.BackColor = System.Drawing.Color.Black
        Me.Label220.Enabled = False
        Me.Label220.Location = New System.Drawing.Point(533, 424)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(6, 6)
        Me.Label220.TabIndex = 451
        Me.Label220.Text = "Label220"
        '
        'Label221
        '
        Me.Label221.BackColor = System.Drawing.Color.Black
        Me.Label221.Enabled = False
        Me.Label221.Location = New System.Drawing.Point(534, 427)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(16, 2)
        Me.Label221.TabIndex = 450
        Me.Label221.Text = "Label15"
        '
        'Label212
        '
        Me.Label212.BackColor = System.Drawing.Color.Black
        Me.Label212.Enabled = False
        Me.Label212.Location = New System.Drawing.Point(834, 454)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(16, 2)
        Me.Label212.TabIndex = 449
        Me.Label212.Text = "Label212"
        '
        'btn_PWM2Parameter
        '
        Me.btn_PWM2Parameter.Enabled = False
        Me.btn_PWM2Parameter.Location = New System.Drawing.Point(849, 443)
        Me.btn_PWM2Parameter.Name = "btn_PWM2Parameter"
        Me.btn_PWM2Parameter.Size = New System.Drawing.Size(179, 25)
        Me.btn_PWM2Parameter.TabIndex = 436
        Me.btn_PWM2Parameter.Text = "PWM 2 Parameter = PWM1"
        Me.btn_PWM2Parameter.UseVisualStyleBackColor = True
        '
        'Label218
        '
        Me.Label218.BackColor = System.Drawing.Color.Black
        Me.Label218.Enabled = False
        Me.Label218.Location = New System.Drawing.Point(667, 245)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(2, 61)
        Me.Label218.TabIndex = 448
        Me.Label218.Text = "Label12"
        '
        'Label217
        '
        Me.Label217.BackColor = System.Drawing.Color.Black
        Me.Label217.Enabled = False
        Me.Label217.Location = New System.Drawing.Point(536, 304)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(133, 2)
        Me.Label217.TabIndex = 447
        Me.Label217.Text = "Label217"
        '
        'Label216
        '
        Me.Label216.BackColor = System.Drawing.Color.Black
        Me.Label216.Enabled = False
        Me.Label216.Location = New System.Drawing.Point(533, 378)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(6, 6)
        Me.Label216.TabIndex = 446
        Me.Label216.Text = "Label216"
        '
        'Label214
        '
        Me.Label214.BackColor = System.Drawing.Color.Black
        Me.Label214.Enabled = False
        Me.Label214.Location = New System.Drawing.Point(537, 463)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(12, 2)
        Me.Label214.TabIndex = 445
        Me.Label214.Text = "Label214"
        '
        'Label215
        '
        Me.Label215.BackColor = System.Drawing.Color.Black
        Me.Label215.Enabled = False
        Me.Label215.Location = New System.Drawing.Point(535, 304)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(2, 161)
        Me.Label215.TabIndex = 444
        Me.Label215.Text = "Label12"
        '
        'Label213
        '
        Me.Label213.BackColor = System.Drawing.Color.Black
        Me.Label213.Enabled = False
        Me.Label213.Location = New System.Drawing.Point(323, 362)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(8, 2)
        Me.Label213.TabIndex = 443
        Me.Label213.Text = "Label213"
        '
        'Label207
        '
        Me.Label207.BackColor = System.Drawing.Color.Black
        Me.Label207.Enabled = False
        Me.Label207.Location = New System.Drawing.Point(147, 336)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(37, 2)
        Me.Label207.TabIndex = 442
        Me.Label207.Text = "Label207"
        '
        'Label208
        '
        Me.Label208.BackColor = System.Drawing.Color.Black
        Me.Label208.Enabled = False
        Me.Label208.Location = New System.Drawing.Point(182, 336)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(2, 24)
        Me.Label208.TabIndex = 441
        Me.Label208.Text = "Label208"
        '
        'Label209
        '
        Me.Label209.BackColor = System.Drawing.Color.Black
        Me.Label209.Enabled = False
        Me.Label209.Location = New System.Drawing.Point(182, 359)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(23, 2)
        Me.Label209.TabIndex = 440
        Me.Label209.Text = "Label209"
        '
        'Label210
        '
        Me.Label210.BackColor = System.Drawing.Color.Black
        Me.Label210.Enabled = False
        Me.Label210.Location = New System.Drawing.Point(147, 365)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(58, 2)
        Me.Label210.TabIndex = 439
        Me.Label210.Text = "Label210"
        '
        'btn_PSControllerOut
        '
        Me.btn_PSControllerOut.Enabled = False
        Me.btn_PSControllerOut.Location = New System.Drawing.Point(515, 505)
        Me.btn_PSControllerOut.Name = "btn_PSControllerOut"
        Me.btn_PSControllerOut.Size = New System.Drawing.Size(102, 25)
        Me.btn_PSControllerOut.TabIndex = 317
        Me.btn_PSControllerOut.Text = "PS controller OUT"
        Me.btn_PSControllerOut.UseVisualStyleBackColor = True
        '
        'Label178
        '
        Me.Label178.BackColor = System.Drawing.Color.Black
        Me.Label178.Enabled = False
        Me.Label178.Location = New System.Drawing.Point(685, 455)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(2, 12)
        Me.Label178.TabIndex = 428
        Me.Label178.Text = "Label178"
        '
        'Label179
        '
        Me.Label179.BackColor = System.Drawing.Color.Black
        Me.Label179.Enabled = False
        Me.Label179.Location = New System.Drawing.Point(676, 466)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(10, 2)
        Me.Label179.TabIndex = 427
        Me.Label179.Text = "Label179"
        '
        'Label180
        '
        Me.Label180.BackColor = System.Drawing.Color.Black
        Me.Label180.Enabled = False
        Me.Label180.Location = New System.Drawing.Point(685, 453)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(20, 2)
        Me.Label180.TabIndex = 426
        Me.Label180.Text = "Label180"
        '
        'Label194
        '
        Me.Label194.BackColor = System.Drawing.Color.Black
        Me.Label194.Enabled = False
        Me.Label194.Location = New System.Drawing.Point(677, 431)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(10, 2)
        Me.Label194.TabIndex = 425
        Me.Label194.Text = "Label194"
        '
        'Label195
        '
        Me.Label195.BackColor = System.Drawing.Color.Black
        Me.Label195.Enabled = False
        Me.Label195.Location = New System.Drawing.Point(685, 433)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(2, 15)
        Me.Label195.TabIndex = 424
        Me.Label195.Text = "Label195"
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.Color.Black
        Me.Label196.Enabled = False
        Me.Label196.Location = New System.Drawing.Point(685, 446)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(20, 2)
        Me.Label196.TabIndex = 423
        Me.Label196.Text = "Label196"
        '
        'Label197
        '
        Me.Label197.BackColor = System.Drawing.Color.Black
        Me.Label197.Enabled = False
        Me.Label197.Location = New System.Drawing.Point(524, 350)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(6, 6)
        Me.Label197.TabIndex = 422
        Me.Label197.Text = "Label197"
        '
        'Label198
        '
        Me.Label198.BackColor = System.Drawing.Color.Black
        Me.Label198.Enabled = False
        Me.Label198.Location = New System.Drawing.Point(526, 435)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(25, 2)
        Me.Label198.TabIndex = 421
        Me.Label198.Text = "Label198"
        '
        'Label199
        '
        Me.Label199.BackColor = System.Drawing.Color.Black
        Me.Label199.Enabled = False
        Me.Label199.Location = New System.Drawing.Point(685, 372)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(2, 12)
        Me.Label199.TabIndex = 417
        Me.Label199.Text = "Label199"
        '
        'Label200
        '
        Me.Label200.BackColor = System.Drawing.Color.Black
        Me.Label200.Enabled = False
        Me.Label200.Location = New System.Drawing.Point(526, 355)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(2, 118)
        Me.Label200.TabIndex = 416
        Me.Label200.Text = "Label12"
        '
        'Label201
        '
        Me.Label201.BackColor = System.Drawing.Color.Black
        Me.Label201.Enabled = False
        Me.Label201.Location = New System.Drawing.Point(676, 383)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(10, 2)
        Me.Label201.TabIndex = 414
        Me.Label201.Text = "Label201"
        '
        'Label202
        '
        Me.Label202.BackColor = System.Drawing.Color.Black
        Me.Label202.Enabled = False
        Me.Label202.Location = New System.Drawing.Point(685, 370)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(20, 2)
        Me.Label202.TabIndex = 413
        Me.Label202.Text = "Label202"
        '
        'Label203
        '
        Me.Label203.BackColor = System.Drawing.Color.Black
        Me.Label203.Enabled = False
        Me.Label203.Location = New System.Drawing.Point(677, 348)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(10, 2)
        Me.Label203.TabIndex = 412
        Me.Label203.Text = "Label203"
        '
        'Label204
        '
        Me.Label204.BackColor = System.Drawing.Color.Black
        Me.Label204.Enabled = False
        Me.Label204.Location = New System.Drawing.Point(685, 350)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(2, 15)
        Me.Label204.TabIndex = 411
        Me.Label204.Text = "Label204"
        '
        'Label205
        '
        Me.Label205.BackColor = System.Drawing.Color.Black
        Me.Label205.Enabled = False
        Me.Label205.Location = New System.Drawing.Point(685, 363)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(20, 2)
        Me.Label205.TabIndex = 410
        Me.Label205.Text = "Label205"
        '
        'Label206
        '
        Me.Label206.BackColor = System.Drawing.Color.Black
        Me.Label206.Enabled = False
        Me.Label206.Location = New System.Drawing.Point(499, 352)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(53, 2)
        Me.Label206.TabIndex = 408
        Me.Label206.Text = "Label206"
        '
        'LimitControlNEGDIFLabel
        '
        Me.LimitControlNEGDIFLabel.AutoSize = True
        Me.LimitControlNEGDIFLabel.Location = New System.Drawing.Point(551, 275)
        Me.LimitControlNEGDIFLabel.Name = "LimitControlNEGDIFLabel"
        Me.LimitControlNEGDIFLabel.Size = New System.Drawing.Size(13, 13)
        Me.LimitControlNEGDIFLabel.TabIndex = 398
        Me.LimitControlNEGDIFLabel.Text = "0"
        '
        'LimitControlPOSDIFLabel
        '
        Me.LimitControlPOSDIFLabel.AutoSize = True
        Me.LimitControlPOSDIFLabel.Location = New System.Drawing.Point(551, 262)
        Me.LimitControlPOSDIFLabel.Name = "LimitControlPOSDIFLabel"
        Me.LimitControlPOSDIFLabel.Size = New System.Drawing.Size(13, 13)
        Me.LimitControlPOSDIFLabel.TabIndex = 397
        Me.LimitControlPOSDIFLabel.Text = "0"
        '
        'LimitControlPOSPartLabel
        '
        Me.LimitControlPOSPartLabel.AutoSize = True
        Me.LimitControlPOSPartLabel.Location = New System.Drawing.Point(620, 262)
        Me.LimitControlPOSPartLabel.Name = "LimitControlPOSPartLabel"
        Me.LimitControlPOSPartLabel.Size = New System.Drawing.Size(13, 13)
        Me.LimitControlPOSPartLabel.TabIndex = 396
        Me.LimitControlPOSPartLabel.Text = "0"
        '
        'LimitControlNEGPartLabel
        '
        Me.LimitControlNEGPartLabel.AutoSize = True
        Me.LimitControlNEGPartLabel.Location = New System.Drawing.Point(620, 275)
        Me.LimitControlNEGPartLabel.Name = "LimitControlNEGPartLabel"
        Me.LimitControlNEGPartLabel.Size = New System.Drawing.Size(13, 13)
        Me.LimitControlNEGPartLabel.TabIndex = 395
        Me.LimitControlNEGPartLabel.Text = "0"
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(833, 604)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(135, 45)
        Me.chk_ControllerLiveView.TabIndex = 394
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.Color.Black
        Me.Label136.Enabled = False
        Me.Label136.Location = New System.Drawing.Point(500, 517)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(23, 2)
        Me.Label136.TabIndex = 318
        Me.Label136.Text = "Label136"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(323, 514)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(8, 2)
        Me.Label15.TabIndex = 316
        Me.Label15.Text = "Label15"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(147, 488)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(37, 2)
        Me.Label40.TabIndex = 315
        Me.Label40.Text = "Label40"
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.Black
        Me.Label130.Enabled = False
        Me.Label130.Location = New System.Drawing.Point(182, 488)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(2, 24)
        Me.Label130.TabIndex = 314
        Me.Label130.Text = "Label130"
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.Color.Black
        Me.Label132.Enabled = False
        Me.Label132.Location = New System.Drawing.Point(182, 511)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(23, 2)
        Me.Label132.TabIndex = 313
        Me.Label132.Text = "Label132"
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.Color.Black
        Me.Label135.Enabled = False
        Me.Label135.Location = New System.Drawing.Point(147, 517)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(58, 2)
        Me.Label135.TabIndex = 310
        Me.Label135.Text = "Label135"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Black
        Me.Label39.Enabled = False
        Me.Label39.Location = New System.Drawing.Point(322, 96)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(8, 2)
        Me.Label39.TabIndex = 307
        Me.Label39.Text = "Label39"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(499, 95)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(33, 2)
        Me.Label38.TabIndex = 306
        Me.Label38.Text = "Label38"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Black
        Me.Label19.Enabled = False
        Me.Label19.Location = New System.Drawing.Point(458, 245)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 2)
        Me.Label19.TabIndex = 305
        Me.Label19.Text = "Label19"
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.Color.Black
        Me.Label134.Enabled = False
        Me.Label134.Location = New System.Drawing.Point(646, 245)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(23, 2)
        Me.Label134.TabIndex = 303
        Me.Label134.Text = "Label134"
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.Color.Black
        Me.Label133.Enabled = False
        Me.Label133.Location = New System.Drawing.Point(234, 214)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(2, 33)
        Me.Label133.TabIndex = 302
        Me.Label133.Text = "Label133"
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.Color.Black
        Me.Label131.Enabled = False
        Me.Label131.Location = New System.Drawing.Point(234, 213)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(887, 2)
        Me.Label131.TabIndex = 300
        Me.Label131.Text = "Label131"
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.Black
        Me.Label129.Enabled = False
        Me.Label129.Location = New System.Drawing.Point(499, 191)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(333, 2)
        Me.Label129.TabIndex = 298
        Me.Label129.Text = "Label129"
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.Black
        Me.Label128.Enabled = False
        Me.Label128.Location = New System.Drawing.Point(200, 253)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(6, 6)
        Me.Label128.TabIndex = 297
        Me.Label128.Text = "Label128"
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.Color.Black
        Me.Label127.Enabled = False
        Me.Label127.Location = New System.Drawing.Point(200, 222)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(6, 6)
        Me.Label127.TabIndex = 296
        Me.Label127.Text = "Label127"
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.Black
        Me.Label126.Enabled = False
        Me.Label126.Location = New System.Drawing.Point(200, 189)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(6, 6)
        Me.Label126.TabIndex = 295
        Me.Label126.Text = "Label126"
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.Black
        Me.Label125.Enabled = False
        Me.Label125.Location = New System.Drawing.Point(202, 149)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(2, 139)
        Me.Label125.TabIndex = 294
        Me.Label125.Text = "Label12"
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.Black
        Me.Label124.Enabled = False
        Me.Label124.Location = New System.Drawing.Point(145, 286)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(58, 2)
        Me.Label124.TabIndex = 293
        Me.Label124.Text = "Label124"
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.Black
        Me.Label122.Enabled = False
        Me.Label122.Location = New System.Drawing.Point(146, 255)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(58, 2)
        Me.Label122.TabIndex = 292
        Me.Label122.Text = "Label122"
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.Color.Black
        Me.Label121.Enabled = False
        Me.Label121.Location = New System.Drawing.Point(146, 191)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(185, 2)
        Me.Label121.TabIndex = 291
        Me.Label121.Text = "Label121"
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.Color.Black
        Me.Label120.Enabled = False
        Me.Label120.Location = New System.Drawing.Point(146, 224)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(58, 2)
        Me.Label120.TabIndex = 290
        Me.Label120.Text = "Label120"
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.Black
        Me.Label119.Enabled = False
        Me.Label119.Location = New System.Drawing.Point(146, 149)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(58, 2)
        Me.Label119.TabIndex = 289
        Me.Label119.Text = "Label119"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(535, 380)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(16, 2)
        Me.Label44.TabIndex = 284
        Me.Label44.Text = "Label15"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(646, 630)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(14, 13)
        Me.Label118.TabIndex = 279
        Me.Label118.Text = "V"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(646, 655)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(14, 13)
        Me.Label117.TabIndex = 278
        Me.Label117.Text = "V"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(646, 680)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(14, 13)
        Me.Label116.TabIndex = 277
        Me.Label116.Text = "V"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(646, 606)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(14, 13)
        Me.Label115.TabIndex = 276
        Me.Label115.Text = "V"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(497, 680)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(27, 13)
        Me.Label114.TabIndex = 275
        Me.Label114.Text = "sec."
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(497, 655)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(27, 13)
        Me.Label113.TabIndex = 274
        Me.Label113.Text = "sec."
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(497, 631)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(27, 13)
        Me.Label112.TabIndex = 273
        Me.Label112.Text = "sec."
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(497, 607)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(27, 13)
        Me.Label110.TabIndex = 272
        Me.Label110.Text = "sec."
        '
        'lbl_BlockingTimeForReclosing
        '
        Me.lbl_BlockingTimeForReclosing.AutoSize = True
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(247, 680)
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(130, 13)
        Me.lbl_BlockingTimeForReclosing.TabIndex = 271
        Me.lbl_BlockingTimeForReclosing.Text = "Blocking time for reclosing"
        '
        'lbl_BlockingTimeBeforeControllerEnables
        '
        Me.lbl_BlockingTimeBeforeControllerEnables.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(247, 657)
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(189, 13)
        Me.lbl_BlockingTimeBeforeControllerEnables.TabIndex = 270
        Me.lbl_BlockingTimeBeforeControllerEnables.Text = "Blocking time before controller enables"
        '
        'lbl_ChargingTimeForTheCapacitorBank
        '
        Me.lbl_ChargingTimeForTheCapacitorBank.AutoSize = True
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(247, 607)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(178, 13)
        Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 269
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "Charging time for the capacitor bank"
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(435, 676)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 252
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(435, 652)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 251
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(435, 604)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 249
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_WaitTime2Value
        '
        Me.tbo_WaitTime2Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_WaitTime2Value.Location = New System.Drawing.Point(435, 628)
        Me.tbo_WaitTime2Value.Name = "tbo_WaitTime2Value"
        Me.tbo_WaitTime2Value.Size = New System.Drawing.Size(62, 20)
        Me.tbo_WaitTime2Value.TabIndex = 250
        Me.tbo_WaitTime2Value.Text = "0"
        Me.tbo_WaitTime2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteConfigurationIntoModuleRAM
        '
        Me.btn_WriteConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteConfigurationIntoModuleRAM.Location = New System.Drawing.Point(833, 652)
        Me.btn_WriteConfigurationIntoModuleRAM.Name = "btn_WriteConfigurationIntoModuleRAM"
        Me.btn_WriteConfigurationIntoModuleRAM.Size = New System.Drawing.Size(135, 44)
        Me.btn_WriteConfigurationIntoModuleRAM.TabIndex = 248
        Me.btn_WriteConfigurationIntoModuleRAM.Text = "Write configuration into module RAM"
        Me.btn_WriteConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'btn_SendSetValueD
        '
        Me.btn_SendSetValueD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueD.Location = New System.Drawing.Point(679, 675)
        Me.btn_SendSetValueD.Name = "btn_SendSetValueD"
        Me.btn_SendSetValueD.Size = New System.Drawing.Size(135, 20)
        Me.btn_SendSetValueD.TabIndex = 242
        Me.btn_SendSetValueD.Text = "Set value D"
        Me.btn_SendSetValueD.UseVisualStyleBackColor = True
        '
        'tbo_SetValueD
        '
        Me.tbo_SetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueD.Location = New System.Drawing.Point(540, 675)
        Me.tbo_SetValueD.Name = "tbo_SetValueD"
        Me.tbo_SetValueD.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueD.TabIndex = 241
        Me.tbo_SetValueD.Text = "0"
        Me.tbo_SetValueD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_SendSetValueC
        '
        Me.btn_SendSetValueC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueC.Location = New System.Drawing.Point(679, 650)
        Me.btn_SendSetValueC.Name = "btn_SendSetValueC"
        Me.btn_SendSetValueC.Size = New System.Drawing.Size(135, 20)
        Me.btn_SendSetValueC.TabIndex = 240
        Me.btn_SendSetValueC.Text = "Set value C"
        Me.btn_SendSetValueC.UseVisualStyleBackColor = True
        '
        'tbo_SetValueC
        '
        Me.tbo_SetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueC.Location = New System.Drawing.Point(540, 651)
        Me.tbo_SetValueC.Name = "tbo_SetValueC"
        Me.tbo_SetValueC.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueC.TabIndex = 239
        Me.tbo_SetValueC.Text = "0"
        Me.tbo_SetValueC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_SendSetValueB
        '
        Me.btn_SendSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueB.Location = New System.Drawing.Point(679, 626)
        Me.btn_SendSetValueB.Name = "btn_SendSetValueB"
        Me.btn_SendSetValueB.Size = New System.Drawing.Size(135, 20)
        Me.btn_SendSetValueB.TabIndex = 238
        Me.btn_SendSetValueB.Text = "Set value B"
        Me.btn_SendSetValueB.UseVisualStyleBackColor = True
        '
        'btn_SendSetValueA
        '
        Me.btn_SendSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueA.Location = New System.Drawing.Point(679, 603)
        Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
        Me.btn_SendSetValueA.Size = New System.Drawing.Size(135, 20)
        Me.btn_SendSetValueA.TabIndex = 236
        Me.btn_SendSetValueA.Text = "Set value A"
        Me.btn_SendSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(540, 603)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueA.TabIndex = 235
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(540, 627)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueB.TabIndex = 237
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(830, 175)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(2, 18)
        Me.Label43.TabIndex = 229
        Me.Label43.Text = "Label43"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(830, 175)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(9, 2)
        Me.Label42.TabIndex = 228
        Me.Label42.Text = "Label42"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(235, 245)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(97, 2)
        Me.Label41.TabIndex = 227
        Me.Label41.Text = "Label41"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Black
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(1111, 149)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(11, 2)
        Me.Label20.TabIndex = 223
        Me.Label20.Text = "Label20"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Black
        Me.Label18.Enabled = False
        Me.Label18.Location = New System.Drawing.Point(975, 156)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(2, 20)
        Me.Label18.TabIndex = 222
        Me.Label18.Text = "Label18"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Black
        Me.Label21.Enabled = False
        Me.Label21.Location = New System.Drawing.Point(966, 175)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 2)
        Me.Label21.TabIndex = 220
        Me.Label21.Text = "Label21"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Black
        Me.Label26.Enabled = False
        Me.Label26.Location = New System.Drawing.Point(975, 154)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(9, 2)
        Me.Label26.TabIndex = 219
        Me.Label26.Text = "Label26"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Black
        Me.Label30.Enabled = False
        Me.Label30.Location = New System.Drawing.Point(967, 122)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 2)
        Me.Label30.TabIndex = 218
        Me.Label30.Text = "Label30"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Black
        Me.Label31.Enabled = False
        Me.Label31.Location = New System.Drawing.Point(975, 124)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(2, 20)
        Me.Label31.TabIndex = 217
        Me.Label31.Text = "Label31"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(975, 144)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(9, 2)
        Me.Label36.TabIndex = 216
        Me.Label36.Text = "Label36"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Black
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(666, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(2, 20)
        Me.Label17.TabIndex = 212
        Me.Label17.Text = "Label17"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(145, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 2)
        Me.Label11.TabIndex = 208
        Me.Label11.Text = "Label11"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(1120, 151)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(2, 64)
        Me.Label14.TabIndex = 207
        Me.Label14.Text = "Label12"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(181, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(2, 57)
        Me.Label12.TabIndex = 207
        Me.Label12.Text = "Label12"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(181, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 2)
        Me.Label13.TabIndex = 206
        Me.Label13.Text = "Label13"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(657, 148)

    End Sub

End Class
End Namespace
