Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FieldCalibration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.msp_MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadFieldCalibrationFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_FieldCalibrationFileDesc = New System.Windows.Forms.Label()
        Me.lbl_FieldCalibrationFile = New System.Windows.Forms.Label()
        Me.tbo_FieldCalibrationData = New System.Windows.Forms.TextBox()
        Me.msp_MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'msp_MenuStrip
        '
        Me.msp_MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.msp_MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.msp_MenuStrip.Name = "msp_MenuStrip"
        Me.msp_MenuStrip.Size = New System.Drawing.Size(562, 24)
        Me.msp_MenuStrip.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadFieldCalibrationFile})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'LoadFieldCalibrationFile
        '
        Me.LoadFieldCalibrationFile.Name = "LoadFieldCalibrationFile"
        Me.LoadFieldCalibrationFile.Text = "&Load field calibration file"
        '
        'lbl_FieldCalibrationFileDesc
        '
        Me.lbl_FieldCalibrationFileDesc.AutoSize = True
        Me.lbl_FieldCalibrationFileDesc.Location = New System.Drawing.Point(12, 43)
        Me.lbl_FieldCalibrationFileDesc.Name = "lbl_FieldCalibrationFileDesc"
        Me.lbl_FieldCalibrationFileDesc.TabIndex = 1
        Me.lbl_FieldCalibrationFileDesc.Text = "Field calibration file"
        '
        'lbl_FieldCalibrationFile
        '
        Me.lbl_FieldCalibrationFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FieldCalibrationFile.Location = New System.Drawing.Point(130, 40)
        Me.lbl_FieldCalibrationFile.Name = "lbl_FieldCalibrationFile"
        Me.lbl_FieldCalibrationFile.Size = New System.Drawing.Size(420, 20)
        Me.lbl_FieldCalibrationFile.TabIndex = 2
        Me.lbl_FieldCalibrationFile.Text = "---"
        '
        'tbo_FieldCalibrationData
        '
        Me.tbo_FieldCalibrationData.Multiline = True
        Me.tbo_FieldCalibrationData.ReadOnly = True
        Me.tbo_FieldCalibrationData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbo_FieldCalibrationData.WordWrap = False
        Me.tbo_FieldCalibrationData.Location = New System.Drawing.Point(12, 70)
        Me.tbo_FieldCalibrationData.Name = "tbo_FieldCalibrationData"
        Me.tbo_FieldCalibrationData.Size = New System.Drawing.Size(538, 300)
        Me.tbo_FieldCalibrationData.TabIndex = 3
        '
        'frm_FieldCalibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(562, 385)
        Me.Controls.Add(Me.lbl_FieldCalibrationFileDesc)
        Me.Controls.Add(Me.lbl_FieldCalibrationFile)
        Me.Controls.Add(Me.tbo_FieldCalibrationData)
        Me.Controls.Add(Me.msp_MenuStrip)
        Me.MainMenuStrip = Me.msp_MenuStrip
        Me.Name = "frm_FieldCalibration"
        Me.Text = "Field Calibration"
        Me.msp_MenuStrip.ResumeLayout(False)
        Me.msp_MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msp_MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadFieldCalibrationFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_FieldCalibrationFileDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_FieldCalibrationFile As System.Windows.Forms.Label
    Friend WithEvents tbo_FieldCalibrationData As System.Windows.Forms.TextBox
End Class
End Namespace
