Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_XTSTEditor
    Inherits System.Windows.Forms.Form

    'Form läuft Dispose auf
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
        Me.btn_AddTestCase = New System.Windows.Forms.Button()
        Me.lbl_Mode = New System.Windows.Forms.Label()
        Me.cbo_Mode = New System.Windows.Forms.ComboBox()
        Me.tbo_Description = New System.Windows.Forms.TextBox()
        Me.lbo_TestCase = New System.Windows.Forms.ListBox()
        Me.lbl_Procedure = New System.Windows.Forms.Label()
        Me.cbo_Procedure = New System.Windows.Forms.ComboBox()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.tbo_Title = New System.Windows.Forms.TextBox()
        Me.lbl_Description = New System.Windows.Forms.Label()
        Me.lbl_Requirement = New System.Windows.Forms.Label()
        Me.cbo_Requirement = New System.Windows.Forms.ComboBox()
        Me.lbl_USINumber = New System.Windows.Forms.Label()
        Me.lbl_InterlockBitNumber = New System.Windows.Forms.Label()
        Me.tbo_InterlockBitNumber = New System.Windows.Forms.TextBox()
        Me.lbl_ExpectedValue = New System.Windows.Forms.Label()
        Me.tbo_ExpectedValue = New System.Windows.Forms.TextBox()
        Me.lbl_MeasuredValueUnit = New System.Windows.Forms.Label()
        Me.tbo_MeasuredValueUnit = New System.Windows.Forms.TextBox()
        Me.lbl_Tolerance = New System.Windows.Forms.Label()
        Me.tbo_Tolerance = New System.Windows.Forms.TextBox()
        Me.btn_RemoveTestCase = New System.Windows.Forms.Button()
        Me.btn_MoveTestCaseUp = New System.Windows.Forms.Button()
        Me.btn_MoveTestCaseDown = New System.Windows.Forms.Button()
        Me.msp_MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewXTSTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadXTSTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveXTSTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsXTSTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_Preview = New System.Windows.Forms.Label()
        Me.btn_SaveChanges = New System.Windows.Forms.Button()
        Me.lbo_TestCaseNr = New System.Windows.Forms.ListBox()
        Me.ttp_TestFileEditor = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_PreviewWindow = New System.Windows.Forms.Label()
        Me.lbl_Group = New System.Windows.Forms.Label()
        Me.cbo_Group = New System.Windows.Forms.ComboBox()
        Me.lbl_ModuleNumber = New System.Windows.Forms.Label()
        Me.cbo_ModuleNumber = New System.Windows.Forms.ComboBox()
        Me.cbo_USINumber = New System.Windows.Forms.ComboBox()
        Me.msp_MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_AddTestCase
        '
        Me.btn_AddTestCase.Location = New System.Drawing.Point(508, 508)
        Me.btn_AddTestCase.Name = "btn_AddTestCase"
        Me.btn_AddTestCase.Size = New System.Drawing.Size(58, 23)
        Me.btn_AddTestCase.TabIndex = 26
        Me.btn_AddTestCase.Text = "Add"
        Me.btn_AddTestCase.UseVisualStyleBackColor = True
        '
        'lbl_Mode
        '
        Me.lbl_Mode.AutoSize = True
        Me.lbl_Mode.Location = New System.Drawing.Point(505, 405)
        Me.lbl_Mode.Name = "lbl_Mode"
        Me.lbl_Mode.Size = New System.Drawing.Size(34, 13)
        Me.lbl_Mode.TabIndex = 0
        Me.lbl_Mode.Text = "Mode"
        '
        'cbo_Mode
        '
        Me.cbo_Mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Mode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Mode.FormattingEnabled = True
        Me.cbo_Mode.Items.AddRange(New Object() {"Manual", "Interlock", "Measure", "Load Picture"})
        Me.cbo_Mode.Location = New System.Drawing.Point(593, 402)
        Me.cbo_Mode.Name = "cbo_Mode"
        Me.cbo_Mode.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Mode.TabIndex = 14
        '
        'tbo_Description
        '
        Me.tbo_Description.Location = New System.Drawing.Point(593, 146)
        Me.tbo_Description.Multiline = True
        Me.tbo_Description.Name = "tbo_Description"
        Me.tbo_Description.Size = New System.Drawing.Size(399, 250)
        Me.tbo_Description.TabIndex = 13
        '
        'lbo_TestCase
        '
        Me.lbo_TestCase.FormattingEnabled = True
        Me.lbo_TestCase.HorizontalScrollbar = True
        Me.lbo_TestCase.Location = New System.Drawing.Point(81, 66)
        Me.lbo_TestCase.Name = "lbo_TestCase"
        Me.lbo_TestCase.Size = New System.Drawing.Size(365, 472)
        Me.lbo_TestCase.TabIndex = 23
        '
        'lbl_Procedure
        '
        Me.lbl_Procedure.AutoSize = True
        Me.lbl_Procedure.Location = New System.Drawing.Point(12, 42)
        Me.lbl_Procedure.Name = "lbl_Procedure"
        Me.lbl_Procedure.Size = New System.Drawing.Size(93, 13)
        Me.lbl_Procedure.TabIndex = 0
        Me.lbl_Procedure.Text = "FAT/SAT/Module"
        '
        'cbo_Procedure
        '
        Me.cbo_Procedure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Procedure.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Procedure.FormattingEnabled = True
        Me.cbo_Procedure.Items.AddRange(New Object() {"FAT", "SAT"})
        Me.cbo_Procedure.Location = New System.Drawing.Point(111, 39)
        Me.cbo_Procedure.Name = "cbo_Procedure"
        Me.cbo_Procedure.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Procedure.TabIndex = 0
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Location = New System.Drawing.Point(505, 120)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(27, 13)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "Title"
        '
        'tbo_Title
        '
        Me.tbo_Title.Location = New System.Drawing.Point(593, 117)
        Me.tbo_Title.Name = "tbo_Title"
        Me.tbo_Title.Size = New System.Drawing.Size(399, 20)
        Me.tbo_Title.TabIndex = 12
        '
        'lbl_Description
        '
        Me.lbl_Description.AutoSize = True
        Me.lbl_Description.Location = New System.Drawing.Point(505, 149)
        Me.lbl_Description.Name = "lbl_Description"
        Me.lbl_Description.Size = New System.Drawing.Size(60, 13)
        Me.lbl_Description.TabIndex = 0
        Me.lbl_Description.Text = "Description"
        '
        'lbl_Requirement
        '
        Me.lbl_Requirement.AutoSize = True
        Me.lbl_Requirement.Location = New System.Drawing.Point(505, 432)
        Me.lbl_Requirement.Name = "lbl_Requirement"
        Me.lbl_Requirement.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Requirement.TabIndex = 0
        Me.lbl_Requirement.Text = "Requirement"
        '
        'cbo_Requirement
        '
        Me.cbo_Requirement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Requirement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Requirement.FormattingEnabled = True
        Me.cbo_Requirement.Items.AddRange(New Object() {"Must", "Optional"})
        Me.cbo_Requirement.Location = New System.Drawing.Point(593, 429)
        Me.cbo_Requirement.Name = "cbo_Requirement"
        Me.cbo_Requirement.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Requirement.TabIndex = 15
        '
        'lbl_USINumber
        '
        Me.lbl_USINumber.AutoSize = True
        Me.lbl_USINumber.Location = New System.Drawing.Point(505, 459)
        Me.lbl_USINumber.Name = "lbl_USINumber"
        Me.lbl_USINumber.Size = New System.Drawing.Size(39, 13)
        Me.lbl_USINumber.TabIndex = 0
        Me.lbl_USINumber.Text = "USI Nr"
        '
        'lbl_InterlockBitNumber
        '
        Me.lbl_InterlockBitNumber.AutoSize = True
        Me.lbl_InterlockBitNumber.Location = New System.Drawing.Point(798, 463)
        Me.lbl_InterlockBitNumber.Name = "lbl_InterlockBitNumber"
        Me.lbl_InterlockBitNumber.Size = New System.Drawing.Size(77, 13)
        Me.lbl_InterlockBitNumber.TabIndex = 0
        Me.lbl_InterlockBitNumber.Text = "Interlock Bit Nr"
        '
        'tbo_InterlockBitNumber
        '
        Me.tbo_InterlockBitNumber.Location = New System.Drawing.Point(881, 459)
        Me.tbo_InterlockBitNumber.Name = "tbo_InterlockBitNumber"
        Me.tbo_InterlockBitNumber.Size = New System.Drawing.Size(70, 20)
        Me.tbo_InterlockBitNumber.TabIndex = 19
        '
        'lbl_ExpectedValue
        '
        Me.lbl_ExpectedValue.AutoSize = True
        Me.lbl_ExpectedValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_ExpectedValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ExpectedValue.Location = New System.Drawing.Point(505, 485)
        Me.lbl_ExpectedValue.Name = "lbl_ExpectedValue"
        Me.lbl_ExpectedValue.Size = New System.Drawing.Size(82, 13)
        Me.lbl_ExpectedValue.TabIndex = 0
        Me.lbl_ExpectedValue.Text = "Expected Value"
        '
        'tbo_ExpectedValue
        '
        Me.tbo_ExpectedValue.Location = New System.Drawing.Point(593, 482)
        Me.tbo_ExpectedValue.Name = "tbo_ExpectedValue"
        Me.tbo_ExpectedValue.Size = New System.Drawing.Size(70, 20)
        Me.tbo_ExpectedValue.TabIndex = 17
        '
        'lbl_MeasuredValueUnit
        '
        Me.lbl_MeasuredValueUnit.AutoSize = True
        Me.lbl_MeasuredValueUnit.Location = New System.Drawing.Point(669, 485)
        Me.lbl_MeasuredValueUnit.Name = "lbl_MeasuredValueUnit"
        Me.lbl_MeasuredValueUnit.Size = New System.Drawing.Size(26, 13)
        Me.lbl_MeasuredValueUnit.TabIndex = 0
        Me.lbl_MeasuredValueUnit.Text = "Unit"
        '
        'tbo_MeasuredValueUnit
        '
        Me.tbo_MeasuredValueUnit.Location = New System.Drawing.Point(714, 482)
        Me.tbo_MeasuredValueUnit.Name = "tbo_MeasuredValueUnit"
        Me.tbo_MeasuredValueUnit.Size = New System.Drawing.Size(70, 20)
        Me.tbo_MeasuredValueUnit.TabIndex = 18
        '
        'lbl_Tolerance
        '
        Me.lbl_Tolerance.AutoSize = True
        Me.lbl_Tolerance.Location = New System.Drawing.Point(798, 485)
        Me.lbl_Tolerance.Name = "lbl_Tolerance"
        Me.lbl_Tolerance.Size = New System.Drawing.Size(55, 13)
        Me.lbl_Tolerance.TabIndex = 0
        Me.lbl_Tolerance.Text = "Tolerance"
        '
        'tbo_Tolerance
        '
        Me.tbo_Tolerance.Location = New System.Drawing.Point(881, 482)
        Me.tbo_Tolerance.Name = "tbo_Tolerance"
        Me.tbo_Tolerance.Size = New System.Drawing.Size(70, 20)
        Me.tbo_Tolerance.TabIndex = 20
        '
        'btn_RemoveTestCase
        '
        Me.btn_RemoveTestCase.Location = New System.Drawing.Point(81, 544)
        Me.btn_RemoveTestCase.Name = "btn_RemoveTestCase"
        Me.btn_RemoveTestCase.Size = New System.Drawing.Size(75, 23)
        Me.btn_RemoveTestCase.TabIndex = 27
        Me.btn_RemoveTestCase.Text = "Remove"
        Me.btn_RemoveTestCase.UseVisualStyleBackColor = True
        '
        'btn_MoveTestCaseUp
        '
        Me.btn_MoveTestCaseUp.Location = New System.Drawing.Point(452, 269)
        Me.btn_MoveTestCaseUp.Name = "btn_MoveTestCaseUp"
        Me.btn_MoveTestCaseUp.Size = New System.Drawing.Size(37, 29)
        Me.btn_MoveTestCaseUp.TabIndex = 24
        Me.btn_MoveTestCaseUp.Text = "Up"
        Me.btn_MoveTestCaseUp.UseVisualStyleBackColor = True
        '
        'btn_MoveTestCaseDown
        '
        Me.btn_MoveTestCaseDown.Location = New System.Drawing.Point(452, 321)
        Me.btn_MoveTestCaseDown.Name = "btn_MoveTestCaseDown"
        Me.btn_MoveTestCaseDown.Size = New System.Drawing.Size(37, 29)
        Me.btn_MoveTestCaseDown.TabIndex = 25
        Me.btn_MoveTestCaseDown.Text = "Dw"
        Me.btn_MoveTestCaseDown.UseVisualStyleBackColor = True
        '
        'msp_MenuStrip
        '
        Me.msp_MenuStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.msp_MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.msp_MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.msp_MenuStrip.Name = "msp_MenuStrip"
        Me.msp_MenuStrip.Size = New System.Drawing.Size(1020, 24)
        Me.msp_MenuStrip.TabIndex = 35
        Me.msp_MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewXTSTFile, Me.LoadXTSTFile, Me.SaveXTSTFile, Me.SaveAsXTSTFile})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewXTSTFile
        '
        Me.NewXTSTFile.Name = "NewXTSTFile"
        Me.NewXTSTFile.Size = New System.Drawing.Size(168, 22)
        Me.NewXTSTFile.Text = "&New .xtst file"
        '
        'LoadXTSTFile
        '
        Me.LoadXTSTFile.Name = "LoadXTSTFile"
        Me.LoadXTSTFile.Size = New System.Drawing.Size(168, 22)
        Me.LoadXTSTFile.Text = "&Load .xtst file"
        '
        'SaveXTSTFile
        '
        Me.SaveXTSTFile.Name = "SaveXTSTFile"
        Me.SaveXTSTFile.Size = New System.Drawing.Size(168, 22)
        Me.SaveXTSTFile.Text = "&Save .xtst file"
        '
        'SaveAsXTSTFile
        '
        Me.SaveAsXTSTFile.Name = "SaveAsXTSTFile"
        Me.SaveAsXTSTFile.Size = New System.Drawing.Size(168, 22)
        Me.SaveAsXTSTFile.Text = "S&ave .xtst file as ..."
        '
        'lbl_Preview
        '
        Me.lbl_Preview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Preview.Location = New System.Drawing.Point(502, 66)
        Me.lbl_Preview.Name = "lbl_Preview"
        Me.lbl_Preview.Size = New System.Drawing.Size(502, 472)
        Me.lbl_Preview.TabIndex = 0
        '
        'btn_SaveChanges
        '
        Me.btn_SaveChanges.Location = New System.Drawing.Point(839, 508)
        Me.btn_SaveChanges.Name = "btn_SaveChanges"
        Me.btn_SaveChanges.Size = New System.Drawing.Size(153, 23)
        Me.btn_SaveChanges.TabIndex = 21
        Me.btn_SaveChanges.Text = "Save changes"
        Me.btn_SaveChanges.UseVisualStyleBackColor = True
        '
        'lbo_TestCaseNr
        '
        Me.lbo_TestCaseNr.FormattingEnabled = True
        Me.lbo_TestCaseNr.Location = New System.Drawing.Point(17, 66)
        Me.lbo_TestCaseNr.Name = "lbo_TestCaseNr"
        Me.lbo_TestCaseNr.Size = New System.Drawing.Size(58, 472)
        Me.lbo_TestCaseNr.TabIndex = 22
        '
        'lbl_PreviewWindow
        '
        Me.lbl_PreviewWindow.AutoSize = True
        Me.lbl_PreviewWindow.Location = New System.Drawing.Point(505, 60)
        Me.lbl_PreviewWindow.Name = "lbl_PreviewWindow"
        Me.lbl_PreviewWindow.Size = New System.Drawing.Size(87, 13)
        Me.lbl_PreviewWindow.TabIndex = 0
        Me.lbl_PreviewWindow.Text = "Preview Window"
        '
        'lbl_Group
        '
        Me.lbl_Group.AutoSize = True
        Me.lbl_Group.Location = New System.Drawing.Point(505, 89)
        Me.lbl_Group.Name = "lbl_Group"
        Me.lbl_Group.Size = New System.Drawing.Size(36, 13)
        Me.lbl_Group.TabIndex = 0
        Me.lbl_Group.Text = "Group"
        '
        'cbo_Group
        '
        Me.cbo_Group.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbo_Group.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbo_Group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Group.FormattingEnabled = True
        Me.cbo_Group.Items.AddRange(New Object() {"Manual", "Interlock", "Measure", "Load Picture"})
        Me.cbo_Group.Location = New System.Drawing.Point(593, 86)
        Me.cbo_Group.Name = "cbo_Group"
        Me.cbo_Group.Size = New System.Drawing.Size(399, 21)
        Me.cbo_Group.TabIndex = 11
        '
        'lbl_ModuleNumber
        '
        Me.lbl_ModuleNumber.AutoSize = True
        Me.lbl_ModuleNumber.Location = New System.Drawing.Point(669, 463)
        Me.lbl_ModuleNumber.Name = "lbl_ModuleNumber"
        Me.lbl_ModuleNumber.Size = New System.Drawing.Size(42, 13)
        Me.lbl_ModuleNumber.TabIndex = 0
        Me.lbl_ModuleNumber.Text = "Mod Nr"
        '
        'cbo_ModuleNumber
        '
        Me.cbo_ModuleNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ModuleNumber.Enabled = False
        Me.cbo_ModuleNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_ModuleNumber.FormattingEnabled = True
        Me.cbo_ModuleNumber.Items.AddRange(New Object() {"0 (MFU)", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cbo_ModuleNumber.Location = New System.Drawing.Point(715, 456)
        Me.cbo_ModuleNumber.Name = "cbo_ModuleNumber"
        Me.cbo_ModuleNumber.Size = New System.Drawing.Size(69, 21)
        Me.cbo_ModuleNumber.TabIndex = 156
        '
        'cbo_USINumber
        '
        Me.cbo_USINumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_USINumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_USINumber.FormattingEnabled = True
        Me.cbo_USINumber.Items.AddRange(New Object() {"0 (MFU)", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cbo_USINumber.Location = New System.Drawing.Point(594, 455)
        Me.cbo_USINumber.Name = "cbo_USINumber"
        Me.cbo_USINumber.Size = New System.Drawing.Size(69, 21)
        Me.cbo_USINumber.TabIndex = 155
        '
        'frm_XTSTEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 575)
        Me.Controls.Add(Me.cbo_ModuleNumber)
        Me.Controls.Add(Me.cbo_USINumber)
        Me.Controls.Add(Me.cbo_Group)
        Me.Controls.Add(Me.lbl_Group)
        Me.Controls.Add(Me.lbl_PreviewWindow)
        Me.Controls.Add(Me.lbo_TestCaseNr)
        Me.Controls.Add(Me.btn_SaveChanges)
        Me.Controls.Add(Me.btn_MoveTestCaseDown)
        Me.Controls.Add(Me.btn_MoveTestCaseUp)
        Me.Controls.Add(Me.btn_RemoveTestCase)
        Me.Controls.Add(Me.lbl_Tolerance)
        Me.Controls.Add(Me.tbo_Tolerance)
        Me.Controls.Add(Me.lbl_MeasuredValueUnit)
        Me.Controls.Add(Me.tbo_MeasuredValueUnit)
        Me.Controls.Add(Me.lbl_ExpectedValue)
        Me.Controls.Add(Me.tbo_ExpectedValue)
        Me.Controls.Add(Me.lbl_InterlockBitNumber)
        Me.Controls.Add(Me.tbo_InterlockBitNumber)
        Me.Controls.Add(Me.lbl_ModuleNumber)
        Me.Controls.Add(Me.lbl_USINumber)
        Me.Controls.Add(Me.lbl_Requirement)
        Me.Controls.Add(Me.cbo_Requirement)
        Me.Controls.Add(Me.lbl_Description)
        Me.Controls.Add(Me.lbl_Procedure)
        Me.Controls.Add(Me.cbo_Procedure)
        Me.Controls.Add(Me.lbl_Title)
        Me.Controls.Add(Me.tbo_Title)
        Me.Controls.Add(Me.lbl_Mode)
        Me.Controls.Add(Me.cbo_Mode)
        Me.Controls.Add(Me.tbo_Description)
        Me.Controls.Add(Me.lbo_TestCase)
        Me.Controls.Add(Me.btn_AddTestCase)
        Me.Controls.Add(Me.msp_MenuStrip)
        Me.Controls.Add(Me.lbl_Preview)
        Me.MainMenuStrip = Me.msp_MenuStrip
        Me.Name = "frm_XTSTEditor"
        Me.Text = "Test File Editor"
        Me.msp_MenuStrip.ResumeLayout(False)
        Me.msp_MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_AddTestCase As System.Windows.Forms.Button
    Friend WithEvents lbl_Mode As System.Windows.Forms.Label
    Friend WithEvents cbo_Mode As System.Windows.Forms.ComboBox
    Friend WithEvents tbo_Description As System.Windows.Forms.TextBox
    Friend WithEvents lbo_TestCase As System.Windows.Forms.ListBox
    Friend WithEvents lbl_Procedure As System.Windows.Forms.Label
    Friend WithEvents cbo_Procedure As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Title As System.Windows.Forms.Label
    Friend WithEvents tbo_Title As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Description As System.Windows.Forms.Label
    Friend WithEvents lbl_Requirement As System.Windows.Forms.Label
    Friend WithEvents cbo_Requirement As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_USINumber As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockBitNumber As System.Windows.Forms.Label
    Friend WithEvents tbo_InterlockBitNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExpectedValue As System.Windows.Forms.Label
    Friend WithEvents tbo_ExpectedValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_MeasuredValueUnit As System.Windows.Forms.Label
    Friend WithEvents tbo_MeasuredValueUnit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tolerance As System.Windows.Forms.Label
    Friend WithEvents tbo_Tolerance As System.Windows.Forms.TextBox
    Friend WithEvents btn_RemoveTestCase As System.Windows.Forms.Button
    Friend WithEvents btn_MoveTestCaseUp As System.Windows.Forms.Button
    Friend WithEvents btn_MoveTestCaseDown As System.Windows.Forms.Button
    Friend WithEvents msp_MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewXTSTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadXTSTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveXTSTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsXTSTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_Preview As System.Windows.Forms.Label
    Friend WithEvents btn_SaveChanges As System.Windows.Forms.Button
    Friend WithEvents lbo_TestCaseNr As System.Windows.Forms.ListBox
    Friend WithEvents ttp_TestFileEditor As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_PreviewWindow As System.Windows.Forms.Label
    Friend WithEvents lbl_Group As System.Windows.Forms.Label
    Friend WithEvents cbo_Group As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ModuleNumber As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleNumber As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_USINumber As System.Windows.Forms.ComboBox
End Class
End Namespace
