Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Directories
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
        Me.tbo_XGPBFile_PathAndName = New System.Windows.Forms.TextBox()
        Me.lbl_XGPBFile_PathAndName = New System.Windows.Forms.Label()
        Me.lbl_xxxFile_RootPath = New System.Windows.Forms.Label()
        Me.btn_Bowse = New System.Windows.Forms.Button()
        Me.tbo_xxxFile_RootPath = New System.Windows.Forms.TextBox()
        Me.lbl_Directories_Headline = New System.Windows.Forms.Label()
        Me.lbl_Directories_Rect = New System.Windows.Forms.Label()
        Me.lbl_MFULogBookFile_PathAndName = New System.Windows.Forms.Label()
        Me.tbo_MFULogBookFile_PathAndName = New System.Windows.Forms.TextBox()
        Me.lbl_DataLoggerLogFile_PathAndName = New System.Windows.Forms.Label()
        Me.tbo_DataLoggerLogFile_PathAndName = New System.Windows.Forms.TextBox()
        Me.lbl_XPC7File_PathAndName = New System.Windows.Forms.Label()
        Me.tbo_XPC7File_PathAndName = New System.Windows.Forms.TextBox()
        Me.lbl_XREPFile_PathAndName = New System.Windows.Forms.Label()
        Me.tbo_XREPFile_PathAndName = New System.Windows.Forms.TextBox()
        Me.lbl_XTIDFile_PathAndName = New System.Windows.Forms.Label()
        Me.tbo_XTIDFile_PathAndName = New System.Windows.Forms.TextBox()
        Me.lbl_XTSTFile_PathAndName = New System.Windows.Forms.Label()
        Me.tbo_XTSTFile_PathAndName = New System.Windows.Forms.TextBox()
        Me.lbl_XUDTFile_PathAndName = New System.Windows.Forms.Label()
        Me.tbo_XUDTFile_PathAndName = New System.Windows.Forms.TextBox()
        Me.lbl_USBDiagnosticLogFile_PathAndName = New System.Windows.Forms.Label()
        Me.tbo_USBDiagnosticLogFile_PathAndName = New System.Windows.Forms.TextBox()
        Me.lbl_DataStorageValuesFile_Path = New System.Windows.Forms.Label()
        Me.tbo_DataStorageValuesFile_Path = New System.Windows.Forms.TextBox()
        Me.lbl_MeasuredADCValuesFile_Path = New System.Windows.Forms.Label()
        Me.tbo_MeasuredADCValuesFile_Path = New System.Windows.Forms.TextBox()
        Me.lbl_InterlockListFile_Path = New System.Windows.Forms.Label()
        Me.tbo_InterlockListFile_Path = New System.Windows.Forms.TextBox()
        Me.lbl_ParameterFiles_Path = New System.Windows.Forms.Label()
        Me.tbo_ParameterFiles_Path = New System.Windows.Forms.TextBox()
        Me.lbl_DecryptedXREPFiles_Path = New System.Windows.Forms.Label()
        Me.tbo_DecryptedXREPFiles_Path = New System.Windows.Forms.TextBox()
        Me.lbl_ModuleTest_Path = New System.Windows.Forms.Label()
        Me.tbo_ModuleTest_Path = New System.Windows.Forms.TextBox()
        Me.lbl_PowerConverterTest_Path = New System.Windows.Forms.Label()
        Me.tbo_PowerConverterTest_Path = New System.Windows.Forms.TextBox()
        Me.lbl_DownloadedXPC7File_Path = New System.Windows.Forms.Label()
        Me.tbo_DownloadedXPC7File_Path = New System.Windows.Forms.TextBox()
        Me.lbl_FieldCalibrationFile_Path = New System.Windows.Forms.Label()
        Me.tbo_FieldCalibrationFile_Path = New System.Windows.Forms.TextBox()
        Me.lbl_InfoFile_Path = New System.Windows.Forms.Label()
        Me.tbo_InfoFile_Path = New System.Windows.Forms.TextBox()
        Me.lbl_ExtRAMDataFile_Path = New System.Windows.Forms.Label()
        Me.tbo_ExtRAMDataFile_Path = New System.Windows.Forms.TextBox()
        Me.fbd_FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.lbl_SelectedTextBox = New System.Windows.Forms.Label()
        Me.lbl_SelectedTextBoxContent = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tbo_XGPBFile_PathAndName
        '
        Me.tbo_XGPBFile_PathAndName.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_XGPBFile_PathAndName.Location = New System.Drawing.Point(154, 49)
        Me.tbo_XGPBFile_PathAndName.Name = "tbo_XGPBFile_PathAndName"
        Me.tbo_XGPBFile_PathAndName.Size = New System.Drawing.Size(700, 20)
        Me.tbo_XGPBFile_PathAndName.TabIndex = 38
        '
        'lbl_XGPBFile_PathAndName
        '
        Me.lbl_XGPBFile_PathAndName.AutoSize = True
        Me.lbl_XGPBFile_PathAndName.Location = New System.Drawing.Point(5, 52)
        Me.lbl_XGPBFile_PathAndName.Name = "lbl_XGPBFile_PathAndName"
        Me.lbl_XGPBFile_PathAndName.Size = New System.Drawing.Size(112, 13)
        Me.lbl_XGPBFile_PathAndName.TabIndex = 37
        Me.lbl_XGPBFile_PathAndName.Text = "GPIB Interface (.xgpb)"
        Me.lbl_XGPBFile_PathAndName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_xxxFile_RootPath
        '
        Me.lbl_xxxFile_RootPath.AutoSize = True
        Me.lbl_xxxFile_RootPath.Location = New System.Drawing.Point(5, 26)
        Me.lbl_xxxFile_RootPath.Name = "lbl_xxxFile_RootPath"
        Me.lbl_xxxFile_RootPath.Size = New System.Drawing.Size(30, 13)
        Me.lbl_xxxFile_RootPath.TabIndex = 36
        Me.lbl_xxxFile_RootPath.Text = "Root"
        Me.lbl_xxxFile_RootPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Bowse
        '
        Me.btn_Bowse.Location = New System.Drawing.Point(782, 595)
        Me.btn_Bowse.Name = "btn_Bowse"
        Me.btn_Bowse.Size = New System.Drawing.Size(72, 21)
        Me.btn_Bowse.TabIndex = 35
        Me.btn_Bowse.Text = "Browse"
        Me.btn_Bowse.UseVisualStyleBackColor = True
        '
        'tbo_xxxFile_RootPath
        '
        Me.tbo_xxxFile_RootPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_xxxFile_RootPath.Location = New System.Drawing.Point(154, 23)
        Me.tbo_xxxFile_RootPath.Name = "tbo_xxxFile_RootPath"
        Me.tbo_xxxFile_RootPath.Size = New System.Drawing.Size(700, 20)
        Me.tbo_xxxFile_RootPath.TabIndex = 34
        '
        'lbl_Directories_Headline
        '
        Me.lbl_Directories_Headline.AutoSize = True
        Me.lbl_Directories_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Directories_Headline.Location = New System.Drawing.Point(5, 1)
        Me.lbl_Directories_Headline.Name = "lbl_Directories_Headline"
        Me.lbl_Directories_Headline.Size = New System.Drawing.Size(361, 13)
        Me.lbl_Directories_Headline.TabIndex = 60
        Me.lbl_Directories_Headline.Text = "Below you can define the default directories for each file type."
        '
        'lbl_Directories_Rect
        '
        Me.lbl_Directories_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Directories_Rect.Location = New System.Drawing.Point(3, 8)
        Me.lbl_Directories_Rect.Name = "lbl_Directories_Rect"
        Me.lbl_Directories_Rect.Size = New System.Drawing.Size(876, 616)
        Me.lbl_Directories_Rect.TabIndex = 59
        '
        'lbl_MFULogBookFile_PathAndName
        '
        Me.lbl_MFULogBookFile_PathAndName.AutoSize = True
        Me.lbl_MFULogBookFile_PathAndName.Location = New System.Drawing.Point(5, 260)
        Me.lbl_MFULogBookFile_PathAndName.Name = "lbl_MFULogBookFile_PathAndName"
        Me.lbl_MFULogBookFile_PathAndName.Size = New System.Drawing.Size(120, 13)
        Me.lbl_MFULogBookFile_PathAndName.TabIndex = 37
        Me.lbl_MFULogBookFile_PathAndName.Text = "MFULogBookFile (.xlog)"
        Me.lbl_MFULogBookFile_PathAndName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_MFULogBookFile_PathAndName
        '
        Me.tbo_MFULogBookFile_PathAndName.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_MFULogBookFile_PathAndName.Location = New System.Drawing.Point(154, 257)
        Me.tbo_MFULogBookFile_PathAndName.Name = "tbo_MFULogBookFile_PathAndName"
        Me.tbo_MFULogBookFile_PathAndName.Size = New System.Drawing.Size(700, 20)
        Me.tbo_MFULogBookFile_PathAndName.TabIndex = 38
        '
        'lbl_DataLoggerLogFile_PathAndName
        '
        Me.lbl_DataLoggerLogFile_PathAndName.AutoSize = True
        Me.lbl_DataLoggerLogFile_PathAndName.Location = New System.Drawing.Point(5, 234)
        Me.lbl_DataLoggerLogFile_PathAndName.Name = "lbl_DataLoggerLogFile_PathAndName"
        Me.lbl_DataLoggerLogFile_PathAndName.Size = New System.Drawing.Size(126, 13)
        Me.lbl_DataLoggerLogFile_PathAndName.TabIndex = 37
        Me.lbl_DataLoggerLogFile_PathAndName.Text = "DataLoggerLogFile (.csv)"
        Me.lbl_DataLoggerLogFile_PathAndName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_DataLoggerLogFile_PathAndName
        '
        Me.tbo_DataLoggerLogFile_PathAndName.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_DataLoggerLogFile_PathAndName.Location = New System.Drawing.Point(154, 231)
        Me.tbo_DataLoggerLogFile_PathAndName.Name = "tbo_DataLoggerLogFile_PathAndName"
        Me.tbo_DataLoggerLogFile_PathAndName.Size = New System.Drawing.Size(700, 20)
        Me.tbo_DataLoggerLogFile_PathAndName.TabIndex = 38
        '
        'lbl_XPC7File_PathAndName
        '
        Me.lbl_XPC7File_PathAndName.AutoSize = True
        Me.lbl_XPC7File_PathAndName.Location = New System.Drawing.Point(5, 78)
        Me.lbl_XPC7File_PathAndName.Name = "lbl_XPC7File_PathAndName"
        Me.lbl_XPC7File_PathAndName.Size = New System.Drawing.Size(69, 13)
        Me.lbl_XPC7File_PathAndName.TabIndex = 37
        Me.lbl_XPC7File_PathAndName.Text = "XPC7 (.xpc7)"
        Me.lbl_XPC7File_PathAndName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_XPC7File_PathAndName
        '
        Me.tbo_XPC7File_PathAndName.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_XPC7File_PathAndName.Location = New System.Drawing.Point(154, 75)
        Me.tbo_XPC7File_PathAndName.Name = "tbo_XPC7File_PathAndName"
        Me.tbo_XPC7File_PathAndName.Size = New System.Drawing.Size(700, 20)
        Me.tbo_XPC7File_PathAndName.TabIndex = 38
        '
        'lbl_XREPFile_PathAndName
        '
        Me.lbl_XREPFile_PathAndName.AutoSize = True
        Me.lbl_XREPFile_PathAndName.Location = New System.Drawing.Point(5, 104)
        Me.lbl_XREPFile_PathAndName.Name = "lbl_XREPFile_PathAndName"
        Me.lbl_XREPFile_PathAndName.Size = New System.Drawing.Size(68, 13)
        Me.lbl_XREPFile_PathAndName.TabIndex = 37
        Me.lbl_XREPFile_PathAndName.Text = "XREP (.xrep)"
        Me.lbl_XREPFile_PathAndName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_XREPFile_PathAndName
        '
        Me.tbo_XREPFile_PathAndName.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_XREPFile_PathAndName.Location = New System.Drawing.Point(154, 101)
        Me.tbo_XREPFile_PathAndName.Name = "tbo_XREPFile_PathAndName"
        Me.tbo_XREPFile_PathAndName.Size = New System.Drawing.Size(700, 20)
        Me.tbo_XREPFile_PathAndName.TabIndex = 38
        '
        'lbl_XTIDFile_PathAndName
        '
        Me.lbl_XTIDFile_PathAndName.AutoSize = True
        Me.lbl_XTIDFile_PathAndName.Location = New System.Drawing.Point(5, 130)
        Me.lbl_XTIDFile_PathAndName.Name = "lbl_XTIDFile_PathAndName"
        Me.lbl_XTIDFile_PathAndName.Size = New System.Drawing.Size(60, 13)
        Me.lbl_XTIDFile_PathAndName.TabIndex = 37
        Me.lbl_XTIDFile_PathAndName.Text = "XTID (.xtid)"
        Me.lbl_XTIDFile_PathAndName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_XTIDFile_PathAndName
        '
        Me.tbo_XTIDFile_PathAndName.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_XTIDFile_PathAndName.Location = New System.Drawing.Point(154, 127)
        Me.tbo_XTIDFile_PathAndName.Name = "tbo_XTIDFile_PathAndName"
        Me.tbo_XTIDFile_PathAndName.Size = New System.Drawing.Size(700, 20)
        Me.tbo_XTIDFile_PathAndName.TabIndex = 38
        '
        'lbl_XTSTFile_PathAndName
        '
        Me.lbl_XTSTFile_PathAndName.AutoSize = True
        Me.lbl_XTSTFile_PathAndName.Location = New System.Drawing.Point(5, 156)
        Me.lbl_XTSTFile_PathAndName.Name = "lbl_XTSTFile_PathAndName"
        Me.lbl_XTSTFile_PathAndName.Size = New System.Drawing.Size(63, 13)
        Me.lbl_XTSTFile_PathAndName.TabIndex = 37
        Me.lbl_XTSTFile_PathAndName.Text = "XTST (.xtst)"
        Me.lbl_XTSTFile_PathAndName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_XTSTFile_PathAndName
        '
        Me.tbo_XTSTFile_PathAndName.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_XTSTFile_PathAndName.Location = New System.Drawing.Point(154, 153)
        Me.tbo_XTSTFile_PathAndName.Name = "tbo_XTSTFile_PathAndName"
        Me.tbo_XTSTFile_PathAndName.Size = New System.Drawing.Size(700, 20)
        Me.tbo_XTSTFile_PathAndName.TabIndex = 38
        '
        'lbl_XUDTFile_PathAndName
        '
        Me.lbl_XUDTFile_PathAndName.AutoSize = True
        Me.lbl_XUDTFile_PathAndName.Location = New System.Drawing.Point(5, 182)
        Me.lbl_XUDTFile_PathAndName.Name = "lbl_XUDTFile_PathAndName"
        Me.lbl_XUDTFile_PathAndName.Size = New System.Drawing.Size(69, 13)
        Me.lbl_XUDTFile_PathAndName.TabIndex = 37
        Me.lbl_XUDTFile_PathAndName.Text = "XUDT (.xudt)"
        Me.lbl_XUDTFile_PathAndName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_XUDTFile_PathAndName
        '
        Me.tbo_XUDTFile_PathAndName.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_XUDTFile_PathAndName.Location = New System.Drawing.Point(154, 179)
        Me.tbo_XUDTFile_PathAndName.Name = "tbo_XUDTFile_PathAndName"
        Me.tbo_XUDTFile_PathAndName.Size = New System.Drawing.Size(700, 20)
        Me.tbo_XUDTFile_PathAndName.TabIndex = 38
        '
        'lbl_USBDiagnosticLogFile_PathAndName
        '
        Me.lbl_USBDiagnosticLogFile_PathAndName.AutoSize = True
        Me.lbl_USBDiagnosticLogFile_PathAndName.Location = New System.Drawing.Point(5, 208)
        Me.lbl_USBDiagnosticLogFile_PathAndName.Name = "lbl_USBDiagnosticLogFile_PathAndName"
        Me.lbl_USBDiagnosticLogFile_PathAndName.Size = New System.Drawing.Size(142, 13)
        Me.lbl_USBDiagnosticLogFile_PathAndName.TabIndex = 37
        Me.lbl_USBDiagnosticLogFile_PathAndName.Text = "USB Diagnostic LogFile (.txt)"
        Me.lbl_USBDiagnosticLogFile_PathAndName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_USBDiagnosticLogFile_PathAndName
        '
        Me.tbo_USBDiagnosticLogFile_PathAndName.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_USBDiagnosticLogFile_PathAndName.Location = New System.Drawing.Point(154, 205)
        Me.tbo_USBDiagnosticLogFile_PathAndName.Name = "tbo_USBDiagnosticLogFile_PathAndName"
        Me.tbo_USBDiagnosticLogFile_PathAndName.Size = New System.Drawing.Size(700, 20)
        Me.tbo_USBDiagnosticLogFile_PathAndName.TabIndex = 38
        '
        'lbl_DataStorageValuesFile_Path
        '
        Me.lbl_DataStorageValuesFile_Path.AutoSize = True
        Me.lbl_DataStorageValuesFile_Path.Location = New System.Drawing.Point(5, 286)
        Me.lbl_DataStorageValuesFile_Path.Name = "lbl_DataStorageValuesFile_Path"
        Me.lbl_DataStorageValuesFile_Path.Size = New System.Drawing.Size(144, 13)
        Me.lbl_DataStorageValuesFile_Path.TabIndex = 37
        Me.lbl_DataStorageValuesFile_Path.Text = "DataStorageValuesFile (.csv)"
        Me.lbl_DataStorageValuesFile_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_DataStorageValuesFile_Path
        '
        Me.tbo_DataStorageValuesFile_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_DataStorageValuesFile_Path.Location = New System.Drawing.Point(154, 283)
        Me.tbo_DataStorageValuesFile_Path.Name = "tbo_DataStorageValuesFile_Path"
        Me.tbo_DataStorageValuesFile_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_DataStorageValuesFile_Path.TabIndex = 38
        '
        'lbl_MeasuredADCValuesFile_Path
        '
        Me.lbl_MeasuredADCValuesFile_Path.AutoSize = True
        Me.lbl_MeasuredADCValuesFile_Path.Location = New System.Drawing.Point(5, 312)
        Me.lbl_MeasuredADCValuesFile_Path.Name = "lbl_MeasuredADCValuesFile_Path"
        Me.lbl_MeasuredADCValuesFile_Path.Size = New System.Drawing.Size(153, 13)
        Me.lbl_MeasuredADCValuesFile_Path.TabIndex = 37
        Me.lbl_MeasuredADCValuesFile_Path.Text = "MeasuredADCValuesFile (.csv)"
        Me.lbl_MeasuredADCValuesFile_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_MeasuredADCValuesFile_Path
        '
        Me.tbo_MeasuredADCValuesFile_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_MeasuredADCValuesFile_Path.Location = New System.Drawing.Point(154, 309)
        Me.tbo_MeasuredADCValuesFile_Path.Name = "tbo_MeasuredADCValuesFile_Path"
        Me.tbo_MeasuredADCValuesFile_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_MeasuredADCValuesFile_Path.TabIndex = 38
        '
        'lbl_InterlockListFile_Path
        '
        Me.lbl_InterlockListFile_Path.AutoSize = True
        Me.lbl_InterlockListFile_Path.Location = New System.Drawing.Point(5, 338)
        Me.lbl_InterlockListFile_Path.Name = "lbl_InterlockListFile_Path"
        Me.lbl_InterlockListFile_Path.Size = New System.Drawing.Size(109, 13)
        Me.lbl_InterlockListFile_Path.TabIndex = 37
        Me.lbl_InterlockListFile_Path.Text = "InterlockListFile (.csv)"
        Me.lbl_InterlockListFile_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_InterlockListFile_Path
        '
        Me.tbo_InterlockListFile_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_InterlockListFile_Path.Location = New System.Drawing.Point(154, 335)
        Me.tbo_InterlockListFile_Path.Name = "tbo_InterlockListFile_Path"
        Me.tbo_InterlockListFile_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_InterlockListFile_Path.TabIndex = 38
        '
        'lbl_ParameterFiles_Path
        '
        Me.lbl_ParameterFiles_Path.AutoSize = True
        Me.lbl_ParameterFiles_Path.Location = New System.Drawing.Point(5, 364)
        Me.lbl_ParameterFiles_Path.Name = "lbl_ParameterFiles_Path"
        Me.lbl_ParameterFiles_Path.Size = New System.Drawing.Size(99, 13)
        Me.lbl_ParameterFiles_Path.TabIndex = 37
        Me.lbl_ParameterFiles_Path.Text = "ParameterFiles (.txt)"
        Me.lbl_ParameterFiles_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_ParameterFiles_Path
        '
        Me.tbo_ParameterFiles_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_ParameterFiles_Path.Location = New System.Drawing.Point(154, 361)
        Me.tbo_ParameterFiles_Path.Name = "tbo_ParameterFiles_Path"
        Me.tbo_ParameterFiles_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_ParameterFiles_Path.TabIndex = 38
        '
        'lbl_DecryptedXREPFiles_Path
        '
        Me.lbl_DecryptedXREPFiles_Path.AutoSize = True
        Me.lbl_DecryptedXREPFiles_Path.Location = New System.Drawing.Point(5, 390)
        Me.lbl_DecryptedXREPFiles_Path.Name = "lbl_DecryptedXREPFiles_Path"
        Me.lbl_DecryptedXREPFiles_Path.Size = New System.Drawing.Size(136, 13)
        Me.lbl_DecryptedXREPFiles_Path.TabIndex = 37
        Me.lbl_DecryptedXREPFiles_Path.Text = "DecryptedXREPFiles (path)"
        Me.lbl_DecryptedXREPFiles_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_DecryptedXREPFiles_Path
        '
        Me.tbo_DecryptedXREPFiles_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_DecryptedXREPFiles_Path.Location = New System.Drawing.Point(154, 387)
        Me.tbo_DecryptedXREPFiles_Path.Name = "tbo_DecryptedXREPFiles_Path"
        Me.tbo_DecryptedXREPFiles_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_DecryptedXREPFiles_Path.TabIndex = 38
        '
        'lbl_ModuleTest_Path
        '
        Me.lbl_ModuleTest_Path.AutoSize = True
        Me.lbl_ModuleTest_Path.Location = New System.Drawing.Point(5, 416)
        Me.lbl_ModuleTest_Path.Name = "lbl_ModuleTest_Path"
        Me.lbl_ModuleTest_Path.Size = New System.Drawing.Size(93, 13)
        Me.lbl_ModuleTest_Path.TabIndex = 37
        Me.lbl_ModuleTest_Path.Text = "ModuleTest (path)"
        Me.lbl_ModuleTest_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_ModuleTest_Path
        '
        Me.tbo_ModuleTest_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_ModuleTest_Path.Location = New System.Drawing.Point(154, 413)
        Me.tbo_ModuleTest_Path.Name = "tbo_ModuleTest_Path"
        Me.tbo_ModuleTest_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_ModuleTest_Path.TabIndex = 38
        '
        'lbl_PowerConverterTest_Path
        '
        Me.lbl_PowerConverterTest_Path.AutoSize = True
        Me.lbl_PowerConverterTest_Path.Location = New System.Drawing.Point(5, 442)
        Me.lbl_PowerConverterTest_Path.Name = "lbl_PowerConverterTest_Path"
        Me.lbl_PowerConverterTest_Path.Size = New System.Drawing.Size(134, 13)
        Me.lbl_PowerConverterTest_Path.TabIndex = 37
        Me.lbl_PowerConverterTest_Path.Text = "PowerConverterTest (path)"
        Me.lbl_PowerConverterTest_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_PowerConverterTest_Path
        '
        Me.tbo_PowerConverterTest_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_PowerConverterTest_Path.Location = New System.Drawing.Point(154, 439)
        Me.tbo_PowerConverterTest_Path.Name = "tbo_PowerConverterTest_Path"
        Me.tbo_PowerConverterTest_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_PowerConverterTest_Path.TabIndex = 38
        '
        'lbl_DownloadedXPC7File_Path
        '
        Me.lbl_DownloadedXPC7File_Path.AutoSize = True
        Me.lbl_DownloadedXPC7File_Path.Location = New System.Drawing.Point(5, 468)
        Me.lbl_DownloadedXPC7File_Path.Name = "lbl_DownloadedXPC7File_Path"
        Me.lbl_DownloadedXPC7File_Path.Size = New System.Drawing.Size(140, 13)
        Me.lbl_DownloadedXPC7File_Path.TabIndex = 37
        Me.lbl_DownloadedXPC7File_Path.Text = "DownloadedXPC7File (path)"
        Me.lbl_DownloadedXPC7File_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_DownloadedXPC7File_Path
        '
        Me.tbo_DownloadedXPC7File_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_DownloadedXPC7File_Path.Location = New System.Drawing.Point(154, 465)
        Me.tbo_DownloadedXPC7File_Path.Name = "tbo_DownloadedXPC7File_Path"
        Me.tbo_DownloadedXPC7File_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_DownloadedXPC7File_Path.TabIndex = 38
        '
        'lbl_FieldCalibrationFile_Path
        '
        Me.lbl_FieldCalibrationFile_Path.AutoSize = True
        Me.lbl_FieldCalibrationFile_Path.Location = New System.Drawing.Point(5, 494)
        Me.lbl_FieldCalibrationFile_Path.Name = "lbl_FieldCalibrationFile_Path"
        Me.lbl_FieldCalibrationFile_Path.Size = New System.Drawing.Size(117, 13)
        Me.lbl_FieldCalibrationFile_Path.TabIndex = 37
        Me.lbl_FieldCalibrationFile_Path.Text = "FieldCalibrationFile (.txt)"
        Me.lbl_FieldCalibrationFile_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_FieldCalibrationFile_Path
        '
        Me.tbo_FieldCalibrationFile_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_FieldCalibrationFile_Path.Location = New System.Drawing.Point(154, 491)
        Me.tbo_FieldCalibrationFile_Path.Name = "tbo_FieldCalibrationFile_Path"
        Me.tbo_FieldCalibrationFile_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_FieldCalibrationFile_Path.TabIndex = 38
        '
        'lbl_InfoFile_Path
        '
        Me.lbl_InfoFile_Path.AutoSize = True
        Me.lbl_InfoFile_Path.Location = New System.Drawing.Point(5, 520)
        Me.lbl_InfoFile_Path.Name = "lbl_InfoFile_Path"
        Me.lbl_InfoFile_Path.Size = New System.Drawing.Size(70, 13)
        Me.lbl_InfoFile_Path.TabIndex = 37
        Me.lbl_InfoFile_Path.Text = "InfoFile (.info)"
        Me.lbl_InfoFile_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_InfoFile_Path
        '
        Me.tbo_InfoFile_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_InfoFile_Path.Location = New System.Drawing.Point(154, 517)
        Me.tbo_InfoFile_Path.Name = "tbo_InfoFile_Path"
        Me.tbo_InfoFile_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_InfoFile_Path.TabIndex = 38
        '
        'lbl_ExtRAMDataFile_Path
        '
        Me.lbl_ExtRAMDataFile_Path.AutoSize = True
        Me.lbl_ExtRAMDataFile_Path.Location = New System.Drawing.Point(5, 546)
        Me.lbl_ExtRAMDataFile_Path.Name = "lbl_ExtRAMDataFile_Path"
        Me.lbl_ExtRAMDataFile_Path.Size = New System.Drawing.Size(114, 13)
        Me.lbl_ExtRAMDataFile_Path.TabIndex = 37
        Me.lbl_ExtRAMDataFile_Path.Text = "ExtRAMDataFile (.csv)"
        Me.lbl_ExtRAMDataFile_Path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbo_ExtRAMDataFile_Path
        '
        Me.tbo_ExtRAMDataFile_Path.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tbo_ExtRAMDataFile_Path.Location = New System.Drawing.Point(154, 543)
        Me.tbo_ExtRAMDataFile_Path.Name = "tbo_ExtRAMDataFile_Path"
        Me.tbo_ExtRAMDataFile_Path.Size = New System.Drawing.Size(700, 20)
        Me.tbo_ExtRAMDataFile_Path.TabIndex = 38
        '
        'lbl_SelectedTextBox
        '
        Me.lbl_SelectedTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SelectedTextBox.Location = New System.Drawing.Point(154, 566)
        Me.lbl_SelectedTextBox.Name = "lbl_SelectedTextBox"
        Me.lbl_SelectedTextBox.Size = New System.Drawing.Size(622, 19)
        Me.lbl_SelectedTextBox.TabIndex = 61
        '
        'lbl_SelectedTextBoxContent
        '
        Me.lbl_SelectedTextBoxContent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SelectedTextBoxContent.Location = New System.Drawing.Point(154, 585)
        Me.lbl_SelectedTextBoxContent.Name = "lbl_SelectedTextBoxContent"
        Me.lbl_SelectedTextBoxContent.Size = New System.Drawing.Size(622, 19)
        Me.lbl_SelectedTextBoxContent.TabIndex = 61
        '
        'frm_Directories
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1164, 743)
        Me.Controls.Add(Me.lbl_SelectedTextBoxContent)
        Me.Controls.Add(Me.lbl_SelectedTextBox)
        Me.Controls.Add(Me.lbl_Directories_Headline)
        Me.Controls.Add(Me.tbo_USBDiagnosticLogFile_PathAndName)
        Me.Controls.Add(Me.lbl_USBDiagnosticLogFile_PathAndName)
        Me.Controls.Add(Me.tbo_XUDTFile_PathAndName)
        Me.Controls.Add(Me.lbl_XUDTFile_PathAndName)
        Me.Controls.Add(Me.tbo_XTSTFile_PathAndName)
        Me.Controls.Add(Me.lbl_XTSTFile_PathAndName)
        Me.Controls.Add(Me.tbo_XTIDFile_PathAndName)
        Me.Controls.Add(Me.lbl_XTIDFile_PathAndName)
        Me.Controls.Add(Me.tbo_XREPFile_PathAndName)
        Me.Controls.Add(Me.lbl_XREPFile_PathAndName)
        Me.Controls.Add(Me.tbo_XPC7File_PathAndName)
        Me.Controls.Add(Me.lbl_XPC7File_PathAndName)
        Me.Controls.Add(Me.tbo_DataLoggerLogFile_PathAndName)
        Me.Controls.Add(Me.lbl_DataLoggerLogFile_PathAndName)
        Me.Controls.Add(Me.tbo_ExtRAMDataFile_Path)
        Me.Controls.Add(Me.lbl_ExtRAMDataFile_Path)
        Me.Controls.Add(Me.tbo_InfoFile_Path)
        Me.Controls.Add(Me.lbl_InfoFile_Path)
        Me.Controls.Add(Me.tbo_FieldCalibrationFile_Path)
        Me.Controls.Add(Me.lbl_FieldCalibrationFile_Path)
        Me.Controls.Add(Me.tbo_DownloadedXPC7File_Path)
        Me.Controls.Add(Me.lbl_DownloadedXPC7File_Path)
        Me.Controls.Add(Me.tbo_PowerConverterTest_Path)
        Me.Controls.Add(Me.lbl_PowerConverterTest_Path)
        Me.Controls.Add(Me.tbo_ModuleTest_Path)
        Me.Controls.Add(Me.lbl_ModuleTest_Path)
        Me.Controls.Add(Me.tbo_DecryptedXREPFiles_Path)
        Me.Controls.Add(Me.lbl_DecryptedXREPFiles_Path)
        Me.Controls.Add(Me.tbo_ParameterFiles_Path)
        Me.Controls.Add(Me.lbl_ParameterFiles_Path)
        Me.Controls.Add(Me.tbo_InterlockListFile_Path)
        Me.Controls.Add(Me.lbl_InterlockListFile_Path)
        Me.Controls.Add(Me.tbo_MeasuredADCValuesFile_Path)
        Me.Controls.Add(Me.lbl_MeasuredADCValuesFile_Path)
        Me.Controls.Add(Me.tbo_DataStorageValuesFile_Path)
        Me.Controls.Add(Me.lbl_DataStorageValuesFile_Path)
        Me.Controls.Add(Me.tbo_MFULogBookFile_PathAndName)
        Me.Controls.Add(Me.lbl_MFULogBookFile_PathAndName)
        Me.Controls.Add(Me.tbo_XGPBFile_PathAndName)
        Me.Controls.Add(Me.lbl_XGPBFile_PathAndName)
        Me.Controls.Add(Me.lbl_xxxFile_RootPath)
        Me.Controls.Add(Me.btn_Bowse)
        Me.Controls.Add(Me.tbo_xxxFile_RootPath)
        Me.Controls.Add(Me.lbl_Directories_Rect)
        Me.Name = "frm_Directories"
        Me.Text = "frm_Directories"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tbo_XGPBFile_PathAndName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_XGPBFile_PathAndName As System.Windows.Forms.Label
    Friend WithEvents lbl_xxxFile_RootPath As System.Windows.Forms.Label
    Friend WithEvents btn_Bowse As System.Windows.Forms.Button
    Friend WithEvents tbo_xxxFile_RootPath As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Directories_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Directories_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_MFULogBookFile_PathAndName As System.Windows.Forms.Label
    Friend WithEvents tbo_MFULogBookFile_PathAndName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DataLoggerLogFile_PathAndName As System.Windows.Forms.Label
    Friend WithEvents tbo_DataLoggerLogFile_PathAndName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_XPC7File_PathAndName As System.Windows.Forms.Label
    Friend WithEvents tbo_XPC7File_PathAndName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_XREPFile_PathAndName As System.Windows.Forms.Label
    Friend WithEvents tbo_XREPFile_PathAndName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_XTIDFile_PathAndName As System.Windows.Forms.Label
    Friend WithEvents tbo_XTIDFile_PathAndName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_XTSTFile_PathAndName As System.Windows.Forms.Label
    Friend WithEvents tbo_XTSTFile_PathAndName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_XUDTFile_PathAndName As System.Windows.Forms.Label
    Friend WithEvents tbo_XUDTFile_PathAndName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_USBDiagnosticLogFile_PathAndName As System.Windows.Forms.Label
    Friend WithEvents tbo_USBDiagnosticLogFile_PathAndName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DataStorageValuesFile_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_DataStorageValuesFile_Path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_MeasuredADCValuesFile_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_MeasuredADCValuesFile_Path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_InterlockListFile_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_InterlockListFile_Path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ParameterFiles_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_ParameterFiles_Path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DecryptedXREPFiles_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_DecryptedXREPFiles_Path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ModuleTest_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleTest_Path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PowerConverterTest_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_PowerConverterTest_Path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DownloadedXPC7File_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_DownloadedXPC7File_Path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_FieldCalibrationFile_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_FieldCalibrationFile_Path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_InfoFile_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_InfoFile_Path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExtRAMDataFile_Path As System.Windows.Forms.Label
    Friend WithEvents tbo_ExtRAMDataFile_Path As System.Windows.Forms.TextBox
    Friend WithEvents fbd_FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lbl_SelectedTextBox As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectedTextBoxContent As System.Windows.Forms.Label

End Class
End Namespace
