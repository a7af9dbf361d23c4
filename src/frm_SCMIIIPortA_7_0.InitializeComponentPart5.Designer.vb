Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'HighspeedOutputMuxControl1
        '
        Me.HighspeedOutputMuxControl1.Name = "HighspeedOutputMuxControl1"
        Me.HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        Me.HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedOutputMuxControl1.pbUserChangedControlSettings = False
        Me.HighspeedOutputMuxControl1.piControlLargeWidth = 190
        Me.HighspeedOutputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedOutputMuxControl1.psControlName = "Multiplexer"
        Me.HighspeedOutputMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedOutputMuxControl1.TabIndex = 320
        '
        'HighspeedInputMuxControl1
        '
        Me.HighspeedInputMuxControl1.Location = New System.Drawing.Point(25, 117)
        Me.HighspeedInputMuxControl1.Name = "HighspeedInputMuxControl1"
        Me.HighspeedInputMuxControl1.pbExpandControlButtonVisible = False
        Me.HighspeedInputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        Me.HighspeedInputMuxControl1.pbUserChangedControlSettings = False
        Me.HighspeedInputMuxControl1.piControlLargeWidth = 190
        Me.HighspeedInputMuxControl1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.HighspeedInputMuxControl1.psControlName = "Multiplexer"
        Me.HighspeedInputMuxControl1.Size = New System.Drawing.Size(190, 25)
        Me.HighspeedInputMuxControl1.TabIndex = 319
        '
        'TabModuleConfiguration
        '
        Me.TabModuleConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC4)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC1)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC2)
        Me.TabModuleConfiguration.Controls.Add(Me.MuxControlDAC3)
        Me.TabModuleConfiguration.Controls.Add(Me.btn_WriteModuleCfgTabParamIntoRAM)
        Me.TabModuleConfiguration.Controls.Add(Me.Label123)
        Me.TabModuleConfiguration.Controls.Add(Me.Label178)
        Me.TabModuleConfiguration.Controls.Add(Me.lbl_DACOffset)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_4)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_3)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_1)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACGain_2)
        Me.TabModuleConfiguration.Controls.Add(Me.Label180)
        Me.TabModuleConfiguration.Controls.Add(Me.Label181)
        Me.TabModuleConfiguration.Controls.Add(Me.Label182)
        Me.TabModuleConfiguration.Controls.Add(Me.Label183)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_4)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_3)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_1)
        Me.TabModuleConfiguration.Controls.Add(Me.tbo_DACOffset_2)
        Me.TabModuleConfiguration.Controls.Add(Me.btn_PrepareForReset)
        Me.TabModuleConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabModuleConfiguration.Name = "TabModuleConfiguration"
        Me.TabModuleConfiguration.Size = New System.Drawing.Size(1205, 587)
        Me.TabModuleConfiguration.TabIndex = 4
        Me.TabModuleConfiguration.Text = "Module Configuration"
        '
        'btn_WriteModuleCfgTabParamIntoRAM
        '
        Me.btn_WriteModuleCfgTabParamIntoRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteModuleCfgTabParamIntoRAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_WriteModuleCfgTabParamIntoRAM.Location = New System.Drawing.Point(47, 224)
        Me.btn_WriteModuleCfgTabParamIntoRAM.Name = "btn_WriteModuleCfgTabParamIntoRAM"
        Me.btn_WriteModuleCfgTabParamIntoRAM.Size = New System.Drawing.Size(166, 41)
        Me.btn_WriteModuleCfgTabParamIntoRAM.TabIndex = 346
        Me.btn_WriteModuleCfgTabParamIntoRAM.Text = "Write Tab param into RAM"
        Me.btn_WriteModuleCfgTabParamIntoRAM.UseVisualStyleBackColor = True
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(53, 35)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(111, 13)
        Me.Label123.TabIndex = 345
        Me.Label123.Text = "DAC Configuration"
        '
        'MuxControlDAC3
        '
        Me.MuxControlDAC3.Location = New System.Drawing.Point(47, 99)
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
        'MuxControlDAC2
        '
        Me.MuxControlDAC2.Location = New System.Drawing.Point(47, 75)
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
        'MuxControlDAC1
        '
        Me.MuxControlDAC1.Location = New System.Drawing.Point(47, 51)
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
        'MuxControlDAC4
        '
        Me.MuxControlDAC4.Location = New System.Drawing.Point(47, 122)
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
        'Label178
        '
        Me.Label178.Location = New System.Drawing.Point(331, 39)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(52, 13)
        Me.Label178.TabIndex = 339
        Me.Label178.Text = "Gain"
        '
        'lbl_DACOffset
        '
        Me.lbl_DACOffset.Location = New System.Drawing.Point(254, 39)
        Me.lbl_DACOffset.Name = "lbl_DACOffset"
        Me.lbl_DACOffset.Size = New System.Drawing.Size(52, 13)
        Me.lbl_DACOffset.TabIndex = 340
        Me.lbl_DACOffset.Text = "Offset"
        '
        'tbo_DACGain_4
        '
        Me.tbo_DACGain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_4.Location = New System.Drawing.Point(331, 127)
        Me.tbo_DACGain_4.Name = "tbo_DACGain_4"
        Me.tbo_DACGain_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_4.TabIndex = 338
        Me.tbo_DACGain_4.Text = "1"
        Me.tbo_DACGain_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_3
        '
        Me.tbo_DACGain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_3.Location = New System.Drawing.Point(331, 103)
        Me.tbo_DACGain_3.Name = "tbo_DACGain_3"
        Me.tbo_DACGain_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_3.TabIndex = 337
        Me.tbo_DACGain_3.Text = "1"
        Me.tbo_DACGain_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_1
        '
        Me.tbo_DACGain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_1.Location = New System.Drawing.Point(331, 55)
        Me.tbo_DACGain_1.Name = "tbo_DACGain_1"
        Me.tbo_DACGain_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_1.TabIndex = 335
        Me.tbo_DACGain_1.Text = "1"
        Me.tbo_DACGain_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACGain_2
        '
        Me.tbo_DACGain_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain_2.Location = New System.Drawing.Point(331, 79)
        Me.tbo_DACGain_2.Name = "tbo_DACGain_2"
        Me.tbo_DACGain_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain_2.TabIndex = 336
        Me.tbo_DACGain_2.Text = "1"
        Me.tbo_DACGain_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(312, 82)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(14, 13)
        Me.Label180.TabIndex = 334
        Me.Label180.Text = "V"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(312, 107)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(14, 13)
        Me.Label181.TabIndex = 333
        Me.Label181.Text = "V"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(312, 132)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(14, 13)
        Me.Label182.TabIndex = 332
        Me.Label182.Text = "V"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(312, 58)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(14, 13)
        Me.Label183.TabIndex = 331
        Me.Label183.Text = "V"
        '
        'tbo_DACOffset_4
        '
        Me.tbo_DACOffset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_4.Location = New System.Drawing.Point(254, 127)
        Me.tbo_DACOffset_4.Name = "tbo_DACOffset_4"
        Me.tbo_DACOffset_4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_4.TabIndex = 330
        Me.tbo_DACOffset_4.Text = "0"
        Me.tbo_DACOffset_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_3
        '
        Me.tbo_DACOffset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_3.Location = New System.Drawing.Point(254, 103)
        Me.tbo_DACOffset_3.Name = "tbo_DACOffset_3"
        Me.tbo_DACOffset_3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_3.TabIndex = 329
        Me.tbo_DACOffset_3.Text = "0"
        Me.tbo_DACOffset_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_1
        '
        Me.tbo_DACOffset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_1.Location = New System.Drawing.Point(254, 55)
        Me.tbo_DACOffset_1.Name = "tbo_DACOffset_1"
        Me.tbo_DACOffset_1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_1.TabIndex = 327
        Me.tbo_DACOffset_1.Text = "0"
        Me.tbo_DACOffset_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_DACOffset_2
        '
        Me.tbo_DACOffset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset_2.Location = New System.Drawing.Point(254, 79)
        Me.tbo_DACOffset_2.Name = "tbo_DACOffset_2"
        Me.tbo_DACOffset_2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset_2.TabIndex = 328
        Me.tbo_DACOffset_2.Text = "0"
        Me.tbo_DACOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'frm_SCMIIIPortA_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1284, 637)
        Me.Controls.Add(Me.Tab_Control_Select)
        Me.Name = "frm_SCMIIIPortA_7_0"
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
