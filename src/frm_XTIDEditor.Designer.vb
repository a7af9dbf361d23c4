Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_XTIDEditor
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
        Me.NewXTIDFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadXTIDFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveXTIDFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsXTIDFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_ResponsiblePerson = New System.Windows.Forms.Label()
        Me.tbo_ResponsiblePerson = New System.Windows.Forms.TextBox()
        Me.lbl_Company = New System.Windows.Forms.Label()
        Me.tbo_Company = New System.Windows.Forms.TextBox()
        Me.lbl_Location = New System.Windows.Forms.Label()
        Me.tbo_Location = New System.Windows.Forms.TextBox()
        Me.lbl_Street = New System.Windows.Forms.Label()
        Me.tbo_Street = New System.Windows.Forms.TextBox()
        Me.lbl_ZIPCode = New System.Windows.Forms.Label()
        Me.tbo_ZIPCode = New System.Windows.Forms.TextBox()
        Me.lbl_City = New System.Windows.Forms.Label()
        Me.tbo_City = New System.Windows.Forms.TextBox()
        Me.lbl_FGNumber = New System.Windows.Forms.Label()
        Me.tbo_FGNumber = New System.Windows.Forms.TextBox()
        Me.lbl_InstrumentName = New System.Windows.Forms.Label()
        Me.tbo_InstrumentName = New System.Windows.Forms.TextBox()
        Me.lbl_InstrumentID = New System.Windows.Forms.Label()
        Me.tbo_InstrumentID = New System.Windows.Forms.TextBox()
        Me.lbl_InstrumentCalibratedOn = New System.Windows.Forms.Label()
        Me.tbo_InstrumentCalibratedOn = New System.Windows.Forms.TextBox()
        Me.lbl_InstrumentCalibratedUntil = New System.Windows.Forms.Label()
        Me.tbo_InstrumentCalibratedUntil = New System.Windows.Forms.TextBox()
        Me.btn_AddInstrument = New System.Windows.Forms.Button()
        Me.btn_RemoveInstrument = New System.Windows.Forms.Button()
        Me.lbo_Instruments = New System.Windows.Forms.ListBox()
        Me.msp_MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'msp_MenuStrip
        '
        Me.msp_MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.msp_MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.msp_MenuStrip.Name = "msp_MenuStrip"
        Me.msp_MenuStrip.Size = New System.Drawing.Size(740, 24)
        Me.msp_MenuStrip.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewXTIDFile, Me.LoadXTIDFile, Me.SaveXTIDFile, Me.SaveAsXTIDFile})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewXTIDFile
        '
        Me.NewXTIDFile.Name = "NewXTIDFile"
        Me.NewXTIDFile.Text = "&New .xtid file"
        '
        'LoadXTIDFile
        '
        Me.LoadXTIDFile.Name = "LoadXTIDFile"
        Me.LoadXTIDFile.Text = "&Load .xtid file"
        '
        'SaveXTIDFile
        '
        Me.SaveXTIDFile.Name = "SaveXTIDFile"
        Me.SaveXTIDFile.Text = "&Save .xtid file"
        '
        'SaveAsXTIDFile
        '
        Me.SaveAsXTIDFile.Name = "SaveAsXTIDFile"
        Me.SaveAsXTIDFile.Text = "Save .xtid file &as"
        '
        'lbl_ResponsiblePerson
        '
        Me.lbl_ResponsiblePerson.AutoSize = True
        Me.lbl_ResponsiblePerson.Location = New System.Drawing.Point(12, 39)
        Me.lbl_ResponsiblePerson.Name = "lbl_ResponsiblePerson"
        Me.lbl_ResponsiblePerson.TabIndex = 0
        Me.lbl_ResponsiblePerson.Text = "Responsible person"
        '
        'tbo_ResponsiblePerson
        '
        Me.tbo_ResponsiblePerson.Location = New System.Drawing.Point(132, 36)
        Me.tbo_ResponsiblePerson.Name = "tbo_ResponsiblePerson"
        Me.tbo_ResponsiblePerson.Size = New System.Drawing.Size(220, 20)
        Me.tbo_ResponsiblePerson.TabIndex = 1
        '
        'lbl_Company
        '
        Me.lbl_Company.AutoSize = True
        Me.lbl_Company.Location = New System.Drawing.Point(12, 65)
        Me.lbl_Company.Name = "lbl_Company"
        Me.lbl_Company.TabIndex = 2
        Me.lbl_Company.Text = "Company"
        '
        'tbo_Company
        '
        Me.tbo_Company.Location = New System.Drawing.Point(132, 62)
        Me.tbo_Company.Name = "tbo_Company"
        Me.tbo_Company.Size = New System.Drawing.Size(220, 20)
        Me.tbo_Company.TabIndex = 3
        '
        'lbl_Location
        '
        Me.lbl_Location.AutoSize = True
        Me.lbl_Location.Location = New System.Drawing.Point(12, 91)
        Me.lbl_Location.Name = "lbl_Location"
        Me.lbl_Location.TabIndex = 4
        Me.lbl_Location.Text = "Location"
        '
        'tbo_Location
        '
        Me.tbo_Location.Location = New System.Drawing.Point(132, 88)
        Me.tbo_Location.Name = "tbo_Location"
        Me.tbo_Location.Size = New System.Drawing.Size(220, 20)
        Me.tbo_Location.TabIndex = 5
        '
        'lbl_Street
        '
        Me.lbl_Street.AutoSize = True
        Me.lbl_Street.Location = New System.Drawing.Point(12, 117)
        Me.lbl_Street.Name = "lbl_Street"
        Me.lbl_Street.TabIndex = 6
        Me.lbl_Street.Text = "Street"
        '
        'tbo_Street
        '
        Me.tbo_Street.Location = New System.Drawing.Point(132, 114)
        Me.tbo_Street.Name = "tbo_Street"
        Me.tbo_Street.Size = New System.Drawing.Size(220, 20)
        Me.tbo_Street.TabIndex = 7
        '
        'lbl_ZIPCode
        '
        Me.lbl_ZIPCode.AutoSize = True
        Me.lbl_ZIPCode.Location = New System.Drawing.Point(12, 143)
        Me.lbl_ZIPCode.Name = "lbl_ZIPCode"
        Me.lbl_ZIPCode.TabIndex = 8
        Me.lbl_ZIPCode.Text = "ZIP code"
        '
        'tbo_ZIPCode
        '
        Me.tbo_ZIPCode.Location = New System.Drawing.Point(132, 140)
        Me.tbo_ZIPCode.Name = "tbo_ZIPCode"
        Me.tbo_ZIPCode.Size = New System.Drawing.Size(220, 20)
        Me.tbo_ZIPCode.TabIndex = 9
        '
        'lbl_City
        '
        Me.lbl_City.AutoSize = True
        Me.lbl_City.Location = New System.Drawing.Point(12, 169)
        Me.lbl_City.Name = "lbl_City"
        Me.lbl_City.TabIndex = 10
        Me.lbl_City.Text = "City"
        '
        'tbo_City
        '
        Me.tbo_City.Location = New System.Drawing.Point(132, 166)
        Me.tbo_City.Name = "tbo_City"
        Me.tbo_City.Size = New System.Drawing.Size(220, 20)
        Me.tbo_City.TabIndex = 11
        '
        'lbl_FGNumber
        '
        Me.lbl_FGNumber.AutoSize = True
        Me.lbl_FGNumber.Location = New System.Drawing.Point(12, 195)
        Me.lbl_FGNumber.Name = "lbl_FGNumber"
        Me.lbl_FGNumber.TabIndex = 12
        Me.lbl_FGNumber.Text = "FG number"
        '
        'tbo_FGNumber
        '
        Me.tbo_FGNumber.Location = New System.Drawing.Point(132, 192)
        Me.tbo_FGNumber.Name = "tbo_FGNumber"
        Me.tbo_FGNumber.Size = New System.Drawing.Size(220, 20)
        Me.tbo_FGNumber.TabIndex = 13
        '
        'lbl_InstrumentName
        '
        Me.lbl_InstrumentName.AutoSize = True
        Me.lbl_InstrumentName.Location = New System.Drawing.Point(380, 39)
        Me.lbl_InstrumentName.Name = "lbl_InstrumentName"
        Me.lbl_InstrumentName.TabIndex = 14
        Me.lbl_InstrumentName.Text = "Instrument name"
        '
        'tbo_InstrumentName
        '
        Me.tbo_InstrumentName.Location = New System.Drawing.Point(500, 36)
        Me.tbo_InstrumentName.Name = "tbo_InstrumentName"
        Me.tbo_InstrumentName.Size = New System.Drawing.Size(220, 20)
        Me.tbo_InstrumentName.TabIndex = 15
        '
        'lbl_InstrumentID
        '
        Me.lbl_InstrumentID.AutoSize = True
        Me.lbl_InstrumentID.Location = New System.Drawing.Point(380, 65)
        Me.lbl_InstrumentID.Name = "lbl_InstrumentID"
        Me.lbl_InstrumentID.TabIndex = 16
        Me.lbl_InstrumentID.Text = "Instrument ID"
        '
        'tbo_InstrumentID
        '
        Me.tbo_InstrumentID.Location = New System.Drawing.Point(500, 62)
        Me.tbo_InstrumentID.Name = "tbo_InstrumentID"
        Me.tbo_InstrumentID.Size = New System.Drawing.Size(220, 20)
        Me.tbo_InstrumentID.TabIndex = 17
        '
        'lbl_InstrumentCalibratedOn
        '
        Me.lbl_InstrumentCalibratedOn.AutoSize = True
        Me.lbl_InstrumentCalibratedOn.Location = New System.Drawing.Point(380, 91)
        Me.lbl_InstrumentCalibratedOn.Name = "lbl_InstrumentCalibratedOn"
        Me.lbl_InstrumentCalibratedOn.TabIndex = 18
        Me.lbl_InstrumentCalibratedOn.Text = "Calibrated on"
        '
        'tbo_InstrumentCalibratedOn
        '
        Me.tbo_InstrumentCalibratedOn.Location = New System.Drawing.Point(500, 88)
        Me.tbo_InstrumentCalibratedOn.Name = "tbo_InstrumentCalibratedOn"
        Me.tbo_InstrumentCalibratedOn.Size = New System.Drawing.Size(220, 20)
        Me.tbo_InstrumentCalibratedOn.TabIndex = 19
        '
        'lbl_InstrumentCalibratedUntil
        '
        Me.lbl_InstrumentCalibratedUntil.AutoSize = True
        Me.lbl_InstrumentCalibratedUntil.Location = New System.Drawing.Point(380, 117)
        Me.lbl_InstrumentCalibratedUntil.Name = "lbl_InstrumentCalibratedUntil"
        Me.lbl_InstrumentCalibratedUntil.TabIndex = 20
        Me.lbl_InstrumentCalibratedUntil.Text = "Calibrated until"
        '
        'tbo_InstrumentCalibratedUntil
        '
        Me.tbo_InstrumentCalibratedUntil.Location = New System.Drawing.Point(500, 114)
        Me.tbo_InstrumentCalibratedUntil.Name = "tbo_InstrumentCalibratedUntil"
        Me.tbo_InstrumentCalibratedUntil.Size = New System.Drawing.Size(220, 20)
        Me.tbo_InstrumentCalibratedUntil.TabIndex = 21
        '
        'btn_AddInstrument
        '
        Me.btn_AddInstrument.Location = New System.Drawing.Point(380, 140)
        Me.btn_AddInstrument.Name = "btn_AddInstrument"
        Me.btn_AddInstrument.Size = New System.Drawing.Size(165, 23)
        Me.btn_AddInstrument.TabIndex = 22
        Me.btn_AddInstrument.Text = "Add instrument"
        Me.btn_AddInstrument.UseVisualStyleBackColor = True
        '
        'btn_RemoveInstrument
        '
        Me.btn_RemoveInstrument.Location = New System.Drawing.Point(555, 140)
        Me.btn_RemoveInstrument.Name = "btn_RemoveInstrument"
        Me.btn_RemoveInstrument.Size = New System.Drawing.Size(165, 23)
        Me.btn_RemoveInstrument.TabIndex = 23
        Me.btn_RemoveInstrument.Text = "Remove instrument"
        Me.btn_RemoveInstrument.UseVisualStyleBackColor = True
        '
        'lbo_Instruments
        '
        Me.lbo_Instruments.FormattingEnabled = True
        Me.lbo_Instruments.HorizontalScrollbar = True
        Me.lbo_Instruments.Location = New System.Drawing.Point(380, 170)
        Me.lbo_Instruments.Name = "lbo_Instruments"
        Me.lbo_Instruments.Size = New System.Drawing.Size(340, 95)
        Me.lbo_Instruments.TabIndex = 24
        '
        'frm_XTIDEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(740, 285)
        Me.Controls.Add(Me.lbl_ResponsiblePerson)
        Me.Controls.Add(Me.tbo_ResponsiblePerson)
        Me.Controls.Add(Me.lbl_Company)
        Me.Controls.Add(Me.tbo_Company)
        Me.Controls.Add(Me.lbl_Location)
        Me.Controls.Add(Me.tbo_Location)
        Me.Controls.Add(Me.lbl_Street)
        Me.Controls.Add(Me.tbo_Street)
        Me.Controls.Add(Me.lbl_ZIPCode)
        Me.Controls.Add(Me.tbo_ZIPCode)
        Me.Controls.Add(Me.lbl_City)
        Me.Controls.Add(Me.tbo_City)
        Me.Controls.Add(Me.lbl_FGNumber)
        Me.Controls.Add(Me.tbo_FGNumber)
        Me.Controls.Add(Me.lbl_InstrumentName)
        Me.Controls.Add(Me.tbo_InstrumentName)
        Me.Controls.Add(Me.lbl_InstrumentID)
        Me.Controls.Add(Me.tbo_InstrumentID)
        Me.Controls.Add(Me.lbl_InstrumentCalibratedOn)
        Me.Controls.Add(Me.tbo_InstrumentCalibratedOn)
        Me.Controls.Add(Me.lbl_InstrumentCalibratedUntil)
        Me.Controls.Add(Me.tbo_InstrumentCalibratedUntil)
        Me.Controls.Add(Me.btn_AddInstrument)
        Me.Controls.Add(Me.btn_RemoveInstrument)
        Me.Controls.Add(Me.lbo_Instruments)
        Me.Controls.Add(Me.msp_MenuStrip)
        Me.MainMenuStrip = Me.msp_MenuStrip
        Me.Name = "frm_XTIDEditor"
        Me.Text = "XTID File Editor"
        Me.msp_MenuStrip.ResumeLayout(False)
        Me.msp_MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msp_MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewXTIDFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadXTIDFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveXTIDFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsXTIDFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_ResponsiblePerson As System.Windows.Forms.Label
    Friend WithEvents tbo_ResponsiblePerson As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Company As System.Windows.Forms.Label
    Friend WithEvents tbo_Company As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Location As System.Windows.Forms.Label
    Friend WithEvents tbo_Location As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Street As System.Windows.Forms.Label
    Friend WithEvents tbo_Street As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ZIPCode As System.Windows.Forms.Label
    Friend WithEvents tbo_ZIPCode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_City As System.Windows.Forms.Label
    Friend WithEvents tbo_City As System.Windows.Forms.TextBox
    Friend WithEvents lbl_FGNumber As System.Windows.Forms.Label
    Friend WithEvents tbo_FGNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_InstrumentName As System.Windows.Forms.Label
    Friend WithEvents tbo_InstrumentName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_InstrumentID As System.Windows.Forms.Label
    Friend WithEvents tbo_InstrumentID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_InstrumentCalibratedOn As System.Windows.Forms.Label
    Friend WithEvents tbo_InstrumentCalibratedOn As System.Windows.Forms.TextBox
    Friend WithEvents lbl_InstrumentCalibratedUntil As System.Windows.Forms.Label
    Friend WithEvents tbo_InstrumentCalibratedUntil As System.Windows.Forms.TextBox
    Friend WithEvents btn_AddInstrument As System.Windows.Forms.Button
    Friend WithEvents btn_RemoveInstrument As System.Windows.Forms.Button
    Friend WithEvents lbo_Instruments As System.Windows.Forms.ListBox
End Class
End Namespace
