Namespace Power_Config_Advanced
Partial Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AIM_7_1))
        Me.tbo_DACGain4.TabIndex = 11
        Me.tbo_DACGain4.Text = "1"
        Me.tbo_DACGain4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbo_DACGain3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain3.Location = New System.Drawing.Point(532, 128)
        Me.tbo_DACGain3.Name = "tbo_DACGain3"
        Me.tbo_DACGain3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain3.TabIndex = 8
        Me.tbo_DACGain3.Text = "1"
        Me.tbo_DACGain3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbo_DACGain1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain1.Location = New System.Drawing.Point(532, 80)
        Me.tbo_DACGain1.Name = "tbo_DACGain1"
        Me.tbo_DACGain1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain1.TabIndex = 2
        Me.tbo_DACGain1.Text = "1"
        Me.tbo_DACGain1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbo_DACGain2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACGain2.Location = New System.Drawing.Point(532, 104)
        Me.tbo_DACGain2.Name = "tbo_DACGain2"
        Me.tbo_DACGain2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACGain2.TabIndex = 5
        Me.tbo_DACGain2.Text = "1"
        Me.tbo_DACGain2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lbl_DACOffsetV2.AutoSize = True
        Me.lbl_DACOffsetV2.Location = New System.Drawing.Point(501, 107)
        Me.lbl_DACOffsetV2.Name = "lbl_DACOffsetV2"
        Me.lbl_DACOffsetV2.Size = New System.Drawing.Size(14, 13)
        Me.lbl_DACOffsetV2.TabIndex = 319
        Me.lbl_DACOffsetV2.Text = "V"
        Me.lbl_DACOffsetV3.AutoSize = True
        Me.lbl_DACOffsetV3.Location = New System.Drawing.Point(501, 131)
        Me.lbl_DACOffsetV3.Name = "lbl_DACOffsetV3"
        Me.lbl_DACOffsetV3.Size = New System.Drawing.Size(14, 13)
        Me.lbl_DACOffsetV3.TabIndex = 318
        Me.lbl_DACOffsetV3.Text = "V"
        Me.lbl_DACOffsetV4.AutoSize = True
        Me.lbl_DACOffsetV4.Location = New System.Drawing.Point(501, 155)
        Me.lbl_DACOffsetV4.Name = "lbl_DACOffsetV4"
        Me.lbl_DACOffsetV4.Size = New System.Drawing.Size(14, 13)
        Me.lbl_DACOffsetV4.TabIndex = 317
        Me.lbl_DACOffsetV4.Text = "V"
        Me.lbl_DACOffsetV1.AutoSize = True
        Me.lbl_DACOffsetV1.Location = New System.Drawing.Point(501, 83)
        Me.lbl_DACOffsetV1.Name = "lbl_DACOffsetV1"
        Me.lbl_DACOffsetV1.Size = New System.Drawing.Size(14, 13)
        Me.lbl_DACOffsetV1.TabIndex = 316
        Me.lbl_DACOffsetV1.Text = "V"
        Me.tbo_DACOffset4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset4.Location = New System.Drawing.Point(447, 152)
        Me.tbo_DACOffset4.Name = "tbo_DACOffset4"
        Me.tbo_DACOffset4.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset4.TabIndex = 10
        Me.tbo_DACOffset4.Text = "0.00"
        Me.tbo_DACOffset4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbo_DACOffset3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset3.Location = New System.Drawing.Point(447, 128)
        Me.tbo_DACOffset3.Name = "tbo_DACOffset3"
        Me.tbo_DACOffset3.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset3.TabIndex = 7
        Me.tbo_DACOffset3.Text = "0.00"
        Me.tbo_DACOffset3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbo_DACOffset1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset1.Location = New System.Drawing.Point(447, 80)
        Me.tbo_DACOffset1.Name = "tbo_DACOffset1"
        Me.tbo_DACOffset1.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset1.TabIndex = 1
        Me.tbo_DACOffset1.Text = "0.00"
        Me.tbo_DACOffset1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbo_DACOffset2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_DACOffset2.Location = New System.Drawing.Point(447, 104)
        Me.tbo_DACOffset2.Name = "tbo_DACOffset2"
        Me.tbo_DACOffset2.Size = New System.Drawing.Size(52, 20)
        Me.tbo_DACOffset2.TabIndex = 4
        Me.tbo_DACOffset2.Text = "0.00"
        Me.tbo_DACOffset2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lbl_DAC4.AutoSize = True
        Me.lbl_DAC4.Location = New System.Drawing.Point(33, 155)
        Me.lbl_DAC4.Name = "lbl_DAC4"
        Me.lbl_DAC4.Size = New System.Drawing.Size(95, 13)
        Me.lbl_DAC4.TabIndex = 311
        Me.lbl_DAC4.Text = "DAC 4/A (X17/27)"
        Me.lbl_DAC3.AutoSize = True
        Me.lbl_DAC3.Location = New System.Drawing.Point(33, 131)
        Me.lbl_DAC3.Name = "lbl_DAC3"
        Me.lbl_DAC3.Size = New System.Drawing.Size(102, 13)
        Me.lbl_DAC3.TabIndex = 310
        Me.lbl_DAC3.Text = "DAC 3/B (X18/X28)"
        Me.lbl_DAC2.AutoSize = True
        Me.lbl_DAC2.Location = New System.Drawing.Point(33, 107)
        Me.lbl_DAC2.Name = "lbl_DAC2"
        Me.lbl_DAC2.Size = New System.Drawing.Size(102, 13)
        Me.lbl_DAC2.TabIndex = 309
        Me.lbl_DAC2.Text = "DAC 2/C (X19/X29)"
        Me.lbl_DAC1.AutoSize = True
        Me.lbl_DAC1.Location = New System.Drawing.Point(33, 83)
        Me.lbl_DAC1.Name = "lbl_DAC1"
        Me.lbl_DAC1.Size = New System.Drawing.Size(103, 13)
        Me.lbl_DAC1.TabIndex = 308
        Me.lbl_DAC1.Text = "DAC 1/D (X20/X30)"
        Me.lbl_DACMultiplexer.AutoSize = True
        Me.lbl_DACMultiplexer.Location = New System.Drawing.Point(138, 60)
        Me.lbl_DACMultiplexer.Name = "lbl_DACMultiplexer"
        Me.lbl_DACMultiplexer.Size = New System.Drawing.Size(57, 13)
        Me.lbl_DACMultiplexer.TabIndex = 326
        Me.lbl_DACMultiplexer.Text = "Multiplexer"
        Me.lbl_DACSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DACSettingsRect.Location = New System.Drawing.Point(29, 40)
        Me.lbl_DACSettingsRect.Name = "lbl_DACSettingsRect"
        Me.lbl_DACSettingsRect.Size = New System.Drawing.Size(564, 139)
        Me.lbl_DACSettingsRect.TabIndex = 384
        Me.lbl_DAC4Desc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC4Desc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC4Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC4Desc.Location = New System.Drawing.Point(65, 192)
        Me.lbl_DAC4Desc.Name = "lbl_DAC4Desc"
        Me.lbl_DAC4Desc.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC4Desc.TabIndex = 371
        Me.lbl_DAC4Desc.Text = "DAC4/A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(X17/X27)"
        Me.lbl_DAC4Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_DAC3Desc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC3Desc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC3Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC3Desc.Location = New System.Drawing.Point(95, 160)
        Me.lbl_DAC3Desc.Name = "lbl_DAC3Desc"
        Me.lbl_DAC3Desc.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC3Desc.TabIndex = 371
        Me.lbl_DAC3Desc.Text = "DAC3/B" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(X18/X28)"
        Me.lbl_DAC3Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_DAC2Desc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC2Desc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC2Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC2Desc.Location = New System.Drawing.Point(124, 192)
        Me.lbl_DAC2Desc.Name = "lbl_DAC2Desc"
        Me.lbl_DAC2Desc.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC2Desc.TabIndex = 371
        Me.lbl_DAC2Desc.Text = "DAC2/C " & Global.Microsoft.VisualBasic.ChrW(10) & "(X19/X29)"
        Me.lbl_DAC2Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_DAC1Desc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC1Desc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC1Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC1Desc.Location = New System.Drawing.Point(154, 160)
        Me.lbl_DAC1Desc.Name = "lbl_DAC1Desc"
        Me.lbl_DAC1Desc.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC1Desc.TabIndex = 371
        Me.lbl_DAC1Desc.Text = "DAC1" & Global.Microsoft.VisualBasic.ChrW(13) & "/D" & Global.Microsoft.VisualBasic.ChrW(10) & "(X20/X30)"
        Me.lbl_DAC1Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_DAC1Desc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC1Desc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC1Desc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC1Desc2.Location = New System.Drawing.Point(305, 326)
        Me.lbl_DAC1Desc2.Name = "lbl_DAC1Desc2"
        Me.lbl_DAC1Desc2.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC1Desc2.TabIndex = 934
        Me.lbl_DAC1Desc2.Text = "DAC1/D" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(X20/X30)"
        Me.lbl_DAC1Desc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4lbl_DAC2Desc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4lbl_DAC2Desc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4lbl_DAC2Desc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4lbl_DAC2Desc2.Location = New System.Drawing.Point(250, 326)
        Me.Label4lbl_DAC2Desc2.Name = "Label4lbl_DAC2Desc2"
        Me.Label4lbl_DAC2Desc2.Size = New System.Drawing.Size(49, 30)
        Me.Label4lbl_DAC2Desc2.TabIndex = 937
        Me.Label4lbl_DAC2Desc2.Text = "DAC2/C" & Global.Microsoft.VisualBasic.ChrW(10) & "(X19/X29)"
        Me.Label4lbl_DAC2Desc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_DAC3Desc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC3Desc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC3Desc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC3Desc2.Location = New System.Drawing.Point(195, 326)
        Me.lbl_DAC3Desc2.Name = "lbl_DAC3Desc2"
        Me.lbl_DAC3Desc2.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC3Desc2.TabIndex = 936
        Me.lbl_DAC3Desc2.Text = "DAC3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/B(X18/X28)"
        Me.lbl_DAC3Desc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_DAC4Desc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC4Desc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC4Desc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC4Desc2.Location = New System.Drawing.Point(140, 326)
        Me.lbl_DAC4Desc2.Name = "lbl_DAC4Desc2"
        Me.lbl_DAC4Desc2.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC4Desc2.TabIndex = 935
        Me.lbl_DAC4Desc2.Text = "DAC4/A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(X17/X27)"
        Me.lbl_DAC4Desc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pb_DACs.Image = CType(resources.GetObject("pb_DACs.Image"), System.Drawing.Image)
        Me.pb_DACs.Location = New System.Drawing.Point(29, 192)
        Me.pb_DACs.Name = "pb_DACs"
        Me.pb_DACs.Size = New System.Drawing.Size(393, 230)
        Me.pb_DACs.TabIndex = 933
        Me.pb_DACs.TabStop = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1232, 711)
        Me.Controls.Add(Me.tabctl_AnalogInterlockModule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_AIM_7_1"
        Me.ShowInTaskbar = False
        Me.Text = "Analog Interlock Module"
        Me.tab_InterlockConfiguration.ResumeLayout(False)
        Me.tab_InterlockConfiguration.PerformLayout()
        Me.tab_EnvironmentData.ResumeLayout(False)
        Me.tab_EnvironmentData.PerformLayout()
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabctl_AnalogInterlockModule.ResumeLayout(False)
        Me.tab_ComparatorSettings.ResumeLayout(False)
        Me.tab_ComparatorSettings.PerformLayout()
        CType(Me.pb_On_equal_Off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Off_greater_On, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_On_greater_Off, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_DACs.ResumeLayout(False)
        Me.tab_DACs.PerformLayout()
        CType(Me.pb_DACs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
