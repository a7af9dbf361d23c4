Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_QR_CodeGen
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
        Me.rtf_Text2code = New System.Windows.Forms.RichTextBox()
        Me.btn_print = New System.Windows.Forms.Button()
        Me.ttp_QR_Gen = New System.Windows.Forms.ToolTip(Me.components)
        Me.rtf_Text2Show = New System.Windows.Forms.RichTextBox()
        Me.pbo_QR_Code = New System.Windows.Forms.PictureBox()
        Me.pdg_PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.pdt_PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.btn_copy = New System.Windows.Forms.Button()
        Me.lbl_Text2Display = New System.Windows.Forms.Label()
        Me.lbl_text2Code = New System.Windows.Forms.Label()
        CType(Me.pbo_QR_Code, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rtf_Text2code
        '
        Me.rtf_Text2code.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtf_Text2code.Location = New System.Drawing.Point(293, 98)
        Me.rtf_Text2code.Margin = New System.Windows.Forms.Padding(0)
        Me.rtf_Text2code.Name = "rtf_Text2code"
        Me.rtf_Text2code.Size = New System.Drawing.Size(200, 96)
        Me.rtf_Text2code.TabIndex = 1
        Me.rtf_Text2code.Text = ""
        '
        'btn_print
        '
        Me.btn_print.Location = New System.Drawing.Point(415, 208)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(75, 23)
        Me.btn_print.TabIndex = 3
        Me.btn_print.Text = "Print"
        Me.btn_print.UseVisualStyleBackColor = True
        '
        'rtf_Text2Show
        '
        Me.rtf_Text2Show.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtf_Text2Show.Location = New System.Drawing.Point(10, 98)
        Me.rtf_Text2Show.Margin = New System.Windows.Forms.Padding(0)
        Me.rtf_Text2Show.Name = "rtf_Text2Show"
        Me.rtf_Text2Show.Size = New System.Drawing.Size(191, 96)
        Me.rtf_Text2Show.TabIndex = 4
        Me.rtf_Text2Show.Text = ""
        '
        'pbo_QR_Code
        '
        Me.pbo_QR_Code.BackColor = System.Drawing.Color.White
        Me.pbo_QR_Code.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbo_QR_Code.Location = New System.Drawing.Point(10, 13)
        Me.pbo_QR_Code.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.pbo_QR_Code.Name = "pbo_QR_Code"
        Me.pbo_QR_Code.Size = New System.Drawing.Size(94, 45)
        Me.pbo_QR_Code.TabIndex = 5
        Me.pbo_QR_Code.TabStop = False
        '
        'pdg_PrintDialog
        '
        Me.pdg_PrintDialog.UseEXDialog = True
        '
        'pdt_PrintDocument
        '
        '
        'btn_copy
        '
        Me.btn_copy.Location = New System.Drawing.Point(209, 131)
        Me.btn_copy.Name = "btn_copy"
        Me.btn_copy.Size = New System.Drawing.Size(73, 23)
        Me.btn_copy.TabIndex = 7
        Me.btn_copy.Text = "-- Copy -->"
        Me.btn_copy.UseVisualStyleBackColor = True
        '
        'lbl_Text2Display
        '
        Me.lbl_Text2Display.AutoSize = True
        Me.lbl_Text2Display.Location = New System.Drawing.Point(10, 82)
        Me.lbl_Text2Display.Name = "lbl_Text2Display"
        Me.lbl_Text2Display.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Text2Display.TabIndex = 8
        Me.lbl_Text2Display.Text = "Text to display"
        '
        'lbl_text2Code
        '
        Me.lbl_text2Code.AutoSize = True
        Me.lbl_text2Code.Location = New System.Drawing.Point(290, 82)
        Me.lbl_text2Code.Name = "lbl_text2Code"
        Me.lbl_text2Code.Size = New System.Drawing.Size(67, 13)
        Me.lbl_text2Code.TabIndex = 9
        Me.lbl_text2Code.Text = "Text to code"
        '
        'frm_QR_CodeGen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 244)
        Me.Controls.Add(Me.lbl_text2Code)
        Me.Controls.Add(Me.lbl_Text2Display)
        Me.Controls.Add(Me.btn_copy)
        Me.Controls.Add(Me.pbo_QR_Code)
        Me.Controls.Add(Me.rtf_Text2Show)
        Me.Controls.Add(Me.btn_print)
        Me.Controls.Add(Me.rtf_Text2code)
        Me.Name = "frm_QR_CodeGen"
        Me.Text = "frm_QR_CodeGen"
        CType(Me.pbo_QR_Code, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rtf_Text2code As System.Windows.Forms.RichTextBox
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents ttp_QR_Gen As System.Windows.Forms.ToolTip
    Friend WithEvents rtf_Text2Show As System.Windows.Forms.RichTextBox
    Friend WithEvents pbo_QR_Code As System.Windows.Forms.PictureBox
    Friend WithEvents pdg_PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents pdt_PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents btn_copy As System.Windows.Forms.Button
    Friend WithEvents lbl_Text2Display As System.Windows.Forms.Label
    Friend WithEvents lbl_text2Code As System.Windows.Forms.Label
End Class
End Namespace
