Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports Power_Config_Advanced

' The tool forms, each opened from its item in frm_Main's menu as the program does (frm_Main against the FTDI D2XX
' stand-in of stubs/, one pair of files a test), driven through their own controls. Messages shown on the way are
' closed, and a file dialog is answered with the file name the program suggests, in the folder the test set.
Public Class ToolFormsTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "PCA_ToolFormsTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly frmMain As frm_Main
    Private ReadOnly tmAnswerDialogs As New System.Windows.Forms.Timer With {.Interval = 200}
    Private Shared asFileDialogButtons() As String = {"&Save", "Save", "&Open", "Open"}

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        File.WriteAllBytes(Path.Combine(sFolder, "read.bin"), New Byte() {})
        Environment.SetEnvironmentVariable("FTD2XX_WRITTEN_FILE", Path.Combine(sFolder, "written.bin"))
        Environment.SetEnvironmentVariable("FTD2XX_READ_FILE", Path.Combine(sFolder, "read.bin"))

        AddHandler tmAnswerDialogs.Tick, Sub() AnswerModalForms()
        tmAnswerDialogs.Start()
        TestProgram.bTestAnswersMessages = True

        frmMain = TestProgram.OpenMainWindowOnce()
        WaitUntil(Function() ProjectWideVariables.bFT_DeviceOpen)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TestProgram.CloseMainWindow()
        TestProgram.bTestAnswersMessages = False
        tmAnswerDialogs.Dispose()
        Environment.SetEnvironmentVariable("FTD2XX_WRITTEN_FILE", Nothing)
        Environment.SetEnvironmentVariable("FTD2XX_READ_FILE", Nothing)
        Try
            Directory.Delete(sFolder, True)
        Catch ex As IOException
        End Try
    End Sub

    ' The QR code generator draws the label that its print button prints. A text to code is refused beyond 34 characters,
    ' where a line break counts twice (16 + 1 + 17 characters make 35), and the label keeps the last good code.
    <Fact>
    Public Sub QRCodeGeneratorRefusesATooLongTextToCodeAndKeepsTheLabel()
        frmMain.mnuTools_QRCodeGenerator.PerformClick()
        Dim frmQR As frm_QR_CodeGen = CType(OpenForm("frm_QR_CodeGen"), frm_QR_CodeGen)

        frmQR.rtf_Text2code.Text = "PCA SN 4711"
        Dim imgLabel As Image = frmQR.pbo_QR_Code.Image
        Assert.NotNull(imgLabel)
        Assert.Same(imgLabel, FriendGlobal_QR_Label2Print)

        frmQR.rtf_Text2code.Text = New String("x"c, 16) & vbLf & New String("x"c, 17)

        Assert.Same(imgLabel, frmQR.pbo_QR_Code.Image)
        Assert.Same(imgLabel, FriendGlobal_QR_Label2Print)
    End Sub

    <Fact>
    Public Sub DataLoggerWritesTheChosenChannelsIntoTheCSVFile()
        ' Channels 2 and 5 chosen in a module form (uc_DataLogger), the others unused.
        mod_Functions.mod_Functions_InitDataLoggerArray()
        ChooseDataLoggerChannel(2, "Output current", "A", "0.00", 12.5)
        ChooseDataLoggerChannel(5, "Output voltage", "V", "0.0", 230.4)
        ' The save dialog starts in the folder of the last recording.
        ProjectWideVariables.sDataLoggerLogFile_PathAndName = Path.Combine(sFolder, "last.csv")

        frmMain.mnuTools_DataLogger.PerformClick()
        Dim frmDataLogger As frm_DataLogger = CType(OpenForm("frm_DataLogger"), frm_DataLogger)
        ' The vertical zoom box and the graph agree at the start and after each toggle.
        For iToggle As Integer = 0 To 2
            Assert.Equal(frmDataLogger.chk_IsEnableVZoom.Checked, frmDataLogger.zgc_DataLogger.IsEnableVZoom)
            frmDataLogger.chk_IsEnableVZoom.Checked = Not frmDataLogger.chk_IsEnableVZoom.Checked
        Next
        ' A cancelled save dialog unchecks the box again, so live view alone sets the capture flag.
        asFileDialogButtons = {"&Cancel", "Cancel"}
        frmDataLogger.chk_RecordDataIntoFile.Checked = True
        asFileDialogButtons = {"&Save", "Save", "&Open", "Open"}
        Assert.False(frmDataLogger.chk_RecordDataIntoFile.Checked)
        frmDataLogger.chk_LiveView.Checked = True
        Assert.True(ProjectWideVariables.bDataLoggerCapturesData)
        frmDataLogger.chk_LiveView.Checked = False
        frmDataLogger.chk_RecordDataIntoFile.Checked = True
        WaitUntil(Function() Directory.GetFiles(sFolder, "DataLoggerRecord_*.csv").Length = 1)
        ' One tick of the acquisition timer stores one record.
        GetType(frm_DataLogger).GetMethod("Timer1000ms_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmDataLogger, New Object() {Nothing, EventArgs.Empty})
        frmDataLogger.chk_RecordDataIntoFile.Checked = False

        Dim asLines() As String = File.ReadAllLines(Directory.GetFiles(sFolder, "DataLoggerRecord_*.csv")(0))
        Dim asHeader() As String = asLines(0).Split(";"c)
        Dim asRecord() As String = asLines(1).Split(";"c)
        Assert.Equal(5, asHeader.Length)
        Assert.EndsWith("Output current in [A]", asHeader(3))
        Assert.EndsWith("Output voltage in [V]", asHeader(4))
        Assert.Equal("1", asRecord(0))
        Assert.Equal((12.5).ToString("0.00"), asRecord(3))
        Assert.Equal((230.4).ToString("0.0"), asRecord(4))
    End Sub

    <Fact>
    Public Sub NormalizeToolShowsTheGraphsChannelsNormalized()
        ' Channels 2 and 5 (the graph's first and second curve) in live view, two records: channel 2 doubles, channel 5
        ' halves.
        mod_Functions.mod_Functions_InitDataLoggerArray()
        ChooseDataLoggerChannel(2, "Output current", "A", "0.00", 2.5)
        ChooseDataLoggerChannel(5, "Output voltage", "V", "0.0", 8.4)
        frmMain.mnuTools_DataLogger.PerformClick()
        Dim frmDataLogger As frm_DataLogger = CType(OpenForm("frm_DataLogger"), frm_DataLogger)
        frmDataLogger.chk_LiveView.Checked = True
        For Each adValues As Double() In {New Double() {2.5, 8.4}, New Double() {5, 4.2}}
            FriendGlobal_strctDataLogger(2).dDLCurrentChannelValue = adValues(0)
            FriendGlobal_strctDataLogger(5).dDLCurrentChannelValue = adValues(1)
            GetType(frm_DataLogger).GetMethod("Timer1000ms_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmDataLogger, New Object() {Nothing, EventArgs.Empty})
        Next

        frmDataLogger.btn_ShowDataOfCurrentGraphNormalized.PerformClick()

        Dim chrtChart = CType(OpenForm("frm_DataLoggerNormalizeTool"), frm_DataLoggerNormalizeTool).chrt_Chart
        Assert.Equal(New String() {"seg_0", "seg_1"}, {chrtChart.Series(0).Name, chrtChart.Series(1).Name})
        ' The series' columns of the table the chart draws, first and last record.
        Dim drRows As Object = chrtChart.DataSource.Rows
        Assert.Equal(New Double() {0.5, 1, 1, 0.5}, {CDbl(drRows(0)("seg_0")), CDbl(drRows(drRows.Count - 1)("seg_0")), CDbl(drRows(0)("seg_1")), CDbl(drRows(drRows.Count - 1)("seg_1"))})
    End Sub

    <Fact>
    Public Sub InterlockListGeneratorWritesTheInterlocksOfAnOpenModuleForm()
        FriendGlobal_strctModuleInfo(1, 2).MinRequirementsForPCA.iPCAModuleTypeNumber = enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_0
        mod_Functions.mod_Functions_OpenSlaveModuleForm(1, 2, False)
        ProjectWideVariables.sInterlockListFile_Path = sFolder

        frmMain.mnuTools_InterlockListGenerator.PerformClick()

        Dim asFiles() As String = Directory.GetFiles(sFolder, "InterlockListFile_*.csv")
        Assert.Single(asFiles)
        ' The first interlock row of the module carries its name, USI and module number.
        Assert.Contains("[0];18BitADCII 7.0;01;02;[0];", File.ReadAllText(asFiles(0)))
    End Sub

    <Fact>
    Public Sub InterlockListGeneratorNamesTheComparatorAndOpticalTypes()
        ' An SCM II port A put into slot USI 1, module 2 in frm_Setup: comparators (type 1) and optical interlocks (type 3).
        Dim frmSetup As frm_Setup = CType(OpenForm("frm_Setup"), frm_Setup)
        frmSetup.chk_EnableUSIConnectionSetup.Checked = True
        frmSetup.lb_ModuleTypeSelection.SelectedItem = FriendGlobal_strctAvailableModulesDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIPortA).sPCADescriptionLong
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmSetup.USI_01_02, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        ProjectWideVariables.sInterlockListFile_Path = sFolder

        frmMain.mnuTools_InterlockListGenerator.PerformClick()

        Dim sList As String = File.ReadAllText(Directory.GetFiles(sFolder, "InterlockListFile_*.csv")(0))
        Assert.Contains(";01;02;[0];ComparatorInterlock;", sList)
        Assert.Contains(";01;02;[16];OpticalInterlock;", sList)
    End Sub

    <Fact>
    Public Sub SetupLeftClickWithSetupEnabledPutsTheChosenModuleTypeIntoTheSlot()
        Dim frmSetup As frm_Setup = CType(OpenForm("frm_Setup"), frm_Setup)
        Dim iModuleType As Integer = enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_0

        frmSetup.chk_EnableUSIConnectionSetup.Checked = True
        frmSetup.lb_ModuleTypeSelection.SelectedItem = FriendGlobal_strctAvailableModulesDefinition(iModuleType).sPCADescriptionLong
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmSetup.USI_01_02, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})

        Assert.Equal(iModuleType, FriendGlobal_strctModuleInfo(1, 2).MinRequirementsForPCA.iPCAModuleTypeNumber)
        Assert.Equal(FriendGlobal_strctAvailableModulesDefinition(iModuleType).sPCADescriptionShort, frmSetup.USI_01_02.Text)
        Assert.True(mod_Functions.mod_Functions_FormIsOpened(1, 2))
    End Sub

    <Fact>
    Public Sub DirectoriesFormKeepsAChangedFolder()
        frmMain.PathToolStripMenuItem.PerformClick()
        Dim frmDirectories As frm_Directories = CType(OpenForm("frm_Directories_evts"), frm_Directories)

        ' Click the interlock list folder, type another one and leave the box.
        InvokeOn(frmDirectories.tbo_InterlockListFile_Path, "OnClick")
        frmDirectories.tbo_InterlockListFile_Path.Text = sFolder
        InvokeOn(frmDirectories.tbo_InterlockListFile_Path, "OnLeave")
        frmDirectories.Close()
        Application.DoEvents()

        Assert.Equal(sFolder, ProjectWideVariables.sInterlockListFile_Path)
        frmMain.PathToolStripMenuItem.PerformClick()
        Assert.Equal(sFolder, CType(OpenForm("frm_Directories_evts"), frm_Directories).tbo_InterlockListFile_Path.Text)
    End Sub

    ' Leaving a box writes every setting back; one holding a file (the open report) keeps its file name.
    <Fact>
    Public Sub DirectoriesFormKeepsTheFileOfAPathAndNameSetting()
        Dim sReportFile As String = Path.Combine(sFolder, "report.xrep")
        ProjectWideVariables.sXREPFile_PathAndName = sReportFile
        Try
            frmMain.PathToolStripMenuItem.PerformClick()
            Dim frmDirectories As frm_Directories = CType(OpenForm("frm_Directories_evts"), frm_Directories)
            InvokeOn(frmDirectories.tbo_XREPFile_PathAndName, "OnClick")
            InvokeOn(frmDirectories.tbo_XREPFile_PathAndName, "OnLeave")
            frmDirectories.Close()

            Assert.Equal(sReportFile, ProjectWideVariables.sXREPFile_PathAndName)
        Finally
            ProjectWideVariables.sXREPFile_PathAndName = String.Empty
        End Try
    End Sub

    <Fact>
    Public Sub DecryptFormRefusesAWrongSecondPassword()
        Dim sReportFile As String = Path.Combine(sFolder, "report.xrep")
        File.WriteAllText(sReportFile, "report")
        frmMain.mnuTools_DecryptXREPFile.PerformClick()
        Dim frmDecrypt As frm_DecryptXREPFile = CType(OpenForm("frm_DecryptXREPFile"), frm_DecryptXREPFile)

        ' What Browse sets once its dialog returns the file.
        GetType(frm_DecryptXREPFile).GetField("strFileToDecrypt", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frmDecrypt, sReportFile)
        frmDecrypt.tbo_DestinationDecrypt.Text = sReportFile & "_decrypted"
        frmDecrypt.btn_Decrypt.Enabled = True
        frmDecrypt.tbo_PasswordDecrypt.Text = "first password"
        frmDecrypt.tbo_ConfirmPasswordDecrypt.Text = "second password"

        frmDecrypt.btn_Decrypt.PerformClick()

        Assert.False(File.Exists(sReportFile & "_decrypted"))
        Assert.Equal(String.Empty, frmDecrypt.tbo_PasswordDecrypt.Text)
        Assert.Equal(String.Empty, frmDecrypt.tbo_ConfirmPasswordDecrypt.Text)
    End Sub

    ' A PDF report into a file that a viewer holds open cannot be written: PCA says so, says nothing of a saved report and
    ' takes its progress bar away.
    <Fact>
    Public Sub PDFReportIntoAFileHeldOpenIsNotTakenForSaved()
        clsAcceptanceTest.ClearAllMember()
        ProjectWideVariables.sXREPFile_PathAndName = Path.Combine(sFolder, "report.xrep")
        tmAnswerDialogs.Stop()
        Dim lstCaptions As List(Of String)
        Try
            Using fsViewer As New FileStream(Path.Combine(sFolder, "report.pdf"), FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                lstCaptions = MFUFamilyTests.Answering(DialogResult.OK, Sub() mod_PDFGenerator.mod_PDFGenerator_cmdCreatePDF(True), Path.Combine(sFolder, "report.pdf"))
            End Using
        Finally
            ProjectWideVariables.sXREPFile_PathAndName = String.Empty
        End Try

        Assert.DoesNotContain("PDF report saved", lstCaptions)
        Assert.False(mod_Functions.mod_Functions_FormIsOpened("frm_ProgressBar"))
    End Sub

    ' A text box's reset handler, once removed, no longer takes back the change mark of the module form it sits on.
    <Fact>
    Public Sub TextBoxResetHandlerRemovedLeavesTheChangeMark()
        FriendGlobal_strctModuleInfo(1, 2).MinRequirementsForPCA.iPCAModuleTypeNumber = enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_0
        mod_Functions.mod_Functions_OpenSlaveModuleForm(1, 2, False)
        Dim frmModule As Form = mod_Functions.mod_Functions_FormSelect(1, 2)
        Dim tbo As New TextBox
        frmModule.Controls.Add(tbo)
        AddHandler tbo.TextChanged, AddressOf mod_Functions.mod_Functions_ResetChangeOnTextBoxChange
        frmModule.Text = "*" & frmModule.Text

        mod_Functions.mod_Functions_RemoveTextBoxHandler(frmModule, tbo)
        tbo.Text = "changed"

        Assert.StartsWith("*", frmModule.Text)
    End Sub

    Private Shared Sub ChooseDataLoggerChannel(ByVal iChannel As Integer, ByVal sName As String, ByVal sUnit As String, ByVal sFormat As String, ByVal dValue As Double)
        FriendGlobal_strctDataLogger(iChannel).bDLChannelInUse = True
        FriendGlobal_strctDataLogger(iChannel).sDLChannelInUseByThisForm = "ADC II - USI No.:01 - Module No.:02"
        FriendGlobal_strctDataLogger(iChannel).sDLCurrentChannelName = sName
        FriendGlobal_strctDataLogger(iChannel).sDLChannelUnit = sUnit
        FriendGlobal_strctDataLogger(iChannel).sDLChannelValueFormat = sFormat
        FriendGlobal_strctDataLogger(iChannel).dDLCurrentChannelValue = dValue
    End Sub

    Private Shared Sub InvokeOn(ByVal ctlControl As Control, ByVal sMethod As String)
        GetType(Control).GetMethod(sMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctlControl, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function OpenForm(ByVal sName As String) As Form
        WaitUntil(Function() Application.OpenForms(sName) IsNot Nothing)
        Return Application.OpenForms(sName)
    End Function

    ''' <summary>
    ''' A file dialog gets the file name the program suggested (its Save/Open button, or Cancel where a test sets so); any other modal form (a message) is closed.
    ''' </summary>
    Private Shared Sub AnswerModalForms()
        Dim lstOpenForms As New List(Of Form)
        For Each frmOpen As Form In Application.OpenForms
            lstOpenForms.Add(frmOpen)
        Next
        For Each frmOpen As Form In lstOpenForms
            If frmOpen.Modal Then
                Dim btnAccept As Button = FindButton(frmOpen, asFileDialogButtons)
                If btnAccept IsNot Nothing Then
                    btnAccept.PerformClick()
                Else
                    frmOpen.Close()
                End If
            End If
        Next
    End Sub

    Private Shared Function FindButton(ByVal ctlParent As Control, ByVal asTexts() As String) As Button
        For Each ctlChild As Control In ctlParent.Controls
            If TypeOf ctlChild Is Button AndAlso Array.IndexOf(asTexts, ctlChild.Text) >= 0 Then Return CType(ctlChild, Button)
            Dim btnFound As Button = FindButton(ctlChild, asTexts)
            If btnFound IsNot Nothing Then Return btnFound
        Next
        Return Nothing
    End Function

    ''' <summary>Pumps the message loop until the condition holds, 10 s at most.</summary>
    Private Shared Sub WaitUntil(ByVal fnCondition As Func(Of Boolean))
        Dim swWaited As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        While Not fnCondition() And swWaited.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

End Class
