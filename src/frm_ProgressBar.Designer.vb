Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ProgressBar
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_Text = New System.Windows.Forms.Label()
        Me.pgb_Progress = New Power_Config_Advanced.MyOwnProgressBar()
        Me.lbl_ElementNameOrText = New System.Windows.Forms.Label()
        Me.tmr_Progress = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lbl_Text
        '
        Me.lbl_Text.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Text.Name = "lbl_Text"
        Me.lbl_Text.Size = New System.Drawing.Size(410, 20)
        Me.lbl_Text.TabIndex = 0
        Me.lbl_Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pgb_Progress
        '
        Me.pgb_Progress.Location = New System.Drawing.Point(12, 34)
        Me.pgb_Progress.Name = "pgb_Progress"
        Me.pgb_Progress.Size = New System.Drawing.Size(410, 23)
        Me.pgb_Progress.TabIndex = 1
        '
        'lbl_ElementNameOrText
        '
        Me.lbl_ElementNameOrText.Location = New System.Drawing.Point(12, 62)
        Me.lbl_ElementNameOrText.Name = "lbl_ElementNameOrText"
        Me.lbl_ElementNameOrText.Size = New System.Drawing.Size(410, 20)
        Me.lbl_ElementNameOrText.TabIndex = 2
        Me.lbl_ElementNameOrText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmr_Progress
        '
        Me.tmr_Progress.Interval = 100
        '
        'frm_ProgressBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 91)
        Me.Controls.Add(Me.lbl_ElementNameOrText)
        Me.Controls.Add(Me.pgb_Progress)
        Me.Controls.Add(Me.lbl_Text)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ProgressBar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Power Config Advanced"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Text As System.Windows.Forms.Label
    Friend WithEvents pgb_Progress As Power_Config_Advanced.MyOwnProgressBar
    Friend WithEvents lbl_ElementNameOrText As System.Windows.Forms.Label
    Friend WithEvents tmr_Progress As System.Windows.Forms.Timer
End Class
End Namespace
