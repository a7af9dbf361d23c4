Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ACM_7_0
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
        Me.components = New System.ComponentModel.Container()
        Me.tlp_Values = New System.Windows.Forms.TableLayoutPanel()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.lbl_Caption_tbo_ModuleName = New System.Windows.Forms.Label()
        Me.tboSerialNumber = New System.Windows.Forms.TextBox()
        Me.lbl_Caption_tboSerialNumber = New System.Windows.Forms.Label()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.tlp_Values.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlp_Values
        '
        Me.tlp_Values.AutoScroll = True
        Me.tlp_Values.ColumnCount = 2
        Me.tlp_Values.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp_Values.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_tbo_ModuleName, 0, 0)
        Me.tlp_Values.Controls.Add(Me.tbo_ModuleName, 1, 0)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_tboSerialNumber, 0, 1)
        Me.tlp_Values.Controls.Add(Me.tboSerialNumber, 1, 1)
        Me.tlp_Values.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp_Values.Name = "tlp_Values"
        Me.tlp_Values.RowCount = 2
        '
        'lbl_Caption_tbo_ModuleName
        '
        Me.lbl_Caption_tbo_ModuleName.AutoSize = True
        Me.lbl_Caption_tbo_ModuleName.Name = "lbl_Caption_tbo_ModuleName"
        Me.lbl_Caption_tbo_ModuleName.Text = "Module name"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Width = 150
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        '
        'lbl_Caption_tboSerialNumber
        '
        Me.lbl_Caption_tboSerialNumber.AutoSize = True
        Me.lbl_Caption_tboSerialNumber.Name = "lbl_Caption_tboSerialNumber"
        Me.lbl_Caption_tboSerialNumber.Text = "Serial number"
        '
        'tboSerialNumber
        '
        Me.tboSerialNumber.Width = 150
        Me.tboSerialNumber.Name = "tboSerialNumber"
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.Dock = System.Windows.Forms.DockStyle.Right
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.Width = 300
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Dock = System.Windows.Forms.DockStyle.Top
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Text = "Add configuration to parameters"
        '
        'frm_ACM_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(700, 300)
        Me.Controls.Add(Me.tlp_Values)
        Me.Controls.Add(Me.InterlocklistControl)
        Me.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.Name = "frm_ACM_7_0"
        Me.ShowInTaskbar = False
        Me.Text = "ACM 7.0"
        Me.tlp_Values.ResumeLayout(False)
        Me.tlp_Values.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlp_Values As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Caption_tbo_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tboSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Caption_tboSerialNumber As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
End Class
End Namespace
