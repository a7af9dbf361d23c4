Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.PictureBox1.TabStop = False
        Me.lbl_MiscRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_MiscRect.Location = New System.Drawing.Point(769, 322)
        Me.lbl_MiscRect.Name = "lbl_MiscRect"
        Me.lbl_MiscRect.Size = New System.Drawing.Size(162, 314)
        Me.lbl_MiscRect.TabIndex = 650
        Me.lbl_TempRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TempRect.Location = New System.Drawing.Point(18, 325)
        Me.lbl_TempRect.Name = "lbl_TempRect"
        Me.lbl_TempRect.Size = New System.Drawing.Size(131, 158)
        Me.lbl_TempRect.TabIndex = 653
        '
        'tabctl_FunctionalityCollection
        '
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_EnvironmentData)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_InterlockConfiguration)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_ControllerConfiguration)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_CrowBar)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_WaterFlowConfiguration)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_Datalogger)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_USIHighSpeedConfiguration)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH1)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH2)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH3)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH4)
        Me.tabctl_FunctionalityCollection.Location = New System.Drawing.Point(12, 12)
        Me.tabctl_FunctionalityCollection.Name = "tabctl_FunctionalityCollection"
        Me.tabctl_FunctionalityCollection.SelectedIndex = 0
        Me.tabctl_FunctionalityCollection.Size = New System.Drawing.Size(1120, 675)
        Me.tabctl_FunctionalityCollection.TabIndex = 114
        '
        'tabpg_CrowBar
        '
        Me.tabpg_CrowBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_CrowBar.Controls.Add(Me.lbl_CrowBarHeadline)
        Me.tabpg_CrowBar.Controls.Add(Me.cbo_CrowBarT_OnValueTimeUnit)
        Me.tabpg_CrowBar.Controls.Add(Me.cbo_CrowBarPulsePeriodValueTimeUnit)
        Me.tabpg_CrowBar.Controls.Add(Me.bnt_WriteCrowBarSettingsIntoModuleRAM)
        Me.tabpg_CrowBar.Controls.Add(Me.tbo_CrowBarBurstLengthValue)
        Me.tabpg_CrowBar.Controls.Add(Me.lbl_CrowBarBurstLength)
        Me.tabpg_CrowBar.Controls.Add(Me.tbo_CrowBarT_OnValue)
        Me.tabpg_CrowBar.Controls.Add(Me.lbl_CrowBarT_On)
        Me.tabpg_CrowBar.Controls.Add(Me.tbo_CrowBarPulsePeriodValue)
        Me.tabpg_CrowBar.Controls.Add(Me.lbl_CrowBarPulsePeriod)
        Me.tabpg_CrowBar.Controls.Add(Me.lbl_CrowBarRect)
        Me.tabpg_CrowBar.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_CrowBar.Name = "tabpg_CrowBar"
        Me.tabpg_CrowBar.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpg_CrowBar.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_CrowBar.TabIndex = 11
        Me.tabpg_CrowBar.Text = "Crowbar"
        '
        'lbl_CrowBarHeadline
        '
        Me.lbl_CrowBarHeadline.AutoSize = True
        Me.lbl_CrowBarHeadline.Location = New System.Drawing.Point(34, 21)
        Me.lbl_CrowBarHeadline.Name = "lbl_CrowBarHeadline"
        Me.lbl_CrowBarHeadline.Size = New System.Drawing.Size(49, 13)
        Me.lbl_CrowBarHeadline.TabIndex = 657
        Me.lbl_CrowBarHeadline.Text = "Crow bar"
        '
        'cbo_CrowBarT_OnValueTimeUnit
        '
        Me.cbo_CrowBarT_OnValueTimeUnit.FormattingEnabled = True
        Me.cbo_CrowBarT_OnValueTimeUnit.Items.AddRange(New Object() {"ns", "µs", "ms"})
        Me.cbo_CrowBarT_OnValueTimeUnit.Location = New System.Drawing.Point(263, 70)
        Me.cbo_CrowBarT_OnValueTimeUnit.Name = "cbo_CrowBarT_OnValueTimeUnit"
        Me.cbo_CrowBarT_OnValueTimeUnit.Size = New System.Drawing.Size(61, 21)
        Me.cbo_CrowBarT_OnValueTimeUnit.TabIndex = 273
        '
        'cbo_CrowBarPulsePeriodValueTimeUnit
        '
        Me.cbo_CrowBarPulsePeriodValueTimeUnit.FormattingEnabled = True
        Me.cbo_CrowBarPulsePeriodValueTimeUnit.Items.AddRange(New Object() {"ns", "µs", "ms"})
        Me.cbo_CrowBarPulsePeriodValueTimeUnit.Location = New System.Drawing.Point(263, 44)
        Me.cbo_CrowBarPulsePeriodValueTimeUnit.Name = "cbo_CrowBarPulsePeriodValueTimeUnit"
        Me.cbo_CrowBarPulsePeriodValueTimeUnit.Size = New System.Drawing.Size(61, 21)
        Me.cbo_CrowBarPulsePeriodValueTimeUnit.TabIndex = 273
        '
        'bnt_WriteCrowBarSettingsIntoModuleRAM
        '
        Me.bnt_WriteCrowBarSettingsIntoModuleRAM.Location = New System.Drawing.Point(195, 122)
        Me.bnt_WriteCrowBarSettingsIntoModuleRAM.Name = "bnt_WriteCrowBarSettingsIntoModuleRAM"
        Me.bnt_WriteCrowBarSettingsIntoModuleRAM.Size = New System.Drawing.Size(129, 43)
        Me.bnt_WriteCrowBarSettingsIntoModuleRAM.TabIndex = 272
        Me.bnt_WriteCrowBarSettingsIntoModuleRAM.Text = "Write CrowBar setting into module RAM"
        Me.bnt_WriteCrowBarSettingsIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'tbo_CrowBarBurstLengthValue
        '
        Me.tbo_CrowBarBurstLengthValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_CrowBarBurstLengthValue.Location = New System.Drawing.Point(195, 96)
        Me.tbo_CrowBarBurstLengthValue.Name = "tbo_CrowBarBurstLengthValue"
        Me.tbo_CrowBarBurstLengthValue.Size = New System.Drawing.Size(62, 20)
        Me.tbo_CrowBarBurstLengthValue.TabIndex = 269
        Me.tbo_CrowBarBurstLengthValue.Text = "0"
        Me.tbo_CrowBarBurstLengthValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_CrowBarBurstLength
        '
        Me.lbl_CrowBarBurstLength.AutoSize = True
        Me.lbl_CrowBarBurstLength.Location = New System.Drawing.Point(37, 99)
        Me.lbl_CrowBarBurstLength.Name = "lbl_CrowBarBurstLength"
        Me.lbl_CrowBarBurstLength.Size = New System.Drawing.Size(156, 13)
        Me.lbl_CrowBarBurstLength.TabIndex = 271
        Me.lbl_CrowBarBurstLength.Text = "Burst Length (number of pulses)"
        '
        'tbo_CrowBarT_OnValue
        '
        Me.tbo_CrowBarT_OnValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_CrowBarT_OnValue.Location = New System.Drawing.Point(195, 70)
        Me.tbo_CrowBarT_OnValue.Name = "tbo_CrowBarT_OnValue"
        Me.tbo_CrowBarT_OnValue.Size = New System.Drawing.Size(62, 20)
        Me.tbo_CrowBarT_OnValue.TabIndex = 269
        Me.tbo_CrowBarT_OnValue.Text = "0"
        Me.tbo_CrowBarT_OnValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_CrowBarT_On
        '
        Me.lbl_CrowBarT_On.AutoSize = True
        Me.lbl_CrowBarT_On.Location = New System.Drawing.Point(37, 73)
        Me.lbl_CrowBarT_On.Name = "lbl_CrowBarT_On"
        Me.lbl_CrowBarT_On.Size = New System.Drawing.Size(29, 13)
        Me.lbl_CrowBarT_On.TabIndex = 271
        Me.lbl_CrowBarT_On.Text = "T on"
        '
        'tbo_CrowBarPulsePeriodValue
        '
        Me.tbo_CrowBarPulsePeriodValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_CrowBarPulsePeriodValue.Location = New System.Drawing.Point(195, 44)
        Me.tbo_CrowBarPulsePeriodValue.Name = "tbo_CrowBarPulsePeriodValue"
        Me.tbo_CrowBarPulsePeriodValue.Size = New System.Drawing.Size(62, 20)
        Me.tbo_CrowBarPulsePeriodValue.TabIndex = 269
        Me.tbo_CrowBarPulsePeriodValue.Text = "0"
        Me.tbo_CrowBarPulsePeriodValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_CrowBarPulsePeriod
        '
        Me.lbl_CrowBarPulsePeriod.AutoSize = True
        Me.lbl_CrowBarPulsePeriod.Location = New System.Drawing.Point(37, 47)
        Me.lbl_CrowBarPulsePeriod.Name = "lbl_CrowBarPulsePeriod"
        Me.lbl_CrowBarPulsePeriod.Size = New System.Drawing.Size(72, 13)
        Me.lbl_CrowBarPulsePeriod.TabIndex = 271
        Me.lbl_CrowBarPulsePeriod.Text = "Pulse Periode"
        '
        'lbl_CrowBarRect
        '
        Me.lbl_CrowBarRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CrowBarRect.Location = New System.Drawing.Point(31, 27)
        Me.lbl_CrowBarRect.Name = "lbl_CrowBarRect"
        Me.lbl_CrowBarRect.Size = New System.Drawing.Size(302, 149)
        Me.lbl_CrowBarRect.TabIndex = 656
        '
        'tabpg_USIHighSpeedConfiguration
        '
        Me.tabpg_USIHighSpeedConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.Label40)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.Label107)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.lbl_HighSpeedReturnChannels)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.btn_HighSpeedTransferChannel_USI1)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.Label71)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.Label73)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.Label74)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.Label86)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.Label87)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.lbl_SendingHS_USI1_dw)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.lbl_SendingHS_USI1_up)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.lbl_HighSpeedTransferChannel_Frame)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.lbl_HS_DataConnectionSetting)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.Label68)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.btn_DefineHS_DummyModuleUSI2)
        Me.tabpg_USIHighSpeedConfiguration.Controls.Add(Me.lbl_USI2HighSpeedChCfg)
        Me.tabpg_USIHighSpeedConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_USIHighSpeedConfiguration.Name = "tabpg_USIHighSpeedConfiguration"
        Me.tabpg_USIHighSpeedConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpg_USIHighSpeedConfiguration.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_USIHighSpeedConfiguration.TabIndex = 10
        Me.tabpg_USIHighSpeedConfiguration.Text = "USI HighSpeed configuration"
        '
        'MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits
        '
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.Location = New System.Drawing.Point(501, 195)
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.Name = "MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits"
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.pbExpandControlButtonVisible = False
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.pbUserChangedControlSettings = False
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.piControlLargeWidth = 190
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.psControlName = "Multiplexer"
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.TabIndex = 652
        '
        'MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits
        '
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.Location = New System.Drawing.Point(502, 154)
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.Name = "MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits"
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.pbExpandControlButtonVisible = False
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.pbUserChangedControlSettings = False
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.piControlLargeWidth = 190
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.psControlName = "Multiplexer"
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.TabIndex = 651
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(631, 164)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(65, 2)
        Me.Label40.TabIndex = 666
        Me.Label40.Text = "Label40"
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Black
        Me.Label107.Enabled = False
        Me.Label107.Location = New System.Drawing.Point(463, 11)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(1, 630)
        Me.Label107.TabIndex = 660
        Me.Label107.Text = "Label33"
        '
        'lbl_HighSpeedReturnChannels
        '
        Me.lbl_HighSpeedReturnChannels.Location = New System.Drawing.Point(501, 88)
        Me.lbl_HighSpeedReturnChannels.Name = "lbl_HighSpeedReturnChannels"
        Me.lbl_HighSpeedReturnChannels.Size = New System.Drawing.Size(277, 39)
        Me.lbl_HighSpeedReturnChannels.TabIndex = 659
        Me.lbl_HighSpeedReturnChannels.Text = "Below is defined which intenal data should be connected to outgoing HighSpeed ret" & _
            "urn " & Global.Microsoft.VisualBasic.ChrW(8203) & Global.Microsoft.VisualBasic.ChrW(8203) & "channel."
        '
        'btn_HighSpeedTransferChannel_USI1
        '
        Me.btn_HighSpeedTransferChannel_USI1.Enabled = False
        Me.btn_HighSpeedTransferChannel_USI1.Location = New System.Drawing.Point(714, 174)
        Me.btn_HighSpeedTransferChannel_USI1.Name = "btn_HighSpeedTransferChannel_USI1"
        Me.btn_HighSpeedTransferChannel_USI1.Size = New System.Drawing.Size(130, 25)
        Me.btn_HighSpeedTransferChannel_USI1.TabIndex = 658
        Me.btn_HighSpeedTransferChannel_USI1.Text = "Slave USI 1"
        Me.btn_HighSpeedTransferChannel_USI1.UseVisualStyleBackColor = True
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Black
        Me.Label71.Enabled = False
        Me.Label71.Location = New System.Drawing.Point(631, 209)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(65, 2)
        Me.Label71.TabIndex = 657
        Me.Label71.Text = "Label71"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Black
        Me.Label73.Enabled = False
        Me.Label73.Location = New System.Drawing.Point(694, 192)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(2, 17)
        Me.Label73.TabIndex = 656
        Me.Label73.Text = "Label36"
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Black
        Me.Label74.Enabled = False
        Me.Label74.Location = New System.Drawing.Point(694, 192)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(20, 2)
        Me.Label74.TabIndex = 655
        Me.Label74.Text = "Label37"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(694, 164)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(2, 19)
        Me.Label86.TabIndex = 654
        Me.Label86.Text = "Label33"
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Black
        Me.Label87.Enabled = False
        Me.Label87.Location = New System.Drawing.Point(694, 181)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(20, 2)
        Me.Label87.TabIndex = 653
        Me.Label87.Text = "Label34"
        '
        'lbl_SendingHS_USI1_dw
        '
        Me.lbl_SendingHS_USI1_dw.AutoSize = True
        Me.lbl_SendingHS_USI1_dw.Location = New System.Drawing.Point(508, 181)
        Me.lbl_SendingHS_USI1_dw.Name = "lbl_SendingHS_USI1_dw"
        Me.lbl_SendingHS_USI1_dw.Size = New System.Drawing.Size(183, 13)
        Me.lbl_SendingHS_USI1_dw.TabIndex = 650
        Me.lbl_SendingHS_USI1_dw.Text = "Highspeed Output Mux Lower 14 Bits"
        '
        'lbl_SendingHS_USI1_up
        '
        Me.lbl_SendingHS_USI1_up.AutoSize = True
        Me.lbl_SendingHS_USI1_up.Location = New System.Drawing.Point(508, 136)
        Me.lbl_SendingHS_USI1_up.Name = "lbl_SendingHS_USI1_up"
        Me.lbl_SendingHS_USI1_up.Size = New System.Drawing.Size(183, 13)
        Me.lbl_SendingHS_USI1_up.TabIndex = 649
        Me.lbl_SendingHS_USI1_up.Text = "Highspeed Output Mux Upper 14 Bits"
        '
        'btn_WriteUSIHighSpeedConfigurationIntoModuleRAM
        '
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(780, 585)
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Size = New System.Drawing.Size(158, 48)
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.TabIndex = 648
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Text = "Write USI high speed configuration into module RAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_HighSpeedTransferChannel_Frame
        '
        Me.lbl_HighSpeedTransferChannel_Frame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_HighSpeedTransferChannel_Frame.Location = New System.Drawing.Point(491, 101)
        Me.lbl_HighSpeedTransferChannel_Frame.Name = "lbl_HighSpeedTransferChannel_Frame"
        Me.lbl_HighSpeedTransferChannel_Frame.Size = New System.Drawing.Size(397, 131)
        Me.lbl_HighSpeedTransferChannel_Frame.TabIndex = 673
        '
        'lbl_HS_DataConnectionSetting
        '
        Me.lbl_HS_DataConnectionSetting.AutoSize = True
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(16, 107)
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(232, 26)
        Me.lbl_HS_DataConnectionSetting.TabIndex = 632
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the HighSpeed dat" & _
            "a channel to the USI number"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.Enabled = False
        Me.Label68.Location = New System.Drawing.Point(7, 164)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(450, 1)
        Me.Label68.TabIndex = 631
        Me.Label68.Text = "Label60"
        '
        'btn_DefineHS_DummyModuleUSI2
        '
        Me.btn_DefineHS_DummyModuleUSI2.Location = New System.Drawing.Point(266, 107)
        Me.btn_DefineHS_DummyModuleUSI2.Name = "btn_DefineHS_DummyModuleUSI2"
        Me.btn_DefineHS_DummyModuleUSI2.Size = New System.Drawing.Size(88, 34)
        Me.btn_DefineHS_DummyModuleUSI2.TabIndex = 630
        Me.btn_DefineHS_DummyModuleUSI2.Text = "Slave USI 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI2.UseVisualStyleBackColor = True
        '
        'lbl_USI2HighSpeedChCfg
        '
        Me.lbl_USI2HighSpeedChCfg.AutoSize = True
        Me.lbl_USI2HighSpeedChCfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USI2HighSpeedChCfg.Location = New System.Drawing.Point(14, 12)
        Me.lbl_USI2HighSpeedChCfg.Name = "lbl_USI2HighSpeedChCfg"
        Me.lbl_USI2HighSpeedChCfg.Size = New System.Drawing.Size(292, 25)
        Me.lbl_USI2HighSpeedChCfg.TabIndex = 629
        Me.lbl_USI2HighSpeedChCfg.Text = "USI 2 High Speed Channel"
        '
        'frm_NC_TestFacility_7_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1144, 696)
        Me.Controls.Add(Me.tabctl_FunctionalityCollection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_NC_TestFacility_7_1"
        Me.ShowInTaskbar = False
        Me.Text = "Normal Conducting Test Facility"
        Me.tabpg_SPIHubCH4.ResumeLayout(False)
        Me.tabpg_SPIHubCH4.PerformLayout()
        Me.tabpg_SPIHubCH3.ResumeLayout(False)
        Me.tabpg_SPIHubCH3.PerformLayout()
        Me.tabpg_SPIHubCH2.ResumeLayout(False)
        Me.tabpg_SPIHubCH2.PerformLayout()
        Me.tabpg_SPIHubCH1.ResumeLayout(False)
        Me.tabpg_SPIHubCH1.PerformLayout()
        Me.tabpg_Datalogger.ResumeLayout(False)
        Me.tabpg_WaterFlowConfiguration.ResumeLayout(False)
        Me.tabpg_WaterFlowConfiguration.PerformLayout()
        Me.tabpg_ControllerConfiguration.ResumeLayout(False)
        Me.tabpg_ControllerConfiguration.PerformLayout()
        Me.tabpg_InterlockConfiguration.ResumeLayout(False)
        Me.tabpg_InterlockConfiguration.PerformLayout()
        Me.tabpg_EnvironmentData.ResumeLayout(False)
        Me.tabpg_EnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabctl_FunctionalityCollection.ResumeLayout(False)
        Me.tabpg_CrowBar.ResumeLayout(False)
        Me.tabpg_CrowBar.PerformLayout()
        Me.tabpg_USIHighSpeedConfiguration.ResumeLayout(False)
        Me.tabpg_USIHighSpeedConfiguration.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
