Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_MFUConfigurationDiagnosis
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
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
        Me.cbo_LocalSetvalueScalingFactor = New System.Windows.Forms.ComboBox()
        Me.lbl_LocalSetvalueScalingFactorResult = New System.Windows.Forms.Label()
        Me.lbl_LocalSetvalueScalingFactor = New System.Windows.Forms.Label()
        Me.btn_LocalSetvalueScalingFactor = New System.Windows.Forms.Button()
        Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte = New System.Windows.Forms.TextBox()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.btn_ExtRAMWriteValuesIntoCSVFile = New System.Windows.Forms.Button()
        Me.tbo_ExtRAMCountOfValues = New System.Windows.Forms.TextBox()
        Me.tbo_FSPDiagnosisModuleNr = New System.Windows.Forms.TextBox()
        Me.tbo_FSPDiagnosisUSINr = New System.Windows.Forms.TextBox()
        Me.tbo_FSPDiagnosisFSPAddress = New System.Windows.Forms.TextBox()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.MuxControlTriggerOUT2 = New ACU_Controls.MuxControl()
        Me.MuxControlTriggerOUT1 = New ACU_Controls.MuxControl()
        Me.lbl_ExtRAMCountOfValues = New System.Windows.Forms.Label()
        Me.btn_StartMeasureValues = New System.Windows.Forms.Button()
        Me.cbo_FSPDiagnosticsFSPDataReadFormat = New System.Windows.Forms.ComboBox()
        Me.cbo_FSPDiagnosticsFSPDataWriteFormat = New System.Windows.Forms.ComboBox()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.btn_DiagFspWR = New System.Windows.Forms.Button()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.btn_DiagFspRD = New System.Windows.Forms.Button()
        Me.tbo_FSPDiagnosisFSPDataRead = New System.Windows.Forms.TextBox()
        Me.btn_WriteFrontLemoOutIntoRAM = New System.Windows.Forms.Button()
        Me.cbo_FSPDiagnosisFSPDataWrite = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'cbo_LocalSetvalueScalingFactor
        '
        Me.cbo_LocalSetvalueScalingFactor.FormattingEnabled = True
        Me.cbo_LocalSetvalueScalingFactor.Items.AddRange(New Object() {"1/50", "1/100", "1/200", "1/400", "1/800", "1/1600", "1/3200", "1/6400"})
        Me.cbo_LocalSetvalueScalingFactor.Location = New System.Drawing.Point(19, 255)
        Me.cbo_LocalSetvalueScalingFactor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbo_LocalSetvalueScalingFactor.Name = "cbo_LocalSetvalueScalingFactor"
        Me.cbo_LocalSetvalueScalingFactor.Size = New System.Drawing.Size(100, 24)
        Me.cbo_LocalSetvalueScalingFactor.TabIndex = 3
        '
        'lbl_LocalSetvalueScalingFactorResult
        '
        Me.lbl_LocalSetvalueScalingFactorResult.AutoSize = True
        Me.lbl_LocalSetvalueScalingFactorResult.Location = New System.Drawing.Point(136, 258)
        Me.lbl_LocalSetvalueScalingFactorResult.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_LocalSetvalueScalingFactorResult.Name = "lbl_LocalSetvalueScalingFactorResult"
        Me.lbl_LocalSetvalueScalingFactorResult.Size = New System.Drawing.Size(111, 17)
        Me.lbl_LocalSetvalueScalingFactorResult.TabIndex = 389
        Me.lbl_LocalSetvalueScalingFactorResult.Text = " nominal voltage"
        '
        'lbl_LocalSetvalueScalingFactor
        '
        Me.lbl_LocalSetvalueScalingFactor.AutoSize = True
        Me.lbl_LocalSetvalueScalingFactor.Location = New System.Drawing.Point(15, 228)
        Me.lbl_LocalSetvalueScalingFactor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_LocalSetvalueScalingFactor.Name = "lbl_LocalSetvalueScalingFactor"
        Me.lbl_LocalSetvalueScalingFactor.Size = New System.Drawing.Size(201, 17)
        Me.lbl_LocalSetvalueScalingFactor.TabIndex = 388
        Me.lbl_LocalSetvalueScalingFactor.Text = "Local Set Value Scaling Factor"
        '
        'btn_LocalSetvalueScalingFactor
        '
        Me.btn_LocalSetvalueScalingFactor.AutoSize = True
        Me.btn_LocalSetvalueScalingFactor.Location = New System.Drawing.Point(19, 288)
        Me.btn_LocalSetvalueScalingFactor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_LocalSetvalueScalingFactor.Name = "btn_LocalSetvalueScalingFactor"
        Me.btn_LocalSetvalueScalingFactor.Size = New System.Drawing.Size(243, 28)
        Me.btn_LocalSetvalueScalingFactor.TabIndex = 4
        Me.btn_LocalSetvalueScalingFactor.Text = "Set Local Set Value Scaling Factor"
        Me.btn_LocalSetvalueScalingFactor.UseVisualStyleBackColor = True
        '
        'tbo_FSPDiagnosisFSPDataWriteLengthInByte
        '
        Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Location = New System.Drawing.Point(1261, 235)
        Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Name = "tbo_FSPDiagnosisFSPDataWriteLengthInByte"
        Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Size = New System.Drawing.Size(116, 22)
        Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.TabIndex = 11
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label212.Location = New System.Drawing.Point(483, 491)
        Me.Label212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(250, 25)
        Me.Label212.TabIndex = 386
        Me.Label212.Text = "Read external RAM module"
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label211.Location = New System.Drawing.Point(13, 20)
        Me.Label211.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(128, 25)
        Me.Label211.TabIndex = 385
        Me.Label211.Text = "Configuration"
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label210.Location = New System.Drawing.Point(483, 20)
        Me.Label210.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(142, 25)
        Me.Label210.TabIndex = 384
        Me.Label210.Text = "FSP Diagnosis"
        '
        'Label209
        '
        Me.Label209.BackColor = System.Drawing.Color.Black
        Me.Label209.Enabled = False
        Me.Label209.Location = New System.Drawing.Point(428, 0)
        Me.Label209.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(3, 793)
        Me.Label209.TabIndex = 383
        Me.Label209.Text = "Label209"
        '
        'Label208
        '
        Me.Label208.BackColor = System.Drawing.Color.Black
        Me.Label208.Enabled = False
        Me.Label208.Location = New System.Drawing.Point(431, 469)
        Me.Label208.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(972, 2)
        Me.Label208.TabIndex = 382
        Me.Label208.Text = "Label208"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(1156, 215)
        Me.Label180.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(52, 17)
        Me.Label180.TabIndex = 381
        Me.Label180.Text = "Format"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(1257, 215)
        Me.Label179.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(134, 17)
        Me.Label179.TabIndex = 380
        Me.Label179.Text = "Data length in bytes"
        '
        'btn_ExtRAMWriteValuesIntoCSVFile
        '
        Me.btn_ExtRAMWriteValuesIntoCSVFile.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_ExtRAMWriteValuesIntoCSVFile.Location = New System.Drawing.Point(851, 582)
        Me.btn_ExtRAMWriteValuesIntoCSVFile.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_ExtRAMWriteValuesIntoCSVFile.Name = "btn_ExtRAMWriteValuesIntoCSVFile"
        Me.btn_ExtRAMWriteValuesIntoCSVFile.Size = New System.Drawing.Size(283, 27)
        Me.btn_ExtRAMWriteValuesIntoCSVFile.TabIndex = 17
        Me.btn_ExtRAMWriteValuesIntoCSVFile.Text = "Write values into CSV file"
        Me.btn_ExtRAMWriteValuesIntoCSVFile.UseVisualStyleBackColor = True
        '
        'tbo_ExtRAMCountOfValues
        '
        Me.tbo_ExtRAMCountOfValues.Location = New System.Drawing.Point(663, 582)
        Me.tbo_ExtRAMCountOfValues.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbo_ExtRAMCountOfValues.Name = "tbo_ExtRAMCountOfValues"
        Me.tbo_ExtRAMCountOfValues.Size = New System.Drawing.Size(137, 22)
        Me.tbo_ExtRAMCountOfValues.TabIndex = 16
        Me.tbo_ExtRAMCountOfValues.Text = "10000"
        Me.tbo_ExtRAMCountOfValues.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_FSPDiagnosisModuleNr
        '
        Me.tbo_FSPDiagnosisModuleNr.Location = New System.Drawing.Point(751, 139)
        Me.tbo_FSPDiagnosisModuleNr.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbo_FSPDiagnosisModuleNr.Name = "tbo_FSPDiagnosisModuleNr"
        Me.tbo_FSPDiagnosisModuleNr.Size = New System.Drawing.Size(53, 22)
        Me.tbo_FSPDiagnosisModuleNr.TabIndex = 6
        Me.tbo_FSPDiagnosisModuleNr.Text = "0"
        '
        'tbo_FSPDiagnosisUSINr
        '
        Me.tbo_FSPDiagnosisUSINr.Location = New System.Drawing.Point(663, 139)
        Me.tbo_FSPDiagnosisUSINr.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbo_FSPDiagnosisUSINr.Name = "tbo_FSPDiagnosisUSINr"
        Me.tbo_FSPDiagnosisUSINr.Size = New System.Drawing.Size(53, 22)
        Me.tbo_FSPDiagnosisUSINr.TabIndex = 5
        Me.tbo_FSPDiagnosisUSINr.Text = "0"
        '
        'tbo_FSPDiagnosisFSPAddress
        '
        Me.tbo_FSPDiagnosisFSPAddress.Location = New System.Drawing.Point(663, 187)
        Me.tbo_FSPDiagnosisFSPAddress.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbo_FSPDiagnosisFSPAddress.Name = "tbo_FSPDiagnosisFSPAddress"
        Me.tbo_FSPDiagnosisFSPAddress.Size = New System.Drawing.Size(141, 22)
        Me.tbo_FSPDiagnosisFSPAddress.TabIndex = 7
        Me.tbo_FSPDiagnosisFSPAddress.Text = "0"
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(15, 132)
        Me.Label193.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(122, 17)
        Me.Label193.TabIndex = 346
        Me.Label193.Text = "Trigger Out 2 / X2"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(15, 94)
        Me.Label192.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(122, 17)
        Me.Label192.TabIndex = 344
        Me.Label192.Text = "Trigger Out 1 / X1"
        '
        'MuxControlTriggerOUT2
        '
        Me.MuxControlTriggerOUT2.Location = New System.Drawing.Point(148, 127)
        Me.MuxControlTriggerOUT2.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.MuxControlTriggerOUT2.Name = "MuxControlTriggerOUT2"
        Me.MuxControlTriggerOUT2.pbExpandControlButtonVisible = False
        Me.MuxControlTriggerOUT2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlTriggerOUT2.pbUserChangedControlSettings = False
        Me.MuxControlTriggerOUT2.piControlLargeWidth = 190
        Me.MuxControlTriggerOUT2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlTriggerOUT2.psControlName = "Multiplexer"
        Me.MuxControlTriggerOUT2.Size = New System.Drawing.Size(253, 31)
        Me.MuxControlTriggerOUT2.TabIndex = 1
        '
        'MuxControlTriggerOUT1
        '
        Me.MuxControlTriggerOUT1.Location = New System.Drawing.Point(148, 89)
        Me.MuxControlTriggerOUT1.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.MuxControlTriggerOUT1.Name = "MuxControlTriggerOUT1"
        Me.MuxControlTriggerOUT1.pbExpandControlButtonVisible = False
        Me.MuxControlTriggerOUT1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlTriggerOUT1.pbUserChangedControlSettings = False
        Me.MuxControlTriggerOUT1.piControlLargeWidth = 190
        Me.MuxControlTriggerOUT1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlTriggerOUT1.psControlName = "Multiplexer"
        Me.MuxControlTriggerOUT1.Size = New System.Drawing.Size(253, 31)
        Me.MuxControlTriggerOUT1.TabIndex = 0
        '
        'lbl_ExtRAMCountOfValues
        '
        Me.lbl_ExtRAMCountOfValues.Location = New System.Drawing.Point(663, 562)
        Me.lbl_ExtRAMCountOfValues.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_ExtRAMCountOfValues.Name = "lbl_ExtRAMCountOfValues"
        Me.lbl_ExtRAMCountOfValues.Size = New System.Drawing.Size(139, 16)
        Me.lbl_ExtRAMCountOfValues.TabIndex = 378
        Me.lbl_ExtRAMCountOfValues.Text = "Count of Values"
        Me.lbl_ExtRAMCountOfValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_StartMeasureValues
        '
        Me.btn_StartMeasureValues.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_StartMeasureValues.Location = New System.Drawing.Point(485, 582)
        Me.btn_StartMeasureValues.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_StartMeasureValues.Name = "btn_StartMeasureValues"
        Me.btn_StartMeasureValues.Size = New System.Drawing.Size(140, 27)
        Me.btn_StartMeasureValues.TabIndex = 15
        Me.btn_StartMeasureValues.Text = "Measure Values"
        Me.btn_StartMeasureValues.UseVisualStyleBackColor = True
        '
        'cbo_FSPDiagnosticsFSPDataReadFormat
        '
        Me.cbo_FSPDiagnosticsFSPDataReadFormat.FormattingEnabled = True
        Me.cbo_FSPDiagnosticsFSPDataReadFormat.Items.AddRange(New Object() {"HEX", "UDEC", "SDEC", "BIN"})
        Me.cbo_FSPDiagnosticsFSPDataReadFormat.Location = New System.Drawing.Point(1152, 283)
        Me.cbo_FSPDiagnosticsFSPDataReadFormat.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbo_FSPDiagnosticsFSPDataReadFormat.Name = "cbo_FSPDiagnosticsFSPDataReadFormat"
        Me.cbo_FSPDiagnosticsFSPDataReadFormat.Size = New System.Drawing.Size(100, 24)
        Me.cbo_FSPDiagnosticsFSPDataReadFormat.TabIndex = 14
        '
        'cbo_FSPDiagnosticsFSPDataWriteFormat
        '
        Me.cbo_FSPDiagnosticsFSPDataWriteFormat.FormattingEnabled = True
        Me.cbo_FSPDiagnosticsFSPDataWriteFormat.Items.AddRange(New Object() {"HEX", "DEC", "BIN"})
        Me.cbo_FSPDiagnosticsFSPDataWriteFormat.Location = New System.Drawing.Point(1152, 234)
        Me.cbo_FSPDiagnosticsFSPDataWriteFormat.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbo_FSPDiagnosticsFSPDataWriteFormat.Name = "cbo_FSPDiagnosticsFSPDataWriteFormat"
        Me.cbo_FSPDiagnosticsFSPDataWriteFormat.Size = New System.Drawing.Size(100, 24)
        Me.cbo_FSPDiagnosticsFSPDataWriteFormat.TabIndex = 10
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(747, 119)
        Me.Label195.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(61, 17)
        Me.Label195.TabIndex = 373
        Me.Label195.Text = "Mod. No"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(659, 119)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(52, 17)
        Me.Label194.TabIndex = 371
        Me.Label194.Text = "USI No"
        '
        'btn_DiagFspWR
        '
        Me.btn_DiagFspWR.Location = New System.Drawing.Point(484, 234)
        Me.btn_DiagFspWR.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_DiagFspWR.Name = "btn_DiagFspWR"
        Me.btn_DiagFspWR.Size = New System.Drawing.Size(140, 25)
        Me.btn_DiagFspWR.TabIndex = 8
        Me.btn_DiagFspWR.Text = "FSP Data WR"
        Me.btn_DiagFspWR.UseVisualStyleBackColor = True
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(659, 265)
        Me.Label177.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(92, 17)
        Me.Label177.TabIndex = 368
        Me.Label177.Text = "FSP Data RD"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(659, 215)
        Me.Label176.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(95, 17)
        Me.Label176.TabIndex = 366
        Me.Label176.Text = "FSP Data WR"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(659, 167)
        Me.Label175.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(56, 17)
        Me.Label175.TabIndex = 365
        Me.Label175.Text = "FSP No"
        '
        'btn_DiagFspRD
        '
        Me.btn_DiagFspRD.Location = New System.Drawing.Point(484, 284)
        Me.btn_DiagFspRD.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_DiagFspRD.Name = "btn_DiagFspRD"
        Me.btn_DiagFspRD.Size = New System.Drawing.Size(140, 25)
        Me.btn_DiagFspRD.TabIndex = 12
        Me.btn_DiagFspRD.Text = "FSP Data RD"
        Me.btn_DiagFspRD.UseVisualStyleBackColor = True
        '
        'tbo_FSPDiagnosisFSPDataRead
        '
        Me.tbo_FSPDiagnosisFSPDataRead.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbo_FSPDiagnosisFSPDataRead.Location = New System.Drawing.Point(663, 283)
        Me.tbo_FSPDiagnosisFSPDataRead.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbo_FSPDiagnosisFSPDataRead.Multiline = True
        Me.tbo_FSPDiagnosisFSPDataRead.Name = "tbo_FSPDiagnosisFSPDataRead"
        Me.tbo_FSPDiagnosisFSPDataRead.ReadOnly = True
        Me.tbo_FSPDiagnosisFSPDataRead.Size = New System.Drawing.Size(480, 25)
        Me.tbo_FSPDiagnosisFSPDataRead.TabIndex = 13
        '
        'btn_WriteFrontLemoOutIntoRAM
        '
        Me.btn_WriteFrontLemoOutIntoRAM.AutoSize = True
        Me.btn_WriteFrontLemoOutIntoRAM.Location = New System.Drawing.Point(19, 165)
        Me.btn_WriteFrontLemoOutIntoRAM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_WriteFrontLemoOutIntoRAM.Name = "btn_WriteFrontLemoOutIntoRAM"
        Me.btn_WriteFrontLemoOutIntoRAM.Size = New System.Drawing.Size(243, 28)
        Me.btn_WriteFrontLemoOutIntoRAM.TabIndex = 2
        Me.btn_WriteFrontLemoOutIntoRAM.Text = "Write front lemo outputs"
        Me.btn_WriteFrontLemoOutIntoRAM.UseVisualStyleBackColor = True
        '
        'cbo_FSPDiagnosisFSPDataWrite
        '
        Me.cbo_FSPDiagnosisFSPDataWrite.FormattingEnabled = True
        Me.cbo_FSPDiagnosisFSPDataWrite.Location = New System.Drawing.Point(663, 234)
        Me.cbo_FSPDiagnosisFSPDataWrite.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbo_FSPDiagnosisFSPDataWrite.Name = "cbo_FSPDiagnosisFSPDataWrite"
        Me.cbo_FSPDiagnosisFSPDataWrite.Size = New System.Drawing.Size(480, 24)
        Me.cbo_FSPDiagnosisFSPDataWrite.TabIndex = 9
        '
        'uc_MFUConfigurationDiagnosis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MuxControlTriggerOUT1)
        Me.Controls.Add(Me.MuxControlTriggerOUT2)
        Me.Controls.Add(Me.cbo_FSPDiagnosisFSPDataWrite)
        Me.Controls.Add(Me.btn_WriteFrontLemoOutIntoRAM)
        Me.Controls.Add(Me.tbo_FSPDiagnosisFSPDataRead)
        Me.Controls.Add(Me.cbo_LocalSetvalueScalingFactor)
        Me.Controls.Add(Me.lbl_LocalSetvalueScalingFactorResult)
        Me.Controls.Add(Me.lbl_LocalSetvalueScalingFactor)
        Me.Controls.Add(Me.btn_LocalSetvalueScalingFactor)
        Me.Controls.Add(Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte)
        Me.Controls.Add(Me.Label212)
        Me.Controls.Add(Me.Label211)
        Me.Controls.Add(Me.Label210)
        Me.Controls.Add(Me.Label209)
        Me.Controls.Add(Me.Label208)
        Me.Controls.Add(Me.Label180)
        Me.Controls.Add(Me.Label179)
        Me.Controls.Add(Me.btn_ExtRAMWriteValuesIntoCSVFile)
        Me.Controls.Add(Me.tbo_ExtRAMCountOfValues)
        Me.Controls.Add(Me.tbo_FSPDiagnosisModuleNr)
        Me.Controls.Add(Me.tbo_FSPDiagnosisUSINr)
        Me.Controls.Add(Me.tbo_FSPDiagnosisFSPAddress)
        Me.Controls.Add(Me.Label193)
        Me.Controls.Add(Me.Label192)
        Me.Controls.Add(Me.lbl_ExtRAMCountOfValues)
        Me.Controls.Add(Me.btn_StartMeasureValues)
        Me.Controls.Add(Me.cbo_FSPDiagnosticsFSPDataReadFormat)
        Me.Controls.Add(Me.cbo_FSPDiagnosticsFSPDataWriteFormat)
        Me.Controls.Add(Me.Label195)
        Me.Controls.Add(Me.Label194)
        Me.Controls.Add(Me.btn_DiagFspWR)
        Me.Controls.Add(Me.Label177)
        Me.Controls.Add(Me.Label176)
        Me.Controls.Add(Me.Label175)
        Me.Controls.Add(Me.btn_DiagFspRD)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "uc_MFUConfigurationDiagnosis"
        Me.Size = New System.Drawing.Size(1405, 793)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbo_LocalSetvalueScalingFactor As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_LocalSetvalueScalingFactorResult As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalSetvalueScalingFactor As System.Windows.Forms.Label
    Friend WithEvents btn_LocalSetvalueScalingFactor As System.Windows.Forms.Button
    Friend WithEvents tbo_FSPDiagnosisFSPDataWriteLengthInByte As System.Windows.Forms.TextBox
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents Label209 As System.Windows.Forms.Label
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents btn_ExtRAMWriteValuesIntoCSVFile As System.Windows.Forms.Button
    Friend WithEvents tbo_ExtRAMCountOfValues As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FSPDiagnosisModuleNr As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FSPDiagnosisUSINr As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FSPDiagnosisFSPAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents MuxControlTriggerOUT2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlTriggerOUT1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ExtRAMCountOfValues As System.Windows.Forms.Label
    Friend WithEvents btn_StartMeasureValues As System.Windows.Forms.Button
    Friend WithEvents cbo_FSPDiagnosticsFSPDataReadFormat As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_FSPDiagnosticsFSPDataWriteFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents btn_DiagFspWR As System.Windows.Forms.Button
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents btn_DiagFspRD As System.Windows.Forms.Button
    Friend WithEvents tbo_FSPDiagnosisFSPDataRead As System.Windows.Forms.TextBox
    Friend WithEvents btn_WriteFrontLemoOutIntoRAM As System.Windows.Forms.Button
    Friend WithEvents cbo_FSPDiagnosisFSPDataWrite As System.Windows.Forms.ComboBox

End Class
End Namespace
