Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_DecryptXREPFile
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
        Me.btn_ChangeDecrypt = New System.Windows.Forms.Button()
        Me.tbo_DestinationDecrypt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_Decrypt = New System.Windows.Forms.Button()
        Me.tbo_ConfirmPasswordDecrypt = New System.Windows.Forms.TextBox()
        Me.tbo_PasswordDecrypt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btn_BrowseDecrypt = New System.Windows.Forms.Button()
        Me.tbo_FileToDecrypt = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'btn_ChangeDecrypt
        '
        Me.btn_ChangeDecrypt.Enabled = False
        Me.btn_ChangeDecrypt.Location = New System.Drawing.Point(744, 28)
        Me.btn_ChangeDecrypt.Name = "btn_ChangeDecrypt"
        Me.btn_ChangeDecrypt.Size = New System.Drawing.Size(72, 21)
        Me.btn_ChangeDecrypt.TabIndex = 33
        Me.btn_ChangeDecrypt.Text = "Change"
        '
        'tbo_DestinationDecrypt
        '
        Me.tbo_DestinationDecrypt.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_DestinationDecrypt.Location = New System.Drawing.Point(114, 28)
        Me.tbo_DestinationDecrypt.Name = "tbo_DestinationDecrypt"
        Me.tbo_DestinationDecrypt.ReadOnly = True
        Me.tbo_DestinationDecrypt.Size = New System.Drawing.Size(624, 20)
        Me.tbo_DestinationDecrypt.TabIndex = 32
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(18, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "File destination:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Decrypt
        '
        Me.btn_Decrypt.Enabled = False
        Me.btn_Decrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Decrypt.Location = New System.Drawing.Point(744, 68)
        Me.btn_Decrypt.Name = "btn_Decrypt"
        Me.btn_Decrypt.Size = New System.Drawing.Size(72, 32)
        Me.btn_Decrypt.TabIndex = 30
        Me.btn_Decrypt.Text = "Decrypt"
        '
        'tbo_ConfirmPasswordDecrypt
        '
        Me.tbo_ConfirmPasswordDecrypt.Location = New System.Drawing.Point(114, 84)
        Me.tbo_ConfirmPasswordDecrypt.Name = "tbo_ConfirmPasswordDecrypt"
        Me.tbo_ConfirmPasswordDecrypt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbo_ConfirmPasswordDecrypt.Size = New System.Drawing.Size(184, 20)
        Me.tbo_ConfirmPasswordDecrypt.TabIndex = 29
        '
        'tbo_PasswordDecrypt
        '
        Me.tbo_PasswordDecrypt.Location = New System.Drawing.Point(114, 60)
        Me.tbo_PasswordDecrypt.Name = "tbo_PasswordDecrypt"
        Me.tbo_PasswordDecrypt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbo_PasswordDecrypt.Size = New System.Drawing.Size(184, 20)
        Me.tbo_PasswordDecrypt.TabIndex = 28
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(26, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "File to decrypt:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(2, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Confirm password:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(18, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Type password:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_BrowseDecrypt
        '
        Me.btn_BrowseDecrypt.Location = New System.Drawing.Point(744, 4)
        Me.btn_BrowseDecrypt.Name = "btn_BrowseDecrypt"
        Me.btn_BrowseDecrypt.Size = New System.Drawing.Size(72, 21)
        Me.btn_BrowseDecrypt.TabIndex = 24
        Me.btn_BrowseDecrypt.Text = "Browse"
        '
        'tbo_FileToDecrypt
        '
        Me.tbo_FileToDecrypt.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_FileToDecrypt.Location = New System.Drawing.Point(114, 4)
        Me.tbo_FileToDecrypt.Name = "tbo_FileToDecrypt"
        Me.tbo_FileToDecrypt.ReadOnly = True
        Me.tbo_FileToDecrypt.Size = New System.Drawing.Size(624, 20)
        Me.tbo_FileToDecrypt.TabIndex = 23
        Me.tbo_FileToDecrypt.Text = "Click Browse to load file."
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'frm_DecryptXREPFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(820, 117)
        Me.Controls.Add(Me.btn_ChangeDecrypt)
        Me.Controls.Add(Me.tbo_DestinationDecrypt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btn_Decrypt)
        Me.Controls.Add(Me.tbo_ConfirmPasswordDecrypt)
        Me.Controls.Add(Me.tbo_PasswordDecrypt)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btn_BrowseDecrypt)
        Me.Controls.Add(Me.tbo_FileToDecrypt)
        Me.Name = "frm_DecryptXREPFile"
        Me.Text = "Decrypt"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_ChangeDecrypt As System.Windows.Forms.Button
    Friend WithEvents tbo_DestinationDecrypt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btn_Decrypt As System.Windows.Forms.Button
    Friend WithEvents tbo_ConfirmPasswordDecrypt As System.Windows.Forms.TextBox
    Friend WithEvents tbo_PasswordDecrypt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btn_BrowseDecrypt As System.Windows.Forms.Button
    Friend WithEvents tbo_FileToDecrypt As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
End Class
End Namespace
