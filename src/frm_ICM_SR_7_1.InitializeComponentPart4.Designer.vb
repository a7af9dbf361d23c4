Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Designer erforderlich
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ICM_SR_7_1))
        Me.Label77.TabIndex = 481
        Me.Label77.Text = "Label33"
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Black
        Me.Label76.Enabled = False
        Me.Label76.Location = New System.Drawing.Point(541, 32)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(2, 192)
        Me.Label76.TabIndex = 480
        Me.Label76.Text = "Label76"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Black
        Me.Label75.Enabled = False
        Me.Label75.Location = New System.Drawing.Point(485, 32)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(56, 2)
        Me.Label75.TabIndex = 479
        Me.Label75.Text = "Label75"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(357, 74)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(117, 13)
        Me.Label73.TabIndex = 478
        Me.Label73.Text = "Slope Activation Period"
        '
        'lbl_USI2HighSpeedRcvdAddr1
        '
        Me.lbl_USI2HighSpeedRcvdAddr1.AutoSize = True
        Me.lbl_USI2HighSpeedRcvdAddr1.Location = New System.Drawing.Point(17, 25)
        Me.lbl_USI2HighSpeedRcvdAddr1.Name = "lbl_USI2HighSpeedRcvdAddr1"
        Me.lbl_USI2HighSpeedRcvdAddr1.Size = New System.Drawing.Size(149, 13)
        Me.lbl_USI2HighSpeedRcvdAddr1.TabIndex = 477
        Me.lbl_USI2HighSpeedRcvdAddr1.Text = "USI 1 (HighSpeed) rcvd value"
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Black
        Me.Label72.Enabled = False
        Me.Label72.Location = New System.Drawing.Point(283, 32)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(76, 2)
        Me.Label72.TabIndex = 476
        Me.Label72.Text = "Label72"
        '
        'tbo_SlopeActTime
        '
        Me.tbo_SlopeActTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SlopeActTime.Location = New System.Drawing.Point(390, 51)
        Me.tbo_SlopeActTime.Name = "tbo_SlopeActTime"
        Me.tbo_SlopeActTime.Size = New System.Drawing.Size(63, 20)
        Me.tbo_SlopeActTime.TabIndex = 475
        Me.tbo_SlopeActTime.Text = "1000000"
        Me.tbo_SlopeActTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Black
        Me.Label71.Enabled = False
        Me.Label71.Location = New System.Drawing.Point(534, 238)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(4, 4)
        Me.Label71.TabIndex = 473
        Me.Label71.Text = "Label33"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.Enabled = False
        Me.Label68.Location = New System.Drawing.Point(535, 187)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(16, 2)
        Me.Label68.TabIndex = 472
        Me.Label68.Text = "Label68"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Black
        Me.Label63.Enabled = False
        Me.Label63.Location = New System.Drawing.Point(535, 285)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(16, 2)
        Me.Label63.TabIndex = 471
        Me.Label63.Text = "Label63"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(535, 189)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(2, 97)
        Me.Label60.TabIndex = 470
        Me.Label60.Text = "Label60"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Black
        Me.Label54.Enabled = False
        Me.Label54.Location = New System.Drawing.Point(527, 239)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(10, 2)
        Me.Label54.TabIndex = 469
        Me.Label54.Text = "Label54"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Black
        Me.Label53.Enabled = False
        Me.Label53.Location = New System.Drawing.Point(324, 242)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(33, 2)
        Me.Label53.TabIndex = 468
        Me.Label53.Text = "Label53"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Black
        Me.Label26.Enabled = False
        Me.Label26.Location = New System.Drawing.Point(781, 237)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(12, 2)
        Me.Label26.TabIndex = 467
        Me.Label26.Text = "Label26"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Black
        Me.Label30.Enabled = False
        Me.Label30.Location = New System.Drawing.Point(781, 239)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(2, 43)
        Me.Label30.TabIndex = 466
        Me.Label30.Text = "Label30"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Black
        Me.Label31.Enabled = False
        Me.Label31.Location = New System.Drawing.Point(772, 280)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(11, 2)
        Me.Label31.TabIndex = 465
        Me.Label31.Text = "Label31"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(781, 227)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(12, 2)
        Me.Label32.TabIndex = 464
        Me.Label32.Text = "Label32"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(728, 182)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 1)
        Me.Label34.TabIndex = 463
        Me.Label34.Text = "Label49"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(727, 279)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(3, 3)
        Me.Label35.TabIndex = 462
        Me.Label35.Text = "Label33"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(728, 280)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 1)
        Me.Label36.TabIndex = 461
        Me.Label36.Text = "Label49"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(728, 183)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(1, 185)
        Me.Label37.TabIndex = 460
        Me.Label37.Text = "Label33"
        '
        'Label38
        '
        Me.Label38.Image = My.Resources.Resources.GreekSumSign_30x25
        Me.Label38.Location = New System.Drawing.Point(741, 269)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(30, 25)
        Me.Label38.TabIndex = 459
        '
        'Label39
        '
        Me.Label39.Image = My.Resources.Resources.GreekSumSign_30x25
        Me.Label39.Location = New System.Drawing.Point(741, 171)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(30, 25)
        Me.Label39.TabIndex = 458
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(717, 123)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(2, 53)
        Me.Label40.TabIndex = 457
        Me.Label40.Text = "Label40"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(677, 225)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(42, 2)
        Me.Label41.TabIndex = 456
        Me.Label41.Text = "Label41"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(717, 225)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(2, 49)
        Me.Label42.TabIndex = 455
        Me.Label42.Text = "Label42"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(717, 274)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(24, 2)
        Me.Label43.TabIndex = 454
        Me.Label43.Text = "Label43"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(781, 182)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(2, 43)
        Me.Label44.TabIndex = 452
        Me.Label44.Text = "Label44"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Black
        Me.Label45.Enabled = False
        Me.Label45.Location = New System.Drawing.Point(772, 183)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(11, 2)
        Me.Label45.TabIndex = 447
        Me.Label45.Text = "Label45"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Black
        Me.Label47.Enabled = False
        Me.Label47.Location = New System.Drawing.Point(677, 286)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(65, 2)
        Me.Label47.TabIndex = 446
        Me.Label47.Text = "Label47"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Black
        Me.Label48.Enabled = False
        Me.Label48.Location = New System.Drawing.Point(676, 122)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(42, 2)
        Me.Label48.TabIndex = 450
        Me.Label48.Text = "Label48"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Black
        Me.Label49.Enabled = False
        Me.Label49.Location = New System.Drawing.Point(717, 176)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(24, 2)
        Me.Label49.TabIndex = 449
        Me.Label49.Text = "Label49"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Black
        Me.Label50.Enabled = False
        Me.Label50.Location = New System.Drawing.Point(678, 187)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(65, 2)
        Me.Label50.TabIndex = 448
        Me.Label50.Text = "Label50"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Black
        Me.Label21.Enabled = False
        Me.Label21.Location = New System.Drawing.Point(303, 255)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(2, 120)
        Me.Label21.TabIndex = 442
        Me.Label21.Text = "Label21"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Black
        Me.Label18.Enabled = False
        Me.Label18.Location = New System.Drawing.Point(273, 247)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 2)
        Me.Label18.TabIndex = 441
        Me.Label18.Text = "Label18"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Black
        Me.Label19.Enabled = False
        Me.Label19.Location = New System.Drawing.Point(273, 249)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(2, 45)
        Me.Label19.TabIndex = 440
        Me.Label19.Text = "Label19"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Black
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(260, 293)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 2)
        Me.Label20.TabIndex = 439
        Me.Label20.Text = "Label20"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Black
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(273, 237)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(12, 2)
        Me.Label17.TabIndex = 438
        Me.Label17.Text = "Label17"
        '
        'lbl_DeltaC1
        '
        Me.lbl_DeltaC1.Image = CType(resources.GetObject("lbl_DeltaC1.Image"), System.Drawing.Image)
        Me.lbl_DeltaC1.Location = New System.Drawing.Point(284, 230)
        Me.lbl_DeltaC1.Name = "lbl_DeltaC1"
        Me.lbl_DeltaC1.Size = New System.Drawing.Size(40, 25)
        Me.lbl_DeltaC1.TabIndex = 437
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(220, 190)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 1)
        Me.Label14.TabIndex = 436
        Me.Label14.Text = "Label49"
        '
        'lbl_MinMaxAdderSettingsJunction_1
        '
        Me.lbl_MinMaxAdderSettingsJunction_1.BackColor = System.Drawing.Color.Black
        Me.lbl_MinMaxAdderSettingsJunction_1.Enabled = False
        Me.lbl_MinMaxAdderSettingsJunction_1.Location = New System.Drawing.Point(219, 291)
        Me.lbl_MinMaxAdderSettingsJunction_1.Name = "lbl_MinMaxAdderSettingsJunction_1"
        Me.lbl_MinMaxAdderSettingsJunction_1.Size = New System.Drawing.Size(3, 3)
        Me.lbl_MinMaxAdderSettingsJunction_1.TabIndex = 435
        Me.lbl_MinMaxAdderSettingsJunction_1.Text = "Label33"
        '
        'lbl_MinMaxAdderSettings_3
        '
        Me.lbl_MinMaxAdderSettings_3.BackColor = System.Drawing.Color.Black
        Me.lbl_MinMaxAdderSettings_3.Enabled = False
        Me.lbl_MinMaxAdderSettings_3.Location = New System.Drawing.Point(220, 292)
        Me.lbl_MinMaxAdderSettings_3.Name = "lbl_MinMaxAdderSettings_3"
        Me.lbl_MinMaxAdderSettings_3.Size = New System.Drawing.Size(10, 1)
        Me.lbl_MinMaxAdderSettings_3.TabIndex = 434
        Me.lbl_MinMaxAdderSettings_3.Text = "Label49"
        '
        'lbl_MinMaxAdderSettings_2
        '
        Me.lbl_MinMaxAdderSettings_2.BackColor = System.Drawing.Color.Black
        Me.lbl_MinMaxAdderSettings_2.Enabled = False
        Me.lbl_MinMaxAdderSettings_2.Location = New System.Drawing.Point(220, 191)
        Me.lbl_MinMaxAdderSettings_2.Name = "lbl_MinMaxAdderSettings_2"
        Me.lbl_MinMaxAdderSettings_2.Size = New System.Drawing.Size(1, 185)
        Me.lbl_MinMaxAdderSettings_2.TabIndex = 433
        Me.lbl_MinMaxAdderSettings_2.Text = "Label33"
        '
        'Label9
        '
        Me.Label9.Image = My.Resources.Resources.GreekSumSign_30x25
        Me.Label9.Location = New System.Drawing.Point(230, 281)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 25)
        Me.Label9.TabIndex = 417
        '
        'lbl_GreekSumSignAdder1
        '
        Me.lbl_GreekSumSignAdder1.Image = My.Resources.Resources.GreekSumSign_30x25
        Me.lbl_GreekSumSignAdder1.Location = New System.Drawing.Point(233, 179)
        Me.lbl_GreekSumSignAdder1.Name = "lbl_GreekSumSignAdder1"
        Me.lbl_GreekSumSignAdder1.Size = New System.Drawing.Size(30, 25)
        Me.lbl_GreekSumSignAdder1.TabIndex = 416
        '
        'chk_ControllerLiveView
        '
        Me.chk_ControllerLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ControllerLiveView.Location = New System.Drawing.Point(200, 483)
        Me.chk_ControllerLiveView.Name = "chk_ControllerLiveView"
        Me.chk_ControllerLiveView.Size = New System.Drawing.Size(120, 44)
        Me.chk_ControllerLiveView.TabIndex = 394
        Me.chk_ControllerLiveView.Text = "Live View"
        Me.chk_ControllerLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ControllerLiveView.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Black
        Me.Label51.Enabled = False
        Me.Label51.Location = New System.Drawing.Point(210, 129)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(2, 55)
        Me.Label51.TabIndex = 282
        Me.Label51.Text = "Label51"
        '
        'btn_WriteControllerConfigurationIntoModuleRAM
        '
        Me.btn_WriteControllerConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Location = New System.Drawing.Point(20, 483)
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Name = "btn_WriteControllerConfigurationIntoModuleRAM"
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Size = New System.Drawing.Size(170, 44)
        Me.btn_WriteControllerConfigurationIntoModuleRAM.TabIndex = 249
        Me.btn_WriteControllerConfigurationIntoModuleRAM.Text = "Write Controller Configuration into module RAM"
        Me.btn_WriteControllerConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(193, 233)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 2)
        Me.Label11.TabIndex = 208
        Me.Label11.Text = "Label11"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(210, 233)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(2, 55)
        Me.Label12.TabIndex = 207
        Me.Label12.Text = "Label12"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(210, 286)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 2)
        Me.Label13.TabIndex = 206
        Me.Label13.Text = "Label13"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(273, 192)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 45)
        Me.Label33.TabIndex = 180
        Me.Label33.Text = "Label33"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(260, 191)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 2)
        Me.Label15.TabIndex = 151
        Me.Label15.Text = "Label15"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(174, 297)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 2)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Label16"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Black
        Me.Label52.Enabled = False
        Me.Label52.Location = New System.Drawing.Point(193, 129)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(17, 2)
        Me.Label52.TabIndex = 158
        Me.Label52.Text = "Label52"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Black
        Me.Label55.Enabled = False
        Me.Label55.Location = New System.Drawing.Point(210, 184)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(23, 2)
        Me.Label55.TabIndex = 156
        Me.Label55.Text = "Label55"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Black
        Me.Label56.Enabled = False
        Me.Label56.Location = New System.Drawing.Point(177, 197)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(60, 2)
        Me.Label56.TabIndex = 152
        Me.Label56.Text = "Label56"
        '
        'DifferenceMultiplierControl1
        '
        Me.DifferenceMultiplierControl1.Location = New System.Drawing.Point(276, 374)
        Me.DifferenceMultiplierControl1.Name = "DifferenceMultiplierControl1"
        Me.DifferenceMultiplierControl1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierControl1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierControl1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierControl1.psControlName = "Multiplier"
        Me.DifferenceMultiplierControl1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierControl1.TabIndex = 284
        '
        'PiControllerControl1
        '
        Me.PiControllerControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiControllerControl1.Location = New System.Drawing.Point(357, 190)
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
        Me.PiControllerControl1.psControlName = "PI Controller 1 "
        Me.PiControllerControl1.Size = New System.Drawing.Size(170, 140)
        Me.PiControllerControl1.TabIndex = 204
        '
        'SlopeLimiterControl_C1
        '
        Me.SlopeLimiterControl_C1.Location = New System.Drawing.Point(357, 20)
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
        Me.SlopeLimiterControl_C1.TabIndex = 474
        '
        'MinMaxCtrlAdder
        '
        Me.MinMaxCtrlAdder.Location = New System.Drawing.Point(664, 366)
        Me.MinMaxCtrlAdder.Name = "MinMaxCtrlAdder"
        Me.MinMaxCtrlAdder.pbUserChangedControlSettings = False
        Me.MinMaxCtrlAdder.pdMaxVoltValue = 11.0R
        Me.MinMaxCtrlAdder.pdMinVoltValue = -11.0R
        Me.MinMaxCtrlAdder.pdUoMaxValue = 10.0R
        Me.MinMaxCtrlAdder.pdUoMinValue = -10.0R
        Me.MinMaxCtrlAdder.psControlName = "Adder"
        Me.MinMaxCtrlAdder.psMaxValueLabelText = "Max. value"
        Me.MinMaxCtrlAdder.psMinValueLabelText = "Min. value"
        Me.MinMaxCtrlAdder.Size = New System.Drawing.Size(130, 25)
        Me.MinMaxCtrlAdder.TabIndex = 451
        '
        'MinMaxCtrlBalancelAdder
        '
        Me.MinMaxCtrlBalancelAdder.Location = New System.Drawing.Point(133, 374)
        Me.MinMaxCtrlBalancelAdder.Name = "MinMaxCtrlBalancelAdder"
        Me.MinMaxCtrlBalancelAdder.pbUserChangedControlSettings = False
        Me.MinMaxCtrlBalancelAdder.pdMaxVoltValue = 11.0R
        Me.MinMaxCtrlBalancelAdder.pdMinVoltValue = -11.0R
        Me.MinMaxCtrlBalancelAdder.pdUoMaxValue = 10.0R
        Me.MinMaxCtrlBalancelAdder.pdUoMinValue = -10.0R
        Me.MinMaxCtrlBalancelAdder.psControlName = "Adder"
        Me.MinMaxCtrlBalancelAdder.psMaxValueLabelText = "Max. value"
        Me.MinMaxCtrlBalancelAdder.psMinValueLabelText = "Min. value"
        Me.MinMaxCtrlBalancelAdder.Size = New System.Drawing.Size(130, 25)
        Me.MinMaxCtrlBalancelAdder.TabIndex = 178
        '
        'SR_Control_PWM_Gen
        '
        Me.SR_Control_PWM_Gen.Location = New System.Drawing.Point(793, 221)
        Me.SR_Control_PWM_Gen.Name = "SR_Control_PWM_Gen"
        Me.SR_Control_PWM_Gen.pbSyncEdgeMux = False
        Me.SR_Control_PWM_Gen.pbUserChangedControlSettings = False
        Me.SR_Control_PWM_Gen.pdControllerBlockValue = 0.0R
        Me.SR_Control_PWM_Gen.pdMaxVoltValue = 11.0R
        Me.SR_Control_PWM_Gen.pdMinVoltValue = -11.0R
        Me.SR_Control_PWM_Gen.pdRearEndpos = 0.0R
        Me.SR_Control_PWM_Gen.plGlobal_ShiftValue = CType(0, Long)
        Me.SR_Control_PWM_Gen.plGlobal_System_1_ShiftValue = CType(0, Long)
        Me.SR_Control_PWM_Gen.plGlobal_System_2_ShiftValue = CType(0, Long)
        Me.SR_Control_PWM_Gen.plL1_System_1_ShiftValue = CType(0, Long)
        Me.SR_Control_PWM_Gen.plL1_System_2_ShiftValue = CType(0, Long)
        Me.SR_Control_PWM_Gen.plL2_System_1_ShiftValue = CType(0, Long)
        Me.SR_Control_PWM_Gen.plL2_System_2_ShiftValue = CType(0, Long)
        Me.SR_Control_PWM_Gen.plL3_System_1_ShiftValue = CType(0, Long)
        Me.SR_Control_PWM_Gen.plL3_System_2_ShiftValue = CType(0, Long)
        Me.SR_Control_PWM_Gen.psControllerBlockValueLabelText = "Blockvalue"
        Me.SR_Control_PWM_Gen.psControlName = "SR PWM"
        Me.SR_Control_PWM_Gen.psRearEndposLabelText = "Rear endpos"
        Me.SR_Control_PWM_Gen.Size = New System.Drawing.Size(200, 25)
        Me.SR_Control_PWM_Gen.TabIndex = 485
        '
        'tabpg_USIHighspeedConfiguration
        '
        Me.tabpg_USIHighspeedConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedTransferChannel_USI1)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label107)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_HighSpeedTransferChannels)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_USIHighSpeedChCfg)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.btn_HighSpeedTransferChannel_USI1)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.Label74)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM)
        Me.tabpg_USIHighspeedConfiguration.Controls.Add(Me.lbl_HighSpeedTransferChannel_Frame)
        Me.tabpg_USIHighspeedConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_USIHighspeedConfiguration.Name = "tabpg_USIHighspeedConfiguration"
        Me.tabpg_USIHighspeedConfiguration.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_USIHighspeedConfiguration.TabIndex = 3
        Me.tabpg_USIHighspeedConfiguration.Text = "USI highspeed configuration"
        '
        'MuxControlUSIHighSpeedTransferChannel_USI1
        '
        Me.MuxControlUSIHighSpeedTransferChannel_USI1.Location = New System.Drawing.Point(536, 160)
        Me.MuxControlUSIHighSpeedTransferChannel_USI1.Name = "MuxControlUSIHighSpeedTransferChannel_USI1"
        Me.MuxControlUSIHighSpeedTransferChannel_USI1.pbExpandControlButtonVisible = False
        Me.MuxControlUSIHighSpeedTransferChannel_USI1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlUSIHighSpeedTransferChannel_USI1.pbUserChangedControlSettings = False
        Me.MuxControlUSIHighSpeedTransferChannel_USI1.piControlLargeWidth = 190
        Me.MuxControlUSIHighSpeedTransferChannel_USI1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlUSIHighSpeedTransferChannel_USI1.psControlName = "Multiplexer"
        Me.MuxControlUSIHighSpeedTransferChannel_USI1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlUSIHighSpeedTransferChannel_USI1.TabIndex = 610
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Black
        Me.Label107.Enabled = False
        Me.Label107.Location = New System.Drawing.Point(463, -36)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(1, 650)
        Me.Label107.TabIndex = 625
        Me.Label107.Text = "Label33"
        '
        'lbl_HighSpeedTransferChannels
        '
        Me.lbl_HighSpeedTransferChannels.Location = New System.Drawing.Point(501, 74)
        Me.lbl_HighSpeedTransferChannels.Name = "lbl_HighSpeedTransferChannels"
        Me.lbl_HighSpeedTransferChannels.Size = New System.Drawing.Size(370, 39)
        Me.lbl_HighSpeedTransferChannels.TabIndex = 624
        Me.lbl_HighSpeedTransferChannels.Text = "Below is defined which intenal data should be connected to which outgoing HighSpee" & _
    "d transfer " & ChrW(&H200B) & ChrW(&H200B) & "channel ."
        '
        'lbl_USIHighSpeedChCfg
        '
        Me.lbl_USIHighSpeedChCfg.AutoSize = True
        Me.lbl_USIHighSpeedChCfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIHighSpeedChCfg.Location = New System.Drawing.Point(14, 14)
        Me.lbl_USIHighSpeedChCfg.Name = "lbl_USIHighSpeedChCfg"
        Me.lbl_USIHighSpeedChCfg.Size = New System.Drawing.Size(432, 25)
        Me.lbl_USIHighSpeedChCfg.TabIndex = 620
        Me.lbl_USIHighSpeedChCfg.Text = "USI High Speed Channels Configuration"
        '
        'btn_HighSpeedTransferChannel_USI1
        '
        Me.btn_HighSpeedTransferChannel_USI1.Enabled = False
        Me.btn_HighSpeedTransferChannel_USI1.Location = New System.Drawing.Point(714, 160)
        Me.btn_HighSpeedTransferChannel_USI1.Name = "btn_HighSpeedTransferChannel_USI1"
        Me.btn_HighSpeedTransferChannel_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_HighSpeedTransferChannel_USI1.TabIndex = 619
        Me.btn_HighSpeedTransferChannel_USI1.Text = "Slave USI 1"
        Me.btn_HighSpeedTransferChannel_USI1.UseVisualStyleBackColor = True
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Black
        Me.Label74.Enabled = False
        Me.Label74.Location = New System.Drawing.Point(665, 173)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(50, 2)
        Me.Label74.TabIndex = 615
        Me.Label74.Text = "Label37"
        '
        'btn_WriteUSIHighSpeedConfigurationIntoModuleRAM
        '
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(780, 571)
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Size = New System.Drawing.Size(158, 48)
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.TabIndex = 604
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Text = "Write USI high speed configuration into module RAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_HighSpeedTransferChannel_Frame
        '
        Me.lbl_HighSpeedTransferChannel_Frame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_HighSpeedTransferChannel_Frame.Location = New System.Drawing.Point(491, 87)
        Me.lbl_HighSpeedTransferChannel_Frame.Name = "lbl_HighSpeedTransferChannel_Frame"
        Me.lbl_HighSpeedTransferChannel_Frame.Size = New System.Drawing.Size(397, 258)
        Me.lbl_HighSpeedTransferChannel_Frame.TabIndex = 647
        '
        'tabpg_WaterFlowConfiguration
        '
        Me.tabpg_WaterFlowConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.lbl_NameFlowMeter2)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.lbl_NameFlowMeter1)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.Label69)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName02)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.Label70)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.tbo_WaterMeasurementFlowMeterName01)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.chk_WaterFlowLiveView)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.btn_WriteWaterflowConfigurationIntoModuleRAM)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.lbl_FlowMeterSettingsHeadline)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.WaterMeasurementControl01)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.WaterMeasurementControl02)
        Me.tabpg_WaterFlowConfiguration.Controls.Add(Me.lbl_FlowMeterSettingsRect)
        Me.tabpg_WaterFlowConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_WaterFlowConfiguration.Name = "tabpg_WaterFlowConfiguration"
        Me.tabpg_WaterFlowConfiguration.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_WaterFlowConfiguration.TabIndex = 4
        Me.tabpg_WaterFlowConfiguration.Text = "Waterflow configuration"
        '
        'lbl_NameFlowMeter2
        '
        Me.lbl_NameFlowMeter2.AutoSize = True
        Me.lbl_NameFlowMeter2.Location = New System.Drawing.Point(42, 204)
        Me.lbl_NameFlowMeter2.Name = "lbl_NameFlowMeter2"
        Me.lbl_NameFlowMeter2.Size = New System.Drawing.Size(84, 13)
        Me.lbl_NameFlowMeter2.TabIndex = 663
        Me.lbl_NameFlowMeter2.Text = "Flowmeter name"
        '
        'lbl_NameFlowMeter1
        '
        Me.lbl_NameFlowMeter1.AutoSize = True
        Me.lbl_NameFlowMeter1.Location = New System.Drawing.Point(42, 27)
        Me.lbl_NameFlowMeter1.Name = "lbl_NameFlowMeter1"
        Me.lbl_NameFlowMeter1.Size = New System.Drawing.Size(84, 13)
        Me.lbl_NameFlowMeter1.TabIndex = 662
        Me.lbl_NameFlowMeter1.Text = "Flowmeter name"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(7, 223)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(35, 13)
        Me.Label69.TabIndex = 289
        Me.Label69.Text = "X30.6"
        '
        'tbo_WaterMeasurementFlowMeterName02
        '
        Me.tbo_WaterMeasurementFlowMeterName02.Location = New System.Drawing.Point(45, 220)
        Me.tbo_WaterMeasurementFlowMeterName02.Name = "tbo_WaterMeasurementFlowMeterName02"
        Me.tbo_WaterMeasurementFlowMeterName02.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName02.TabIndex = 288
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(7, 46)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(35, 13)
        Me.Label70.TabIndex = 287
        Me.Label70.Text = "X30.5"
        '
        'tbo_WaterMeasurementFlowMeterName01
        '
        Me.tbo_WaterMeasurementFlowMeterName01.Location = New System.Drawing.Point(45, 43)
        Me.tbo_WaterMeasurementFlowMeterName01.Name = "tbo_WaterMeasurementFlowMeterName01"
        Me.tbo_WaterMeasurementFlowMeterName01.Size = New System.Drawing.Size(119, 20)
        Me.tbo_WaterMeasurementFlowMeterName01.TabIndex = 286
        '
        'chk_WaterFlowLiveView
        '
        Me.chk_WaterFlowLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_WaterFlowLiveView.Location = New System.Drawing.Point(429, 395)
        Me.chk_WaterFlowLiveView.Name = "chk_WaterFlowLiveView"
        Me.chk_WaterFlowLiveView.Size = New System.Drawing.Size(194, 44)
        Me.chk_WaterFlowLiveView.TabIndex = 285
        Me.chk_WaterFlowLiveView.Text = "Live View"
        Me.chk_WaterFlowLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_WaterFlowLiveView.UseVisualStyleBackColor = True
        '
        'btn_WriteWaterflowConfigurationIntoModuleRAM
        '
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Location = New System.Drawing.Point(629, 395)
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Name = "btn_WriteWaterflowConfigurationIntoModuleRAM"
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Size = New System.Drawing.Size(166, 44)
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.TabIndex = 284
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.Text = "Write Waterflow Configuration into module RAM"
        Me.btn_WriteWaterflowConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_FlowMeterSettingsHeadline
        '
        Me.lbl_FlowMeterSettingsHeadline.AutoSize = True
        Me.lbl_FlowMeterSettingsHeadline.Location = New System.Drawing.Point(7, 7)
        Me.lbl_FlowMeterSettingsHeadline.Name = "lbl_FlowMeterSettingsHeadline"
        Me.lbl_FlowMeterSettingsHeadline.Size = New System.Drawing.Size(94, 13)
        Me.lbl_FlowMeterSettingsHeadline.TabIndex = 661
        Me.lbl_FlowMeterSettingsHeadline.Text = "Flowmeter settings"
        '
        'WaterMeasurementControl01
        '
        Me.WaterMeasurementControl01.Location = New System.Drawing.Point(184, 43)
        Me.WaterMeasurementControl01.Name = "WaterMeasurementControl01"
        Me.WaterMeasurementControl01.pbchk_ExpandControl = False
        Me.WaterMeasurementControl01.pbExpandControlPossible = True
        Me.WaterMeasurementControl01.pbLiveViewEnabled = False
        Me.WaterMeasurementControl01.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl01.pdFlowRate_LitersPerMin_MaxVal = 0.0R
        Me.WaterMeasurementControl01.pdFlowRate_LitersPerMin_MinVal = 0.0R
        Me.WaterMeasurementControl01.pdLSBValue = 5.122274161577754E-09R
        Me.WaterMeasurementControl01.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl01.pdValueToBeShownInLiveView = 0.0R
        Me.WaterMeasurementControl01.piWaterFlowMeterType = 0
        Me.WaterMeasurementControl01.psControlName = "Waterflow Control 1"
        Me.WaterMeasurementControl01.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl01.TabIndex = 291
        '
        'WaterMeasurementControl02
        '
        Me.WaterMeasurementControl02.Location = New System.Drawing.Point(184, 220)
        Me.WaterMeasurementControl02.Name = "WaterMeasurementControl02"
        Me.WaterMeasurementControl02.pbchk_ExpandControl = False
        Me.WaterMeasurementControl02.pbExpandControlPossible = True
        Me.WaterMeasurementControl02.pbLiveViewEnabled = False
        Me.WaterMeasurementControl02.pbUserChangedControlSettings = False
        Me.WaterMeasurementControl02.pdFlowRate_LitersPerMin_MaxVal = 0.0R
        Me.WaterMeasurementControl02.pdFlowRate_LitersPerMin_MinVal = 0.0R
        Me.WaterMeasurementControl02.pdLSBValue = 5.122274161577754E-09R
        Me.WaterMeasurementControl02.pdPulsesPerLiter = 0.0R
        Me.WaterMeasurementControl02.pdValueToBeShownInLiveView = 0.0R
        Me.WaterMeasurementControl02.piWaterFlowMeterType = 0
        Me.WaterMeasurementControl02.psControlName = "Waterflow Control 2"
        Me.WaterMeasurementControl02.Size = New System.Drawing.Size(215, 25)
        Me.WaterMeasurementControl02.TabIndex = 292
        '
        'lbl_FlowMeterSettingsRect
        '
        Me.lbl_FlowMeterSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_FlowMeterSettingsRect.Location = New System.Drawing.Point(4, 15)
        Me.lbl_FlowMeterSettingsRect.Name = "lbl_FlowMeterSettingsRect"
        Me.lbl_FlowMeterSettingsRect.Size = New System.Drawing.Size(416, 424)
        Me.lbl_FlowMeterSettingsRect.TabIndex = 660
        '
        'tabpg_Datalogger
        '
        Me.tabpg_Datalogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_Datalogger.Controls.Add(Me.UserControl_DataLogger)
        Me.tabpg_Datalogger.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_Datalogger.Name = "tabpg_Datalogger"
        Me.tabpg_Datalogger.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_Datalogger.TabIndex = 5
        Me.tabpg_Datalogger.Text = "Data logger"
        '
        'UserControl_DataLogger
        '
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.UserControl_DataLogger.Size = New System.Drawing.Size(585, 584)
        Me.UserControl_DataLogger.TabIndex = 0
        '
        'tabpg_SPIHubCH1
        '
        Me.tabpg_SPIHubCH1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH1Desc)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ModuleVersion_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.cbo_ModuleVersion_SPI_CH1)
        Me.tabpg_SPIHubCH1.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH1)
        Me.tabpg_SPIHubCH1.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH1.Name = "tabpg_SPIHubCH1"
        Me.tabpg_SPIHubCH1.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_SPIHubCH1.TabIndex = 6
        Me.tabpg_SPIHubCH1.Text = "SPI CH1"
        '
        'lbl_ConnectionStatus_SPI_CH1Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH1Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Name = "lbl_ConnectionStatus_SPI_CH1Desc"
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH1Desc.TabIndex = 9
        Me.lbl_ConnectionStatus_SPI_CH1Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH1
        '
        Me.lbl_ModuleVersion_SPI_CH1.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH1.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH1.Name = "lbl_ModuleVersion_SPI_CH1"
        Me.lbl_ModuleVersion_SPI_CH1.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH1.TabIndex = 4
        Me.lbl_ModuleVersion_SPI_CH1.Text = "Version"
        '
        'lbl_SelectConnectedModule_SPI_CH1
        '
        Me.lbl_SelectConnectedModule_SPI_CH1.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH1.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH1.Name = "lbl_SelectConnectedModule_SPI_CH1"
        Me.lbl_SelectConnectedModule_SPI_CH1.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH1.TabIndex = 4
        Me.lbl_SelectConnectedModule_SPI_CH1.Text = "Select connected module on SPI CH1"
        '
        'lbl_ConnectionStatus_SPI_CH1
        '
        Me.lbl_ConnectionStatus_SPI_CH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH1.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH1.Name = "lbl_ConnectionStatus_SPI_CH1"
        Me.lbl_ConnectionStatus_SPI_CH1.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH1.TabIndex = 3
        Me.lbl_ConnectionStatus_SPI_CH1.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_ModuleVersion_SPI_CH1
        '
        Me.cbo_ModuleVersion_SPI_CH1.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH1.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH1.Name = "cbo_ModuleVersion_SPI_CH1"
        Me.cbo_ModuleVersion_SPI_CH1.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH1.TabIndex = 2
        '
        'cbo_SelectConnectedModule_SPI_CH1
        '
        Me.cbo_SelectConnectedModule_SPI_CH1.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH1.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH1.Name = "cbo_SelectConnectedModule_SPI_CH1"
        Me.cbo_SelectConnectedModule_SPI_CH1.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH1.TabIndex = 2
        '
        'tabpg_SPIHubCH2
        '
        Me.tabpg_SPIHubCH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH2Desc)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ModuleVersion_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.cbo_ModuleVersion_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH2)
        Me.tabpg_SPIHubCH2.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH2)
        Me.tabpg_SPIHubCH2.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH2.Name = "tabpg_SPIHubCH2"
        Me.tabpg_SPIHubCH2.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_SPIHubCH2.TabIndex = 7
        Me.tabpg_SPIHubCH2.Text = "SPI CH2"
        '
        'lbl_ConnectionStatus_SPI_CH2Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH2Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Name = "lbl_ConnectionStatus_SPI_CH2Desc"
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH2Desc.TabIndex = 9
        Me.lbl_ConnectionStatus_SPI_CH2Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH2
        '
        Me.lbl_ModuleVersion_SPI_CH2.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH2.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH2.Name = "lbl_ModuleVersion_SPI_CH2"
        Me.lbl_ModuleVersion_SPI_CH2.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH2.TabIndex = 8
        Me.lbl_ModuleVersion_SPI_CH2.Text = "Version"
        '
        'cbo_ModuleVersion_SPI_CH2
        '
        Me.cbo_ModuleVersion_SPI_CH2.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH2.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH2.Name = "cbo_ModuleVersion_SPI_CH2"
        Me.cbo_ModuleVersion_SPI_CH2.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH2.TabIndex = 7
        '
        'lbl_SelectConnectedModule_SPI_CH2
        '
        Me.lbl_SelectConnectedModule_SPI_CH2.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH2.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH2.Name = "lbl_SelectConnectedModule_SPI_CH2"
        Me.lbl_SelectConnectedModule_SPI_CH2.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH2.TabIndex = 6
        Me.lbl_SelectConnectedModule_SPI_CH2.Text = "Select connected module on SPI CH2"
        '
        'lbl_ConnectionStatus_SPI_CH2
        '
        Me.lbl_ConnectionStatus_SPI_CH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH2.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH2.Name = "lbl_ConnectionStatus_SPI_CH2"
        Me.lbl_ConnectionStatus_SPI_CH2.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH2.TabIndex = 4
        Me.lbl_ConnectionStatus_SPI_CH2.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_SelectConnectedModule_SPI_CH2
        '
        Me.cbo_SelectConnectedModule_SPI_CH2.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH2.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH2.Name = "cbo_SelectConnectedModule_SPI_CH2"
        Me.cbo_SelectConnectedModule_SPI_CH2.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH2.TabIndex = 3
        '
        'tabpg_SPIHubCH3
        '
        Me.tabpg_SPIHubCH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH3Desc)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ModuleVersion_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.cbo_ModuleVersion_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH3)
        Me.tabpg_SPIHubCH3.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH3)
        Me.tabpg_SPIHubCH3.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH3.Name = "tabpg_SPIHubCH3"
        Me.tabpg_SPIHubCH3.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_SPIHubCH3.TabIndex = 8
        Me.tabpg_SPIHubCH3.Text = "SPI CH3"
        '
        'lbl_ConnectionStatus_SPI_CH3Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH3Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Name = "lbl_ConnectionStatus_SPI_CH3Desc"
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH3Desc.TabIndex = 9
        Me.lbl_ConnectionStatus_SPI_CH3Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH3
        '
        Me.lbl_ModuleVersion_SPI_CH3.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH3.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH3.Name = "lbl_ModuleVersion_SPI_CH3"
        Me.lbl_ModuleVersion_SPI_CH3.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH3.TabIndex = 8
        Me.lbl_ModuleVersion_SPI_CH3.Text = "Version"
        '
        'cbo_ModuleVersion_SPI_CH3
        '
        Me.cbo_ModuleVersion_SPI_CH3.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH3.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH3.Name = "cbo_ModuleVersion_SPI_CH3"
        Me.cbo_ModuleVersion_SPI_CH3.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH3.TabIndex = 7
        '
        'lbl_SelectConnectedModule_SPI_CH3
        '
        Me.lbl_SelectConnectedModule_SPI_CH3.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH3.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH3.Name = "lbl_SelectConnectedModule_SPI_CH3"
        Me.lbl_SelectConnectedModule_SPI_CH3.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH3.TabIndex = 6
        Me.lbl_SelectConnectedModule_SPI_CH3.Text = "Select connected module on SPI CH3"
        '
        'lbl_ConnectionStatus_SPI_CH3
        '
        Me.lbl_ConnectionStatus_SPI_CH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH3.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH3.Name = "lbl_ConnectionStatus_SPI_CH3"
        Me.lbl_ConnectionStatus_SPI_CH3.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH3.TabIndex = 4
        Me.lbl_ConnectionStatus_SPI_CH3.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_SelectConnectedModule_SPI_CH3
        '
        Me.cbo_SelectConnectedModule_SPI_CH3.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH3.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH3.Name = "cbo_SelectConnectedModule_SPI_CH3"
        Me.cbo_SelectConnectedModule_SPI_CH3.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH3.TabIndex = 3
        '
        'tabpg_SPIHubCH4
        '
        Me.tabpg_SPIHubCH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH4Desc)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ModuleVersion_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.cbo_ModuleVersion_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_SelectConnectedModule_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.lbl_ConnectionStatus_SPI_CH4)
        Me.tabpg_SPIHubCH4.Controls.Add(Me.cbo_SelectConnectedModule_SPI_CH4)
        Me.tabpg_SPIHubCH4.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_SPIHubCH4.Name = "tabpg_SPIHubCH4"
        Me.tabpg_SPIHubCH4.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_SPIHubCH4.TabIndex = 9
        Me.tabpg_SPIHubCH4.Text = "SPI CH4"
        '
        'lbl_ConnectionStatus_SPI_CH4Desc
        '
        Me.lbl_ConnectionStatus_SPI_CH4Desc.AutoSize = True
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Location = New System.Drawing.Point(280, 5)
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Name = "lbl_ConnectionStatus_SPI_CH4Desc"
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ConnectionStatus_SPI_CH4Desc.TabIndex = 8
        Me.lbl_ConnectionStatus_SPI_CH4Desc.Text = "Status"
        '
        'lbl_ModuleVersion_SPI_CH4
        '
        Me.lbl_ModuleVersion_SPI_CH4.AutoSize = True
        Me.lbl_ModuleVersion_SPI_CH4.Location = New System.Drawing.Point(206, 5)
        Me.lbl_ModuleVersion_SPI_CH4.Name = "lbl_ModuleVersion_SPI_CH4"
        Me.lbl_ModuleVersion_SPI_CH4.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleVersion_SPI_CH4.TabIndex = 8
        Me.lbl_ModuleVersion_SPI_CH4.Text = "Version"
        '
        'cbo_ModuleVersion_SPI_CH4
        '
        Me.cbo_ModuleVersion_SPI_CH4.FormattingEnabled = True
        Me.cbo_ModuleVersion_SPI_CH4.Location = New System.Drawing.Point(209, 21)
        Me.cbo_ModuleVersion_SPI_CH4.Name = "cbo_ModuleVersion_SPI_CH4"
        Me.cbo_ModuleVersion_SPI_CH4.Size = New System.Drawing.Size(68, 21)
        Me.cbo_ModuleVersion_SPI_CH4.TabIndex = 7
        '
        'lbl_SelectConnectedModule_SPI_CH4
        '
        Me.lbl_SelectConnectedModule_SPI_CH4.AutoSize = True
        Me.lbl_SelectConnectedModule_SPI_CH4.Location = New System.Drawing.Point(1, 5)
        Me.lbl_SelectConnectedModule_SPI_CH4.Name = "lbl_SelectConnectedModule_SPI_CH4"
        Me.lbl_SelectConnectedModule_SPI_CH4.Size = New System.Drawing.Size(187, 13)
        Me.lbl_SelectConnectedModule_SPI_CH4.TabIndex = 6
        Me.lbl_SelectConnectedModule_SPI_CH4.Text = "Select connected module on SPI CH4"
        '
        'lbl_ConnectionStatus_SPI_CH4
        '
        Me.lbl_ConnectionStatus_SPI_CH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ConnectionStatus_SPI_CH4.Location = New System.Drawing.Point(283, 21)
        Me.lbl_ConnectionStatus_SPI_CH4.Name = "lbl_ConnectionStatus_SPI_CH4"
        Me.lbl_ConnectionStatus_SPI_CH4.Size = New System.Drawing.Size(677, 21)
        Me.lbl_ConnectionStatus_SPI_CH4.TabIndex = 4
        Me.lbl_ConnectionStatus_SPI_CH4.Text = "No connection status available"
        Me.lbl_ConnectionStatus_SPI_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_SelectConnectedModule_SPI_CH4
        '
        Me.cbo_SelectConnectedModule_SPI_CH4.FormattingEnabled = True
        Me.cbo_SelectConnectedModule_SPI_CH4.Location = New System.Drawing.Point(4, 21)
        Me.cbo_SelectConnectedModule_SPI_CH4.Name = "cbo_SelectConnectedModule_SPI_CH4"
        Me.cbo_SelectConnectedModule_SPI_CH4.Size = New System.Drawing.Size(200, 21)
        Me.cbo_SelectConnectedModule_SPI_CH4.TabIndex = 3
        '
        'frm_ICM_SR_7_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1144, 696)
        Me.Controls.Add(Me.tabctl_FunctionalityCollection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_ICM_SR_7_1"
        Me.ShowInTaskbar = False
        Me.Text = "Interlock & Control SR Module"
        Me.tabpg_InterlockConfiguration.ResumeLayout(False)
        Me.tabpg_InterlockConfiguration.PerformLayout()
        Me.tabpg_EnvironmentData.ResumeLayout(False)
        Me.tabpg_EnvironmentData.PerformLayout()
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabctl_FunctionalityCollection.ResumeLayout(False)
        Me.tabpg_ControllerConfiguration.ResumeLayout(False)
        Me.tabpg_ControllerConfiguration.PerformLayout()
        Me.tabpg_USIHighspeedConfiguration.ResumeLayout(False)
        Me.tabpg_USIHighspeedConfiguration.PerformLayout()
        Me.tabpg_WaterFlowConfiguration.ResumeLayout(False)
        Me.tabpg_WaterFlowConfiguration.PerformLayout()
        Me.tabpg_Datalogger.ResumeLayout(False)
        Me.tabpg_SPIHubCH1.ResumeLayout(False)
        Me.tabpg_SPIHubCH1.PerformLayout()
        Me.tabpg_SPIHubCH2.ResumeLayout(False)
        Me.tabpg_SPIHubCH2.PerformLayout()
        Me.tabpg_SPIHubCH3.ResumeLayout(False)
        Me.tabpg_SPIHubCH3.PerformLayout()
        Me.tabpg_SPIHubCH4.ResumeLayout(False)
        Me.tabpg_SPIHubCH4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
