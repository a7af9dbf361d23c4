Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FirmwareUpdate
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
        Me.tv_ConectedModules = New System.Windows.Forms.TreeView()
        Me.btn_Update = New System.Windows.Forms.Button()
        Me.ttp_FW_Update = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer_1s = New System.Windows.Forms.Timer(Me.components)
        Me.btn_ExpandAll = New System.Windows.Forms.Button()
        Me.btn_CollapseAll = New System.Windows.Forms.Button()
        Me.lbl_UpdateFileList = New System.Windows.Forms.Label()
        Me.cms_TreeViewNodes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.msp_MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_NewXUDTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_OpenXUDTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_SaveXUDTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_SaveAsXUDTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl_UpdateFileList = New System.Windows.Forms.Panel()
        Me.lbl_UpdateFileListHeadline = New System.Windows.Forms.Label()
        Me.Timer_500ms = New System.Windows.Forms.Timer(Me.components)
        Me.ss_StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.tssl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.msp_MenuStrip.SuspendLayout()
        Me.pnl_UpdateFileList.SuspendLayout()
        Me.ss_StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'tv_ConectedModules
        '
        Me.tv_ConectedModules.AllowDrop = True
        Me.tv_ConectedModules.Location = New System.Drawing.Point(12, 27)
        Me.tv_ConectedModules.Name = "tv_ConectedModules"
        Me.tv_ConectedModules.Size = New System.Drawing.Size(746, 367)
        Me.tv_ConectedModules.TabIndex = 218
        '
        'btn_Update
        '
        Me.btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Update.Location = New System.Drawing.Point(648, 400)
        Me.btn_Update.Name = "btn_Update"
        Me.btn_Update.Size = New System.Drawing.Size(110, 37)
        Me.btn_Update.TabIndex = 219
        Me.btn_Update.Text = "Update"
        Me.btn_Update.UseVisualStyleBackColor = True
        '
        'Timer_1s
        '
        Me.Timer_1s.Interval = 1000
        '
        'btn_ExpandAll
        '
        Me.btn_ExpandAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ExpandAll.Location = New System.Drawing.Point(12, 400)
        Me.btn_ExpandAll.Name = "btn_ExpandAll"
        Me.btn_ExpandAll.Size = New System.Drawing.Size(100, 23)
        Me.btn_ExpandAll.TabIndex = 1
        Me.btn_ExpandAll.Text = "Expand All"
        Me.btn_ExpandAll.UseVisualStyleBackColor = True
        '
        'btn_CollapseAll
        '
        Me.btn_CollapseAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_CollapseAll.Location = New System.Drawing.Point(116, 400)
        Me.btn_CollapseAll.Name = "btn_CollapseAll"
        Me.btn_CollapseAll.Size = New System.Drawing.Size(100, 23)
        Me.btn_CollapseAll.TabIndex = 1
        Me.btn_CollapseAll.Text = "Collapse All"
        Me.btn_CollapseAll.UseVisualStyleBackColor = True
        '
        'lbl_UpdateFileList
        '
        Me.lbl_UpdateFileList.AutoSize = True
        Me.lbl_UpdateFileList.Location = New System.Drawing.Point(1, 1)
        Me.lbl_UpdateFileList.Name = "lbl_UpdateFileList"
        Me.lbl_UpdateFileList.Size = New System.Drawing.Size(153, 13)
        Me.lbl_UpdateFileList.TabIndex = 224
        Me.lbl_UpdateFileList.Text = "Update files (names and paths)"
        '
        'cms_TreeViewNodes
        '
        Me.cms_TreeViewNodes.Name = "ContextMenuStrip1"
        Me.cms_TreeViewNodes.Size = New System.Drawing.Size(61, 4)
        '
        'msp_MenuStrip
        '
        Me.msp_MenuStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.msp_MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.msp_MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.msp_MenuStrip.Name = "msp_MenuStrip"
        Me.msp_MenuStrip.Size = New System.Drawing.Size(771, 24)
        Me.msp_MenuStrip.TabIndex = 225
        Me.msp_MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_NewXUDTFile, Me.mnuFile_OpenXUDTFile, Me.mnuFile_SaveXUDTFile, Me.mnuFile_SaveAsXUDTFile})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "F&ile"
        '
        'mnuFile_NewXUDTFile
        '
        Me.mnuFile_NewXUDTFile.Name = "mnuFile_NewXUDTFile"
        Me.mnuFile_NewXUDTFile.Size = New System.Drawing.Size(173, 22)
        Me.mnuFile_NewXUDTFile.Text = "&New .xudt file"
        '
        'mnuFile_OpenXUDTFile
        '
        Me.mnuFile_OpenXUDTFile.Name = "mnuFile_OpenXUDTFile"
        Me.mnuFile_OpenXUDTFile.Size = New System.Drawing.Size(173, 22)
        Me.mnuFile_OpenXUDTFile.Text = "&Open .xudt file"
        '
        'mnuFile_SaveXUDTFile
        '
        Me.mnuFile_SaveXUDTFile.Name = "mnuFile_SaveXUDTFile"
        Me.mnuFile_SaveXUDTFile.Size = New System.Drawing.Size(173, 22)
        Me.mnuFile_SaveXUDTFile.Text = "&Save .xudt file"
        '
        'mnuFile_SaveAsXUDTFile
        '
        Me.mnuFile_SaveAsXUDTFile.Name = "mnuFile_SaveAsXUDTFile"
        Me.mnuFile_SaveAsXUDTFile.Size = New System.Drawing.Size(173, 22)
        Me.mnuFile_SaveAsXUDTFile.Text = "S&ave .xudt file as ..."
        '
        'pnl_UpdateFileList
        '
        Me.pnl_UpdateFileList.AutoScroll = True
        Me.pnl_UpdateFileList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_UpdateFileList.Controls.Add(Me.lbl_UpdateFileList)
        Me.pnl_UpdateFileList.Location = New System.Drawing.Point(12, 446)
        Me.pnl_UpdateFileList.Name = "pnl_UpdateFileList"
        Me.pnl_UpdateFileList.Size = New System.Drawing.Size(746, 130)
        Me.pnl_UpdateFileList.TabIndex = 226
        '
        'lbl_UpdateFileListHeadline
        '
        Me.lbl_UpdateFileListHeadline.AutoSize = True
        Me.lbl_UpdateFileListHeadline.Location = New System.Drawing.Point(14, 430)
        Me.lbl_UpdateFileListHeadline.Name = "lbl_UpdateFileListHeadline"
        Me.lbl_UpdateFileListHeadline.Size = New System.Drawing.Size(73, 13)
        Me.lbl_UpdateFileListHeadline.TabIndex = 227
        Me.lbl_UpdateFileListHeadline.Text = "Update file list"
        '
        'Timer_500ms
        '
        Me.Timer_500ms.Interval = 500
        '
        'ss_StatusStrip
        '
        Me.ss_StatusStrip.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ss_StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssl})
        Me.ss_StatusStrip.Location = New System.Drawing.Point(0, 593)
        Me.ss_StatusStrip.Name = "ss_StatusStrip"
        Me.ss_StatusStrip.Size = New System.Drawing.Size(771, 22)
        Me.ss_StatusStrip.SizingGrip = False
        Me.ss_StatusStrip.Stretch = False
        Me.ss_StatusStrip.TabIndex = 679
        '
        'tssl
        '
        Me.tssl.Name = "tssl"
        Me.tssl.Size = New System.Drawing.Size(113, 17)
        Me.tssl.Text = "ToolStripStatusLabel"
        '
        'frm_FirmwareUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(771, 615)
        Me.Controls.Add(Me.ss_StatusStrip)
        Me.Controls.Add(Me.lbl_UpdateFileListHeadline)
        Me.Controls.Add(Me.pnl_UpdateFileList)
        Me.Controls.Add(Me.msp_MenuStrip)
        Me.Controls.Add(Me.btn_Update)
        Me.Controls.Add(Me.tv_ConectedModules)
        Me.Controls.Add(Me.btn_CollapseAll)
        Me.Controls.Add(Me.btn_ExpandAll)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MainMenuStrip = Me.msp_MenuStrip
        Me.Name = "frm_FirmwareUpdate"
        Me.Text = "Firmware update"
        Me.msp_MenuStrip.ResumeLayout(False)
        Me.msp_MenuStrip.PerformLayout()
        Me.pnl_UpdateFileList.ResumeLayout(False)
        Me.pnl_UpdateFileList.PerformLayout()
        Me.ss_StatusStrip.ResumeLayout(False)
        Me.ss_StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tv_ConectedModules As System.Windows.Forms.TreeView
    Friend WithEvents btn_Update As System.Windows.Forms.Button
    Friend WithEvents ttp_FW_Update As System.Windows.Forms.ToolTip
    Friend WithEvents Timer_1s As System.Windows.Forms.Timer
    Friend WithEvents btn_ExpandAll As System.Windows.Forms.Button
    Friend WithEvents btn_CollapseAll As System.Windows.Forms.Button
    Friend WithEvents lbl_UpdateFileList As System.Windows.Forms.Label
    Friend WithEvents cms_TreeViewNodes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents msp_MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_NewXUDTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_OpenXUDTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_SaveXUDTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_SaveAsXUDTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnl_UpdateFileList As System.Windows.Forms.Panel
    Friend WithEvents lbl_UpdateFileListHeadline As System.Windows.Forms.Label
    Friend WithEvents Timer_500ms As System.Windows.Forms.Timer
    Friend WithEvents ss_StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents tssl As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
