Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Settings
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.chk_AutoSaveConfigurationFile = New System.Windows.Forms.CheckBox()
        Me.tbo_AutoSaveConfigurationFileTimeInMinutes = New System.Windows.Forms.TextBox()
        Me.lbl_AutoSaveConfigurationFile_Minutes = New System.Windows.Forms.Label()
        Me.lbl_AutoSaveConfigurationFile_Note = New System.Windows.Forms.Label()
        Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters = New System.Windows.Forms.CheckBox()
        Me.lbl_Divider1Settings = New System.Windows.Forms.Label()
        Me.lbl_Divider2Settings = New System.Windows.Forms.Label()
        Me.chk_IgnoreConfigVerification = New System.Windows.Forms.CheckBox()
        Me.chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn = New System.Windows.Forms.CheckBox()
        Me.lbl_Divider3Settings = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk_EnReadButtons = New System.Windows.Forms.CheckBox()
        Me.lbl_Divider4Settings = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'chk_AutoSaveConfigurationFile
        '
        Me.chk_AutoSaveConfigurationFile.AutoSize = True
        Me.chk_AutoSaveConfigurationFile.Enabled = False
        Me.chk_AutoSaveConfigurationFile.Location = New System.Drawing.Point(12, 12)
        Me.chk_AutoSaveConfigurationFile.Name = "chk_AutoSaveConfigurationFile"
        Me.chk_AutoSaveConfigurationFile.Size = New System.Drawing.Size(224, 17)
        Me.chk_AutoSaveConfigurationFile.TabIndex = 1
        Me.chk_AutoSaveConfigurationFile.Text = "Save configuration file automatically every"
        Me.chk_AutoSaveConfigurationFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.chk_AutoSaveConfigurationFile, "If a configuration file is opened, it is automatically saved in the set time inte" & _
        "rval.")
        Me.chk_AutoSaveConfigurationFile.UseVisualStyleBackColor = True
        '
        'tbo_AutoSaveConfigurationFileTimeInMinutes
        '
        Me.tbo_AutoSaveConfigurationFileTimeInMinutes.Enabled = False
        Me.tbo_AutoSaveConfigurationFileTimeInMinutes.Location = New System.Drawing.Point(28, 35)
        Me.tbo_AutoSaveConfigurationFileTimeInMinutes.Name = "tbo_AutoSaveConfigurationFileTimeInMinutes"
        Me.tbo_AutoSaveConfigurationFileTimeInMinutes.Size = New System.Drawing.Size(58, 20)
        Me.tbo_AutoSaveConfigurationFileTimeInMinutes.TabIndex = 2
        '
        'lbl_AutoSaveConfigurationFile_Minutes
        '
        Me.lbl_AutoSaveConfigurationFile_Minutes.AutoSize = True
        Me.lbl_AutoSaveConfigurationFile_Minutes.Location = New System.Drawing.Point(92, 38)
        Me.lbl_AutoSaveConfigurationFile_Minutes.Name = "lbl_AutoSaveConfigurationFile_Minutes"
        Me.lbl_AutoSaveConfigurationFile_Minutes.Size = New System.Drawing.Size(52, 13)
        Me.lbl_AutoSaveConfigurationFile_Minutes.TabIndex = 3
        Me.lbl_AutoSaveConfigurationFile_Minutes.Text = "minute(s)."
        '
        'lbl_AutoSaveConfigurationFile_Note
        '
        Me.lbl_AutoSaveConfigurationFile_Note.AutoSize = True
        Me.lbl_AutoSaveConfigurationFile_Note.Location = New System.Drawing.Point(25, 58)
        Me.lbl_AutoSaveConfigurationFile_Note.Name = "lbl_AutoSaveConfigurationFile_Note"
        Me.lbl_AutoSaveConfigurationFile_Note.Size = New System.Drawing.Size(230, 13)
        Me.lbl_AutoSaveConfigurationFile_Note.TabIndex = 3
        Me.lbl_AutoSaveConfigurationFile_Note.Text = "Note: Time must be between 1 and 60 minutes."
        '
        'chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters
        '
        Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.Checked = True
        Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.Location = New System.Drawing.Point(12, 84)
        Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.Name = "chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters"
        Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.Size = New System.Drawing.Size(224, 41)
        Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.TabIndex = 1
        Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.Text = "Program interlock texts automatically together with the parameters."
        Me.ToolTip.SetToolTip(Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters, "If parameters are written to device flash, the interlock texts are automatically " & _
        "programmed as well. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "With this option you can deactivat" & _
        "e the automatic programming of the interlock texts.")
        Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.UseVisualStyleBackColor = True
        '
        'lbl_Divider1Settings
        '
        Me.lbl_Divider1Settings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Divider1Settings.Location = New System.Drawing.Point(2, 80)
        Me.lbl_Divider1Settings.Name = "lbl_Divider1Settings"
        Me.lbl_Divider1Settings.Size = New System.Drawing.Size(250, 1)
        Me.lbl_Divider1Settings.TabIndex = 4
        '
        'lbl_Divider2Settings
        '
        Me.lbl_Divider2Settings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Divider2Settings.Location = New System.Drawing.Point(2, 130)
        Me.lbl_Divider2Settings.Name = "lbl_Divider2Settings"
        Me.lbl_Divider2Settings.Size = New System.Drawing.Size(250, 1)
        Me.lbl_Divider2Settings.TabIndex = 5
        '
        'chk_IgnoreConfigVerification
        '
        Me.chk_IgnoreConfigVerification.AutoSize = True
        Me.chk_IgnoreConfigVerification.Location = New System.Drawing.Point(12, 148)
        Me.chk_IgnoreConfigVerification.Name = "chk_IgnoreConfigVerification"
        Me.chk_IgnoreConfigVerification.Size = New System.Drawing.Size(144, 17)
        Me.chk_IgnoreConfigVerification.TabIndex = 285
        Me.chk_IgnoreConfigVerification.Text = "Ignore Config Verification"
        Me.ToolTip.SetToolTip(Me.chk_IgnoreConfigVerification, "If there are ambiguities in the device parameterization, it is not allowed to sen" & _
        "d these parameters to the device. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "With this option, paramet" & _
        "ers (at your own risk!) can be sent to the device.")
        Me.chk_IgnoreConfigVerification.UseVisualStyleBackColor = True
        '
        'chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn
        '
        Me.chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.Location = New System.Drawing.Point(12, 186)
        Me.chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.Name = "chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn"
        Me.chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.Size = New System.Drawing.Size(224, 35)
        Me.chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.TabIndex = 286
        Me.chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.Text = "Enable parameter sending even though device is switched on"
        Me.ToolTip.SetToolTip(Me.chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn, "If a device is switched on it is not allowed to send parameters." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This opti" & _
        "on allows you to send parameters to the device even when it is turned on." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "At your own" & _
        " risk!")
        Me.chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.UseVisualStyleBackColor = True
        '
        'lbl_Divider3Settings
        '
        Me.lbl_Divider3Settings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Divider3Settings.Location = New System.Drawing.Point(2, 180)
        Me.lbl_Divider3Settings.Name = "lbl_Divider3Settings"
        Me.lbl_Divider3Settings.Size = New System.Drawing.Size(250, 1)
        Me.lbl_Divider3Settings.TabIndex = 287
        '
        'chk_EnReadButtons
        '
        Me.chk_EnReadButtons.Location = New System.Drawing.Point(12, 236)
        Me.chk_EnReadButtons.Name = "chk_EnReadButtons"
        Me.chk_EnReadButtons.Size = New System.Drawing.Size(224, 21)
        Me.chk_EnReadButtons.TabIndex = 289
        Me.chk_EnReadButtons.Text = "Enable Rd param. buttons"
        Me.ToolTip.SetToolTip(Me.chk_EnReadButtons, "For debug only")
        Me.chk_EnReadButtons.UseVisualStyleBackColor = True
        '
        'lbl_Divider4Settings
        '
        Me.lbl_Divider4Settings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Divider4Settings.Location = New System.Drawing.Point(2, 224)
        Me.lbl_Divider4Settings.Name = "lbl_Divider4Settings"
        Me.lbl_Divider4Settings.Size = New System.Drawing.Size(255, 1)
        Me.lbl_Divider4Settings.TabIndex = 288
        '
        'frm_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(254, 263)
        Me.Controls.Add(Me.chk_EnReadButtons)
        Me.Controls.Add(Me.lbl_Divider4Settings)
        Me.Controls.Add(Me.lbl_Divider3Settings)
        Me.Controls.Add(Me.chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn)
        Me.Controls.Add(Me.chk_IgnoreConfigVerification)
        Me.Controls.Add(Me.lbl_Divider2Settings)
        Me.Controls.Add(Me.lbl_Divider1Settings)
        Me.Controls.Add(Me.lbl_AutoSaveConfigurationFile_Note)
        Me.Controls.Add(Me.lbl_AutoSaveConfigurationFile_Minutes)
        Me.Controls.Add(Me.tbo_AutoSaveConfigurationFileTimeInMinutes)
        Me.Controls.Add(Me.chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters)
        Me.Controls.Add(Me.chk_AutoSaveConfigurationFile)
        Me.Name = "frm_Settings"
        Me.Text = "Program settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chk_AutoSaveConfigurationFile As System.Windows.Forms.CheckBox
    Friend WithEvents tbo_AutoSaveConfigurationFileTimeInMinutes As System.Windows.Forms.TextBox
    Friend WithEvents lbl_AutoSaveConfigurationFile_Minutes As System.Windows.Forms.Label
    Friend WithEvents lbl_AutoSaveConfigurationFile_Note As System.Windows.Forms.Label
    Friend WithEvents chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Divider1Settings As System.Windows.Forms.Label
    Friend WithEvents lbl_Divider2Settings As System.Windows.Forms.Label
    Friend WithEvents chk_IgnoreConfigVerification As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Divider3Settings As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_Divider4Settings As System.Windows.Forms.Label
    Friend WithEvents chk_EnReadButtons As System.Windows.Forms.CheckBox
End Class
End Namespace
