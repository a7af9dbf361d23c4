Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(633, 319)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(82, 13)
        Me.Label101.TabIndex = 314
        Me.Label101.Text = "ADC Multiplexer"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(34, 377)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(82, 13)
        Me.Label100.TabIndex = 316
        Me.Label100.Text = "ADC Multiplexer"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(252, 505)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(158, 13)
        Me.Label142.TabIndex = 318
        Me.Label142.Text = "Highspeed Outputmux Lowword"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(252, 461)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(160, 13)
        Me.Label141.TabIndex = 317
        Me.Label141.Text = "Highspeed Outputmux Highword"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(252, 420)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(158, 13)
        Me.Label140.TabIndex = 315
        Me.Label140.Text = "Highspeed Outputmux Lowword"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(252, 377)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(160, 13)
        Me.Label57.TabIndex = 309
        Me.Label57.Text = "Highspeed Outputmux Highword"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(243, 281)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(96, 13)
        Me.Label138.TabIndex = 311
        Me.Label138.Text = "Highspeed Input D"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(243, 241)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(95, 13)
        Me.Label139.TabIndex = 313
        Me.Label139.Text = "Highspeed Input C"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(243, 201)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(95, 13)
        Me.Label137.TabIndex = 312
        Me.Label137.Text = "Highspeed Input B"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(243, 161)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(95, 13)
        Me.Label56.TabIndex = 310
        Me.Label56.Text = "Highspeed Input A"
        '
        'TabModuleConfiguration
        '
        Me.TabModuleConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC3)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC2)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC1)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC4)
        Me.TabModuleConfiguration.Controls.Add(Me.mux_SignCompInput2)
        Me.TabModuleConfiguration.Controls.Add(Me.mux_SignCompInput1)
        Me.TabModuleConfiguration.Controls.Add(Me.Label123)
        Me.TabModuleConfiguration.Controls.Add(Me.Label53)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_DACOffset)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_4)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_3)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_1)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_2)
        Me.TabModuleConfiguration.Controls.Add(Me.Label54)
        Me.TabModuleConfiguration.Controls.Add(Me.Label55)
        Me.TabModuleConfiguration.Controls.Add(Me.Label178)
        Me.TabModuleConfiguration.Controls.Add(Me.Label179)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_4)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_3)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_1)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_2)
        Me.TabModuleConfiguration.Controls.Add(Me.btn_WriteModuleCfgTabParamIntoRAM)
        Me.TabModuleConfiguration.Controls.Add(Me.compCtrl_SignalsCompatator)
        Me.TabModuleConfiguration.Controls.Add(Me.Label198)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_SignComp_input2)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_SignComp_input1)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_SignalsComparator)
        Me.TabModuleConfiguration.Controls.Add(Me.Label174)
        Me.TabModuleConfiguration.Controls.Add(Me.Label175)
        Me.TabModuleConfiguration.Controls.Add(Me.Label193)
        Me.TabModuleConfiguration.Controls.Add(Me.Label194)
        Me.TabModuleConfiguration.Controls.Add(Me.btn_PrepareForReset)
        Me.TabModuleConfiguration.Controls.Add(Me.DeltaMult_SignComp)
        Me.TabModuleConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabModuleConfiguration.Name = "TabModuleConfiguration"
        Me.TabModuleConfiguration.Size = New System.Drawing.Size(1252, 587)
        Me.TabModuleConfiguration.TabIndex = 4
        Me.TabModuleConfiguration.Text = "Module Configuration"
        '
        'mux_SignCompInput1
        '
        Me.mux_SignCompInput1.Location = New System.Drawing.Point(519, 112)
        Me.mux_SignCompInput1.Name = "mux_SignCompInput1"
        Me.mux_SignCompInput1.pbExpandControlButtonVisible = False
        Me.mux_SignCompInput1.pbInvertedOutputCheckBoxVisible = False
        Me.mux_SignCompInput1.pbUserChangedControlSettings = False
        Me.mux_SignCompInput1.piControlLargeWidth = 190
        Me.mux_SignCompInput1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_SignCompInput1.psControlName = "Multiplexer"
        Me.mux_SignCompInput1.Size = New System.Drawing.Size(190, 25)
        Me.mux_SignCompInput1.TabIndex = 310
        '
        'mux_SignCompInput2
        '
        Me.mux_SignCompInput2.Location = New System.Drawing.Point(519, 172)
        Me.mux_SignCompInput2.Name = "mux_SignCompInput2"
        Me.mux_SignCompInput2.pbExpandControlButtonVisible = False
        Me.mux_SignCompInput2.pbInvertedOutputCheckBoxVisible = False
        Me.mux_SignCompInput2.pbUserChangedControlSettings = False
        Me.mux_SignCompInput2.piControlLargeWidth = 190
        Me.mux_SignCompInput2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_SignCompInput2.psControlName = "Multiplexer"
        Me.mux_SignCompInput2.Size = New System.Drawing.Size(190, 25)
        Me.mux_SignCompInput2.TabIndex = 312
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(47, 167)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 190
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC4.TabIndex = 344
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(47, 96)
        Me.MuxControlDAC1.Name = "MuxControlDAC1"
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC1.pbUserChangedControlSettings = False
        Me.MuxControlDAC1.piControlLargeWidth = 190
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC1.TabIndex = 341
        '
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(47, 120)
        Me.MuxControlDAC2.Name = "MuxControlDAC2"
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC2.pbUserChangedControlSettings = False
        Me.MuxControlDAC2.piControlLargeWidth = 190
        Me.MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC2.psControlName = "Multiplexer"
        Me.MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC2.TabIndex = 342
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(47, 144)
        Me.MuxControlDAC3.Name = "MuxControlDAC3"
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC3.pbUserChangedControlSettings = False
        Me.MuxControlDAC3.piControlLargeWidth = 190
        Me.MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC3.psControlName = "Multiplexer"
        Me.MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC3.TabIndex = 343
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(44, 68)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(110, 13)
        Me.Label123.TabIndex = 345
        Me.Label123.Text = "DAC configuration"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(328, 85)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(52, 13)
        Me.Label53.TabIndex = 339
        Me.Label53.Text = "Gain"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.Location = New System.Drawing.Point(250, 85)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DACOffset.TabIndex = 340
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        Me.tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(328, 173)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_4.TabIndex = 338
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        Me.tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(328, 149)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_3.TabIndex = 337
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        Me.tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(328, 101)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_1.TabIndex = 335
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        Me.tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(328, 125)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_2.TabIndex = 336
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(308, 128)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(14, 13)
        Me.Label54.TabIndex = 334
        Me.Label54.Text = "V"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(308, 153)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(14, 13)
        Me.Label55.TabIndex = 333
        Me.Label55.Text = "V"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(308, 178)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(14, 13)
        Me.Label178.TabIndex = 332
        Me.Label178.Text = "V"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(308, 104)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(14, 13)
        Me.Label179.TabIndex = 331
        Me.Label179.Text = "V"
        '
        'tbo_DACOffset_4
        '
        Me.tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(250, 173)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_4.TabIndex = 330
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        Me.tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(250, 149)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_3.TabIndex = 329
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        Me.tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(250, 101)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_1.TabIndex = 327
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        Me.tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(250, 125)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_2.TabIndex = 328
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteModuleCfgTabParamIntoRAM
        '
        Me.btn_WriteModuleCfgTabParamIntoRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteModuleCfgTabParamIntoRAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteModuleCfgTabParamIntoRAM.Location = New System.Drawing.Point(47, 256)
        Me.btn_WriteModuleCfgTabParamIntoRAM.Name = "btn_WriteModuleCfgTabParamIntoRAM"
        Me.btn_WriteModuleCfgTabParamIntoRAM.Size = New System.Drawing.Size(166, 41)
        Me.btn_WriteModuleCfgTabParamIntoRAM.TabIndex = 326
        Me.btn_WriteModuleCfgTabParamIntoRAM.Text = "Write Tab param into RAM"
        Me.btn_WriteModuleCfgTabParamIntoRAM.UseVisualStyleBackColor = True
        '
        'compCtrl_SignalsCompatator
        '
        Me.compCtrl_SignalsCompatator.Location = New System.Drawing.Point(849, 173)
        Me.compCtrl_SignalsCompatator.Name = "compCtrl_SignalsCompatator"
        Me.compCtrl_SignalsCompatator.pbchk_ComparatorActivated = True
        Me.compCtrl_SignalsCompatator.pbDetectUserChangedControlSettingsEnabled = True
        Me.compCtrl_SignalsCompatator.pbUserChangedControlSettings = False
        Me.compCtrl_SignalsCompatator.pdComparatorOffThreshold = 0.0R
        Me.compCtrl_SignalsCompatator.pdComparatorOnThreshold = 0.0R
        Me.compCtrl_SignalsCompatator.pdMaxVoltValue = 11.0R
        Me.compCtrl_SignalsCompatator.pdMinVoltValue = -11.0R
        Me.compCtrl_SignalsCompatator.piControlFrameColorForLiveView = 0
        Me.compCtrl_SignalsCompatator.piControlSizeWidthWhenControlExpanded = 130
        Me.compCtrl_SignalsCompatator.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.compCtrl_SignalsCompatator.psComparatorOffThresholdLabelText = "Off thresh."
        Me.compCtrl_SignalsCompatator.psComparatorOnThresholdLabelText = "On thresh."
        Me.compCtrl_SignalsCompatator.psControlName = "Comparator Control"
        Me.compCtrl_SignalsCompatator.Size = New System.Drawing.Size(130, 25)
        Me.compCtrl_SignalsCompatator.TabIndex = 320
        '
        'Label198
        '
        Me.Label198.BackColor = System.Drawing.Color.Black
        Me.Label198.Enabled = False
        Me.Label198.Location = New System.Drawing.Point(826, 186)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(23, 2)
        Me.Label198.TabIndex = 319
        Me.Label198.Text = "Label198"
        '
        'lbl_SignComp_input2
        '
        Me.lbl_SignComp_input2.Location = New System.Drawing.Point(519, 156)
        Me.lbl_SignComp_input2.Name = "lbl_SignComp_input2"
        Me.lbl_SignComp_input2.Size = New System.Drawing.Size(55, 13)
        Me.lbl_SignComp_input2.TabIndex = 318
        Me.lbl_SignComp_input2.Text = "Input 2"
        '
        'lbl_SignComp_input1
        '
        Me.lbl_SignComp_input1.Location = New System.Drawing.Point(519, 96)
        Me.lbl_SignComp_input1.Name = "lbl_SignComp_input1"
        Me.lbl_SignComp_input1.Size = New System.Drawing.Size(55, 13)
        Me.lbl_SignComp_input1.TabIndex = 317
        Me.lbl_SignComp_input1.Text = "Input 1"
        '
        'lbl_SignalsComparator
        '
        Me.lbl_SignalsComparator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SignalsComparator.Location = New System.Drawing.Point(519, 68)
        Me.lbl_SignalsComparator.Name = "lbl_SignalsComparator"
        Me.lbl_SignalsComparator.Size = New System.Drawing.Size(268, 25)
        Me.lbl_SignalsComparator.TabIndex = 316
        Me.lbl_SignalsComparator.Text = "Signals Comparator"
        '
        'Label174
        '
        Me.Label174.BackColor = System.Drawing.Color.Black
        Me.Label174.Enabled = False
        Me.Label174.Location = New System.Drawing.Point(647, 124)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(37, 2)
        Me.Label174.TabIndex = 315
        Me.Label174.Text = "Label174"
        '
        'Label175
        '
        Me.Label175.BackColor = System.Drawing.Color.Black
        Me.Label175.Enabled = False
        Me.Label175.Location = New System.Drawing.Point(683, 124)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(2, 57)
        Me.Label175.TabIndex = 314
        Me.Label175.Text = "Label175"
        '
        'Label193
        '
        Me.Label193.BackColor = System.Drawing.Color.Black
        Me.Label193.Enabled = False
        Me.Label193.Location = New System.Drawing.Point(683, 180)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(23, 2)
        Me.Label193.TabIndex = 313
        Me.Label193.Text = "Label193"
        '
        'Label194
        '
        Me.Label194.BackColor = System.Drawing.Color.Black
        Me.Label194.Enabled = False
        Me.Label194.Location = New System.Drawing.Point(648, 186)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(58, 2)
        Me.Label194.TabIndex = 311
        Me.Label194.Text = "Label194"
        '
        'btn_PrepareForReset
        '
        Me.btn_PrepareForReset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_PrepareForReset.Location = New System.Drawing.Point(47, 315)
        Me.btn_PrepareForReset.Name = "btn_PrepareForReset"
        Me.btn_PrepareForReset.Size = New System.Drawing.Size(166, 36)
        Me.btn_PrepareForReset.TabIndex = 308
        Me.btn_PrepareForReset.Text = "Prepare for Reset"
        Me.btn_PrepareForReset.UseVisualStyleBackColor = True
        '
        'DeltaMult_SignComp
        '
        Me.DeltaMult_SignComp.Location = New System.Drawing.Point(705, 172)
        Me.DeltaMult_SignComp.Name = "DeltaMult_SignComp"
        Me.DeltaMult_SignComp.pbUserChangedControlSettings = False
        Me.DeltaMult_SignComp.piMultiplierSelectedIndex = 0
        Me.DeltaMult_SignComp.piMultiplierSelectedValue = 1
        Me.DeltaMult_SignComp.psControlName = "Multiplier"
        Me.DeltaMult_SignComp.Size = New System.Drawing.Size(120, 25)
        Me.DeltaMult_SignComp.TabIndex = 309
        '
        'frm_SCMIIIPortA_7_3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1284, 637)
        Me.Controls.Add(Me.Tab_Control_Select)
        Me.Name = "frm_SCMIIIPortA_7_3"
        Me.ShowInTaskbar = False
        Me.Text = "Static Current Converter Module Version III PortA"
        Me.Tab_Control_Select.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInterlockConfiguration.ResumeLayout(False)
        Me.TabInterlockConfiguration.PerformLayout()
        Me.TabControllerConfiguration.ResumeLayout(False)
        Me.TabControllerConfiguration.PerformLayout()
        Me.TabHighspeedConfiguartion.ResumeLayout(False)
        Me.TabHighspeedConfiguartion.PerformLayout()
        Me.TabModuleConfiguration.ResumeLayout(False)
        Me.TabModuleConfiguration.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
