Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_intFunctionGenerator
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_intFunctionGenerator))
        Me.btn_ReadFGConfig = New System.Windows.Forms.Button()
        Me.lbl_HalfPeriodGenerationPulseRamp = New System.Windows.Forms.Label()
        Me.lbl_ManualMode = New System.Windows.Forms.Label()
        Me.btn_HalfPeriodGeneration = New System.Windows.Forms.Button()
        Me.lbl_FG_ModeSelection = New System.Windows.Forms.Label()
        Me.cbo_FGTriggerSource = New System.Windows.Forms.ComboBox()
        Me.lbl_TriggerSource = New System.Windows.Forms.Label()
        Me.FG_Label_Ramp = New System.Windows.Forms.Label()
        Me.lbl_FG_TopValueV = New System.Windows.Forms.Label()
        Me.lbl_FG_LowermostValueV = New System.Windows.Forms.Label()
        Me.cbo_FGLowermostValueDurationTimeUnit = New System.Windows.Forms.ComboBox()
        Me.cbo_FGTopValueDurationTimeUnit = New System.Windows.Forms.ComboBox()
        Me.lbl_FG_RampRiseTime = New System.Windows.Forms.Label()
        Me.lbl_FGLowermostValueDurationTime = New System.Windows.Forms.Label()
        Me.lbl_FG_LowermostValue = New System.Windows.Forms.Label()
        Me.lbl_FGTopValueDurationTime = New System.Windows.Forms.Label()
        Me.lbl_FG_TopValue = New System.Windows.Forms.Label()
        Me.tbo_FGRampRiseTime = New System.Windows.Forms.TextBox()
        Me.tbo_FGLowermostValueDurationTime = New System.Windows.Forms.TextBox()
        Me.tbo_FGTopValueDurationTime = New System.Windows.Forms.TextBox()
        Me.tbo_FGLowermostValue = New System.Windows.Forms.TextBox()
        Me.tbo_FGTopValue = New System.Windows.Forms.TextBox()
        Me.cbo_FGModeSelection = New System.Windows.Forms.ComboBox()
        Me.btn_WriteFGConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.pbo_FunctionGenerator = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Rampe = New System.Windows.Forms.PictureBox()
        CType(Me.pbo_FunctionGenerator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Rampe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_ReadFGConfig
        '
        Me.btn_ReadFGConfig.Location = New System.Drawing.Point(770, 396)
        Me.btn_ReadFGConfig.Name = "btn_ReadFGConfig"
        Me.btn_ReadFGConfig.Size = New System.Drawing.Size(221, 50)
        Me.btn_ReadFGConfig.TabIndex = 9
        Me.btn_ReadFGConfig.Text = "Read configuration back "
        Me.btn_ReadFGConfig.UseVisualStyleBackColor = True
        '
        'lbl_HalfPeriodGenerationPulseRamp
        '
        Me.lbl_HalfPeriodGenerationPulseRamp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_HalfPeriodGenerationPulseRamp.Location = New System.Drawing.Point(188, 532)
        Me.lbl_HalfPeriodGenerationPulseRamp.Name = "lbl_HalfPeriodGenerationPulseRamp"
        Me.lbl_HalfPeriodGenerationPulseRamp.Size = New System.Drawing.Size(507, 52)
        Me.lbl_HalfPeriodGenerationPulseRamp.TabIndex = 212
        Me.lbl_HalfPeriodGenerationPulseRamp.Text = resources.GetString("lbl_HalfPeriodGenerationPulseRamp.Text")
        Me.lbl_HalfPeriodGenerationPulseRamp.Visible = False
        '
        'lbl_ManualMode
        '
        Me.lbl_ManualMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ManualMode.Location = New System.Drawing.Point(9, 466)
        Me.lbl_ManualMode.Name = "lbl_ManualMode"
        Me.lbl_ManualMode.Size = New System.Drawing.Size(241, 87)
        Me.lbl_ManualMode.TabIndex = 211
        Me.lbl_ManualMode.Text = "In manual mode the direction is" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "defined over LEMO 1 (X3)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(increasing = VCC, falling = GND" & _
    ")" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and the increment / decrement via" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a pulse on LEMO 2 (X4)."
        Me.lbl_ManualMode.Visible = False
        '
        'btn_HalfPeriodGeneration
        '
        Me.btn_HalfPeriodGeneration.Location = New System.Drawing.Point(9, 529)
        Me.btn_HalfPeriodGeneration.Name = "btn_HalfPeriodGeneration"
        Me.btn_HalfPeriodGeneration.Size = New System.Drawing.Size(173, 55)
        Me.btn_HalfPeriodGeneration.TabIndex = 8
        Me.btn_HalfPeriodGeneration.Text = "Half Period Generation"
        Me.btn_HalfPeriodGeneration.UseVisualStyleBackColor = True
        '
        'lbl_FG_ModeSelection
        '
        Me.lbl_FG_ModeSelection.AutoSize = True
        Me.lbl_FG_ModeSelection.Location = New System.Drawing.Point(8, 420)
        Me.lbl_FG_ModeSelection.Name = "lbl_FG_ModeSelection"
        Me.lbl_FG_ModeSelection.Size = New System.Drawing.Size(79, 13)
        Me.lbl_FG_ModeSelection.TabIndex = 209
        Me.lbl_FG_ModeSelection.Text = "Mode selection"
        '
        'cbo_FGTriggerSource
        '
        Me.cbo_FGTriggerSource.FormattingEnabled = True
        Me.cbo_FGTriggerSource.Items.AddRange(New Object() {"None (free running)", "User button", "Internal Scope", "Front lemo 1 ( X3 )", "Front lemo 2 ( X4 )"})
        Me.cbo_FGTriggerSource.Location = New System.Drawing.Point(9, 486)
        Me.cbo_FGTriggerSource.Name = "cbo_FGTriggerSource"
        Me.cbo_FGTriggerSource.Size = New System.Drawing.Size(240, 21)
        Me.cbo_FGTriggerSource.TabIndex = 208
        Me.cbo_FGTriggerSource.Text = "None (free running)"
        '
        'lbl_TriggerSource
        '
        Me.lbl_TriggerSource.AutoSize = True
        Me.lbl_TriggerSource.Location = New System.Drawing.Point(6, 466)
        Me.lbl_TriggerSource.Name = "lbl_TriggerSource"
        Me.lbl_TriggerSource.Size = New System.Drawing.Size(75, 13)
        Me.lbl_TriggerSource.TabIndex = 207
        Me.lbl_TriggerSource.Text = "Trigger source"
        '
        'FG_Label_Ramp
        '
        Me.FG_Label_Ramp.AutoSize = True
        Me.FG_Label_Ramp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FG_Label_Ramp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FG_Label_Ramp.Location = New System.Drawing.Point(406, 141)
        Me.FG_Label_Ramp.Name = "FG_Label_Ramp"
        Me.FG_Label_Ramp.Size = New System.Drawing.Size(31, 13)
        Me.FG_Label_Ramp.TabIndex = 204
        Me.FG_Label_Ramp.Text = "≈ mS"
        '
        'lbl_FG_TopValueV
        '
        Me.lbl_FG_TopValueV.AutoSize = True
        Me.lbl_FG_TopValueV.Location = New System.Drawing.Point(862, 228)
        Me.lbl_FG_TopValueV.Name = "lbl_FG_TopValueV"
        Me.lbl_FG_TopValueV.Size = New System.Drawing.Size(14, 13)
        Me.lbl_FG_TopValueV.TabIndex = 203
        Me.lbl_FG_TopValueV.Text = "V"
        '
        'lbl_FG_LowermostValueV
        '
        Me.lbl_FG_LowermostValueV.AutoSize = True
        Me.lbl_FG_LowermostValueV.Location = New System.Drawing.Point(243, 287)
        Me.lbl_FG_LowermostValueV.Name = "lbl_FG_LowermostValueV"
        Me.lbl_FG_LowermostValueV.Size = New System.Drawing.Size(14, 13)
        Me.lbl_FG_LowermostValueV.TabIndex = 202
        Me.lbl_FG_LowermostValueV.Text = "V"
        '
        'cbo_FGLowermostValueDurationTimeUnit
        '
        Me.cbo_FGLowermostValueDurationTimeUnit.FormattingEnabled = True
        Me.cbo_FGLowermostValueDurationTimeUnit.Items.AddRange(New Object() {"µS", "mS"})
        Me.cbo_FGLowermostValueDurationTimeUnit.Location = New System.Drawing.Point(545, 396)
        Me.cbo_FGLowermostValueDurationTimeUnit.Name = "cbo_FGLowermostValueDurationTimeUnit"
        Me.cbo_FGLowermostValueDurationTimeUnit.Size = New System.Drawing.Size(58, 21)
        Me.cbo_FGLowermostValueDurationTimeUnit.TabIndex = 3
        Me.cbo_FGLowermostValueDurationTimeUnit.Text = "mS"
        '
        'cbo_FGTopValueDurationTimeUnit
        '
        Me.cbo_FGTopValueDurationTimeUnit.FormattingEnabled = True
        Me.cbo_FGTopValueDurationTimeUnit.Items.AddRange(New Object() {"µS", "mS"})
        Me.cbo_FGTopValueDurationTimeUnit.Location = New System.Drawing.Point(657, 138)
        Me.cbo_FGTopValueDurationTimeUnit.Name = "cbo_FGTopValueDurationTimeUnit"
        Me.cbo_FGTopValueDurationTimeUnit.Size = New System.Drawing.Size(62, 21)
        Me.cbo_FGTopValueDurationTimeUnit.TabIndex = 5
        Me.cbo_FGTopValueDurationTimeUnit.Text = "mS"
        '
        'lbl_FG_RampRiseTime
        '
        Me.lbl_FG_RampRiseTime.AutoSize = True
        Me.lbl_FG_RampRiseTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FG_RampRiseTime.Location = New System.Drawing.Point(322, 117)
        Me.lbl_FG_RampRiseTime.Name = "lbl_FG_RampRiseTime"
        Me.lbl_FG_RampRiseTime.Size = New System.Drawing.Size(76, 13)
        Me.lbl_FG_RampRiseTime.TabIndex = 196
        Me.lbl_FG_RampRiseTime.Text = "Ramp rise time"
        '
        'lbl_FGLowermostValueDurationTime
        '
        Me.lbl_FGLowermostValueDurationTime.AutoSize = True
        Me.lbl_FGLowermostValueDurationTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FGLowermostValueDurationTime.Location = New System.Drawing.Point(462, 377)
        Me.lbl_FGLowermostValueDurationTime.Name = "lbl_FGLowermostValueDurationTime"
        Me.lbl_FGLowermostValueDurationTime.Size = New System.Drawing.Size(153, 13)
        Me.lbl_FGLowermostValueDurationTime.TabIndex = 194
        Me.lbl_FGLowermostValueDurationTime.Text = "Lowermost value  duration time"
        '
        'lbl_FG_LowermostValue
        '
        Me.lbl_FG_LowermostValue.AutoSize = True
        Me.lbl_FG_LowermostValue.Location = New System.Drawing.Point(150, 265)
        Me.lbl_FG_LowermostValue.Name = "lbl_FG_LowermostValue"
        Me.lbl_FG_LowermostValue.Size = New System.Drawing.Size(87, 13)
        Me.lbl_FG_LowermostValue.TabIndex = 191
        Me.lbl_FG_LowermostValue.Text = "Lowermost value"
        '
        'lbl_FGTopValueDurationTime
        '
        Me.lbl_FGTopValueDurationTime.AutoSize = True
        Me.lbl_FGTopValueDurationTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FGTopValueDurationTime.Location = New System.Drawing.Point(576, 119)
        Me.lbl_FGTopValueDurationTime.Name = "lbl_FGTopValueDurationTime"
        Me.lbl_FGTopValueDurationTime.Size = New System.Drawing.Size(118, 13)
        Me.lbl_FGTopValueDurationTime.TabIndex = 193
        Me.lbl_FGTopValueDurationTime.Text = "Top value duration time"
        '
        'lbl_FG_TopValue
        '
        Me.lbl_FG_TopValue.AutoSize = True
        Me.lbl_FG_TopValue.Location = New System.Drawing.Point(767, 207)
        Me.lbl_FG_TopValue.Name = "lbl_FG_TopValue"
        Me.lbl_FG_TopValue.Size = New System.Drawing.Size(55, 13)
        Me.lbl_FG_TopValue.TabIndex = 192
        Me.lbl_FG_TopValue.Text = "Top value"
        '
        'tbo_FGRampRiseTime
        '
        Me.tbo_FGRampRiseTime.Location = New System.Drawing.Point(322, 138)
        Me.tbo_FGRampRiseTime.Name = "tbo_FGRampRiseTime"
        Me.tbo_FGRampRiseTime.Size = New System.Drawing.Size(72, 20)
        Me.tbo_FGRampRiseTime.TabIndex = 1
        Me.tbo_FGRampRiseTime.Text = "1000"
        Me.tbo_FGRampRiseTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_FGLowermostValueDurationTime
        '
        Me.tbo_FGLowermostValueDurationTime.Location = New System.Drawing.Point(465, 396)
        Me.tbo_FGLowermostValueDurationTime.Name = "tbo_FGLowermostValueDurationTime"
        Me.tbo_FGLowermostValueDurationTime.Size = New System.Drawing.Size(79, 20)
        Me.tbo_FGLowermostValueDurationTime.TabIndex = 2
        Me.tbo_FGLowermostValueDurationTime.Text = "1000"
        Me.tbo_FGLowermostValueDurationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_FGTopValueDurationTime
        '
        Me.tbo_FGTopValueDurationTime.Location = New System.Drawing.Point(579, 139)
        Me.tbo_FGTopValueDurationTime.Name = "tbo_FGTopValueDurationTime"
        Me.tbo_FGTopValueDurationTime.Size = New System.Drawing.Size(77, 20)
        Me.tbo_FGTopValueDurationTime.TabIndex = 4
        Me.tbo_FGTopValueDurationTime.Text = "1000"
        Me.tbo_FGTopValueDurationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_FGLowermostValue
        '
        Me.tbo_FGLowermostValue.Location = New System.Drawing.Point(153, 284)
        Me.tbo_FGLowermostValue.Name = "tbo_FGLowermostValue"
        Me.tbo_FGLowermostValue.Size = New System.Drawing.Size(89, 20)
        Me.tbo_FGLowermostValue.TabIndex = 0
        Me.tbo_FGLowermostValue.Text = "-10,00"
        Me.tbo_FGLowermostValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_FGTopValue
        '
        Me.tbo_FGTopValue.Location = New System.Drawing.Point(770, 226)
        Me.tbo_FGTopValue.Name = "tbo_FGTopValue"
        Me.tbo_FGTopValue.Size = New System.Drawing.Size(90, 20)
        Me.tbo_FGTopValue.TabIndex = 6
        Me.tbo_FGTopValue.Text = "10,00"
        Me.tbo_FGTopValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbo_FGModeSelection
        '
        Me.cbo_FGModeSelection.FormattingEnabled = True
        Me.cbo_FGModeSelection.Items.AddRange(New Object() {"Pulse mode", "Ramp mode", "Manual mode (Lemo 1, 2)"})
        Me.cbo_FGModeSelection.Location = New System.Drawing.Point(9, 439)
        Me.cbo_FGModeSelection.Name = "cbo_FGModeSelection"
        Me.cbo_FGModeSelection.Size = New System.Drawing.Size(240, 21)
        Me.cbo_FGModeSelection.TabIndex = 7
        Me.cbo_FGModeSelection.Text = "Pulse mode"
        '
        'btn_WriteFGConfigurationIntoModuleRAM
        '
        Me.btn_WriteFGConfigurationIntoModuleRAM.Location = New System.Drawing.Point(770, 461)
        Me.btn_WriteFGConfigurationIntoModuleRAM.Name = "btn_WriteFGConfigurationIntoModuleRAM"
        Me.btn_WriteFGConfigurationIntoModuleRAM.Size = New System.Drawing.Size(221, 50)
        Me.btn_WriteFGConfigurationIntoModuleRAM.TabIndex = 10
        Me.btn_WriteFGConfigurationIntoModuleRAM.Text = "Write function generator configuration into module RAM"
        Me.btn_WriteFGConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'pbo_FunctionGenerator
        '
        Me.pbo_FunctionGenerator.Image = CType(resources.GetObject("pbo_FunctionGenerator.Image"), System.Drawing.Image)
        Me.pbo_FunctionGenerator.Location = New System.Drawing.Point(264, 11)
        Me.pbo_FunctionGenerator.Name = "pbo_FunctionGenerator"
        Me.pbo_FunctionGenerator.Size = New System.Drawing.Size(500, 500)
        Me.pbo_FunctionGenerator.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbo_FunctionGenerator.TabIndex = 205
        Me.pbo_FunctionGenerator.TabStop = False
        '
        'PictureBox_Rampe
        '
        Me.PictureBox_Rampe.Image = CType(resources.GetObject("PictureBox_Rampe.Image"), System.Drawing.Image)
        Me.PictureBox_Rampe.Location = New System.Drawing.Point(264, 11)
        Me.PictureBox_Rampe.Name = "PictureBox_Rampe"
        Me.PictureBox_Rampe.Size = New System.Drawing.Size(500, 500)
        Me.PictureBox_Rampe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Rampe.TabIndex = 206
        Me.PictureBox_Rampe.TabStop = False
        '
        'uc_intFunctionGenerator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn_ReadFGConfig)
        Me.Controls.Add(Me.lbl_HalfPeriodGenerationPulseRamp)
        Me.Controls.Add(Me.lbl_ManualMode)
        Me.Controls.Add(Me.btn_HalfPeriodGeneration)
        Me.Controls.Add(Me.lbl_FG_ModeSelection)
        Me.Controls.Add(Me.cbo_FGTriggerSource)
        Me.Controls.Add(Me.lbl_TriggerSource)
        Me.Controls.Add(Me.FG_Label_Ramp)
        Me.Controls.Add(Me.lbl_FG_TopValueV)
        Me.Controls.Add(Me.lbl_FG_LowermostValueV)
        Me.Controls.Add(Me.cbo_FGLowermostValueDurationTimeUnit)
        Me.Controls.Add(Me.cbo_FGTopValueDurationTimeUnit)
        Me.Controls.Add(Me.lbl_FG_RampRiseTime)
        Me.Controls.Add(Me.lbl_FGLowermostValueDurationTime)
        Me.Controls.Add(Me.lbl_FG_LowermostValue)
        Me.Controls.Add(Me.lbl_FGTopValueDurationTime)
        Me.Controls.Add(Me.lbl_FG_TopValue)
        Me.Controls.Add(Me.tbo_FGRampRiseTime)
        Me.Controls.Add(Me.tbo_FGLowermostValueDurationTime)
        Me.Controls.Add(Me.tbo_FGTopValueDurationTime)
        Me.Controls.Add(Me.tbo_FGLowermostValue)
        Me.Controls.Add(Me.tbo_FGTopValue)
        Me.Controls.Add(Me.cbo_FGModeSelection)
        Me.Controls.Add(Me.btn_WriteFGConfigurationIntoModuleRAM)
        Me.Controls.Add(Me.pbo_FunctionGenerator)
        Me.Controls.Add(Me.PictureBox_Rampe)
        Me.Name = "uc_intFunctionGenerator"
        Me.Size = New System.Drawing.Size(1016, 593)
        CType(Me.pbo_FunctionGenerator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Rampe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_ReadFGConfig As System.Windows.Forms.Button
    Friend WithEvents lbl_HalfPeriodGenerationPulseRamp As System.Windows.Forms.Label
    Friend WithEvents lbl_ManualMode As System.Windows.Forms.Label
    Friend WithEvents btn_HalfPeriodGeneration As System.Windows.Forms.Button
    Friend WithEvents lbl_FG_ModeSelection As System.Windows.Forms.Label
    Friend WithEvents cbo_FGTriggerSource As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_TriggerSource As System.Windows.Forms.Label
    Friend WithEvents FG_Label_Ramp As System.Windows.Forms.Label
    Friend WithEvents lbl_FG_TopValueV As System.Windows.Forms.Label
    Friend WithEvents lbl_FG_LowermostValueV As System.Windows.Forms.Label
    Friend WithEvents cbo_FGLowermostValueDurationTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_FGTopValueDurationTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_FG_RampRiseTime As System.Windows.Forms.Label
    Friend WithEvents lbl_FGLowermostValueDurationTime As System.Windows.Forms.Label
    Friend WithEvents lbl_FG_LowermostValue As System.Windows.Forms.Label
    Friend WithEvents lbl_FGTopValueDurationTime As System.Windows.Forms.Label
    Friend WithEvents lbl_FG_TopValue As System.Windows.Forms.Label
    Friend WithEvents tbo_FGRampRiseTime As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FGLowermostValueDurationTime As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FGTopValueDurationTime As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FGLowermostValue As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FGTopValue As System.Windows.Forms.TextBox
    Friend WithEvents cbo_FGModeSelection As System.Windows.Forms.ComboBox
    Friend WithEvents btn_WriteFGConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents pbo_FunctionGenerator As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Rampe As System.Windows.Forms.PictureBox

End Class
End Namespace
