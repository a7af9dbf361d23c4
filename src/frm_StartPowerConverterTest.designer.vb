Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_StartPowerConverterTest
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
        Me.lbl_ProcedureDesc = New System.Windows.Forms.Label()
        Me.tbo_Location = New System.Windows.Forms.TextBox()
        Me.lbl_Location = New System.Windows.Forms.Label()
        Me.tbo_Street = New System.Windows.Forms.TextBox()
        Me.tbo_ZIPCode = New System.Windows.Forms.TextBox()
        Me.tbo_City = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_Street = New System.Windows.Forms.Label()
        Me.tbo_ManufacturerRepresentatives_0 = New System.Windows.Forms.TextBox()
        Me.lbl_ManufacturerRepresentatives = New System.Windows.Forms.Label()
        Me.tbo_ManufacturerRepresentatives_1 = New System.Windows.Forms.TextBox()
        Me.tbo_ManufacturerRepresentatives_2 = New System.Windows.Forms.TextBox()
        Me.tbo_ManufacturerRepresentatives_3 = New System.Windows.Forms.TextBox()
        Me.tbo_ManufacturerRepresentatives_4 = New System.Windows.Forms.TextBox()
        Me.lbl_CustomerRepresentatives = New System.Windows.Forms.Label()
        Me.tbo_CustomerRepresentatives_0 = New System.Windows.Forms.TextBox()
        Me.tbo_CustomerRepresentatives_1 = New System.Windows.Forms.TextBox()
        Me.tbo_CustomerRepresentatives_2 = New System.Windows.Forms.TextBox()
        Me.tbo_CustomerRepresentatives_3 = New System.Windows.Forms.TextBox()
        Me.tbo_CustomerRepresentatives_4 = New System.Windows.Forms.TextBox()
        Me.lbl_LoadNameDesc = New System.Windows.Forms.Label()
        Me.lbl_LoadInductanceDesc = New System.Windows.Forms.Label()
        Me.lbl_LoadResistanceDesc = New System.Windows.Forms.Label()
        Me.lbl_LoadInductanceUnit = New System.Windows.Forms.Label()
        Me.lbl_lbl_LoadResistanceUnit = New System.Windows.Forms.Label()
        Me.lbl_PSUName_ = New System.Windows.Forms.Label()
        Me.lbl_CfgFileName_ = New System.Windows.Forms.Label()
        Me.lbl_TypeNo_ = New System.Windows.Forms.Label()
        Me.lbl_DrawingNo_ = New System.Windows.Forms.Label()
        Me.lbl_PSUNameDesc = New System.Windows.Forms.Label()
        Me.lbl_CfgFileNameDesc = New System.Windows.Forms.Label()
        Me.lbl_TypeNoDesc = New System.Windows.Forms.Label()
        Me.lbl_SerialNoDesc = New System.Windows.Forms.Label()
        Me.lbl_DrawingNoDesc = New System.Windows.Forms.Label()
        Me.btn_StartContinueTest_GenerateReportPDF = New System.Windows.Forms.Button()
        Me.lbl_ZIPCode_City = New System.Windows.Forms.Label()
        Me.lbl_NumberOfTestCasesDesc = New System.Windows.Forms.Label()
        Me.lbl_SerialNo_ = New System.Windows.Forms.Label()
        Me.lbl_NumberOfTestCases = New System.Windows.Forms.Label()
        Me.lbl_NotTestedTestCases = New System.Windows.Forms.Label()
        Me.lbl_NotTestedTestCasesDesc = New System.Windows.Forms.Label()
        Me.lbl_LoadName_ = New System.Windows.Forms.Label()
        Me.lbl_LoadInductance_ = New System.Windows.Forms.Label()
        Me.lbl_LoadResistance_ = New System.Windows.Forms.Label()
        Me.lbl_LoadUnderTestDesc = New System.Windows.Forms.Label()
        Me.lbl_Procedure = New System.Windows.Forms.Label()
        Me.lbl_TestInstruments = New System.Windows.Forms.Label()
        Me.tbo_InstrumentName = New System.Windows.Forms.TextBox()
        Me.tbo_InstrumentID = New System.Windows.Forms.TextBox()
        Me.btn_AddInstrument = New System.Windows.Forms.Button()
        Me.lbo_Instruments = New System.Windows.Forms.ListBox()
        Me.lbl_TestInstrumentName = New System.Windows.Forms.Label()
        Me.lbl_TestInstrumentID = New System.Windows.Forms.Label()
        Me.lbl_TestInstrumentsFrame = New System.Windows.Forms.Label()
        Me.lbl_PSPCode = New System.Windows.Forms.Label()
        Me.tbo_PSPCode = New System.Windows.Forms.TextBox()
        Me.tbo_CID = New System.Windows.Forms.TextBox()
        Me.lbl_CID = New System.Windows.Forms.Label()
        Me.lbl_CalibrOn = New System.Windows.Forms.Label()
        Me.tbo_InstrumentCalibratedOn = New System.Windows.Forms.TextBox()
        Me.ttp_AcceptStart = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_AIDDesc = New System.Windows.Forms.Label()
        Me.lbl_AID_ = New System.Windows.Forms.Label()
        Me.lbl_CalibrUntil = New System.Windows.Forms.Label()
        Me.tbo_InstrumentCalibratedUntil = New System.Windows.Forms.TextBox()
        Me.btn_RemoveInstrument = New System.Windows.Forms.Button()
        Me.btn_RefreshLablesWithPSUDataInfo = New System.Windows.Forms.Button()
        Me.msp_MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadXTIDFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadXTSTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadXREPFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenXTIDFileEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadXREPFileAndGenerateReportPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_Company = New System.Windows.Forms.Label()
        Me.tbo_Company = New System.Windows.Forms.TextBox()
        Me.lbl_PostponedTestCasesDesc = New System.Windows.Forms.Label()
        Me.lbl_PostponedTestCases = New System.Windows.Forms.Label()
        Me.lbl_SkippedTestCasesDesc = New System.Windows.Forms.Label()
        Me.lbl_SkippedTestCases = New System.Windows.Forms.Label()
        Me.lbl_FailedTestCasesDesc = New System.Windows.Forms.Label()
        Me.lbl_FailedTestCases = New System.Windows.Forms.Label()
        Me.lbl_PassedTestCasesDesc = New System.Windows.Forms.Label()
        Me.lbl_PassedTestCases = New System.Windows.Forms.Label()
        Me.lbl_UnderlyingTestCasesFileDesc = New System.Windows.Forms.Label()
        Me.lbl_UnderlyingTestCasesFile = New System.Windows.Forms.Label()
        Me.lbl_SuccessfulTestCases = New System.Windows.Forms.Label()
        Me.lbl_SuccessfulTestCasesDesc = New System.Windows.Forms.Label()
        Me.lbl_Hint = New System.Windows.Forms.Label()
        Me.lbl_PSUDataFrame = New System.Windows.Forms.Label()
        Me.lbl_PSUData = New System.Windows.Forms.Label()
        Me.msp_MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_ProcedureDesc
        '
        Me.lbl_ProcedureDesc.AutoSize = True
        Me.lbl_ProcedureDesc.Location = New System.Drawing.Point(10, 41)
        Me.lbl_ProcedureDesc.Name = "lbl_ProcedureDesc"
        Me.lbl_ProcedureDesc.Size = New System.Drawing.Size(56, 13)
        Me.lbl_ProcedureDesc.TabIndex = 0
        Me.lbl_ProcedureDesc.Text = "Procedure"
        '
        'tbo_Location
        '
        Me.tbo_Location.Location = New System.Drawing.Point(103, 107)
        Me.tbo_Location.Name = "tbo_Location"
        Me.tbo_Location.Size = New System.Drawing.Size(257, 20)
        Me.tbo_Location.TabIndex = 0
        '
        'lbl_Location
        '
        Me.lbl_Location.AutoSize = True
        Me.lbl_Location.Location = New System.Drawing.Point(10, 110)
        Me.lbl_Location.Name = "lbl_Location"
        Me.lbl_Location.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Location.TabIndex = 0
        Me.lbl_Location.Text = "Location "
        '
        'tbo_Street
        '
        Me.tbo_Street.Location = New System.Drawing.Point(103, 130)
        Me.tbo_Street.Name = "tbo_Street"
        Me.tbo_Street.Size = New System.Drawing.Size(257, 20)
        Me.tbo_Street.TabIndex = 1
        '
        'tbo_ZIPCode
        '
        Me.tbo_ZIPCode.Location = New System.Drawing.Point(103, 153)
        Me.tbo_ZIPCode.Name = "tbo_ZIPCode"
        Me.tbo_ZIPCode.Size = New System.Drawing.Size(42, 20)
        Me.tbo_ZIPCode.TabIndex = 2
        '
        'tbo_City
        '
        Me.tbo_City.Location = New System.Drawing.Point(159, 153)
        Me.tbo_City.Name = "tbo_City"
        Me.tbo_City.Size = New System.Drawing.Size(201, 20)
        Me.tbo_City.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(146, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "-"
        '
        'lbl_Street
        '
        Me.lbl_Street.AutoSize = True
        Me.lbl_Street.Location = New System.Drawing.Point(10, 133)
        Me.lbl_Street.Name = "lbl_Street"
        Me.lbl_Street.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Street.TabIndex = 0
        Me.lbl_Street.Text = "Street"
        '
        'tbo_ManufacturerRepresentatives_0
        '
        Me.tbo_ManufacturerRepresentatives_0.Location = New System.Drawing.Point(13, 193)
        Me.tbo_ManufacturerRepresentatives_0.Name = "tbo_ManufacturerRepresentatives_0"
        Me.tbo_ManufacturerRepresentatives_0.Size = New System.Drawing.Size(171, 20)
        Me.tbo_ManufacturerRepresentatives_0.TabIndex = 4
        '
        'lbl_ManufacturerRepresentatives
        '
        Me.lbl_ManufacturerRepresentatives.AutoSize = True
        Me.lbl_ManufacturerRepresentatives.Location = New System.Drawing.Point(13, 177)
        Me.lbl_ManufacturerRepresentatives.Name = "lbl_ManufacturerRepresentatives"
        Me.lbl_ManufacturerRepresentatives.Size = New System.Drawing.Size(155, 13)
        Me.lbl_ManufacturerRepresentatives.TabIndex = 0
        Me.lbl_ManufacturerRepresentatives.Text = "Manufacturer Representative/s"
        '
        'tbo_ManufacturerRepresentatives_1
        '
        Me.tbo_ManufacturerRepresentatives_1.Location = New System.Drawing.Point(13, 215)
        Me.tbo_ManufacturerRepresentatives_1.Name = "tbo_ManufacturerRepresentatives_1"
        Me.tbo_ManufacturerRepresentatives_1.Size = New System.Drawing.Size(171, 20)
        Me.tbo_ManufacturerRepresentatives_1.TabIndex = 6
        '
        'tbo_ManufacturerRepresentatives_2
        '
        Me.tbo_ManufacturerRepresentatives_2.Location = New System.Drawing.Point(13, 237)
        Me.tbo_ManufacturerRepresentatives_2.Name = "tbo_ManufacturerRepresentatives_2"
        Me.tbo_ManufacturerRepresentatives_2.Size = New System.Drawing.Size(171, 20)
        Me.tbo_ManufacturerRepresentatives_2.TabIndex = 8
        '
        'tbo_ManufacturerRepresentatives_3
        '
        Me.tbo_ManufacturerRepresentatives_3.Location = New System.Drawing.Point(13, 259)
        Me.tbo_ManufacturerRepresentatives_3.Name = "tbo_ManufacturerRepresentatives_3"
        Me.tbo_ManufacturerRepresentatives_3.Size = New System.Drawing.Size(171, 20)
        Me.tbo_ManufacturerRepresentatives_3.TabIndex = 10
        '
        'tbo_ManufacturerRepresentatives_4
        '
        Me.tbo_ManufacturerRepresentatives_4.Location = New System.Drawing.Point(13, 281)
        Me.tbo_ManufacturerRepresentatives_4.Name = "tbo_ManufacturerRepresentatives_4"
        Me.tbo_ManufacturerRepresentatives_4.Size = New System.Drawing.Size(171, 20)
        Me.tbo_ManufacturerRepresentatives_4.TabIndex = 12
        '
        'lbl_CustomerRepresentatives
        '
        Me.lbl_CustomerRepresentatives.AutoSize = True
        Me.lbl_CustomerRepresentatives.Location = New System.Drawing.Point(190, 177)
        Me.lbl_CustomerRepresentatives.Name = "lbl_CustomerRepresentatives"
        Me.lbl_CustomerRepresentatives.Size = New System.Drawing.Size(136, 13)
        Me.lbl_CustomerRepresentatives.TabIndex = 0
        Me.lbl_CustomerRepresentatives.Text = "Customer Representative/s"
        '
        'tbo_CustomerRepresentatives_0
        '
        Me.tbo_CustomerRepresentatives_0.Location = New System.Drawing.Point(190, 193)
        Me.tbo_CustomerRepresentatives_0.Name = "tbo_CustomerRepresentatives_0"
        Me.tbo_CustomerRepresentatives_0.Size = New System.Drawing.Size(170, 20)
        Me.tbo_CustomerRepresentatives_0.TabIndex = 5
        '
        'tbo_CustomerRepresentatives_1
        '
        Me.tbo_CustomerRepresentatives_1.Location = New System.Drawing.Point(190, 215)
        Me.tbo_CustomerRepresentatives_1.Name = "tbo_CustomerRepresentatives_1"
        Me.tbo_CustomerRepresentatives_1.Size = New System.Drawing.Size(170, 20)
        Me.tbo_CustomerRepresentatives_1.TabIndex = 7
        '
        'tbo_CustomerRepresentatives_2
        '
        Me.tbo_CustomerRepresentatives_2.Location = New System.Drawing.Point(190, 237)
        Me.tbo_CustomerRepresentatives_2.Name = "tbo_CustomerRepresentatives_2"
        Me.tbo_CustomerRepresentatives_2.Size = New System.Drawing.Size(170, 20)
        Me.tbo_CustomerRepresentatives_2.TabIndex = 9
        '
        'tbo_CustomerRepresentatives_3
        '
        Me.tbo_CustomerRepresentatives_3.Location = New System.Drawing.Point(190, 259)
        Me.tbo_CustomerRepresentatives_3.Name = "tbo_CustomerRepresentatives_3"
        Me.tbo_CustomerRepresentatives_3.Size = New System.Drawing.Size(170, 20)
        Me.tbo_CustomerRepresentatives_3.TabIndex = 11
        '
        'tbo_CustomerRepresentatives_4
        '
        Me.tbo_CustomerRepresentatives_4.Location = New System.Drawing.Point(190, 281)
        Me.tbo_CustomerRepresentatives_4.Name = "tbo_CustomerRepresentatives_4"
        Me.tbo_CustomerRepresentatives_4.Size = New System.Drawing.Size(170, 20)
        Me.tbo_CustomerRepresentatives_4.TabIndex = 13
        '
        'lbl_LoadNameDesc
        '
        Me.lbl_LoadNameDesc.AutoSize = True
        Me.lbl_LoadNameDesc.Location = New System.Drawing.Point(370, 103)
        Me.lbl_LoadNameDesc.Name = "lbl_LoadNameDesc"
        Me.lbl_LoadNameDesc.Size = New System.Drawing.Size(62, 13)
        Me.lbl_LoadNameDesc.TabIndex = 0
        Me.lbl_LoadNameDesc.Text = "LUT Name:"
        '
        'lbl_LoadInductanceDesc
        '
        Me.lbl_LoadInductanceDesc.AutoSize = True
        Me.lbl_LoadInductanceDesc.Location = New System.Drawing.Point(370, 148)
        Me.lbl_LoadInductanceDesc.Name = "lbl_LoadInductanceDesc"
        Me.lbl_LoadInductanceDesc.Size = New System.Drawing.Size(64, 13)
        Me.lbl_LoadInductanceDesc.TabIndex = 0
        Me.lbl_LoadInductanceDesc.Text = "Inductance:"
        '
        'lbl_LoadResistanceDesc
        '
        Me.lbl_LoadResistanceDesc.AutoSize = True
        Me.lbl_LoadResistanceDesc.Location = New System.Drawing.Point(370, 171)
        Me.lbl_LoadResistanceDesc.Name = "lbl_LoadResistanceDesc"
        Me.lbl_LoadResistanceDesc.Size = New System.Drawing.Size(63, 13)
        Me.lbl_LoadResistanceDesc.TabIndex = 0
        Me.lbl_LoadResistanceDesc.Text = "Resistance:"
        '
        'lbl_LoadInductanceUnit
        '
        Me.lbl_LoadInductanceUnit.AutoSize = True
        Me.lbl_LoadInductanceUnit.Location = New System.Drawing.Point(505, 148)
        Me.lbl_LoadInductanceUnit.Name = "lbl_LoadInductanceUnit"
        Me.lbl_LoadInductanceUnit.Size = New System.Drawing.Size(23, 13)
        Me.lbl_LoadInductanceUnit.TabIndex = 0
        Me.lbl_LoadInductanceUnit.Text = "mH"
        '
        'lbl_lbl_LoadResistanceUnit
        '
        Me.lbl_lbl_LoadResistanceUnit.AutoSize = True
        Me.lbl_lbl_LoadResistanceUnit.Location = New System.Drawing.Point(505, 171)
        Me.lbl_lbl_LoadResistanceUnit.Name = "lbl_lbl_LoadResistanceUnit"
        Me.lbl_lbl_LoadResistanceUnit.Size = New System.Drawing.Size(24, 13)
        Me.lbl_lbl_LoadResistanceUnit.TabIndex = 0
        Me.lbl_lbl_LoadResistanceUnit.Text = "mΩ"
        '
        'lbl_PSUName_
        '
        Me.lbl_PSUName_.Location = New System.Drawing.Point(431, 211)
        Me.lbl_PSUName_.Name = "lbl_PSUName_"
        Me.lbl_PSUName_.Size = New System.Drawing.Size(126, 13)
        Me.lbl_PSUName_.TabIndex = 0
        Me.lbl_PSUName_.Text = "---"
        '
        'lbl_CfgFileName_
        '
        Me.lbl_CfgFileName_.Location = New System.Drawing.Point(431, 233)
        Me.lbl_CfgFileName_.Name = "lbl_CfgFileName_"
        Me.lbl_CfgFileName_.Size = New System.Drawing.Size(126, 13)
        Me.lbl_CfgFileName_.TabIndex = 0
        Me.lbl_CfgFileName_.Text = "---"
        '
        'lbl_TypeNo_
        '
        Me.lbl_TypeNo_.Location = New System.Drawing.Point(431, 255)
        Me.lbl_TypeNo_.Name = "lbl_TypeNo_"
        Me.lbl_TypeNo_.Size = New System.Drawing.Size(126, 13)
        Me.lbl_TypeNo_.TabIndex = 0
        Me.lbl_TypeNo_.Text = "---"
        '
        'lbl_DrawingNo_
        '
        Me.lbl_DrawingNo_.Location = New System.Drawing.Point(431, 277)
        Me.lbl_DrawingNo_.Name = "lbl_DrawingNo_"
        Me.lbl_DrawingNo_.Size = New System.Drawing.Size(126, 13)
        Me.lbl_DrawingNo_.TabIndex = 0
        Me.lbl_DrawingNo_.Text = "---"
        '
        'lbl_PSUNameDesc
        '
        Me.lbl_PSUNameDesc.AutoSize = True
        Me.lbl_PSUNameDesc.Location = New System.Drawing.Point(370, 211)
        Me.lbl_PSUNameDesc.Name = "lbl_PSUNameDesc"
        Me.lbl_PSUNameDesc.Size = New System.Drawing.Size(63, 13)
        Me.lbl_PSUNameDesc.TabIndex = 3
        Me.lbl_PSUNameDesc.Text = "PSU Name:"
        '
        'lbl_CfgFileNameDesc
        '
        Me.lbl_CfgFileNameDesc.AutoSize = True
        Me.lbl_CfgFileNameDesc.Location = New System.Drawing.Point(370, 233)
        Me.lbl_CfgFileNameDesc.Name = "lbl_CfgFileNameDesc"
        Me.lbl_CfgFileNameDesc.Size = New System.Drawing.Size(56, 13)
        Me.lbl_CfgFileNameDesc.TabIndex = 3
        Me.lbl_CfgFileNameDesc.Text = "Config file:"
        '
        'lbl_TypeNoDesc
        '
        Me.lbl_TypeNoDesc.AutoSize = True
        Me.lbl_TypeNoDesc.Location = New System.Drawing.Point(370, 255)
        Me.lbl_TypeNoDesc.Name = "lbl_TypeNoDesc"
        Me.lbl_TypeNoDesc.Size = New System.Drawing.Size(54, 13)
        Me.lbl_TypeNoDesc.TabIndex = 3
        Me.lbl_TypeNoDesc.Text = "Type. No:"
        '
        'lbl_SerialNoDesc
        '
        Me.lbl_SerialNoDesc.AutoSize = True
        Me.lbl_SerialNoDesc.Location = New System.Drawing.Point(370, 299)
        Me.lbl_SerialNoDesc.Name = "lbl_SerialNoDesc"
        Me.lbl_SerialNoDesc.Size = New System.Drawing.Size(53, 13)
        Me.lbl_SerialNoDesc.TabIndex = 3
        Me.lbl_SerialNoDesc.Text = "Serial No:"
        '
        'lbl_DrawingNoDesc
        '
        Me.lbl_DrawingNoDesc.AutoSize = True
        Me.lbl_DrawingNoDesc.Location = New System.Drawing.Point(370, 277)
        Me.lbl_DrawingNoDesc.Name = "lbl_DrawingNoDesc"
        Me.lbl_DrawingNoDesc.Size = New System.Drawing.Size(66, 13)
        Me.lbl_DrawingNoDesc.TabIndex = 3
        Me.lbl_DrawingNoDesc.Text = "Drawing No:"
        '
        'btn_StartContinueTest_GenerateReportPDF
        '
        Me.btn_StartContinueTest_GenerateReportPDF.Location = New System.Drawing.Point(16, 590)
        Me.btn_StartContinueTest_GenerateReportPDF.Name = "btn_StartContinueTest_GenerateReportPDF"
        Me.btn_StartContinueTest_GenerateReportPDF.Size = New System.Drawing.Size(535, 27)
        Me.btn_StartContinueTest_GenerateReportPDF.TabIndex = 24
        Me.btn_StartContinueTest_GenerateReportPDF.Text = "Start or Continue Test or Generate Report PDF"
        Me.btn_StartContinueTest_GenerateReportPDF.UseVisualStyleBackColor = True
        '
        'lbl_ZIPCode_City
        '
        Me.lbl_ZIPCode_City.AutoSize = True
        Me.lbl_ZIPCode_City.Location = New System.Drawing.Point(10, 156)
        Me.lbl_ZIPCode_City.Name = "lbl_ZIPCode_City"
        Me.lbl_ZIPCode_City.Size = New System.Drawing.Size(50, 13)
        Me.lbl_ZIPCode_City.TabIndex = 0
        Me.lbl_ZIPCode_City.Text = "ZIP - City"
        '
        'lbl_NumberOfTestCasesDesc
        '
        Me.lbl_NumberOfTestCasesDesc.AutoSize = True
        Me.lbl_NumberOfTestCasesDesc.Location = New System.Drawing.Point(13, 480)
        Me.lbl_NumberOfTestCasesDesc.Name = "lbl_NumberOfTestCasesDesc"
        Me.lbl_NumberOfTestCasesDesc.Size = New System.Drawing.Size(107, 13)
        Me.lbl_NumberOfTestCasesDesc.TabIndex = 0
        Me.lbl_NumberOfTestCasesDesc.Text = "Number of test cases"
        '
        'lbl_SerialNo_
        '
        Me.lbl_SerialNo_.Location = New System.Drawing.Point(431, 299)
        Me.lbl_SerialNo_.Name = "lbl_SerialNo_"
        Me.lbl_SerialNo_.Size = New System.Drawing.Size(126, 13)
        Me.lbl_SerialNo_.TabIndex = 0
        Me.lbl_SerialNo_.Text = "---"
        '
        'lbl_NumberOfTestCases
        '
        Me.lbl_NumberOfTestCases.Location = New System.Drawing.Point(126, 480)
        Me.lbl_NumberOfTestCases.Name = "lbl_NumberOfTestCases"
        Me.lbl_NumberOfTestCases.Size = New System.Drawing.Size(27, 13)
        Me.lbl_NumberOfTestCases.TabIndex = 0
        Me.lbl_NumberOfTestCases.Text = "0"
        '
        'lbl_NotTestedTestCases
        '
        Me.lbl_NotTestedTestCases.Location = New System.Drawing.Point(126, 494)
        Me.lbl_NotTestedTestCases.Name = "lbl_NotTestedTestCases"
        Me.lbl_NotTestedTestCases.Size = New System.Drawing.Size(27, 13)
        Me.lbl_NotTestedTestCases.TabIndex = 0
        Me.lbl_NotTestedTestCases.Text = "0"
        '
        'lbl_NotTestedTestCasesDesc
        '
        Me.lbl_NotTestedTestCasesDesc.AutoSize = True
        Me.lbl_NotTestedTestCasesDesc.Location = New System.Drawing.Point(13, 494)
        Me.lbl_NotTestedTestCasesDesc.Name = "lbl_NotTestedTestCasesDesc"
        Me.lbl_NotTestedTestCasesDesc.Size = New System.Drawing.Size(56, 13)
        Me.lbl_NotTestedTestCasesDesc.TabIndex = 0
        Me.lbl_NotTestedTestCasesDesc.Text = "Not tested"
        '
        'lbl_LoadName_
        '
        Me.lbl_LoadName_.AutoSize = True
        Me.lbl_LoadName_.Location = New System.Drawing.Point(431, 103)
        Me.lbl_LoadName_.Name = "lbl_LoadName_"
        Me.lbl_LoadName_.Size = New System.Drawing.Size(16, 13)
        Me.lbl_LoadName_.TabIndex = 0
        Me.lbl_LoadName_.Text = "---"
        '
        'lbl_LoadInductance_
        '
        Me.lbl_LoadInductance_.AutoSize = True
        Me.lbl_LoadInductance_.Location = New System.Drawing.Point(465, 148)
        Me.lbl_LoadInductance_.Name = "lbl_LoadInductance_"
        Me.lbl_LoadInductance_.Size = New System.Drawing.Size(16, 13)
        Me.lbl_LoadInductance_.TabIndex = 0
        Me.lbl_LoadInductance_.Text = "---"
        '
        'lbl_LoadResistance_
        '
        Me.lbl_LoadResistance_.AutoSize = True
        Me.lbl_LoadResistance_.Location = New System.Drawing.Point(465, 171)
        Me.lbl_LoadResistance_.Name = "lbl_LoadResistance_"
        Me.lbl_LoadResistance_.Size = New System.Drawing.Size(16, 13)
        Me.lbl_LoadResistance_.TabIndex = 27
        Me.lbl_LoadResistance_.Text = "---"
        '
        'lbl_LoadUnderTestDesc
        '
        Me.lbl_LoadUnderTestDesc.AutoSize = True
        Me.lbl_LoadUnderTestDesc.Location = New System.Drawing.Point(370, 119)
        Me.lbl_LoadUnderTestDesc.Name = "lbl_LoadUnderTestDesc"
        Me.lbl_LoadUnderTestDesc.Size = New System.Drawing.Size(87, 13)
        Me.lbl_LoadUnderTestDesc.TabIndex = 0
        Me.lbl_LoadUnderTestDesc.Text = "(LoadUnderTest)"
        '
        'lbl_Procedure
        '
        Me.lbl_Procedure.AutoSize = True
        Me.lbl_Procedure.Location = New System.Drawing.Point(100, 41)
        Me.lbl_Procedure.Name = "lbl_Procedure"
        Me.lbl_Procedure.Size = New System.Drawing.Size(16, 13)
        Me.lbl_Procedure.TabIndex = 0
        Me.lbl_Procedure.Text = "---"
        '
        'lbl_TestInstruments
        '
        Me.lbl_TestInstruments.AutoSize = True
        Me.lbl_TestInstruments.Location = New System.Drawing.Point(16, 309)
        Me.lbl_TestInstruments.Name = "lbl_TestInstruments"
        Me.lbl_TestInstruments.Size = New System.Drawing.Size(84, 13)
        Me.lbl_TestInstruments.TabIndex = 0
        Me.lbl_TestInstruments.Text = "Test instruments"
        '
        'tbo_InstrumentName
        '
        Me.tbo_InstrumentName.Location = New System.Drawing.Point(103, 334)
        Me.tbo_InstrumentName.Name = "tbo_InstrumentName"
        Me.tbo_InstrumentName.Size = New System.Drawing.Size(130, 20)
        Me.tbo_InstrumentName.TabIndex = 14
        '
        'tbo_InstrumentID
        '
        Me.tbo_InstrumentID.Location = New System.Drawing.Point(272, 334)
        Me.tbo_InstrumentID.Name = "tbo_InstrumentID"
        Me.tbo_InstrumentID.Size = New System.Drawing.Size(84, 20)
        Me.tbo_InstrumentID.TabIndex = 15
        '
        'btn_AddInstrument
        '
        Me.btn_AddInstrument.Location = New System.Drawing.Point(244, 388)
        Me.btn_AddInstrument.Name = "btn_AddInstrument"
        Me.btn_AddInstrument.Size = New System.Drawing.Size(41, 23)
        Me.btn_AddInstrument.TabIndex = 20
        Me.btn_AddInstrument.Text = "Add"
        Me.btn_AddInstrument.UseVisualStyleBackColor = True
        '
        'lbo_Instruments
        '
        Me.lbo_Instruments.FormattingEnabled = True
        Me.lbo_Instruments.Location = New System.Drawing.Point(16, 416)
        Me.lbo_Instruments.Name = "lbo_Instruments"
        Me.lbo_Instruments.Size = New System.Drawing.Size(340, 56)
        Me.lbo_Instruments.TabIndex = 0
        '
        'lbl_TestInstrumentName
        '
        Me.lbl_TestInstrumentName.AutoSize = True
        Me.lbl_TestInstrumentName.Location = New System.Drawing.Point(19, 337)
        Me.lbl_TestInstrumentName.Name = "lbl_TestInstrumentName"
        Me.lbl_TestInstrumentName.Size = New System.Drawing.Size(35, 13)
        Me.lbl_TestInstrumentName.TabIndex = 0
        Me.lbl_TestInstrumentName.Text = "Name"
        '
        'lbl_TestInstrumentID
        '
        Me.lbl_TestInstrumentID.AutoSize = True
        Me.lbl_TestInstrumentID.Location = New System.Drawing.Point(248, 337)
        Me.lbl_TestInstrumentID.Name = "lbl_TestInstrumentID"
        Me.lbl_TestInstrumentID.Size = New System.Drawing.Size(18, 13)
        Me.lbl_TestInstrumentID.TabIndex = 0
        Me.lbl_TestInstrumentID.Text = "ID"
        '
        'lbl_TestInstrumentsFrame
        '
        Me.lbl_TestInstrumentsFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TestInstrumentsFrame.Location = New System.Drawing.Point(13, 316)
        Me.lbl_TestInstrumentsFrame.Name = "lbl_TestInstrumentsFrame"
        Me.lbl_TestInstrumentsFrame.Size = New System.Drawing.Size(347, 159)
        Me.lbl_TestInstrumentsFrame.TabIndex = 0
        '
        'lbl_PSPCode
        '
        Me.lbl_PSPCode.AutoSize = True
        Me.lbl_PSPCode.Location = New System.Drawing.Point(370, 324)
        Me.lbl_PSPCode.Name = "lbl_PSPCode"
        Me.lbl_PSPCode.Size = New System.Drawing.Size(56, 13)
        Me.lbl_PSPCode.TabIndex = 0
        Me.lbl_PSPCode.Text = "PSP-Code"
        '
        'tbo_PSPCode
        '
        Me.tbo_PSPCode.Location = New System.Drawing.Point(431, 321)
        Me.tbo_PSPCode.Name = "tbo_PSPCode"
        Me.tbo_PSPCode.Size = New System.Drawing.Size(120, 20)
        Me.tbo_PSPCode.TabIndex = 18
        '
        'tbo_CID
        '
        Me.tbo_CID.Location = New System.Drawing.Point(431, 367)
        Me.tbo_CID.Name = "tbo_CID"
        Me.tbo_CID.Size = New System.Drawing.Size(120, 20)
        Me.tbo_CID.TabIndex = 19
        '
        'lbl_CID
        '
        Me.lbl_CID.AutoSize = True
        Me.lbl_CID.Location = New System.Drawing.Point(370, 370)
        Me.lbl_CID.Name = "lbl_CID"
        Me.lbl_CID.Size = New System.Drawing.Size(25, 13)
        Me.lbl_CID.TabIndex = 0
        Me.lbl_CID.Text = "CID"
        '
        'lbl_CalibrOn
        '
        Me.lbl_CalibrOn.AutoSize = True
        Me.lbl_CalibrOn.Location = New System.Drawing.Point(19, 365)
        Me.lbl_CalibrOn.Name = "lbl_CalibrOn"
        Me.lbl_CalibrOn.Size = New System.Drawing.Size(69, 13)
        Me.lbl_CalibrOn.TabIndex = 0
        Me.lbl_CalibrOn.Text = "Calibrated on"
        '
        'tbo_InstrumentCalibratedOn
        '
        Me.tbo_InstrumentCalibratedOn.Location = New System.Drawing.Point(103, 362)
        Me.tbo_InstrumentCalibratedOn.Name = "tbo_InstrumentCalibratedOn"
        Me.tbo_InstrumentCalibratedOn.Size = New System.Drawing.Size(87, 20)
        Me.tbo_InstrumentCalibratedOn.TabIndex = 16
        '
        'lbl_AIDDesc
        '
        Me.lbl_AIDDesc.AutoSize = True
        Me.lbl_AIDDesc.Location = New System.Drawing.Point(370, 347)
        Me.lbl_AIDDesc.Name = "lbl_AIDDesc"
        Me.lbl_AIDDesc.Size = New System.Drawing.Size(28, 13)
        Me.lbl_AIDDesc.TabIndex = 0
        Me.lbl_AIDDesc.Text = "AID:"
        '
        'lbl_AID_
        '
        Me.lbl_AID_.Location = New System.Drawing.Point(431, 347)
        Me.lbl_AID_.Name = "lbl_AID_"
        Me.lbl_AID_.Size = New System.Drawing.Size(126, 13)
        Me.lbl_AID_.TabIndex = 0
        Me.lbl_AID_.Text = "---"
        '
        'lbl_CalibrUntil
        '
        Me.lbl_CalibrUntil.AutoSize = True
        Me.lbl_CalibrUntil.Location = New System.Drawing.Point(19, 393)
        Me.lbl_CalibrUntil.Name = "lbl_CalibrUntil"
        Me.lbl_CalibrUntil.Size = New System.Drawing.Size(76, 13)
        Me.lbl_CalibrUntil.TabIndex = 0
        Me.lbl_CalibrUntil.Text = "Calibrated until"
        '
        'tbo_InstrumentCalibratedUntil
        '
        Me.tbo_InstrumentCalibratedUntil.Location = New System.Drawing.Point(103, 390)
        Me.tbo_InstrumentCalibratedUntil.Name = "tbo_InstrumentCalibratedUntil"
        Me.tbo_InstrumentCalibratedUntil.Size = New System.Drawing.Size(87, 20)
        Me.tbo_InstrumentCalibratedUntil.TabIndex = 17
        '
        'btn_RemoveInstrument
        '
        Me.btn_RemoveInstrument.Location = New System.Drawing.Point(294, 388)
        Me.btn_RemoveInstrument.Name = "btn_RemoveInstrument"
        Me.btn_RemoveInstrument.Size = New System.Drawing.Size(55, 23)
        Me.btn_RemoveInstrument.TabIndex = 21
        Me.btn_RemoveInstrument.Text = "Remove"
        Me.btn_RemoveInstrument.UseVisualStyleBackColor = True
        '
        'btn_RefreshLablesWithPSUDataInfo
        '
        Me.btn_RefreshLablesWithPSUDataInfo.Location = New System.Drawing.Point(373, 434)
        Me.btn_RefreshLablesWithPSUDataInfo.Name = "btn_RefreshLablesWithPSUDataInfo"
        Me.btn_RefreshLablesWithPSUDataInfo.Size = New System.Drawing.Size(179, 38)
        Me.btn_RefreshLablesWithPSUDataInfo.TabIndex = 22
        Me.btn_RefreshLablesWithPSUDataInfo.Text = "Refresh labels with PSUData Info"
        Me.btn_RefreshLablesWithPSUDataInfo.UseVisualStyleBackColor = True
        '
        'msp_MenuStrip
        '
        Me.msp_MenuStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.msp_MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.msp_MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.msp_MenuStrip.Name = "msp_MenuStrip"
        Me.msp_MenuStrip.Size = New System.Drawing.Size(568, 24)
        Me.msp_MenuStrip.TabIndex = 184
        Me.msp_MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadXTIDFile, Me.LoadXTSTFile, Me.LoadXREPFile})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'LoadXTIDFile
        '
        Me.LoadXTIDFile.Name = "LoadXTIDFile"
        Me.LoadXTIDFile.Size = New System.Drawing.Size(148, 22)
        Me.LoadXTIDFile.Text = "&Load .xtid file"
        Me.LoadXTIDFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LoadXTSTFile
        '
        Me.LoadXTSTFile.Name = "LoadXTSTFile"
        Me.LoadXTSTFile.Size = New System.Drawing.Size(148, 22)
        Me.LoadXTSTFile.Text = "Load .xtst file"
        '
        'LoadXREPFile
        '
        Me.LoadXREPFile.Name = "LoadXREPFile"
        Me.LoadXREPFile.Size = New System.Drawing.Size(148, 22)
        Me.LoadXREPFile.Text = "Load .xrep file"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenXTIDFileEditor, Me.LoadXREPFileAndGenerateReportPDF})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'OpenXTIDFileEditor
        '
        Me.OpenXTIDFileEditor.Name = "OpenXTIDFileEditor"
        Me.OpenXTIDFileEditor.Size = New System.Drawing.Size(279, 22)
        Me.OpenXTIDFileEditor.Text = "&Open .xtid file editor"
        '
        'LoadXREPFileAndGenerateReportPDF
        '
        Me.LoadXREPFileAndGenerateReportPDF.Name = "LoadXREPFileAndGenerateReportPDF"
        Me.LoadXREPFileAndGenerateReportPDF.Size = New System.Drawing.Size(279, 22)
        Me.LoadXREPFileAndGenerateReportPDF.Text = "Load .xrep file and generate report .pdf"
        '
        'lbl_Company
        '
        Me.lbl_Company.AutoSize = True
        Me.lbl_Company.Location = New System.Drawing.Point(10, 87)
        Me.lbl_Company.Name = "lbl_Company"
        Me.lbl_Company.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Company.TabIndex = 0
        Me.lbl_Company.Text = "Company"
        '
        'tbo_Company
        '
        Me.tbo_Company.Location = New System.Drawing.Point(103, 84)
        Me.tbo_Company.Name = "tbo_Company"
        Me.tbo_Company.Size = New System.Drawing.Size(257, 20)
        Me.tbo_Company.TabIndex = 0
        '
        'lbl_PostponedTestCasesDesc
        '
        Me.lbl_PostponedTestCasesDesc.AutoSize = True
        Me.lbl_PostponedTestCasesDesc.Location = New System.Drawing.Point(13, 536)
        Me.lbl_PostponedTestCasesDesc.Name = "lbl_PostponedTestCasesDesc"
        Me.lbl_PostponedTestCasesDesc.Size = New System.Drawing.Size(58, 13)
        Me.lbl_PostponedTestCasesDesc.TabIndex = 0
        Me.lbl_PostponedTestCasesDesc.Text = "Postponed"
        '
        'lbl_PostponedTestCases
        '
        Me.lbl_PostponedTestCases.Location = New System.Drawing.Point(126, 536)
        Me.lbl_PostponedTestCases.Name = "lbl_PostponedTestCases"
        Me.lbl_PostponedTestCases.Size = New System.Drawing.Size(27, 13)
        Me.lbl_PostponedTestCases.TabIndex = 0
        Me.lbl_PostponedTestCases.Text = "0"
        '
        'lbl_SkippedTestCasesDesc
        '
        Me.lbl_SkippedTestCasesDesc.AutoSize = True
        Me.lbl_SkippedTestCasesDesc.Location = New System.Drawing.Point(13, 550)
        Me.lbl_SkippedTestCasesDesc.Name = "lbl_SkippedTestCasesDesc"
        Me.lbl_SkippedTestCasesDesc.Size = New System.Drawing.Size(46, 13)
        Me.lbl_SkippedTestCasesDesc.TabIndex = 0
        Me.lbl_SkippedTestCasesDesc.Text = "Skipped"
        '
        'lbl_SkippedTestCases
        '
        Me.lbl_SkippedTestCases.Location = New System.Drawing.Point(126, 550)
        Me.lbl_SkippedTestCases.Name = "lbl_SkippedTestCases"
        Me.lbl_SkippedTestCases.Size = New System.Drawing.Size(27, 13)
        Me.lbl_SkippedTestCases.TabIndex = 0
        Me.lbl_SkippedTestCases.Text = "0"
        '
        'lbl_FailedTestCasesDesc
        '
        Me.lbl_FailedTestCasesDesc.AutoSize = True
        Me.lbl_FailedTestCasesDesc.Location = New System.Drawing.Point(13, 564)
        Me.lbl_FailedTestCasesDesc.Name = "lbl_FailedTestCasesDesc"
        Me.lbl_FailedTestCasesDesc.Size = New System.Drawing.Size(35, 13)
        Me.lbl_FailedTestCasesDesc.TabIndex = 0
        Me.lbl_FailedTestCasesDesc.Text = "Failed"
        '
        'lbl_FailedTestCases
        '
        Me.lbl_FailedTestCases.Location = New System.Drawing.Point(126, 564)
        Me.lbl_FailedTestCases.Name = "lbl_FailedTestCases"
        Me.lbl_FailedTestCases.Size = New System.Drawing.Size(27, 13)
        Me.lbl_FailedTestCases.TabIndex = 0
        Me.lbl_FailedTestCases.Text = "0"
        '
        'lbl_PassedTestCasesDesc
        '
        Me.lbl_PassedTestCasesDesc.AutoSize = True
        Me.lbl_PassedTestCasesDesc.Location = New System.Drawing.Point(13, 508)
        Me.lbl_PassedTestCasesDesc.Name = "lbl_PassedTestCasesDesc"
        Me.lbl_PassedTestCasesDesc.Size = New System.Drawing.Size(42, 13)
        Me.lbl_PassedTestCasesDesc.TabIndex = 0
        Me.lbl_PassedTestCasesDesc.Text = "Passed"
        '
        'lbl_PassedTestCases
        '
        Me.lbl_PassedTestCases.Location = New System.Drawing.Point(126, 508)
        Me.lbl_PassedTestCases.Name = "lbl_PassedTestCases"
        Me.lbl_PassedTestCases.Size = New System.Drawing.Size(27, 13)
        Me.lbl_PassedTestCases.TabIndex = 0
        Me.lbl_PassedTestCases.Text = "0"
        '
        'lbl_UnderlyingTestCasesFileDesc
        '
        Me.lbl_UnderlyingTestCasesFileDesc.AutoSize = True
        Me.lbl_UnderlyingTestCasesFileDesc.Location = New System.Drawing.Point(10, 64)
        Me.lbl_UnderlyingTestCasesFileDesc.Name = "lbl_UnderlyingTestCasesFileDesc"
        Me.lbl_UnderlyingTestCasesFileDesc.Size = New System.Drawing.Size(93, 13)
        Me.lbl_UnderlyingTestCasesFileDesc.TabIndex = 0
        Me.lbl_UnderlyingTestCasesFileDesc.Text = "Underlying test file"
        '
        'lbl_UnderlyingTestCasesFile
        '
        Me.lbl_UnderlyingTestCasesFile.AutoSize = True
        Me.lbl_UnderlyingTestCasesFile.Location = New System.Drawing.Point(100, 64)
        Me.lbl_UnderlyingTestCasesFile.Name = "lbl_UnderlyingTestCasesFile"
        Me.lbl_UnderlyingTestCasesFile.Size = New System.Drawing.Size(16, 13)
        Me.lbl_UnderlyingTestCasesFile.TabIndex = 0
        Me.lbl_UnderlyingTestCasesFile.Text = "---"
        '
        'lbl_SuccessfulTestCases
        '
        Me.lbl_SuccessfulTestCases.Location = New System.Drawing.Point(126, 522)
        Me.lbl_SuccessfulTestCases.Name = "lbl_SuccessfulTestCases"
        Me.lbl_SuccessfulTestCases.Size = New System.Drawing.Size(27, 13)
        Me.lbl_SuccessfulTestCases.TabIndex = 192
        Me.lbl_SuccessfulTestCases.Text = "0"
        '
        'lbl_SuccessfulTestCasesDesc
        '
        Me.lbl_SuccessfulTestCasesDesc.AutoSize = True
        Me.lbl_SuccessfulTestCasesDesc.Location = New System.Drawing.Point(13, 522)
        Me.lbl_SuccessfulTestCasesDesc.Name = "lbl_SuccessfulTestCasesDesc"
        Me.lbl_SuccessfulTestCasesDesc.Size = New System.Drawing.Size(59, 13)
        Me.lbl_SuccessfulTestCasesDesc.TabIndex = 193
        Me.lbl_SuccessfulTestCasesDesc.Text = "Successful"
        '
        'lbl_Hint
        '
        Me.lbl_Hint.AutoSize = True
        Me.lbl_Hint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hint.Location = New System.Drawing.Point(49, 620)
        Me.lbl_Hint.Name = "lbl_Hint"
        Me.lbl_Hint.Size = New System.Drawing.Size(467, 13)
        Me.lbl_Hint.TabIndex = 0
        Me.lbl_Hint.Text = "To start a device test, the fields above must be filled out and an .xtst file load" & _
    "ed."
        '
        'lbl_PSUDataFrame
        '
        Me.lbl_PSUDataFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_PSUDataFrame.Location = New System.Drawing.Point(367, 84)
        Me.lbl_PSUDataFrame.Name = "lbl_PSUDataFrame"
        Me.lbl_PSUDataFrame.Size = New System.Drawing.Size(192, 391)
        Me.lbl_PSUDataFrame.TabIndex = 0
        '
        'lbl_PSUData
        '
        Me.lbl_PSUData.AutoSize = True
        Me.lbl_PSUData.Location = New System.Drawing.Point(370, 77)
        Me.lbl_PSUData.Name = "lbl_PSUData"
        Me.lbl_PSUData.Size = New System.Drawing.Size(53, 13)
        Me.lbl_PSUData.TabIndex = 0
        Me.lbl_PSUData.Text = "PSU data"
        '
        'frm_StartPowerConverterTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(568, 645)
        Me.Controls.Add(Me.lbl_SuccessfulTestCases)
        Me.Controls.Add(Me.lbl_SuccessfulTestCasesDesc)
        Me.Controls.Add(Me.msp_MenuStrip)
        Me.Controls.Add(Me.btn_RemoveInstrument)
        Me.Controls.Add(Me.lbl_CalibrUntil)
        Me.Controls.Add(Me.tbo_InstrumentCalibratedUntil)
        Me.Controls.Add(Me.lbl_AIDDesc)
        Me.Controls.Add(Me.lbl_AID_)
        Me.Controls.Add(Me.lbl_CalibrOn)
        Me.Controls.Add(Me.tbo_InstrumentCalibratedOn)
        Me.Controls.Add(Me.tbo_CID)
        Me.Controls.Add(Me.lbl_CID)
        Me.Controls.Add(Me.tbo_PSPCode)
        Me.Controls.Add(Me.lbl_PSPCode)
        Me.Controls.Add(Me.lbl_TestInstrumentID)
        Me.Controls.Add(Me.lbl_TestInstrumentName)
        Me.Controls.Add(Me.lbo_Instruments)
        Me.Controls.Add(Me.btn_AddInstrument)
        Me.Controls.Add(Me.tbo_InstrumentID)
        Me.Controls.Add(Me.tbo_InstrumentName)
        Me.Controls.Add(Me.lbl_PSUData)
        Me.Controls.Add(Me.lbl_TestInstruments)
        Me.Controls.Add(Me.lbl_Procedure)
        Me.Controls.Add(Me.lbl_LoadUnderTestDesc)
        Me.Controls.Add(Me.lbl_LoadResistance_)
        Me.Controls.Add(Me.lbl_LoadInductance_)
        Me.Controls.Add(Me.lbl_LoadName_)
        Me.Controls.Add(Me.btn_RefreshLablesWithPSUDataInfo)
        Me.Controls.Add(Me.lbl_Hint)
        Me.Controls.Add(Me.lbl_FailedTestCases)
        Me.Controls.Add(Me.lbl_SkippedTestCases)
        Me.Controls.Add(Me.lbl_PostponedTestCases)
        Me.Controls.Add(Me.lbl_NotTestedTestCases)
        Me.Controls.Add(Me.lbl_FailedTestCasesDesc)
        Me.Controls.Add(Me.lbl_SkippedTestCasesDesc)
        Me.Controls.Add(Me.lbl_PostponedTestCasesDesc)
        Me.Controls.Add(Me.lbl_NotTestedTestCasesDesc)
        Me.Controls.Add(Me.lbl_PassedTestCases)
        Me.Controls.Add(Me.lbl_NumberOfTestCases)
        Me.Controls.Add(Me.lbl_PassedTestCasesDesc)
        Me.Controls.Add(Me.lbl_UnderlyingTestCasesFile)
        Me.Controls.Add(Me.lbl_UnderlyingTestCasesFileDesc)
        Me.Controls.Add(Me.lbl_NumberOfTestCasesDesc)
        Me.Controls.Add(Me.btn_StartContinueTest_GenerateReportPDF)
        Me.Controls.Add(Me.lbl_SerialNoDesc)
        Me.Controls.Add(Me.lbl_TypeNoDesc)
        Me.Controls.Add(Me.lbl_CfgFileNameDesc)
        Me.Controls.Add(Me.lbl_PSUNameDesc)
        Me.Controls.Add(Me.lbl_SerialNo_)
        Me.Controls.Add(Me.lbl_DrawingNo_)
        Me.Controls.Add(Me.lbl_TypeNo_)
        Me.Controls.Add(Me.lbl_CfgFileName_)
        Me.Controls.Add(Me.lbl_PSUName_)
        Me.Controls.Add(Me.tbo_ZIPCode)
        Me.Controls.Add(Me.tbo_City)
        Me.Controls.Add(Me.tbo_CustomerRepresentatives_4)
        Me.Controls.Add(Me.tbo_ManufacturerRepresentatives_4)
        Me.Controls.Add(Me.tbo_CustomerRepresentatives_3)
        Me.Controls.Add(Me.tbo_ManufacturerRepresentatives_3)
        Me.Controls.Add(Me.tbo_CustomerRepresentatives_2)
        Me.Controls.Add(Me.tbo_CustomerRepresentatives_1)
        Me.Controls.Add(Me.tbo_ManufacturerRepresentatives_2)
        Me.Controls.Add(Me.tbo_CustomerRepresentatives_0)
        Me.Controls.Add(Me.tbo_ManufacturerRepresentatives_1)
        Me.Controls.Add(Me.tbo_ManufacturerRepresentatives_0)
        Me.Controls.Add(Me.lbl_LoadResistanceDesc)
        Me.Controls.Add(Me.tbo_Street)
        Me.Controls.Add(Me.lbl_lbl_LoadResistanceUnit)
        Me.Controls.Add(Me.lbl_LoadInductanceUnit)
        Me.Controls.Add(Me.lbl_LoadInductanceDesc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_LoadNameDesc)
        Me.Controls.Add(Me.lbl_CustomerRepresentatives)
        Me.Controls.Add(Me.tbo_Company)
        Me.Controls.Add(Me.tbo_Location)
        Me.Controls.Add(Me.lbl_ManufacturerRepresentatives)
        Me.Controls.Add(Me.lbl_ZIPCode_City)
        Me.Controls.Add(Me.lbl_Street)
        Me.Controls.Add(Me.lbl_Company)
        Me.Controls.Add(Me.lbl_Location)
        Me.Controls.Add(Me.lbl_ProcedureDesc)
        Me.Controls.Add(Me.lbl_DrawingNoDesc)
        Me.Controls.Add(Me.lbl_PSUDataFrame)
        Me.Controls.Add(Me.lbl_TestInstrumentsFrame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_StartPowerConverterTest"
        Me.Text = "Start Power Convert Test"
        Me.msp_MenuStrip.ResumeLayout(False)
        Me.msp_MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_ProcedureDesc As System.Windows.Forms.Label
    Friend WithEvents tbo_Location As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Location As System.Windows.Forms.Label
    Friend WithEvents tbo_Street As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ZIPCode As System.Windows.Forms.TextBox
    Friend WithEvents tbo_City As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Street As System.Windows.Forms.Label
    Friend WithEvents tbo_ManufacturerRepresentatives_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ManufacturerRepresentatives As System.Windows.Forms.Label
    Friend WithEvents tbo_ManufacturerRepresentatives_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ManufacturerRepresentatives_2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ManufacturerRepresentatives_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ManufacturerRepresentatives_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustomerRepresentatives As System.Windows.Forms.Label
    Friend WithEvents tbo_CustomerRepresentatives_0 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_CustomerRepresentatives_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_CustomerRepresentatives_2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_CustomerRepresentatives_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_CustomerRepresentatives_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_LoadNameDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_LoadInductanceDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_LoadResistanceDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_LoadInductanceUnit As System.Windows.Forms.Label
    Friend WithEvents lbl_lbl_LoadResistanceUnit As System.Windows.Forms.Label
    Friend WithEvents lbl_PSUName_ As System.Windows.Forms.Label
    Friend WithEvents lbl_CfgFileName_ As System.Windows.Forms.Label
    Friend WithEvents lbl_TypeNo_ As System.Windows.Forms.Label
    Friend WithEvents lbl_DrawingNo_ As System.Windows.Forms.Label
    Friend WithEvents lbl_PSUNameDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_CfgFileNameDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_TypeNoDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNoDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_DrawingNoDesc As System.Windows.Forms.Label
    Friend WithEvents btn_StartContinueTest_GenerateReportPDF As System.Windows.Forms.Button
    Friend WithEvents lbl_ZIPCode_City As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfTestCasesDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNo_ As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfTestCases As System.Windows.Forms.Label
    Friend WithEvents lbl_NotTestedTestCases As System.Windows.Forms.Label
    Friend WithEvents lbl_NotTestedTestCasesDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_LoadName_ As System.Windows.Forms.Label
    Friend WithEvents lbl_LoadInductance_ As System.Windows.Forms.Label
    Friend WithEvents lbl_LoadResistance_ As System.Windows.Forms.Label
    Friend WithEvents lbl_LoadUnderTestDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_Procedure As System.Windows.Forms.Label
    Friend WithEvents lbl_TestInstruments As System.Windows.Forms.Label
    Friend WithEvents tbo_InstrumentName As System.Windows.Forms.TextBox
    Friend WithEvents tbo_InstrumentID As System.Windows.Forms.TextBox
    Friend WithEvents btn_AddInstrument As System.Windows.Forms.Button
    Friend WithEvents lbo_Instruments As System.Windows.Forms.ListBox
    Friend WithEvents lbl_TestInstrumentName As System.Windows.Forms.Label
    Friend WithEvents lbl_TestInstrumentID As System.Windows.Forms.Label
    Friend WithEvents lbl_TestInstrumentsFrame As System.Windows.Forms.Label
    Friend WithEvents lbl_PSPCode As System.Windows.Forms.Label
    Friend WithEvents tbo_PSPCode As System.Windows.Forms.TextBox
    Friend WithEvents tbo_CID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CID As System.Windows.Forms.Label
    Friend WithEvents lbl_CalibrOn As System.Windows.Forms.Label
    Friend WithEvents tbo_InstrumentCalibratedOn As System.Windows.Forms.TextBox
    Friend WithEvents ttp_AcceptStart As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_AIDDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_AID_ As System.Windows.Forms.Label
    Friend WithEvents lbl_CalibrUntil As System.Windows.Forms.Label
    Friend WithEvents tbo_InstrumentCalibratedUntil As System.Windows.Forms.TextBox
    Friend WithEvents btn_RemoveInstrument As System.Windows.Forms.Button
    Friend WithEvents btn_RefreshLablesWithPSUDataInfo As System.Windows.Forms.Button
    Friend WithEvents msp_MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadXTIDFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadXREPFileAndGenerateReportPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadXTSTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadXREPFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenXTIDFileEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_Company As System.Windows.Forms.Label
    Friend WithEvents tbo_Company As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PostponedTestCasesDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_PostponedTestCases As System.Windows.Forms.Label
    Friend WithEvents lbl_SkippedTestCasesDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_SkippedTestCases As System.Windows.Forms.Label
    Friend WithEvents lbl_FailedTestCasesDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_FailedTestCases As System.Windows.Forms.Label
    Friend WithEvents lbl_PassedTestCasesDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_PassedTestCases As System.Windows.Forms.Label
    Friend WithEvents lbl_UnderlyingTestCasesFileDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_UnderlyingTestCasesFile As System.Windows.Forms.Label
    Friend WithEvents lbl_SuccessfulTestCases As System.Windows.Forms.Label
    Friend WithEvents lbl_SuccessfulTestCasesDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint As System.Windows.Forms.Label
    Friend WithEvents lbl_PSUDataFrame As System.Windows.Forms.Label
    Friend WithEvents lbl_PSUData As System.Windows.Forms.Label
End Class
End Namespace
