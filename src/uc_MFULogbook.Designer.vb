Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_MFULogbook
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event 'Remove handler from mod_Events (avoid memory leaks)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_MFULogbook))
        Me.btn_OpenLogbookFromFile = New System.Windows.Forms.Button()
        Me.btn_SaveLogbookToFile = New System.Windows.Forms.Button()
        Me.chk_LogbookFilterInterlock = New System.Windows.Forms.CheckBox()
        Me.chk_LogbookFilterWarning = New System.Windows.Forms.CheckBox()
        Me.chk_LogbookFilterError = New System.Windows.Forms.CheckBox()
        Me.chk_LogbookFilterNormal = New System.Windows.Forms.CheckBox()
        Me.btn_DownloadLogbookFromMFU = New System.Windows.Forms.Button()
        Me.lbl_Index = New System.Windows.Forms.Label()
        Me.lbl_Type = New System.Windows.Forms.Label()
        Me.lbl_Data = New System.Windows.Forms.Label()
        Me.lbl_Time_Date = New System.Windows.Forms.Label()
        Me.lbl_Seperator_1 = New System.Windows.Forms.Label()
        Me.lbl_Seperator_2 = New System.Windows.Forms.Label()
        Me.lbl_Seperator_3 = New System.Windows.Forms.Label()
        Me.lbl_Seperator_4 = New System.Windows.Forms.Label()
        Me.lbl_Details = New System.Windows.Forms.Label()
        Me.fflb_LogbookEntries = New ACU_Controls.FlickerFreeListBox()
        Me.lbl_Help = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_OpenLogbookFromFile
        '
        Me.btn_OpenLogbookFromFile.Image = CType(resources.GetObject("btn_OpenLogbookFromFile.Image"), System.Drawing.Image)
        Me.btn_OpenLogbookFromFile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_OpenLogbookFromFile.Location = New System.Drawing.Point(205, 565)
        Me.btn_OpenLogbookFromFile.Name = "btn_OpenLogbookFromFile"
        Me.btn_OpenLogbookFromFile.Size = New System.Drawing.Size(140, 24)
        Me.btn_OpenLogbookFromFile.TabIndex = 2
        Me.btn_OpenLogbookFromFile.Text = "Open logbook from file"
        Me.btn_OpenLogbookFromFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_OpenLogbookFromFile.UseVisualStyleBackColor = True
        '
        'btn_SaveLogbookToFile
        '
        Me.btn_SaveLogbookToFile.Image = CType(resources.GetObject("btn_SaveLogbookToFile.Image"), System.Drawing.Image)
        Me.btn_SaveLogbookToFile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_SaveLogbookToFile.Location = New System.Drawing.Point(205, 538)
        Me.btn_SaveLogbookToFile.Name = "btn_SaveLogbookToFile"
        Me.btn_SaveLogbookToFile.Size = New System.Drawing.Size(140, 24)
        Me.btn_SaveLogbookToFile.TabIndex = 1
        Me.btn_SaveLogbookToFile.Text = "Save logbook to file"
        Me.btn_SaveLogbookToFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SaveLogbookToFile.UseVisualStyleBackColor = True
        '
        'chk_LogbookFilterInterlock
        '
        Me.chk_LogbookFilterInterlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chk_LogbookFilterInterlock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chk_LogbookFilterInterlock.Checked = True
        Me.chk_LogbookFilterInterlock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_LogbookFilterInterlock.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.chk_LogbookFilterInterlock.FlatAppearance.BorderSize = 2
        Me.chk_LogbookFilterInterlock.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chk_LogbookFilterInterlock.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chk_LogbookFilterInterlock.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chk_LogbookFilterInterlock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_LogbookFilterInterlock.Location = New System.Drawing.Point(851, 567)
        Me.chk_LogbookFilterInterlock.Name = "chk_LogbookFilterInterlock"
        Me.chk_LogbookFilterInterlock.Size = New System.Drawing.Size(140, 24)
        Me.chk_LogbookFilterInterlock.TabIndex = 6
        Me.chk_LogbookFilterInterlock.Text = "Show all ""Interlock"" logs"
        Me.chk_LogbookFilterInterlock.UseVisualStyleBackColor = False
        '
        'chk_LogbookFilterWarning
        '
        Me.chk_LogbookFilterWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.chk_LogbookFilterWarning.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chk_LogbookFilterWarning.Checked = True
        Me.chk_LogbookFilterWarning.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_LogbookFilterWarning.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.chk_LogbookFilterWarning.FlatAppearance.BorderSize = 2
        Me.chk_LogbookFilterWarning.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.chk_LogbookFilterWarning.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.chk_LogbookFilterWarning.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.chk_LogbookFilterWarning.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_LogbookFilterWarning.Location = New System.Drawing.Point(851, 539)
        Me.chk_LogbookFilterWarning.Name = "chk_LogbookFilterWarning"
        Me.chk_LogbookFilterWarning.Size = New System.Drawing.Size(140, 24)
        Me.chk_LogbookFilterWarning.TabIndex = 4
        Me.chk_LogbookFilterWarning.Text = "Show all ""Warning"" logs"
        Me.chk_LogbookFilterWarning.UseVisualStyleBackColor = False
        '
        'chk_LogbookFilterError
        '
        Me.chk_LogbookFilterError.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.chk_LogbookFilterError.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chk_LogbookFilterError.Checked = True
        Me.chk_LogbookFilterError.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_LogbookFilterError.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.chk_LogbookFilterError.FlatAppearance.BorderSize = 2
        Me.chk_LogbookFilterError.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.chk_LogbookFilterError.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.chk_LogbookFilterError.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.chk_LogbookFilterError.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_LogbookFilterError.Location = New System.Drawing.Point(707, 567)
        Me.chk_LogbookFilterError.Name = "chk_LogbookFilterError"
        Me.chk_LogbookFilterError.Size = New System.Drawing.Size(140, 24)
        Me.chk_LogbookFilterError.TabIndex = 5
        Me.chk_LogbookFilterError.Text = "Show all ""Error"" logs"
        Me.chk_LogbookFilterError.UseVisualStyleBackColor = False
        '
        'chk_LogbookFilterNormal
        '
        Me.chk_LogbookFilterNormal.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.chk_LogbookFilterNormal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chk_LogbookFilterNormal.Checked = True
        Me.chk_LogbookFilterNormal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_LogbookFilterNormal.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.chk_LogbookFilterNormal.FlatAppearance.BorderSize = 2
        Me.chk_LogbookFilterNormal.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.chk_LogbookFilterNormal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.chk_LogbookFilterNormal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.chk_LogbookFilterNormal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_LogbookFilterNormal.Location = New System.Drawing.Point(707, 539)
        Me.chk_LogbookFilterNormal.Name = "chk_LogbookFilterNormal"
        Me.chk_LogbookFilterNormal.Size = New System.Drawing.Size(140, 24)
        Me.chk_LogbookFilterNormal.TabIndex = 3
        Me.chk_LogbookFilterNormal.Text = "Show all ""Normal"" logs"
        Me.chk_LogbookFilterNormal.UseVisualStyleBackColor = False
        '
        'btn_DownloadLogbookFromMFU
        '
        Me.btn_DownloadLogbookFromMFU.Image = CType(resources.GetObject("btn_DownloadLogbookFromMFU.Image"), System.Drawing.Image)
        Me.btn_DownloadLogbookFromMFU.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_DownloadLogbookFromMFU.Location = New System.Drawing.Point(3, 538)
        Me.btn_DownloadLogbookFromMFU.Name = "btn_DownloadLogbookFromMFU"
        Me.btn_DownloadLogbookFromMFU.Size = New System.Drawing.Size(196, 50)
        Me.btn_DownloadLogbookFromMFU.TabIndex = 0
        Me.btn_DownloadLogbookFromMFU.Text = "Download logbook from MFU"
        Me.btn_DownloadLogbookFromMFU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_DownloadLogbookFromMFU.UseVisualStyleBackColor = True
        '
        'lbl_Index
        '
        Me.lbl_Index.AutoSize = True
        Me.lbl_Index.Location = New System.Drawing.Point(9, 2)
        Me.lbl_Index.Name = "lbl_Index"
        Me.lbl_Index.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Index.TabIndex = 29
        Me.lbl_Index.Text = "Index"
        '
        'lbl_Type
        '
        Me.lbl_Type.AutoSize = True
        Me.lbl_Type.Location = New System.Drawing.Point(59, 2)
        Me.lbl_Type.Name = "lbl_Type"
        Me.lbl_Type.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Type.TabIndex = 30
        Me.lbl_Type.Text = "Type"
        '
        'lbl_Data
        '
        Me.lbl_Data.AutoSize = True
        Me.lbl_Data.Location = New System.Drawing.Point(159, 2)
        Me.lbl_Data.Name = "lbl_Data"
        Me.lbl_Data.Size = New System.Drawing.Size(58, 13)
        Me.lbl_Data.TabIndex = 31
        Me.lbl_Data.Text = "Data(Hex.)"
        '
        'lbl_Time_Date
        '
        Me.lbl_Time_Date.AutoSize = True
        Me.lbl_Time_Date.Location = New System.Drawing.Point(839, 2)
        Me.lbl_Time_Date.Name = "lbl_Time_Date"
        Me.lbl_Time_Date.Size = New System.Drawing.Size(64, 13)
        Me.lbl_Time_Date.TabIndex = 32
        Me.lbl_Time_Date.Text = "Time / Date"
        '
        'lbl_Seperator_1
        '
        Me.lbl_Seperator_1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_Seperator_1.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Seperator_1.Location = New System.Drawing.Point(55, 1)
        Me.lbl_Seperator_1.Name = "lbl_Seperator_1"
        Me.lbl_Seperator_1.Size = New System.Drawing.Size(1, 16)
        Me.lbl_Seperator_1.TabIndex = 33
        '
        'lbl_Seperator_2
        '
        Me.lbl_Seperator_2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_Seperator_2.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Seperator_2.Location = New System.Drawing.Point(155, 1)
        Me.lbl_Seperator_2.Name = "lbl_Seperator_2"
        Me.lbl_Seperator_2.Size = New System.Drawing.Size(1, 16)
        Me.lbl_Seperator_2.TabIndex = 33
        '
        'lbl_Seperator_3
        '
        Me.lbl_Seperator_3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_Seperator_3.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Seperator_3.Location = New System.Drawing.Point(295, 1)
        Me.lbl_Seperator_3.Name = "lbl_Seperator_3"
        Me.lbl_Seperator_3.Size = New System.Drawing.Size(1, 16)
        Me.lbl_Seperator_3.TabIndex = 33
        '
        'lbl_Seperator_4
        '
        Me.lbl_Seperator_4.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_Seperator_4.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Seperator_4.Location = New System.Drawing.Point(835, 1)
        Me.lbl_Seperator_4.Name = "lbl_Seperator_4"
        Me.lbl_Seperator_4.Size = New System.Drawing.Size(1, 16)
        Me.lbl_Seperator_4.TabIndex = 33
        '
        'lbl_Details
        '
        Me.lbl_Details.AutoSize = True
        Me.lbl_Details.Location = New System.Drawing.Point(299, 2)
        Me.lbl_Details.Name = "lbl_Details"
        Me.lbl_Details.Size = New System.Drawing.Size(39, 13)
        Me.lbl_Details.TabIndex = 31
        Me.lbl_Details.Text = "Details"
        '
        'fflb_LogbookEntries
        '
        Me.fflb_LogbookEntries.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.fflb_LogbookEntries.FormattingEnabled = True
        Me.fflb_LogbookEntries.ItemHeight = 15
        Me.fflb_LogbookEntries.Location = New System.Drawing.Point(3, 18)
        Me.fflb_LogbookEntries.Name = "fflb_LogbookEntries"
        Me.fflb_LogbookEntries.Size = New System.Drawing.Size(991, 514)
        Me.fflb_LogbookEntries.TabIndex = 34
        '
        'lbl_Help
        '
        Me.lbl_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Help.Location = New System.Drawing.Point(480, 535)
        Me.lbl_Help.Name = "lbl_Help"
        Me.lbl_Help.Size = New System.Drawing.Size(135, 56)
        Me.lbl_Help.TabIndex = 35
        '
        'uc_MFULogbook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_Help)
        Me.Controls.Add(Me.fflb_LogbookEntries)
        Me.Controls.Add(Me.lbl_Seperator_4)
        Me.Controls.Add(Me.lbl_Seperator_3)
        Me.Controls.Add(Me.lbl_Seperator_2)
        Me.Controls.Add(Me.lbl_Seperator_1)
        Me.Controls.Add(Me.lbl_Time_Date)
        Me.Controls.Add(Me.lbl_Details)
        Me.Controls.Add(Me.lbl_Data)
        Me.Controls.Add(Me.lbl_Type)
        Me.Controls.Add(Me.lbl_Index)
        Me.Controls.Add(Me.btn_OpenLogbookFromFile)
        Me.Controls.Add(Me.btn_SaveLogbookToFile)
        Me.Controls.Add(Me.chk_LogbookFilterInterlock)
        Me.Controls.Add(Me.chk_LogbookFilterWarning)
        Me.Controls.Add(Me.chk_LogbookFilterError)
        Me.Controls.Add(Me.chk_LogbookFilterNormal)
        Me.Controls.Add(Me.btn_DownloadLogbookFromMFU)
        Me.Name = "uc_MFULogbook"
        Me.Size = New System.Drawing.Size(998, 594)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents btn_OpenLogbookFromFile As System.Windows.Forms.Button
    Public WithEvents btn_SaveLogbookToFile As System.Windows.Forms.Button
    Public WithEvents chk_LogbookFilterInterlock As System.Windows.Forms.CheckBox
    Public WithEvents chk_LogbookFilterWarning As System.Windows.Forms.CheckBox
    Public WithEvents chk_LogbookFilterError As System.Windows.Forms.CheckBox
    Public WithEvents chk_LogbookFilterNormal As System.Windows.Forms.CheckBox
    Public WithEvents btn_DownloadLogbookFromMFU As System.Windows.Forms.Button
    Friend WithEvents lbl_Index As System.Windows.Forms.Label
    Friend WithEvents lbl_Type As System.Windows.Forms.Label
    Friend WithEvents lbl_Data As System.Windows.Forms.Label
    Friend WithEvents lbl_Time_Date As System.Windows.Forms.Label
    Friend WithEvents lbl_Seperator_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Seperator_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Seperator_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Seperator_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Details As System.Windows.Forms.Label
    Public WithEvents fflb_LogbookEntries As ACU_Controls.FlickerFreeListBox
    Friend WithEvents lbl_Help As System.Windows.Forms.Label

End Class
End Namespace
