Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC1.psControlName = "Multiplexer"
        Me.MuxControlDAC1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC1.TabIndex = 373
        '
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(47, 131)
        Me.MuxControlDAC4.Name = "MuxControlDAC4"
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlDAC4.pbUserChangedControlSettings = False
        Me.MuxControlDAC4.piControlLargeWidth = 190
        Me.MuxControlDAC4.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlDAC4.psControlName = "Multiplexer"
        Me.MuxControlDAC4.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlDAC4.TabIndex = 376
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(328, 49)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(52, 13)
        Me.Label53.TabIndex = 371
        Me.Label53.Text = "Gain"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.Location = New System.Drawing.Point(250, 49)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DACOffset.TabIndex = 372
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        Me.tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(328, 137)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_4.TabIndex = 370
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        Me.tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(328, 113)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_3.TabIndex = 369
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        Me.tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(328, 65)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_1.TabIndex = 367
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        Me.tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(328, 89)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_2.TabIndex = 368
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(308, 92)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(14, 13)
        Me.Label54.TabIndex = 366
        Me.Label54.Text = "V"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(308, 117)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(14, 13)
        Me.Label55.TabIndex = 365
        Me.Label55.Text = "V"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(308, 142)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(14, 13)
        Me.Label178.TabIndex = 364
        Me.Label178.Text = "V"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(308, 68)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(14, 13)
        Me.Label179.TabIndex = 363
        Me.Label179.Text = "V"
        '
        'tbo_DACOffset_4
        '
        Me.tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(250, 137)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_4.TabIndex = 362
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        Me.tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(250, 113)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_3.TabIndex = 361
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        Me.tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(250, 65)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_1.TabIndex = 359
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        Me.tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(250, 89)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_2.TabIndex = 360
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_WriteModuleCfgTabParamIntoRAM
        '
        Me.btn_WriteModuleCfgTabParamIntoRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteModuleCfgTabParamIntoRAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteModuleCfgTabParamIntoRAM.Location = New System.Drawing.Point(47, 218)
        Me.btn_WriteModuleCfgTabParamIntoRAM.Name = "btn_WriteModuleCfgTabParamIntoRAM"
        Me.btn_WriteModuleCfgTabParamIntoRAM.Size = New System.Drawing.Size(166, 41)
        Me.btn_WriteModuleCfgTabParamIntoRAM.TabIndex = 358
        Me.btn_WriteModuleCfgTabParamIntoRAM.Text = "Write Tab param into RAM"
        Me.btn_WriteModuleCfgTabParamIntoRAM.UseVisualStyleBackColor = True
        '
        'compCtrl_SignalsCompatator
        '
        Me.compCtrl_SignalsCompatator.Location = New System.Drawing.Point(819, 135)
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
        Me.compCtrl_SignalsCompatator.TabIndex = 352
        '
        'Label198
        '
        Me.Label198.BackColor = System.Drawing.Color.Black
        Me.Label198.Enabled = False
        Me.Label198.Location = New System.Drawing.Point(796, 148)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(23, 2)
        Me.Label198.TabIndex = 351
        Me.Label198.Text = "Label198"
        '
        'lbl_SignComp_input2
        '
        Me.lbl_SignComp_input2.Location = New System.Drawing.Point(489, 118)
        Me.lbl_SignComp_input2.Name = "lbl_SignComp_input2"
        Me.lbl_SignComp_input2.Size = New System.Drawing.Size(55, 13)
        Me.lbl_SignComp_input2.TabIndex = 350
        Me.lbl_SignComp_input2.Text = "Input 2"
        '
        'lbl_SignComp_input1
        '
        Me.lbl_SignComp_input1.Location = New System.Drawing.Point(489, 58)
        Me.lbl_SignComp_input1.Name = "lbl_SignComp_input1"
        Me.lbl_SignComp_input1.Size = New System.Drawing.Size(55, 13)
        Me.lbl_SignComp_input1.TabIndex = 349
        Me.lbl_SignComp_input1.Text = "Input 1"
        '
        'lbl_SignalsComparator
        '
        Me.lbl_SignalsComparator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SignalsComparator.Location = New System.Drawing.Point(489, 30)
        Me.lbl_SignalsComparator.Name = "lbl_SignalsComparator"
        Me.lbl_SignalsComparator.Size = New System.Drawing.Size(268, 25)
        Me.lbl_SignalsComparator.TabIndex = 348
        Me.lbl_SignalsComparator.Text = "Signals Comparator"
        '
        'Label174
        '
        Me.Label174.BackColor = System.Drawing.Color.Black
        Me.Label174.Enabled = False
        Me.Label174.Location = New System.Drawing.Point(617, 86)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(37, 2)
        Me.Label174.TabIndex = 347
        Me.Label174.Text = "Label174"
        '
        'Label175
        '
        Me.Label175.BackColor = System.Drawing.Color.Black
        Me.Label175.Enabled = False
        Me.Label175.Location = New System.Drawing.Point(653, 86)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(2, 57)
        Me.Label175.TabIndex = 346
        Me.Label175.Text = "Label175"
        '
        'Label193
        '
        Me.Label193.BackColor = System.Drawing.Color.Black
        Me.Label193.Enabled = False
        Me.Label193.Location = New System.Drawing.Point(653, 142)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(23, 2)
        Me.Label193.TabIndex = 345
        Me.Label193.Text = "Label193"
        '
        'Label194
        '
        Me.Label194.BackColor = System.Drawing.Color.Black
        Me.Label194.Enabled = False
        Me.Label194.Location = New System.Drawing.Point(618, 148)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(58, 2)
        Me.Label194.TabIndex = 343
        Me.Label194.Text = "Label194"
        '
        'mux_SignCompInput2
        '
        Me.mux_SignCompInput2.Location = New System.Drawing.Point(489, 134)
        Me.mux_SignCompInput2.Name = "mux_SignCompInput2"
        Me.mux_SignCompInput2.pbExpandControlButtonVisible = False
        Me.mux_SignCompInput2.pbInvertedOutputCheckBoxVisible = False
        Me.mux_SignCompInput2.pbUserChangedControlSettings = False
        Me.mux_SignCompInput2.piControlLargeWidth = 190
        Me.mux_SignCompInput2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_SignCompInput2.psControlName = "Multiplexer"
        Me.mux_SignCompInput2.Size = New System.Drawing.Size(190, 25)
        Me.mux_SignCompInput2.TabIndex = 344
        '
        'mux_SignCompInput1
        '
        Me.mux_SignCompInput1.Location = New System.Drawing.Point(489, 74)
        Me.mux_SignCompInput1.Name = "mux_SignCompInput1"
        Me.mux_SignCompInput1.pbExpandControlButtonVisible = False
        Me.mux_SignCompInput1.pbInvertedOutputCheckBoxVisible = False
        Me.mux_SignCompInput1.pbUserChangedControlSettings = False
        Me.mux_SignCompInput1.piControlLargeWidth = 190
        Me.mux_SignCompInput1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_SignCompInput1.psControlName = "Multiplexer"
        Me.mux_SignCompInput1.Size = New System.Drawing.Size(190, 25)
        Me.mux_SignCompInput1.TabIndex = 342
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
        Me.DeltaMult_SignComp.Location = New System.Drawing.Point(675, 134)
        Me.DeltaMult_SignComp.Name = "DeltaMult_SignComp"
        Me.DeltaMult_SignComp.pbUserChangedControlSettings = False
        Me.DeltaMult_SignComp.piMultiplierSelectedIndex = 0
        Me.DeltaMult_SignComp.piMultiplierSelectedValue = 1
        Me.DeltaMult_SignComp.psControlName = "Multiplier"
        Me.DeltaMult_SignComp.Size = New System.Drawing.Size(120, 25)
        Me.DeltaMult_SignComp.TabIndex = 341
        '
        'frm_SCMIIIPortA_7_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1284, 637)
        Me.Controls.Add(Me.Tab_Control_Select)
        Me.Name = "frm_SCMIIIPortA_7_1"
        Me.ShowInTaskbar = False
        Me.Text = "Static Current Converter Module Version III PortA"
        Me.Tab_Control_Select.ResumeLayout(False)
        Me.TabEnvironmentData.ResumeLayout(False)
        Me.TabEnvironmentData.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInterlockConfiguration.ResumeLayout(False)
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
