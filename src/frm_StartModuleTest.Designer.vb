Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_StartModuleTest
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
        Me.LoadXTIDFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadXTSTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadXREPFileAndGenerateReportPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenXTIDFileEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_ModuleUnderTestDesc = New System.Windows.Forms.Label()
        Me.cbo_ModuleUnderTest = New System.Windows.Forms.ComboBox()
        Me.lbl_ResponsiblePersonDesc = New System.Windows.Forms.Label()
        Me.lbl_ResponsiblePerson = New System.Windows.Forms.Label()
        Me.lbl_FGNumberDesc = New System.Windows.Forms.Label()
        Me.lbl_FGNumber = New System.Windows.Forms.Label()
        Me.lbl_ProcedureDesc = New System.Windows.Forms.Label()
        Me.lbl_Procedure = New System.Windows.Forms.Label()
        Me.lbl_UnderlyingTestCasesFileDesc = New System.Windows.Forms.Label()
        Me.lbl_UnderlyingTestCasesFile = New System.Windows.Forms.Label()
        Me.lbl_NumberOfTestCasesDesc = New System.Windows.Forms.Label()
        Me.lbl_NumberOfTestCases = New System.Windows.Forms.Label()
        Me.btn_StartTest = New System.Windows.Forms.Button()
        Me.msp_MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'msp_MenuStrip
        '
        Me.msp_MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.msp_MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.msp_MenuStrip.Name = "msp_MenuStrip"
        Me.msp_MenuStrip.Size = New System.Drawing.Size(460, 24)
        Me.msp_MenuStrip.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadXTIDFile, Me.LoadXTSTFile})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'LoadXTIDFile
        '
        Me.LoadXTIDFile.Name = "LoadXTIDFile"
        Me.LoadXTIDFile.Text = "Load .&xtid file"
        '
        'LoadXTSTFile
        '
        Me.LoadXTSTFile.Name = "LoadXTSTFile"
        Me.LoadXTSTFile.Text = "Load .x&tst file"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadXREPFileAndGenerateReportPDF, Me.OpenXTIDFileEditor})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'LoadXREPFileAndGenerateReportPDF
        '
        Me.LoadXREPFileAndGenerateReportPDF.Name = "LoadXREPFileAndGenerateReportPDF"
        Me.LoadXREPFileAndGenerateReportPDF.Text = "Load .xrep file and generate report &PDF"
        '
        'OpenXTIDFileEditor
        '
        Me.OpenXTIDFileEditor.Name = "OpenXTIDFileEditor"
        Me.OpenXTIDFileEditor.Text = "Open .xtid &editor"
        '
        'lbl_ModuleUnderTestDesc
        '
        Me.lbl_ModuleUnderTestDesc.AutoSize = True
        Me.lbl_ModuleUnderTestDesc.Location = New System.Drawing.Point(12, 43)
        Me.lbl_ModuleUnderTestDesc.Name = "lbl_ModuleUnderTestDesc"
        Me.lbl_ModuleUnderTestDesc.TabIndex = 1
        Me.lbl_ModuleUnderTestDesc.Text = "Module under test"
        '
        'cbo_ModuleUnderTest
        '
        Me.cbo_ModuleUnderTest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ModuleUnderTest.FormattingEnabled = True
        Me.cbo_ModuleUnderTest.Location = New System.Drawing.Point(140, 40)
        Me.cbo_ModuleUnderTest.Name = "cbo_ModuleUnderTest"
        Me.cbo_ModuleUnderTest.Size = New System.Drawing.Size(200, 21)
        Me.cbo_ModuleUnderTest.TabIndex = 2
        '
        'lbl_ResponsiblePersonDesc
        '
        Me.lbl_ResponsiblePersonDesc.AutoSize = True
        Me.lbl_ResponsiblePersonDesc.Location = New System.Drawing.Point(12, 71)
        Me.lbl_ResponsiblePersonDesc.Name = "lbl_ResponsiblePersonDesc"
        Me.lbl_ResponsiblePersonDesc.TabIndex = 3
        Me.lbl_ResponsiblePersonDesc.Text = "Responsible person"
        '
        'lbl_ResponsiblePerson
        '
        Me.lbl_ResponsiblePerson.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ResponsiblePerson.Location = New System.Drawing.Point(140, 68)
        Me.lbl_ResponsiblePerson.Name = "lbl_ResponsiblePerson"
        Me.lbl_ResponsiblePerson.Size = New System.Drawing.Size(300, 20)
        Me.lbl_ResponsiblePerson.TabIndex = 4
        Me.lbl_ResponsiblePerson.Text = "---"
        '
        'lbl_FGNumberDesc
        '
        Me.lbl_FGNumberDesc.AutoSize = True
        Me.lbl_FGNumberDesc.Location = New System.Drawing.Point(12, 99)
        Me.lbl_FGNumberDesc.Name = "lbl_FGNumberDesc"
        Me.lbl_FGNumberDesc.TabIndex = 5
        Me.lbl_FGNumberDesc.Text = "FG number"
        '
        'lbl_FGNumber
        '
        Me.lbl_FGNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FGNumber.Location = New System.Drawing.Point(140, 96)
        Me.lbl_FGNumber.Name = "lbl_FGNumber"
        Me.lbl_FGNumber.Size = New System.Drawing.Size(300, 20)
        Me.lbl_FGNumber.TabIndex = 6
        Me.lbl_FGNumber.Text = "---"
        '
        'lbl_ProcedureDesc
        '
        Me.lbl_ProcedureDesc.AutoSize = True
        Me.lbl_ProcedureDesc.Location = New System.Drawing.Point(12, 127)
        Me.lbl_ProcedureDesc.Name = "lbl_ProcedureDesc"
        Me.lbl_ProcedureDesc.TabIndex = 7
        Me.lbl_ProcedureDesc.Text = "Procedure"
        '
        'lbl_Procedure
        '
        Me.lbl_Procedure.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Procedure.Location = New System.Drawing.Point(140, 124)
        Me.lbl_Procedure.Name = "lbl_Procedure"
        Me.lbl_Procedure.Size = New System.Drawing.Size(300, 20)
        Me.lbl_Procedure.TabIndex = 8
        Me.lbl_Procedure.Text = "---"
        '
        'lbl_UnderlyingTestCasesFileDesc
        '
        Me.lbl_UnderlyingTestCasesFileDesc.AutoSize = True
        Me.lbl_UnderlyingTestCasesFileDesc.Location = New System.Drawing.Point(12, 155)
        Me.lbl_UnderlyingTestCasesFileDesc.Name = "lbl_UnderlyingTestCasesFileDesc"
        Me.lbl_UnderlyingTestCasesFileDesc.TabIndex = 9
        Me.lbl_UnderlyingTestCasesFileDesc.Text = "Test cases file"
        '
        'lbl_UnderlyingTestCasesFile
        '
        Me.lbl_UnderlyingTestCasesFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_UnderlyingTestCasesFile.Location = New System.Drawing.Point(140, 152)
        Me.lbl_UnderlyingTestCasesFile.Name = "lbl_UnderlyingTestCasesFile"
        Me.lbl_UnderlyingTestCasesFile.Size = New System.Drawing.Size(300, 20)
        Me.lbl_UnderlyingTestCasesFile.TabIndex = 10
        Me.lbl_UnderlyingTestCasesFile.Text = "---"
        '
        'lbl_NumberOfTestCasesDesc
        '
        Me.lbl_NumberOfTestCasesDesc.AutoSize = True
        Me.lbl_NumberOfTestCasesDesc.Location = New System.Drawing.Point(12, 183)
        Me.lbl_NumberOfTestCasesDesc.Name = "lbl_NumberOfTestCasesDesc"
        Me.lbl_NumberOfTestCasesDesc.TabIndex = 11
        Me.lbl_NumberOfTestCasesDesc.Text = "Number of test cases"
        '
        'lbl_NumberOfTestCases
        '
        Me.lbl_NumberOfTestCases.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NumberOfTestCases.Location = New System.Drawing.Point(140, 180)
        Me.lbl_NumberOfTestCases.Name = "lbl_NumberOfTestCases"
        Me.lbl_NumberOfTestCases.Size = New System.Drawing.Size(300, 20)
        Me.lbl_NumberOfTestCases.TabIndex = 12
        Me.lbl_NumberOfTestCases.Text = "---"
        '
        'btn_StartTest
        '
        Me.btn_StartTest.Location = New System.Drawing.Point(140, 213)
        Me.btn_StartTest.Name = "btn_StartTest"
        Me.btn_StartTest.Size = New System.Drawing.Size(200, 28)
        Me.btn_StartTest.TabIndex = 13
        Me.btn_StartTest.Text = "Start the test"
        Me.btn_StartTest.UseVisualStyleBackColor = True
        '
        'frm_StartModuleTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(460, 256)
        Me.Controls.Add(Me.lbl_ModuleUnderTestDesc)
        Me.Controls.Add(Me.cbo_ModuleUnderTest)
        Me.Controls.Add(Me.lbl_ResponsiblePersonDesc)
        Me.Controls.Add(Me.lbl_ResponsiblePerson)
        Me.Controls.Add(Me.lbl_FGNumberDesc)
        Me.Controls.Add(Me.lbl_FGNumber)
        Me.Controls.Add(Me.lbl_ProcedureDesc)
        Me.Controls.Add(Me.lbl_Procedure)
        Me.Controls.Add(Me.lbl_UnderlyingTestCasesFileDesc)
        Me.Controls.Add(Me.lbl_UnderlyingTestCasesFile)
        Me.Controls.Add(Me.lbl_NumberOfTestCasesDesc)
        Me.Controls.Add(Me.lbl_NumberOfTestCases)
        Me.Controls.Add(Me.btn_StartTest)
        Me.Controls.Add(Me.msp_MenuStrip)
        Me.MainMenuStrip = Me.msp_MenuStrip
        Me.Name = "frm_StartModuleTest"
        Me.Text = "Start Module Test"
        Me.msp_MenuStrip.ResumeLayout(False)
        Me.msp_MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msp_MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadXTIDFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadXTSTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadXREPFileAndGenerateReportPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenXTIDFileEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_ModuleUnderTestDesc As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleUnderTest As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ResponsiblePersonDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_ResponsiblePerson As System.Windows.Forms.Label
    Friend WithEvents lbl_FGNumberDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_FGNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_ProcedureDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_Procedure As System.Windows.Forms.Label
    Friend WithEvents lbl_UnderlyingTestCasesFileDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_UnderlyingTestCasesFile As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfTestCasesDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfTestCases As System.Windows.Forms.Label
    Friend WithEvents btn_StartTest As System.Windows.Forms.Button
End Class
End Namespace
