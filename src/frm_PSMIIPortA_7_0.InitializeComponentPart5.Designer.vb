Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_0
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.BtB_MasterToSlaveMuxControl4.TabIndex = 524
        Me.BtB_MasterToSlaveMuxControl3.Location = New System.Drawing.Point(887, 204)
        Me.BtB_MasterToSlaveMuxControl3.Name = "BtB_MasterToSlaveMuxControl3"
        Me.BtB_MasterToSlaveMuxControl3.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl3.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl3.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl3.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl3.TabIndex = 525
        Me.BtB_MasterToSlaveMuxControl2.Location = New System.Drawing.Point(887, 163)
        Me.BtB_MasterToSlaveMuxControl2.Name = "BtB_MasterToSlaveMuxControl2"
        Me.BtB_MasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl2.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl2.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl2.TabIndex = 526
        Me.BtB_ADCMasterToSlaveMuxControl2.Location = New System.Drawing.Point(664, 163)
        Me.BtB_ADCMasterToSlaveMuxControl2.Name = "BtB_ADCMasterToSlaveMuxControl2"
        Me.BtB_ADCMasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_ADCMasterToSlaveMuxControl2.piControlLargeWidth = 190
        Me.BtB_ADCMasterToSlaveMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCMasterToSlaveMuxControl2.psControlName = "Multiplexer"
        Me.BtB_ADCMasterToSlaveMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCMasterToSlaveMuxControl2.TabIndex = 523
        Me.BtB_ADCMasterToSlaveMuxControl1.Location = New System.Drawing.Point(664, 120)
        Me.BtB_ADCMasterToSlaveMuxControl1.Name = "BtB_ADCMasterToSlaveMuxControl1"
        Me.BtB_ADCMasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCMasterToSlaveMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_ADCMasterToSlaveMuxControl1.piControlLargeWidth = 190
        Me.BtB_ADCMasterToSlaveMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCMasterToSlaveMuxControl1.psControlName = "Multiplexer"
        Me.BtB_ADCMasterToSlaveMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCMasterToSlaveMuxControl1.TabIndex = 521
        Me.BtB_MasterToSlaveMuxControl1.Location = New System.Drawing.Point(887, 120)
        Me.BtB_MasterToSlaveMuxControl1.Name = "BtB_MasterToSlaveMuxControl1"
        Me.BtB_MasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_MasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_MasterToSlaveMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_MasterToSlaveMuxControl1.piControlLargeWidth = 190
        Me.BtB_MasterToSlaveMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_MasterToSlaveMuxControl1.psControlName = "Multiplexer"
        Me.BtB_MasterToSlaveMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_MasterToSlaveMuxControl1.TabIndex = 522
        Me.BtB_SlaveToMasterMuxControl4.Location = New System.Drawing.Point(887, 487)
        Me.BtB_SlaveToMasterMuxControl4.Name = "BtB_SlaveToMasterMuxControl4"
        Me.BtB_SlaveToMasterMuxControl4.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl4.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl4.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl4.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl4.TabIndex = 456
        Me.BtB_SlaveToMasterMuxControl3.Location = New System.Drawing.Point(887, 442)
        Me.BtB_SlaveToMasterMuxControl3.Name = "BtB_SlaveToMasterMuxControl3"
        Me.BtB_SlaveToMasterMuxControl3.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl3.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl3.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl3.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl3.TabIndex = 457
        Me.BtB_SlaveToMasterMuxControl2.Location = New System.Drawing.Point(887, 401)
        Me.BtB_SlaveToMasterMuxControl2.Name = "BtB_SlaveToMasterMuxControl2"
        Me.BtB_SlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl2.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl2.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl2.TabIndex = 458
        Me.BtB_ADCSlaveToMasterMuxControl2.Location = New System.Drawing.Point(664, 401)
        Me.BtB_ADCSlaveToMasterMuxControl2.Name = "BtB_ADCSlaveToMasterMuxControl2"
        Me.BtB_ADCSlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl2.pbUserChangedControlSettings = False
        Me.BtB_ADCSlaveToMasterMuxControl2.piControlLargeWidth = 190
        Me.BtB_ADCSlaveToMasterMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCSlaveToMasterMuxControl2.psControlName = "Multiplexer"
        Me.BtB_ADCSlaveToMasterMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCSlaveToMasterMuxControl2.TabIndex = 455
        Me.BtB_ADCSlaveToMasterMuxControl1.Location = New System.Drawing.Point(664, 358)
        Me.BtB_ADCSlaveToMasterMuxControl1.Name = "BtB_ADCSlaveToMasterMuxControl1"
        Me.BtB_ADCSlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_ADCSlaveToMasterMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_ADCSlaveToMasterMuxControl1.piControlLargeWidth = 190
        Me.BtB_ADCSlaveToMasterMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_ADCSlaveToMasterMuxControl1.psControlName = "Multiplexer"
        Me.BtB_ADCSlaveToMasterMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_ADCSlaveToMasterMuxControl1.TabIndex = 453
        Me.BtB_SlaveToMasterMuxControl1.Location = New System.Drawing.Point(887, 358)
        Me.BtB_SlaveToMasterMuxControl1.Name = "BtB_SlaveToMasterMuxControl1"
        Me.BtB_SlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        Me.BtB_SlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.BtB_SlaveToMasterMuxControl1.pbUserChangedControlSettings = False
        Me.BtB_SlaveToMasterMuxControl1.piControlLargeWidth = 190
        Me.BtB_SlaveToMasterMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.BtB_SlaveToMasterMuxControl1.psControlName = "Multiplexer"
        Me.BtB_SlaveToMasterMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.BtB_SlaveToMasterMuxControl1.TabIndex = 454
        Me.HighspeedOutputMuxControl4.Location = New System.Drawing.Point(254, 486)
        Me.HighspeedOutputMuxControl4.Name = "HighspeedOutputMuxControl4"
        Me.HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl4.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl4.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl4.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl4.TabIndex = 444
        Me.HighspeedInputMuxControl4.Location = New System.Drawing.Point(32, 248)
        Me.HighspeedInputMuxControl4.Name = "HighspeedInputMuxControl4"
        Me.HighspeedInputMuxControl4.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl4.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl4.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl4.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl4.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl4.TabIndex = 443
        Me.HighspeedOutputMuxControl3.Location = New System.Drawing.Point(254, 441)
        Me.HighspeedOutputMuxControl3.Name = "HighspeedOutputMuxControl3"
        Me.HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl3.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl3.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl3.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl3.TabIndex = 445
        Me.HighspeedInputMuxControl3.Location = New System.Drawing.Point(32, 208)
        Me.HighspeedInputMuxControl3.Name = "HighspeedInputMuxControl3"
        Me.HighspeedInputMuxControl3.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl3.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl3.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl3.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl3.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl3.TabIndex = 446
        Me.HighspeedOutputMuxControl2.Location = New System.Drawing.Point(254, 400)
        Me.HighspeedOutputMuxControl2.Name = "HighspeedOutputMuxControl2"
        Me.HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl2.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl2.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl2.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl2.TabIndex = 447
        Me.HighspeedInputMuxControl2.Location = New System.Drawing.Point(32, 168)
        Me.HighspeedInputMuxControl2.Name = "HighspeedInputMuxControl2"
        Me.HighspeedInputMuxControl2.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl2.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl2.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl2.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl2.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl2.TabIndex = 448
        Me.HighSpeedReturnChannelPreMuxOut2.Location = New System.Drawing.Point(31, 400)
        Me.HighSpeedReturnChannelPreMuxOut2.Name = "HighSpeedReturnChannelPreMuxOut2"
        Me.HighSpeedReturnChannelPreMuxOut2.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut2.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut2.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut2.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut2.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut2.TabIndex = 441
        Me.HighSpeedReturnChannelPreMuxOut1.Location = New System.Drawing.Point(31, 357)
        Me.HighSpeedReturnChannelPreMuxOut1.Name = "HighSpeedReturnChannelPreMuxOut1"
        Me.HighSpeedReturnChannelPreMuxOut1.pbExpandControlButtonVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbInvertedOutputCheckBoxVisible = False
        Me.HighSpeedReturnChannelPreMuxOut1.pbUserChangedControlSettings = False
        Me.HighSpeedReturnChannelPreMuxOut1.piControlLargeWidth = 190
        Me.HighSpeedReturnChannelPreMuxOut1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighSpeedReturnChannelPreMuxOut1.psControlName = "Multiplexer"
        Me.HighSpeedReturnChannelPreMuxOut1.Size = New System.Drawing.Size(190, 25)
        Me.HighSpeedReturnChannelPreMuxOut1.TabIndex = 442
        Me.HighspeedOutputMuxControl1.Location = New System.Drawing.Point(254, 357)
        Me.HighspeedOutputMuxControl1.Name = "HighspeedOutputMuxControl1"
        Me.HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl1.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl1.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl1.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl1.TabIndex = 440
        Me.HighspeedInputMuxControl1.Location = New System.Drawing.Point(32, 128)
        Me.HighspeedInputMuxControl1.Name = "HighspeedInputMuxControl1"
        Me.HighspeedInputMuxControl1.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl1.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl1.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl1.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl1.TabIndex = 439
        '
        'TABModuleConfiguration
        '
        Me.TABModuleConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TABModuleConfiguration.Controls.Add(Me.MuxControlDAC4)
        Me.TABModuleConfiguration.Controls.Add(Me.MuxControlDAC1)
        Me.TABModuleConfiguration.Controls.Add(Me.MuxControlDAC2)
        Me.TABModuleConfiguration.Controls.Add(Me.MuxControlDAC3)
        Me.TABModuleConfiguration.Controls.Add(Me.btn_SetDACConfiguartion)
        Me.TABModuleConfiguration.Controls.Add(Me.Label123)
        Me.TABModuleConfiguration.Controls.Add(Me.btn_PrepareForReset)
        Me.TABModuleConfiguration.Controls.Add(Me.Label151)
        Me.TABModuleConfiguration.Controls.Add(Me.lbl_DACOffset)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACGain_4)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACGain_3)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACGain_1)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACGain_2)
        Me.TABModuleConfiguration.Controls.Add(Me.Label147)
        Me.TABModuleConfiguration.Controls.Add(Me.Label148)
        Me.TABModuleConfiguration.Controls.Add(Me.Label149)
        Me.TABModuleConfiguration.Controls.Add(Me.Label150)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACOffset_4)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACOffset_3)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACOffset_1)
        Me.TABModuleConfiguration.Controls.Add(Me.tbo_DACOffset_2)
        Me.TABModuleConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TABModuleConfiguration.Name = "TABModuleConfiguration"
        Me.TABModuleConfiguration.Size = New System.Drawing.Size(1263, 587)
        Me.TABModuleConfiguration.TabIndex = 4
        Me.TABModuleConfiguration.Text = "Module configuration"
        '
        'btn_SetDACConfiguartion
        '
        Me.btn_SetDACConfiguartion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SetDACConfiguartion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SetDACConfiguartion.Location = New System.Drawing.Point(28, 164)
        Me.btn_SetDACConfiguartion.Name = "btn_SetDACConfiguartion"
        Me.btn_SetDACConfiguartion.Size = New System.Drawing.Size(189, 44)
        Me.btn_SetDACConfiguartion.TabIndex = 299
        Me.btn_SetDACConfiguartion.Text = "Write DAC configuration into module RAM"
        Me.btn_SetDACConfiguartion.UseVisualStyleBackColor = True
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(34, 37)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(93, 13)
        Me.Label123.TabIndex = 298
        Me.Label123.Text = "DAC configuration"
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(28, 101)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 190
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC3.TabIndex = 296
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(28, 77)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 190
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC2.TabIndex = 295
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(28, 53)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 190
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC1.TabIndex = 294
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(28, 124)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 190
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC4.TabIndex = 297
        '
        'btn_PrepareForReset
        '
        Me.btn_PrepareForReset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_PrepareForReset.Location = New System.Drawing.Point(29, 380)
        Me.btn_PrepareForReset.Name = "btn_PrepareForReset"
        Me.btn_PrepareForReset.Size = New System.Drawing.Size(166, 36)
        Me.btn_PrepareForReset.TabIndex = 293
        Me.btn_PrepareForReset.Text = "Prepare for reset"
        Me.btn_PrepareForReset.UseVisualStyleBackColor = True
        '
        'Label151
        '
        Me.Label151.Location = New System.Drawing.Point(309, 42)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(52, 13)
        Me.Label151.TabIndex = 292
        Me.Label151.Text = "Gain"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.Location = New System.Drawing.Point(231, 42)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DACOffset.TabIndex = 292
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        Me.tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(309, 130)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_4.TabIndex = 291
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        Me.tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(309, 106)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_3.TabIndex = 290
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        Me.tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(309, 58)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_1.TabIndex = 288
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        Me.tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(309, 82)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_2.TabIndex = 289
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(289, 85)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(14, 13)
        Me.Label147.TabIndex = 287
        Me.Label147.Text = "V"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(289, 110)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(14, 13)
        Me.Label148.TabIndex = 286
        Me.Label148.Text = "V"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(289, 135)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(14, 13)
        Me.Label149.TabIndex = 285
        Me.Label149.Text = "V"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(289, 61)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(14, 13)
        Me.Label150.TabIndex = 284
        Me.Label150.Text = "V"
        '
        'tbo_DACOffset_4
        '
        Me.tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(231, 130)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_4.TabIndex = 283
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        Me.tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(231, 106)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_3.TabIndex = 282
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        Me.tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(231, 58)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_1.TabIndex = 280
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        Me.tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(231, 82)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_2.TabIndex = 281
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frm_PSMIIPortA_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1284, 637)
        Me.Controls.Add(Me.Tab_Control_Select)
        Me.Name = "frm_PSMIIPortA_7_0"
        Me.ShowInTaskbar = False
        Me.Text = "Parallel Supply Module Version II Port A"
        Me.Tab_Control_Select.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabPControllerConfiguration.ResumeLayout(False)
        Me.TabPControllerConfiguration.PerformLayout()
        Me.TabHighspeedConfiguartion.ResumeLayout(False)
        Me.TabHighspeedConfiguartion.PerformLayout()
        Me.TABModuleConfiguration.ResumeLayout(False)
        Me.TABModuleConfiguration.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
