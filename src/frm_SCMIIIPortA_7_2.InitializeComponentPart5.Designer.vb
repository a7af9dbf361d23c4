Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_2
    Inherits System.Windows.Forms.Form

    'Wichtig: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'HighspeedInputMuxControl1
        '
        HighspeedInputMuxControl1.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl1.pbUserChangedControlSettings = False
        HighspeedInputMuxControl1.piControlLargeWidth = 190
        HighspeedInputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        HighspeedInputMuxControl1.psControlName = "Multiplexer"
        HighspeedInputMuxControl1.Size = New System.Drawing.Size(190, 25)
        HighspeedInputMuxControl1.TabIndex = 319
        '
        'TabModuleConfiguration
        '
        TabModuleConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        TabModuleConfiguration.Controls.Add(mux_SignCompInput1)
        TabModuleConfiguration.Controls.Add(mux_SignCompInput2)
        TabModuleConfiguration.Controls.Add(MuxControlDAC4)
        TabModuleConfiguration.Controls.Add(MuxControlDAC1)
        TabModuleConfiguration.Controls.Add(MuxControlDAC2)
        TabModuleConfiguration.Controls.Add(MuxControlDAC3)
        TabModuleConfiguration.Controls.Add(Label123)
        TabModuleConfiguration.Controls.Add(Label53)
        TabModuleConfiguration.Controls.Add(lbl_DACOffset)
        TabModuleConfiguration.Controls.Add(tbo_DACGain_4)
        TabModuleConfiguration.Controls.Add(tbo_DACGain_3)
        TabModuleConfiguration.Controls.Add(tbo_DACGain_1)
        TabModuleConfiguration.Controls.Add(tbo_DACGain_2)
        TabModuleConfiguration.Controls.Add(Label54)
        TabModuleConfiguration.Controls.Add(Label55)
        TabModuleConfiguration.Controls.Add(Label178)
        TabModuleConfiguration.Controls.Add(Label179)
        TabModuleConfiguration.Controls.Add(tbo_DACOffset_4)
        TabModuleConfiguration.Controls.Add(tbo_DACOffset_3)
        TabModuleConfiguration.Controls.Add(tbo_DACOffset_1)
        TabModuleConfiguration.Controls.Add(tbo_DACOffset_2)
        TabModuleConfiguration.Controls.Add(btn_WriteModuleCfgTabParamIntoRAM)
        TabModuleConfiguration.Controls.Add(compCtrl_SignalsCompatator)
        TabModuleConfiguration.Controls.Add(Label198)
        TabModuleConfiguration.Controls.Add(lbl_SignComp_input2)
        TabModuleConfiguration.Controls.Add(lbl_SignComp_input1)
        TabModuleConfiguration.Controls.Add(lbl_SignalsComparator)
        TabModuleConfiguration.Controls.Add(Label174)
        TabModuleConfiguration.Controls.Add(Label175)
        TabModuleConfiguration.Controls.Add(Label193)
        TabModuleConfiguration.Controls.Add(Label194)
        TabModuleConfiguration.Controls.Add(btn_PrepareForReset)
        TabModuleConfiguration.Controls.Add(DeltaMult_SignComp)
        TabModuleConfiguration.Location = New System.Drawing.Point(4, 22)
        TabModuleConfiguration.Name = "TabModuleConfiguration"
        TabModuleConfiguration.Size = New System.Drawing.Size(1252, 587)
        TabModuleConfiguration.TabIndex = 4
        TabModuleConfiguration.Text = "Module Configuration"
        '
        'Label123
        '
        Label123.AutoSize = True
        Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label123.Location = New System.Drawing.Point(44, 42)
        Label123.Name = "Label123"
        Label123.Size = New System.Drawing.Size(110, 13)
        Label123.TabIndex = 377
        Label123.Text = "DAC configuration"
        '
        'MuxControlDAC3
        '
        MuxControlDAC3.Location = New System.Drawing.Point(47, 118)
        MuxControlDAC3.Name = "MuxControlDAC3"
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC3.pbUserChangedControlSettings = False
        MuxControlDAC3.piControlLargeWidth = 190
        MuxControlDAC3.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        MuxControlDAC3.psControlName = "Multiplexer"
        MuxControlDAC3.Size = New System.Drawing.Size(190, 25)
        MuxControlDAC3.TabIndex = 375
        '
        'MuxControlDAC2
        '
        MuxControlDAC2.Location = New System.Drawing.Point(47, 94)
        MuxControlDAC2.Name = "MuxControlDAC2"
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC2.pbUserChangedControlSettings = False
        MuxControlDAC2.piControlLargeWidth = 190
        MuxControlDAC2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        MuxControlDAC2.psControlName = "Multiplexer"
        MuxControlDAC2.Size = New System.Drawing.Size(190, 25)
        MuxControlDAC2.TabIndex = 374
        '
        'MuxControlDAC1
        '
        MuxControlDAC1.Location = New System.Drawing.Point(47, 70)
        MuxControlDAC1.Name = "MuxControlDAC1"
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC1.pbUserChangedControlSettings = False
        MuxControlDAC1.piControlLargeWidth = 190
        MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        MuxControlDAC1.psControlName = "Multiplexer"
        MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        MuxControlDAC1.TabIndex = 373
        '
        'MuxControlDAC4
        '
        MuxControlDAC4.Location = New System.Drawing.Point(47, 141)
        MuxControlDAC4.Name = "MuxControlDAC4"
        MuxControlDAC4.pbExpandControlButtonVisible = False
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC4.pbUserChangedControlSettings = False
        MuxControlDAC4.piControlLargeWidth = 190
        MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        MuxControlDAC4.psControlName = "Multiplexer"
        MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        MuxControlDAC4.TabIndex = 376
        '
        'Label53
        '
        Label53.Location = New System.Drawing.Point(328, 59)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(52, 13)
        Label53.TabIndex = 371
        Label53.Text = "Gain"
        '
        'lbl_DACOffset
        '
        lbl_DACOffset.Location = New System.Drawing.Point(250, 59)
        lbl_DACOffset.Name = "lbl_DACOffset"
        lbl_DACOffset.Size = New System.Drawing.Size(52, 13)
        lbl_DACOffset.TabIndex = 372
        lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tbo_DACGain_4.Location = New System.Drawing.Point(328, 147)
        tbo_DACGain_4.Name = "tbo_DACGain_4"
        tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        tbo_DACGain_4.TabIndex = 370
        tbo_DACGain_4.Text = "1"
        tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tbo_DACGain_3.Location = New System.Drawing.Point(328, 123)
        tbo_DACGain_3.Name = "tbo_DACGain_3"
        tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        tbo_DACGain_3.TabIndex = 369
        tbo_DACGain_3.Text = "1"
        tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tbo_DACGain_1.Location = New System.Drawing.Point(328, 75)
        tbo_DACGain_1.Name = "tbo_DACGain_1"
        tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        tbo_DACGain_1.TabIndex = 367
        tbo_DACGain_1.Text = "1"
        tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tbo_DACGain_2.Location = New System.Drawing.Point(328, 99)
        tbo_DACGain_2.Name = "tbo_DACGain_2"
        tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        tbo_DACGain_2.TabIndex = 368
        tbo_DACGain_2.Text = "1"
        tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label54
        '
        Label54.AutoSize = True
        Label54.Location = New System.Drawing.Point(308, 102)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(14, 13)
        Label54.TabIndex = 366
        Label54.Text = "V"
        '
        'Label55
        '
        Label55.AutoSize = True
        Label55.Location = New System.Drawing.Point(308, 127)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(14, 13)
        Label55.TabIndex = 365
        Label55.Text = "V"
        '
        'Label178
        '
        Label178.AutoSize = True
        Label178.Location = New System.Drawing.Point(308, 152)
        Label178.Name = "Label178"
        Label178.Size = New System.Drawing.Size(14, 13)
        Label178.TabIndex = 364
        Label178.Text = "V"
        '
        'Label179
        '
        Label179.AutoSize = True
        Label179.Location = New System.Drawing.Point(308, 78)
        Label179.Name = "Label179"
        Label179.Size = New System.Drawing.Size(14, 13)
        Label179.TabIndex = 363
        Label179.Text = "V"
        '
        'tbo_DACOffset_4
        '
        tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tbo_DACOffset_4.Location = New System.Drawing.Point(250, 147)
        tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        tbo_DACOffset_4.TabIndex = 362
        tbo_DACOffset_4.Text = "0"
        tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tbo_DACOffset_3.Location = New System.Drawing.Point(250, 123)
        tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        tbo_DACOffset_3.TabIndex = 361
        tbo_DACOffset_3.Text = "0"
        tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tbo_DACOffset_1.Location = New System.Drawing.Point(250, 75)
        tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        tbo_DACOffset_1.TabIndex = 359
        tbo_DACOffset_1.Text = "0"
        tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tbo_DACOffset_2.Location = New System.Drawing.Point(250, 99)
        tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        tbo_DACOffset_2.TabIndex = 360
        tbo_DACOffset_2.Text = "0"
        tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteModuleCfgTabParamIntoRAM
        '
        btn_WriteModuleCfgTabParamIntoRAM.BackColor = System.Drawing.Color.WhiteSmoke
        btn_WriteModuleCfgTabParamIntoRAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btn_WriteModuleCfgTabParamIntoRAM.Location = New System.Drawing.Point(47, 225)
        btn_WriteModuleCfgTabParamIntoRAM.Name = "btn_WriteModuleCfgTabParamIntoRAM"
        btn_WriteModuleCfgTabParamIntoRAM.Size = New System.Drawing.Size(166, 41)
        btn_WriteModuleCfgTabParamIntoRAM.TabIndex = 358
        btn_WriteModuleCfgTabParamIntoRAM.Text = "Write Tab param into RAM"
        btn_WriteModuleCfgTabParamIntoRAM.UseVisualStyleBackColor = True
        '
        'compCtrl_SignalsCompatator
        '
        compCtrl_SignalsCompatator.Location = New System.Drawing.Point(819, 142)
        compCtrl_SignalsCompatator.Name = "compCtrl_SignalsCompatator"
        compCtrl_SignalsCompatator.pbchk_ComparatorActivated = True
        compCtrl_SignalsCompatator.pbDetectUserChangedControlSettingsEnabled = True
        compCtrl_SignalsCompatator.pbUserChangedControlSettings = False
        compCtrl_SignalsCompatator.pdComparatorOffThreshold = 0.0R
        compCtrl_SignalsCompatator.pdComparatorOnThreshold = 0.0R
        compCtrl_SignalsCompatator.pdMaxVoltValue = 11.0R
        compCtrl_SignalsCompatator.pdMinVoltValue = -11.0R
        compCtrl_SignalsCompatator.piControlFrameColorForLiveView = 0
        compCtrl_SignalsCompatator.piControlSizeWidthWhenControlExpanded = 130
        compCtrl_SignalsCompatator.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        compCtrl_SignalsCompatator.psComparatorOffThresholdLabelText = "Off thresh."
        compCtrl_SignalsCompatator.psComparatorOnThresholdLabelText = "On thresh."
        compCtrl_SignalsCompatator.psControlName = "Comparator Control"
        compCtrl_SignalsCompatator.Size = New System.Drawing.Size(130, 25)
        compCtrl_SignalsCompatator.TabIndex = 352
        '
        'Label198
        '
        Label198.BackColor = System.Drawing.Color.Black
        Label198.Enabled = False
        Label198.Location = New System.Drawing.Point(796, 155)
        Label198.Name = "Label198"
        Label198.Size = New System.Drawing.Size(23, 2)
        Label198.TabIndex = 351
        Label198.Text = "Label198"
        '
        'lbl_SignComp_input2
        '
        lbl_SignComp_input2.Location = New System.Drawing.Point(489, 125)
        lbl_SignComp_input2.Name = "lbl_SignComp_input2"
        lbl_SignComp_input2.Size = New System.Drawing.Size(55, 13)
        lbl_SignComp_input2.TabIndex = 350
        lbl_SignComp_input2.Text = "Input 2"
        '
        'lbl_SignComp_input1
        '
        lbl_SignComp_input1.Location = New System.Drawing.Point(489, 65)
        lbl_SignComp_input1.Name = "lbl_SignComp_input1"
        lbl_SignComp_input1.Size = New System.Drawing.Size(55, 13)
        lbl_SignComp_input1.TabIndex = 349
        lbl_SignComp_input1.Text = "Input 1"
        '
        'lbl_SignalsComparator
        '
        lbl_SignalsComparator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_SignalsComparator.Location = New System.Drawing.Point(489, 37)
        lbl_SignalsComparator.Name = "lbl_SignalsComparator"
        lbl_SignalsComparator.Size = New System.Drawing.Size(268, 25)
        lbl_SignalsComparator.TabIndex = 348
        lbl_SignalsComparator.Text = "Signals Comparator"
        '
        'Label174
        '
        Label174.BackColor = System.Drawing.Color.Black
        Label174.Enabled = False
        Label174.Location = New System.Drawing.Point(617, 93)
        Label174.Name = "Label174"
        Label174.Size = New System.Drawing.Size(37, 2)
        Label174.TabIndex = 347
        Label174.Text = "Label174"
        '
        'Label175
        '
        Label175.BackColor = System.Drawing.Color.Black
        Label175.Enabled = False
        Label175.Location = New System.Drawing.Point(653, 93)
        Label175.Name = "Label175"
        Label175.Size = New System.Drawing.Size(2, 57)
        Label175.TabIndex = 346
        Label175.Text = "Label175"
        '
        'Label193
        '
        Label193.BackColor = System.Drawing.Color.Black
        Label193.Enabled = False
        Label193.Location = New System.Drawing.Point(653, 149)
        Label193.Name = "Label193"
        Label193.Size = New System.Drawing.Size(23, 2)
        Label193.TabIndex = 345
        Label193.Text = "Label193"
        '
        'Label194
        '
        Label194.BackColor = System.Drawing.Color.Black
        Label194.Enabled = False
        Label194.Location = New System.Drawing.Point(618, 155)
        Label194.Name = "Label194"
        Label194.Size = New System.Drawing.Size(58, 2)
        Label194.TabIndex = 343
        Label194.Text = "Label194"
        '
        'mux_SignCompInput2
        '
        mux_SignCompInput2.Location = New System.Drawing.Point(489, 141)
        mux_SignCompInput2.Name = "mux_SignCompInput2"
        mux_SignCompInput2.pbExpandControlButtonVisible = False
        mux_SignCompInput2.pbInvertedOutputCheckBoxVisible = False
        mux_SignCompInput2.pbUserChangedControlSettings = False
        mux_SignCompInput2.piControlLargeWidth = 190
        mux_SignCompInput2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        mux_SignCompInput2.psControlName = "Multiplexer"
        mux_SignCompInput2.Size = New System.Drawing.Size(190, 25)
        mux_SignCompInput2.TabIndex = 344
        '
        'mux_SignCompInput1
        '
        mux_SignCompInput1.Location = New System.Drawing.Point(489, 81)
        mux_SignCompInput1.Name = "mux_SignCompInput1"
        mux_SignCompInput1.pbExpandControlButtonVisible = False
        mux_SignCompInput1.pbInvertedOutputCheckBoxVisible = False
        mux_SignCompInput1.pbUserChangedControlSettings = False
        mux_SignCompInput1.piControlLargeWidth = 190
        mux_SignCompInput1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        mux_SignCompInput1.psControlName = "Multiplexer"
        mux_SignCompInput1.Size = New System.Drawing.Size(190, 25)
        mux_SignCompInput1.TabIndex = 342
        '
        'btn_PrepareForReset
        '
        btn_PrepareForReset.BackColor = System.Drawing.Color.WhiteSmoke
        btn_PrepareForReset.Location = New System.Drawing.Point(47, 315)
        btn_PrepareForReset.Name = "btn_PrepareForReset"
        btn_PrepareForReset.Size = New System.Drawing.Size(166, 36)
        btn_PrepareForReset.TabIndex = 308
        btn_PrepareForReset.Text = "Prepare for Reset"
        btn_PrepareForReset.UseVisualStyleBackColor = True
        '
        'DeltaMult_SignComp
        '
        DeltaMult_SignComp.Location = New System.Drawing.Point(675, 141)
        DeltaMult_SignComp.Name = "DeltaMult_SignComp"
        DeltaMult_SignComp.pbUserChangedControlSettings = False
        DeltaMult_SignComp.piMultiplierSelectedIndex = 0
        DeltaMult_SignComp.piMultiplierSelectedValue = 1
        DeltaMult_SignComp.psControlName = "Multiplier"
        DeltaMult_SignComp.Size = New System.Drawing.Size(120, 25)
        DeltaMult_SignComp.TabIndex = 341
        '
        'frm_SCMIIIPortA_7_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1284, 637)
        Me.Controls.Add(Tab_Control_Select)
        Me.Name = "frm_SCMIIIPortA_7_2"
        Me.ShowInTaskbar = False
        Me.Text = "Static Current Converter Module Version III PortA"
        Tab_Control_Select.ResumeLayout(False)
        TabEnvironmentData.ResumeLayout(False)
        TabEnvironmentData.PerformLayout()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        TabInterlockConfiguration.ResumeLayout(False)
        TabControllerConfiguration.ResumeLayout(False)
        TabControllerConfiguration.PerformLayout()
        TabHighspeedConfiguartion.ResumeLayout(False)
        TabHighspeedConfiguartion.PerformLayout()
        TabModuleConfiguration.ResumeLayout(False)
        TabModuleConfiguration.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
