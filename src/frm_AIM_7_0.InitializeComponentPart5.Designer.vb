Namespace Power_Config_Advanced
Partial Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AIM_7_0))
        Me.lbl_DAC4Desc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC4Desc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC4Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC4Desc.Location = New System.Drawing.Point(64, 193)
        Me.lbl_DAC4Desc.Name = "lbl_DAC4Desc"
        Me.lbl_DAC4Desc.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC4Desc.TabIndex = 926
        Me.lbl_DAC4Desc.Text = "DAC4/A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(X17/X27)"
        Me.lbl_DAC4Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator10_1
        '
        Me.lbl_Comparator10_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator10_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator10_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator10_1.Location = New System.Drawing.Point(337, 53)
        Me.lbl_Comparator10_1.Name = "lbl_Comparator10_1"
        Me.lbl_Comparator10_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator10_1.TabIndex = 931
        Me.lbl_Comparator10_1.Text = "CH 10 (X6)"
        Me.lbl_Comparator10_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator09_1
        '
        Me.lbl_Comparator09_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator09_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator09_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator09_1.Location = New System.Drawing.Point(275, 53)
        Me.lbl_Comparator09_1.Name = "lbl_Comparator09_1"
        Me.lbl_Comparator09_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator09_1.TabIndex = 930
        Me.lbl_Comparator09_1.Text = "CH 9 (X5)"
        Me.lbl_Comparator09_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator08_1
        '
        Me.lbl_Comparator08_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator08_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator08_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator08_1.Location = New System.Drawing.Point(212, 53)
        Me.lbl_Comparator08_1.Name = "lbl_Comparator08_1"
        Me.lbl_Comparator08_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator08_1.TabIndex = 929
        Me.lbl_Comparator08_1.Text = "CH 8 (X4)"
        Me.lbl_Comparator08_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator07_1
        '
        Me.lbl_Comparator07_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator07_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator07_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator07_1.Location = New System.Drawing.Point(149, 53)
        Me.lbl_Comparator07_1.Name = "lbl_Comparator07_1"
        Me.lbl_Comparator07_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator07_1.TabIndex = 925
        Me.lbl_Comparator07_1.Text = "CH 7 (X3)"
        Me.lbl_Comparator07_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator06_1
        '
        Me.lbl_Comparator06_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator06_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator06_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator06_1.Location = New System.Drawing.Point(88, 53)
        Me.lbl_Comparator06_1.Name = "lbl_Comparator06_1"
        Me.lbl_Comparator06_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator06_1.TabIndex = 922
        Me.lbl_Comparator06_1.Text = "CH 6 (X2)"
        Me.lbl_Comparator06_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator05_1
        '
        Me.lbl_Comparator05_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator05_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator05_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator05_1.Location = New System.Drawing.Point(26, 53)
        Me.lbl_Comparator05_1.Name = "lbl_Comparator05_1"
        Me.lbl_Comparator05_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator05_1.TabIndex = 923
        Me.lbl_Comparator05_1.Text = "CH 5 (X1)"
        Me.lbl_Comparator05_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator04_1
        '
        Me.lbl_Comparator04_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator04_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator04_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator04_1.Location = New System.Drawing.Point(653, 232)
        Me.lbl_Comparator04_1.Name = "lbl_Comparator04_1"
        Me.lbl_Comparator04_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator04_1.TabIndex = 921
        Me.lbl_Comparator04_1.Text = "CH 4 (X23)"
        Me.lbl_Comparator04_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator02_1
        '
        Me.lbl_Comparator02_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator02_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator02_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator02_1.Location = New System.Drawing.Point(581, 232)
        Me.lbl_Comparator02_1.Name = "lbl_Comparator02_1"
        Me.lbl_Comparator02_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator02_1.TabIndex = 920
        Me.lbl_Comparator02_1.Text = "CH 2 (X22)"
        Me.lbl_Comparator02_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator03_1
        '
        Me.lbl_Comparator03_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator03_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator03_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator03_1.Location = New System.Drawing.Point(628, 92)
        Me.lbl_Comparator03_1.Name = "lbl_Comparator03_1"
        Me.lbl_Comparator03_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator03_1.TabIndex = 919
        Me.lbl_Comparator03_1.Text = "CH 3 (X10)"
        Me.lbl_Comparator03_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator01_1
        '
        Me.lbl_Comparator01_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator01_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator01_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator01_1.Location = New System.Drawing.Point(557, 92)
        Me.lbl_Comparator01_1.Name = "lbl_Comparator01_1"
        Me.lbl_Comparator01_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator01_1.TabIndex = 918
        Me.lbl_Comparator01_1.Text = "CH 1 (X11)"
        Me.lbl_Comparator01_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DAC4
        '
        Me.lbl_DAC4.AutoSize = True
        Me.lbl_DAC4.Location = New System.Drawing.Point(33, 155)
        Me.lbl_DAC4.Name = "lbl_DAC4"
        Me.lbl_DAC4.Size = New System.Drawing.Size(95, 13)
        Me.lbl_DAC4.TabIndex = 387
        Me.lbl_DAC4.Text = "DAC 4/A (X17/27)"
        '
        'lbl_DAC3
        '
        Me.lbl_DAC3.AutoSize = True
        Me.lbl_DAC3.Location = New System.Drawing.Point(33, 131)
        Me.lbl_DAC3.Name = "lbl_DAC3"
        Me.lbl_DAC3.Size = New System.Drawing.Size(102, 13)
        Me.lbl_DAC3.TabIndex = 386
        Me.lbl_DAC3.Text = "DAC 3/B (X18/X28)"
        '
        'lbl_DAC2
        '
        Me.lbl_DAC2.AutoSize = True
        Me.lbl_DAC2.Location = New System.Drawing.Point(33, 107)
        Me.lbl_DAC2.Name = "lbl_DAC2"
        Me.lbl_DAC2.Size = New System.Drawing.Size(102, 13)
        Me.lbl_DAC2.TabIndex = 385
        Me.lbl_DAC2.Text = "DAC 2/C (X19/X29)"
        '
        'lbl_DAC1
        '
        Me.lbl_DAC1.AutoSize = True
        Me.lbl_DAC1.Location = New System.Drawing.Point(33, 83)
        Me.lbl_DAC1.Name = "lbl_DAC1"
        Me.lbl_DAC1.Size = New System.Drawing.Size(103, 13)
        Me.lbl_DAC1.TabIndex = 384
        Me.lbl_DAC1.Text = "DAC 1/D (X20/X30)"
        '
        'pb_ModuleImage
        '
        Me.pb_ModuleImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pb_ModuleImage.Image = CType(resources.GetObject("pb_ModuleImage.Image"), System.Drawing.Image)
        Me.pb_ModuleImage.Location = New System.Drawing.Point(8, 17)
        Me.pb_ModuleImage.Name = "pb_ModuleImage"
        Me.pb_ModuleImage.Size = New System.Drawing.Size(720, 305)
        Me.pb_ModuleImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_ModuleImage.TabIndex = 2
        Me.pb_ModuleImage.TabStop = False
        '
        'lbl_DAC1Desc2
        '
        Me.lbl_DAC1Desc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC1Desc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC1Desc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC1Desc2.Location = New System.Drawing.Point(307, 327)
        Me.lbl_DAC1Desc2.Name = "lbl_DAC1Desc2"
        Me.lbl_DAC1Desc2.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC1Desc2.TabIndex = 939
        Me.lbl_DAC1Desc2.Text = "DAC1/D" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(X20/X30)"
        Me.lbl_DAC1Desc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4lbl_DAC2Desc2
        '
        Me.Label4lbl_DAC2Desc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4lbl_DAC2Desc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4lbl_DAC2Desc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4lbl_DAC2Desc2.Location = New System.Drawing.Point(252, 327)
        Me.Label4lbl_DAC2Desc2.Name = "Label4lbl_DAC2Desc2"
        Me.Label4lbl_DAC2Desc2.Size = New System.Drawing.Size(49, 30)
        Me.Label4lbl_DAC2Desc2.TabIndex = 942
        Me.Label4lbl_DAC2Desc2.Text = "DAC2/C" & Global.Microsoft.VisualBasic.ChrW(10) & "(X19/X29)"
        Me.Label4lbl_DAC2Desc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DAC3Desc2
        '
        Me.lbl_DAC3Desc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC3Desc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC3Desc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC3Desc2.Location = New System.Drawing.Point(197, 327)
        Me.lbl_DAC3Desc2.Name = "lbl_DAC3Desc2"
        Me.lbl_DAC3Desc2.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC3Desc2.TabIndex = 941
        Me.lbl_DAC3Desc2.Text = "DAC3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/B(X18/X28)"
        Me.lbl_DAC3Desc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DAC4Desc2
        '
        Me.lbl_DAC4Desc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_DAC4Desc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DAC4Desc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DAC4Desc2.Location = New System.Drawing.Point(142, 327)
        Me.lbl_DAC4Desc2.Name = "lbl_DAC4Desc2"
        Me.lbl_DAC4Desc2.Size = New System.Drawing.Size(49, 30)
        Me.lbl_DAC4Desc2.TabIndex = 940
        Me.lbl_DAC4Desc2.Text = "DAC4/A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(X17/X27)"
        Me.lbl_DAC4Desc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pb_DACs
        '
        Me.pb_DACs.Image = CType(resources.GetObject("pb_DACs.Image"), System.Drawing.Image)
        Me.pb_DACs.Location = New System.Drawing.Point(31, 193)
        Me.pb_DACs.Name = "pb_DACs"
        Me.pb_DACs.Size = New System.Drawing.Size(393, 230)
        Me.pb_DACs.TabIndex = 938
        Me.pb_DACs.TabStop = False
        '
        'frm_AIM_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1232, 712)
        Me.Controls.Add(Me.tabctl_AnalogInterlockModule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_AIM_7_0"
        Me.ShowInTaskbar = False
        Me.Text = "Analog Interlock Module"
        Me.tab_InterlockConfiguration.ResumeLayout(False)
        Me.tab_EnvironmentData.ResumeLayout(False)
        Me.tab_EnvironmentData.PerformLayout()
        Me.tabctl_AnalogInterlockModule.ResumeLayout(False)
        Me.tab_ComparatorSettings.ResumeLayout(False)
        Me.tab_ComparatorSettings.PerformLayout()
        CType(Me.pb_On_equal_Off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Off_greater_On, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_On_greater_Off, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_DACs.ResumeLayout(False)
        Me.tab_DACs.PerformLayout()
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_DACs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
