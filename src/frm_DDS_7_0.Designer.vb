Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_DDS_7_0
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
        Me.lbl_DDS_Dummy1 = New System.Windows.Forms.Label()
        Me.lbl_DDS_Dummy2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_DDS_Dummy1
        '
        Me.lbl_DDS_Dummy1.Location = New System.Drawing.Point(-2, 29)
        Me.lbl_DDS_Dummy1.Name = "lbl_DDS_Dummy1"
        Me.lbl_DDS_Dummy1.Size = New System.Drawing.Size(394, 22)
        Me.lbl_DDS_Dummy1.TabIndex = 0
        Me.lbl_DDS_Dummy1.Text = "DDS (Dose Delivery System) form is a dummy"
        Me.lbl_DDS_Dummy1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DDS_Dummy2
        '
        Me.lbl_DDS_Dummy2.Location = New System.Drawing.Point(-2, 51)
        Me.lbl_DDS_Dummy2.Name = "lbl_DDS_Dummy2"
        Me.lbl_DDS_Dummy2.Size = New System.Drawing.Size(394, 21)
        Me.lbl_DDS_Dummy2.TabIndex = 0
        Me.lbl_DDS_Dummy2.Text = "without any function."
        Me.lbl_DDS_Dummy2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_DDS_7_0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(391, 95)
        Me.Controls.Add(Me.lbl_DDS_Dummy2)
        Me.Controls.Add(Me.lbl_DDS_Dummy1)
        Me.Name = "frm_DDS"
        Me.ShowInTaskbar = False
        Me.Text = "frm_DDS"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_DDS_Dummy1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DDS_Dummy2 As System.Windows.Forms.Label
End Class
End Namespace
