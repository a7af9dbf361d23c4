Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AcceptanceTest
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
        Me.components = New System.ComponentModel.Container
        Me.lbo_TestCases = New System.Windows.Forms.ListBox
        Me.tbo_Comments = New System.Windows.Forms.TextBox
        Me.tbo_MeasuredValue = New System.Windows.Forms.TextBox
        Me.gbo_TestResultsRDOs = New System.Windows.Forms.GroupBox
        Me.rdo_Postponed = New System.Windows.Forms.RadioButton
        Me.rdo_Skip = New System.Windows.Forms.RadioButton
        Me.rdo_Failed = New System.Windows.Forms.RadioButton
        Me.rdo_OK_Check = New System.Windows.Forms.RadioButton
        Me.Timer300ms = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_ExpectedValueDesc = New System.Windows.Forms.Label
        Me.lbl_ToleranceDesc = New System.Windows.Forms.Label
        Me.lbl_MeasuredValueDesc = New System.Windows.Forms.Label
        Me.ttp_AcceptanceTest = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_GroupDesc = New System.Windows.Forms.Label
        Me.lbl_TitleDesc = New System.Windows.Forms.Label
        Me.lbl_StatusDesc = New System.Windows.Forms.Label
        Me.lbl_ModeDesc = New System.Windows.Forms.Label
        Me.lbl_Mode = New System.Windows.Forms.Label
        Me.lbl_Group = New System.Windows.Forms.Label
        Me.lbl_Title = New System.Windows.Forms.Label
        Me.lbl_Status = New System.Windows.Forms.Label
        Me.lbl_ExpectedValue = New System.Windows.Forms.Label
        Me.lbl_ExpectedValueUnit = New System.Windows.Forms.Label
        Me.lbl_Tolerance = New System.Windows.Forms.Label
        Me.lbl_MeasuredValueUnit = New System.Windows.Forms.Label
        Me.lbl_Requirement = New System.Windows.Forms.Label
        Me.lbl_RequirementDesc = New System.Windows.Forms.Label
        Me.lbl_TestCaseNrDesc = New System.Windows.Forms.Label
        Me.lbl_TestCaseNr = New System.Windows.Forms.Label
        Me.lbl_TestCases = New System.Windows.Forms.Label
        Me.lbl_UserInfo = New System.Windows.Forms.Label
        Me.lblUserInfoDesc = New System.Windows.Forms.Label
        Me.tbo_Description = New System.Windows.Forms.TextBox
        Me.chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest = New System.Windows.Forms.CheckBox
        Me.lbl_Status_Raw = New System.Windows.Forms.Label
        Me.lbl_SkippedColor = New System.Windows.Forms.Label
        Me.lbl_FailedColor = New System.Windows.Forms.Label
        Me.lbl_SuccessfulColor = New System.Windows.Forms.Label
        Me.lbl_NotTestedColor = New System.Windows.Forms.Label
        Me.lbl_ColorCodes = New System.Windows.Forms.Label
        Me.gbo_TestResultsRDOs.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbo_TestCases
        '
        Me.lbo_TestCases.BackColor = System.Drawing.SystemColors.Window
        Me.lbo_TestCases.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lbo_TestCases.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbo_TestCases.Location = New System.Drawing.Point(3, 31)
        Me.lbo_TestCases.Name = "lbo_TestCases"
        Me.lbo_TestCases.Size = New System.Drawing.Size(456, 485)
        Me.lbo_TestCases.TabIndex = 0
        '
        'tbo_Comments
        '
        Me.tbo_Comments.BackColor = System.Drawing.SystemColors.Window
        Me.tbo_Comments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_Comments.Location = New System.Drawing.Point(465, 395)
        Me.tbo_Comments.Multiline = True
        Me.tbo_Comments.Name = "tbo_Comments"
        Me.tbo_Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbo_Comments.Size = New System.Drawing.Size(433, 64)
        Me.tbo_Comments.TabIndex = 7
        '
        'tbo_MeasuredValue
        '
        Me.tbo_MeasuredValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_MeasuredValue.Location = New System.Drawing.Point(734, 359)
        Me.tbo_MeasuredValue.Multiline = True
        Me.tbo_MeasuredValue.Name = "tbo_MeasuredValue"
        Me.tbo_MeasuredValue.Size = New System.Drawing.Size(128, 29)
        Me.tbo_MeasuredValue.TabIndex = 6
        '
        'gbo_TestResultsRDOs
        '
        Me.gbo_TestResultsRDOs.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gbo_TestResultsRDOs.Controls.Add(Me.rdo_Postponed)
        Me.gbo_TestResultsRDOs.Controls.Add(Me.rdo_Skip)
        Me.gbo_TestResultsRDOs.Controls.Add(Me.rdo_Failed)
        Me.gbo_TestResultsRDOs.Controls.Add(Me.rdo_OK_Check)
        Me.gbo_TestResultsRDOs.Location = New System.Drawing.Point(465, 465)
        Me.gbo_TestResultsRDOs.Name = "gbo_TestResultsRDOs"
        Me.gbo_TestResultsRDOs.Size = New System.Drawing.Size(433, 32)
        Me.gbo_TestResultsRDOs.TabIndex = 5
        Me.gbo_TestResultsRDOs.TabStop = False
        '
        'rdo_Postponed
        '
        Me.rdo_Postponed.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdo_Postponed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdo_Postponed.Location = New System.Drawing.Point(231, 0)
        Me.rdo_Postponed.Name = "rdo_Postponed"
        Me.rdo_Postponed.Size = New System.Drawing.Size(83, 32)
        Me.rdo_Postponed.TabIndex = 11
        Me.rdo_Postponed.TabStop = True
        Me.rdo_Postponed.Text = "Postpone"
        Me.rdo_Postponed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdo_Postponed.UseVisualStyleBackColor = True
        '
        'rdo_Skip
        '
        Me.rdo_Skip.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdo_Skip.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdo_Skip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdo_Skip.Location = New System.Drawing.Point(347, 0)
        Me.rdo_Skip.Name = "rdo_Skip"
        Me.rdo_Skip.Size = New System.Drawing.Size(83, 32)
        Me.rdo_Skip.TabIndex = 9
        Me.rdo_Skip.TabStop = True
        Me.rdo_Skip.Text = "Skip"
        Me.rdo_Skip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdo_Skip.UseVisualStyleBackColor = True
        '
        'rdo_Failed
        '
        Me.rdo_Failed.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdo_Failed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdo_Failed.Location = New System.Drawing.Point(113, 0)
        Me.rdo_Failed.Name = "rdo_Failed"
        Me.rdo_Failed.Size = New System.Drawing.Size(83, 32)
        Me.rdo_Failed.TabIndex = 10
        Me.rdo_Failed.TabStop = True
        Me.rdo_Failed.Text = "Failed"
        Me.rdo_Failed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdo_Failed.UseVisualStyleBackColor = True
        '
        'rdo_OK_Check
        '
        Me.rdo_OK_Check.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdo_OK_Check.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdo_OK_Check.Location = New System.Drawing.Point(0, 0)
        Me.rdo_OK_Check.Name = "rdo_OK_Check"
        Me.rdo_OK_Check.Size = New System.Drawing.Size(83, 32)
        Me.rdo_OK_Check.TabIndex = 8
        Me.rdo_OK_Check.TabStop = True
        Me.rdo_OK_Check.Text = "OK/Check"
        Me.rdo_OK_Check.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdo_OK_Check.UseVisualStyleBackColor = True
        '
        'lbl_ExpectedValueDesc
        '
        Me.lbl_ExpectedValueDesc.AutoSize = True
        Me.lbl_ExpectedValueDesc.Location = New System.Drawing.Point(463, 340)
        Me.lbl_ExpectedValueDesc.Name = "lbl_ExpectedValueDesc"
        Me.lbl_ExpectedValueDesc.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ExpectedValueDesc.TabIndex = 18
        Me.lbl_ExpectedValueDesc.Text = "Expected Value"
        '
        'lbl_ToleranceDesc
        '
        Me.lbl_ToleranceDesc.AutoSize = True
        Me.lbl_ToleranceDesc.Location = New System.Drawing.Point(620, 340)
        Me.lbl_ToleranceDesc.Name = "lbl_ToleranceDesc"
        Me.lbl_ToleranceDesc.Size = New System.Drawing.Size(55, 13)
        Me.lbl_ToleranceDesc.TabIndex = 19
        Me.lbl_ToleranceDesc.Text = "Tolerance"
        '
        'lbl_MeasuredValueDesc
        '
        Me.lbl_MeasuredValueDesc.AutoSize = True
        Me.lbl_MeasuredValueDesc.Location = New System.Drawing.Point(731, 340)
        Me.lbl_MeasuredValueDesc.Name = "lbl_MeasuredValueDesc"
        Me.lbl_MeasuredValueDesc.Size = New System.Drawing.Size(84, 13)
        Me.lbl_MeasuredValueDesc.TabIndex = 20
        Me.lbl_MeasuredValueDesc.Text = "Measured Value"
        '
        'lbl_GroupDesc
        '
        Me.lbl_GroupDesc.AutoSize = True
        Me.lbl_GroupDesc.Location = New System.Drawing.Point(463, 57)
        Me.lbl_GroupDesc.Name = "lbl_GroupDesc"
        Me.lbl_GroupDesc.Size = New System.Drawing.Size(36, 13)
        Me.lbl_GroupDesc.TabIndex = 18
        Me.lbl_GroupDesc.Text = "Group"
        '
        'lbl_TitleDesc
        '
        Me.lbl_TitleDesc.AutoSize = True
        Me.lbl_TitleDesc.Location = New System.Drawing.Point(462, 79)
        Me.lbl_TitleDesc.Name = "lbl_TitleDesc"
        Me.lbl_TitleDesc.Size = New System.Drawing.Size(27, 13)
        Me.lbl_TitleDesc.TabIndex = 18
        Me.lbl_TitleDesc.Text = "Title"
        '
        'lbl_StatusDesc
        '
        Me.lbl_StatusDesc.AutoSize = True
        Me.lbl_StatusDesc.Location = New System.Drawing.Point(462, 101)
        Me.lbl_StatusDesc.Name = "lbl_StatusDesc"
        Me.lbl_StatusDesc.Size = New System.Drawing.Size(37, 13)
        Me.lbl_StatusDesc.TabIndex = 18
        Me.lbl_StatusDesc.Text = "Status"
        '
        'lbl_ModeDesc
        '
        Me.lbl_ModeDesc.AutoSize = True
        Me.lbl_ModeDesc.Location = New System.Drawing.Point(462, 123)
        Me.lbl_ModeDesc.Name = "lbl_ModeDesc"
        Me.lbl_ModeDesc.Size = New System.Drawing.Size(34, 13)
        Me.lbl_ModeDesc.TabIndex = 18
        Me.lbl_ModeDesc.Text = "Mode"
        '
        'lbl_Mode
        '
        Me.lbl_Mode.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Mode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Mode.Location = New System.Drawing.Point(535, 119)
        Me.lbl_Mode.Name = "lbl_Mode"
        Me.lbl_Mode.Size = New System.Drawing.Size(363, 20)
        Me.lbl_Mode.TabIndex = 18
        Me.lbl_Mode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Group
        '
        Me.lbl_Group.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Group.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Group.Location = New System.Drawing.Point(535, 53)
        Me.lbl_Group.Name = "lbl_Group"
        Me.lbl_Group.Size = New System.Drawing.Size(363, 20)
        Me.lbl_Group.TabIndex = 18
        Me.lbl_Group.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Title
        '
        Me.lbl_Title.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Title.Location = New System.Drawing.Point(535, 75)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(363, 20)
        Me.lbl_Title.TabIndex = 18
        Me.lbl_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Status
        '
        Me.lbl_Status.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Status.Location = New System.Drawing.Point(535, 97)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(312, 20)
        Me.lbl_Status.TabIndex = 18
        Me.lbl_Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ExpectedValue
        '
        Me.lbl_ExpectedValue.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ExpectedValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExpectedValue.Location = New System.Drawing.Point(465, 359)
        Me.lbl_ExpectedValue.Name = "lbl_ExpectedValue"
        Me.lbl_ExpectedValue.Size = New System.Drawing.Size(96, 29)
        Me.lbl_ExpectedValue.TabIndex = 18
        '
        'lbl_ExpectedValueUnit
        '
        Me.lbl_ExpectedValueUnit.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_ExpectedValueUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExpectedValueUnit.Location = New System.Drawing.Point(567, 359)
        Me.lbl_ExpectedValueUnit.Name = "lbl_ExpectedValueUnit"
        Me.lbl_ExpectedValueUnit.Size = New System.Drawing.Size(30, 29)
        Me.lbl_ExpectedValueUnit.TabIndex = 18
        '
        'lbl_Tolerance
        '
        Me.lbl_Tolerance.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Tolerance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Tolerance.Location = New System.Drawing.Point(623, 359)
        Me.lbl_Tolerance.Name = "lbl_Tolerance"
        Me.lbl_Tolerance.Size = New System.Drawing.Size(96, 29)
        Me.lbl_Tolerance.TabIndex = 18
        '
        'lbl_MeasuredValueUnit
        '
        Me.lbl_MeasuredValueUnit.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_MeasuredValueUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_MeasuredValueUnit.Location = New System.Drawing.Point(868, 359)
        Me.lbl_MeasuredValueUnit.Name = "lbl_MeasuredValueUnit"
        Me.lbl_MeasuredValueUnit.Size = New System.Drawing.Size(30, 29)
        Me.lbl_MeasuredValueUnit.TabIndex = 18
        '
        'lbl_Requirement
        '
        Me.lbl_Requirement.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Requirement.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Requirement.Location = New System.Drawing.Point(535, 141)
        Me.lbl_Requirement.Name = "lbl_Requirement"
        Me.lbl_Requirement.Size = New System.Drawing.Size(363, 20)
        Me.lbl_Requirement.TabIndex = 18
        Me.lbl_Requirement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_RequirementDesc
        '
        Me.lbl_RequirementDesc.AutoSize = True
        Me.lbl_RequirementDesc.Location = New System.Drawing.Point(462, 145)
        Me.lbl_RequirementDesc.Name = "lbl_RequirementDesc"
        Me.lbl_RequirementDesc.Size = New System.Drawing.Size(67, 13)
        Me.lbl_RequirementDesc.TabIndex = 18
        Me.lbl_RequirementDesc.Text = "Requirement"
        '
        'lbl_TestCaseNrDesc
        '
        Me.lbl_TestCaseNrDesc.AutoSize = True
        Me.lbl_TestCaseNrDesc.Location = New System.Drawing.Point(462, 35)
        Me.lbl_TestCaseNrDesc.Name = "lbl_TestCaseNrDesc"
        Me.lbl_TestCaseNrDesc.Size = New System.Drawing.Size(72, 13)
        Me.lbl_TestCaseNrDesc.TabIndex = 18
        Me.lbl_TestCaseNrDesc.Text = "Test Case Nr."
        '
        'lbl_TestCaseNr
        '
        Me.lbl_TestCaseNr.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TestCaseNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TestCaseNr.Location = New System.Drawing.Point(535, 31)
        Me.lbl_TestCaseNr.Name = "lbl_TestCaseNr"
        Me.lbl_TestCaseNr.Size = New System.Drawing.Size(26, 20)
        Me.lbl_TestCaseNr.TabIndex = 18
        Me.lbl_TestCaseNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_TestCases
        '
        Me.lbl_TestCases.AutoSize = True
        Me.lbl_TestCases.Location = New System.Drawing.Point(0, 15)
        Me.lbl_TestCases.Name = "lbl_TestCases"
        Me.lbl_TestCases.Size = New System.Drawing.Size(59, 13)
        Me.lbl_TestCases.TabIndex = 18
        Me.lbl_TestCases.Text = "Test cases"
        '
        'lbl_UserInfo
        '
        Me.lbl_UserInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_UserInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_UserInfo.Location = New System.Drawing.Point(535, 163)
        Me.lbl_UserInfo.Name = "lbl_UserInfo"
        Me.lbl_UserInfo.Size = New System.Drawing.Size(363, 20)
        Me.lbl_UserInfo.TabIndex = 18
        Me.lbl_UserInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUserInfoDesc
        '
        Me.lblUserInfoDesc.AutoSize = True
        Me.lblUserInfoDesc.Location = New System.Drawing.Point(462, 167)
        Me.lblUserInfoDesc.Name = "lblUserInfoDesc"
        Me.lblUserInfoDesc.Size = New System.Drawing.Size(50, 13)
        Me.lblUserInfoDesc.TabIndex = 18
        Me.lblUserInfoDesc.Text = "User Info"
        '
        'tbo_Description
        '
        Me.tbo_Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbo_Description.Location = New System.Drawing.Point(465, 186)
        Me.tbo_Description.Multiline = True
        Me.tbo_Description.Name = "tbo_Description"
        Me.tbo_Description.ReadOnly = True
        Me.tbo_Description.Size = New System.Drawing.Size(433, 151)
        Me.tbo_Description.TabIndex = 21
        '
        'chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest
        '
        Me.chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest.AutoSize = True
        Me.chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest.Location = New System.Drawing.Point(466, 503)
        Me.chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest.Name = "chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest"
        Me.chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest.Size = New System.Drawing.Size(348, 17)
        Me.chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest.TabIndex = 22
        Me.chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest.Text = "Automatically switch to the next Interlock bit during the interlock test."
        Me.chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest.UseVisualStyleBackColor = True
        '
        'lbl_Status_Raw
        '
        Me.lbl_Status_Raw.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Status_Raw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Status_Raw.Location = New System.Drawing.Point(848, 97)
        Me.lbl_Status_Raw.Name = "lbl_Status_Raw"
        Me.lbl_Status_Raw.Size = New System.Drawing.Size(50, 20)
        Me.lbl_Status_Raw.TabIndex = 18
        Me.lbl_Status_Raw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SkippedColor
        '
        Me.lbl_SkippedColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_SkippedColor.Location = New System.Drawing.Point(400, 15)
        Me.lbl_SkippedColor.Name = "lbl_SkippedColor"
        Me.lbl_SkippedColor.Size = New System.Drawing.Size(59, 13)
        Me.lbl_SkippedColor.TabIndex = 23
        Me.lbl_SkippedColor.Text = "Skipped"
        '
        'lbl_FailedColor
        '
        Me.lbl_FailedColor.BackColor = System.Drawing.Color.LightCoral
        Me.lbl_FailedColor.Location = New System.Drawing.Point(335, 15)
        Me.lbl_FailedColor.Name = "lbl_FailedColor"
        Me.lbl_FailedColor.Size = New System.Drawing.Size(59, 13)
        Me.lbl_FailedColor.TabIndex = 23
        Me.lbl_FailedColor.Text = "Failed"
        '
        'lbl_SuccessfulColor
        '
        Me.lbl_SuccessfulColor.BackColor = System.Drawing.Color.LightGreen
        Me.lbl_SuccessfulColor.Location = New System.Drawing.Point(270, 15)
        Me.lbl_SuccessfulColor.Name = "lbl_SuccessfulColor"
        Me.lbl_SuccessfulColor.Size = New System.Drawing.Size(59, 13)
        Me.lbl_SuccessfulColor.TabIndex = 23
        Me.lbl_SuccessfulColor.Text = "Successful"
        '
        'lbl_NotTestedColor
        '
        Me.lbl_NotTestedColor.BackColor = System.Drawing.Color.White
        Me.lbl_NotTestedColor.Location = New System.Drawing.Point(205, 15)
        Me.lbl_NotTestedColor.Name = "lbl_NotTestedColor"
        Me.lbl_NotTestedColor.Size = New System.Drawing.Size(59, 13)
        Me.lbl_NotTestedColor.TabIndex = 23
        Me.lbl_NotTestedColor.Text = "Not tested"
        '
        'lbl_ColorCodes
        '
        Me.lbl_ColorCodes.AutoSize = True
        Me.lbl_ColorCodes.Location = New System.Drawing.Point(134, 15)
        Me.lbl_ColorCodes.Name = "lbl_ColorCodes"
        Me.lbl_ColorCodes.Size = New System.Drawing.Size(66, 13)
        Me.lbl_ColorCodes.TabIndex = 18
        Me.lbl_ColorCodes.Text = "Color codes:"
        '
        'frm_AcceptanceTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(901, 519)
        Me.Controls.Add(Me.lbl_NotTestedColor)
        Me.Controls.Add(Me.lbl_SuccessfulColor)
        Me.Controls.Add(Me.lbl_FailedColor)
        Me.Controls.Add(Me.lbl_SkippedColor)
        Me.Controls.Add(Me.chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest)
        Me.Controls.Add(Me.tbo_Description)
        Me.Controls.Add(Me.lbl_MeasuredValueDesc)
        Me.Controls.Add(Me.lbl_ToleranceDesc)
        Me.Controls.Add(Me.lbl_Status_Raw)
        Me.Controls.Add(Me.lbl_Status)
        Me.Controls.Add(Me.lbl_Title)
        Me.Controls.Add(Me.lbl_TestCaseNr)
        Me.Controls.Add(Me.lbl_Group)
        Me.Controls.Add(Me.lbl_MeasuredValueUnit)
        Me.Controls.Add(Me.lbl_ExpectedValueUnit)
        Me.Controls.Add(Me.lbl_Tolerance)
        Me.Controls.Add(Me.lbl_ExpectedValue)
        Me.Controls.Add(Me.lbl_UserInfo)
        Me.Controls.Add(Me.lbl_Requirement)
        Me.Controls.Add(Me.lbl_Mode)
        Me.Controls.Add(Me.lblUserInfoDesc)
        Me.Controls.Add(Me.lbl_RequirementDesc)
        Me.Controls.Add(Me.lbl_ModeDesc)
        Me.Controls.Add(Me.lbl_StatusDesc)
        Me.Controls.Add(Me.lbl_TitleDesc)
        Me.Controls.Add(Me.lbl_ColorCodes)
        Me.Controls.Add(Me.lbl_TestCases)
        Me.Controls.Add(Me.lbl_TestCaseNrDesc)
        Me.Controls.Add(Me.lbl_GroupDesc)
        Me.Controls.Add(Me.lbl_ExpectedValueDesc)
        Me.Controls.Add(Me.tbo_MeasuredValue)
        Me.Controls.Add(Me.tbo_Comments)
        Me.Controls.Add(Me.lbo_TestCases)
        Me.Controls.Add(Me.gbo_TestResultsRDOs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_AcceptanceTest"
        Me.Text = "PSU Acceptance Test"
        Me.gbo_TestResultsRDOs.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbo_TestCases As System.Windows.Forms.ListBox
    Friend WithEvents tbo_Comments As System.Windows.Forms.TextBox
    Friend WithEvents tbo_MeasuredValue As System.Windows.Forms.TextBox
    Friend WithEvents gbo_TestResultsRDOs As System.Windows.Forms.GroupBox
    Friend WithEvents rdo_Skip As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_Failed As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_OK_Check As System.Windows.Forms.RadioButton
    Friend WithEvents Timer300ms As System.Windows.Forms.Timer
    Friend WithEvents lbl_ExpectedValueDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuredValueDesc As System.Windows.Forms.Label
    Friend WithEvents ttp_AcceptanceTest As System.Windows.Forms.ToolTip
    Friend WithEvents rdo_Postponed As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_GroupDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_TitleDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_ModeDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_Mode As System.Windows.Forms.Label
    Friend WithEvents lbl_Group As System.Windows.Forms.Label
    Friend WithEvents lbl_Title As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_ExpectedValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ExpectedValueUnit As System.Windows.Forms.Label
    Friend WithEvents lbl_Tolerance As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuredValueUnit As System.Windows.Forms.Label
    Friend WithEvents lbl_Requirement As System.Windows.Forms.Label
    Friend WithEvents lbl_RequirementDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_TestCaseNrDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_TestCaseNr As System.Windows.Forms.Label
    Friend WithEvents lbl_TestCases As System.Windows.Forms.Label
    Friend WithEvents lbl_UserInfo As System.Windows.Forms.Label
    Friend WithEvents lblUserInfoDesc As System.Windows.Forms.Label
    Friend WithEvents tbo_Description As System.Windows.Forms.TextBox
    Friend WithEvents chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Status_Raw As System.Windows.Forms.Label
    Friend WithEvents lbl_SkippedColor As System.Windows.Forms.Label
    Friend WithEvents lbl_FailedColor As System.Windows.Forms.Label
    Friend WithEvents lbl_SuccessfulColor As System.Windows.Forms.Label
    Friend WithEvents lbl_NotTestedColor As System.Windows.Forms.Label
    Friend WithEvents lbl_ColorCodes As System.Windows.Forms.Label
End Class
End Namespace
