Imports System.IO
Imports System.Reflection
Imports System.Text
Imports Power_Config_Advanced

' The tool forms' jobs on files the tests make: the .xtst editor, the acceptance test, the PDF report of a loaded
' .xrep and the GPIB interface's .xgpb file, each form opened from the main window as the user opens it, with the main
' window open as in the program (TestProgram); the messages shown on the way (e.g. "successfully saved") are closed,
' which answers them with "no", unless a test answers them itself.
Public Class ToolForms2Tests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "PCA_ToolForms2Tests_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        TestProgram.OpenMainWindowOnce()
        clsAcceptanceTest.ClearAllMember()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        clsAcceptanceTest.ClearAllMember()
        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
        ProjectWideVariables.sXTSTFile_PathAndName = String.Empty
        TestProgram.CloseMainWindow()
        Try
            Directory.Delete(sFolder, True)
        Catch ex As IOException
        End Try
    End Sub

    <Fact>
    Public Sub XtstMadeInTheEditorLoadsBackWithTheSameCases()
        Dim sXtstFile As String = Path.Combine(sFolder, "cases.xtst")
        OpenedForm(Of frm_Main)().mnuTools_GenerateModifyXTSTTestFile.PerformClick()
        Dim frmEditor As frm_XTSTEditor = OpenedForm(Of frm_XTSTEditor)()
        frmEditor.NewXTSTFile.PerformClick()
        frmEditor.cbo_Procedure.SelectedItem = "SAT"
        AddTestCase(frmEditor, "Fan runs", "Manual", "Must", String.Empty)
        AddTestCase(frmEditor, "Output voltage", "Measure", "Optional", "24")

        ' File>Save writes to the current file without asking.
        ProjectWideVariables.sXTSTFile_PathAndName = sXtstFile
        frmEditor.SaveXTSTFile.PerformClick()
        frmEditor.Close()

        Assert.True(mod_XMLFileHandling.mod_XMLHandling_LoadXTSTFileForAcceptanceTestForm(sXtstFile))
        Assert.Equal("SAT", clsAcceptanceTest.sProcedure)
        Assert.Equal(New String() {"Fan runs", "Output voltage"}, clsAcceptanceTest.lstTestCases.Select(Function(tc) tc.TestCaseDetails.sTitle).ToArray())
        Assert.Equal(New String() {"Manual", "Measure"}, clsAcceptanceTest.lstTestCases.Select(Function(tc) tc.TestCaseDetails.sMode).ToArray())
        Assert.Equal(New String() {"Must", "Optional"}, clsAcceptanceTest.lstTestCases.Select(Function(tc) tc.TestCaseDetails.sRequirement).ToArray())
        Assert.Equal("24", clsAcceptanceTest.lstTestCases(1).TestCaseDetails.sExpectedValue)
    End Sub

    <Fact>
    Public Sub XtstOfANewerPCAVersionIsNotLoaded()
        Dim sXtstFile As String = Path.Combine(sFolder, "newer.xtst")
        File.WriteAllText(sXtstFile, "<?xml version=""1.0""?>" & vbCrLf & "<PowerConfigAdvanced_AcceptanceTest_TestCasesFile_XTST>" & vbCrLf &
                                     "<PCA_Version>9.9.9 / 01.01.2030</PCA_Version>" & vbCrLf & "</PowerConfigAdvanced_AcceptanceTest_TestCasesFile_XTST>")

        ' PCA refuses the file (the message is closed); the start forms fill their controls only on True.
        Assert.False(mod_XMLFileHandling.mod_XMLHandling_LoadXTSTFileForAcceptanceTestForm(sXtstFile))
    End Sub

    <Fact>
    Public Sub AcceptanceTestWritesTheResultsGivenIntoTheXrep()
        Dim sXrepFile As String = Path.Combine(sFolder, "fat.xrep")
        WriteXrep(sXrepFile, NewTestCase(0, "Fan runs", "Must") & NewTestCase(1, "Door closes", "Must") & NewTestCase(2, "Lamp lights", "Optional"))
        Dim frmTest As frm_AcceptanceTest = StartTestOfTheReport(sXrepFile)
        ' The report is saved after each result, and the one before kept as a backup named by the second: the results
        ' come a second apart, as an operator gives them.
        frmTest.rdo_OK_Check.Checked = True
        Threading.Thread.Sleep(1100)
        frmTest.tbo_Comments.Text = "Door sticks"
        frmTest.rdo_Failed.Checked = True
        Threading.Thread.Sleep(1100)
        frmTest.rdo_Skip.Checked = True
        ' The last case done, the test closes itself.
        WaitUntil(Function() frmTest.IsDisposed)

        Assert.True(mod_XMLFileHandling.mod_XMLHandling_LoadXREPFile(sXrepFile))
        Assert.Equal(New Integer() {mod_Constants.TestCaseStates.cPassed Or mod_Constants.TestCaseStates.cSuccessful,
                                    mod_Constants.TestCaseStates.cPassed Or mod_Constants.TestCaseStates.cFailed,
                                    mod_Constants.TestCaseStates.cPassed Or mod_Constants.TestCaseStates.cSkipped},
                     clsAcceptanceTest.lstTestCases.Select(Function(tc) tc.iStatus).ToArray())
        Assert.Equal("Door sticks", clsAcceptanceTest.lstTestCases(1).TestCaseDetails.sComments)
    End Sub

    ' An interlock found memorized only is reset with NOP, RESET, NOP (FSP010), each sent once the MFU acknowledged the
    ' one before: without its answer the next command waits.
    <Fact>
    Public Sub InterlockResetSendsEachCommandOnceTheMFUAcknowledgedTheOneBefore()
        Dim sXrepFile As String = Path.Combine(sFolder, "interlock.xrep")
        WriteXrep(sXrepFile, "<TestCase_000><Group>Site</Group><Title>Door</Title><Description>Open the door.</Description><Requirement>Must</Requirement>" &
                             "<Mode>Interlock</Mode><USINumber>1</USINumber><ModuleNumber>1</ModuleNumber><InterlockBit>0</InterlockBit><Status>0</Status></TestCase_000>")
        Dim frmTest As frm_AcceptanceTest = StartTestOfTheReport(sXrepFile)
        Dim lstCommands As New List(Of String)
        Dim RecordCommand As mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBufferEventHandler =
            Sub(sender As Object, e As ACU_Controls.USICommunication)
                If e.sFSPNr = "FSP010_ModuleCommands" Then lstCommands.Add(e.sOptFSPData)
            End Sub
        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, RecordCommand
        Try
            ' The MFU is connected, the converter remote controlled, the user starts the test and the ICM III reports
            ' interlock 0 memorized.
            ProjectWideVariables.bFT_DeviceOpen = True
            ProjectWideVariables.bMFU_Remote_nLocal_Control = True
            frmTest.rdo_OK_Check.Checked = True
            WaitUntil(Function() ProjectWideVariables.iReadingInterlocksFSP004 <> 0)
            MFUFamilyTests.HandReplyOf(1, 1, 4, "0000000000" & "0000000001")
            WaitUntil(Function() lstCommands.Count = 1)
            For Each asSent As String() In {New String() {"00", "03"}, New String() {"00", "03", "00"}}
                WaitUntil(Function() lstCommands.Count = asSent.Length, 1000)
                Assert.Equal(asSent.Take(asSent.Length - 1), lstCommands)
                ' The MFU acknowledges the command (ACK of USI 0, module 0, FSP010).
                mod_USIDecoder.DecodeUSIString(ChrW(2) & "00" & ChrW(6) & "0A" & ChrW(3))
                WaitUntil(Function() lstCommands.Count = asSent.Length)
                Assert.Equal(asSent, lstCommands)
            Next
            ' The interlock is read again (FSP004) only once the MFU acknowledged the second NOP, which ends the reset.
            WaitUntil(Function() ProjectWideVariables.iReadingInterlocksFSP004 <> 0, 1000)
            Assert.Equal(0, ProjectWideVariables.iReadingInterlocksFSP004)
            mod_USIDecoder.DecodeUSIString(ChrW(2) & "00" & ChrW(6) & "0A" & ChrW(3))
            WaitUntil(Function() ProjectWideVariables.iReadingInterlocksFSP004 <> 0)
            Assert.Equal(3, ProjectWideVariables.iReadingInterlocksFSP004)
            ' The user postpones the case, its last, and the test closes itself.
            frmTest.rdo_Postponed.Checked = True
            WaitUntil(Function() frmTest.IsDisposed)
        Finally
            RemoveHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, RecordCommand
            ProjectWideVariables.bMFU_Remote_nLocal_Control = False
            ProjectWideVariables.bFT_DeviceOpen = False
        End Try
    End Sub

    <Fact>
    Public Sub StartFormTakesAKoreanRepresentativeName()
        Dim sXrepFile As String = Path.Combine(sFolder, "fat.xrep")
        WriteXrep(sXrepFile, NewTestCase(0, "Fan runs", "Must"))
        ProjectWideVariables.bFT_DeviceOpen = False
        MFUFamilyTests.Answering(DialogResult.No, Sub() OpenedForm(Of frm_Main)().mnuFile_Load.PerformClick(), sXrepFile)
        Dim frmStart As frm_StartPowerConverterTest = OpenedForm(Of frm_StartPowerConverterTest)()

        frmStart.tbo_ManufacturerRepresentatives_1.Text = "김민준"

        Assert.Equal("김민준", frmStart.tbo_ManufacturerRepresentatives_1.Text)
    End Sub

    <Fact>
    Public Sub PDFReportOfALoadedXrepHoldsItsSerialNumber()
        Dim sXrepFile As String = Path.Combine(sFolder, "report.xrep")
        Dim sPdfFile As String = Path.Combine(sFolder, "report.pdf")
        ' The second case's description is a line longer than a row (110 characters) that is cut past the limit, its
        ' comment one that ends in a word running over the limit; instruments of two and three words follow the first.
        WriteXrep(sXrepFile, "<TestCase_000><Group>Cooling</Group><Title>Fan runs</Title><Description>Look at the fan.</Description>" &
                             "<Requirement>Must</Requirement><Mode>Manual</Mode><Status>3</Status><ExecutionDate>14.12.2026</ExecutionDate>" &
                             "<ExecutionTime>10:00:00</ExecutionTime></TestCase_000>" &
                             "<TestCase_001><Group>Cooling</Group><Title>Fan speed</Title><Description>" & csLineCutPastTheLimit & "</Description>" &
                             "<Comments>" & csLineEndingInALongWord & "</Comments><Requirement>Must</Requirement><Mode>Manual</Mode><Status>3</Status>" &
                             "<ExecutionDate>14.12.2026</ExecutionDate><ExecutionTime>10:00:00</ExecutionTime></TestCase_001>",
                  sInstruments:="DMM 1 01.01.2026 01.01.2027\Scope 2\Clamp 3 01.01.2026")

        ' No MFU connected, so the report's modules are not compared with the connected ones.
        ProjectWideVariables.bFT_DeviceOpen = False
        Assert.True(mod_XMLFileHandling.mod_XMLHandling_LoadXREPFile(sXrepFile))
        ' Two reports in one session, each named in the save dialog. The PDF viewer that the program starts at the end
        ' is missing here (PCA says where the PDF was saved instead); the progress bar must be gone all the same, or the
        ' next report waits for it for ever.
        For Each sFile As String In {Path.Combine(sFolder, "first.pdf"), sPdfFile}
            MFUFamilyTests.Answering(DialogResult.OK, Sub() mod_PDFGenerator.mod_PDFGenerator_cmdCreatePDF(True), sFile)
            Assert.False(mod_Functions.mod_Functions_FormIsOpened("frm_ProgressBar"))
        Next

        Dim sContent As String = PdfContent(sPdfFile)
        Assert.Contains("(SN-4711", sContent)
        ' The module's serial number from its descriptor (FSP000), in the firmware table.
        Assert.Contains("(0815", sContent)
        AssertInstrumentsWritten(sContent)
        AssertLongLinesWritten(sContent)
    End Sub

    <Fact>
    Public Sub ModuleTestPDFReportWithoutDescriptionOfTheFirstCaseIsWritten()
        ' The .xtst editor leaves an empty description out of the file, so the first case is loaded without one. The second
        ' case's long lines and the instruments of two and three words are those of the power converter report above.
        Dim sXrepFile As String = Path.Combine(sFolder, "module.xrep")
        Dim sPdfFile As String = Path.Combine(sFolder, "module.pdf")
        WriteXrep(sXrepFile, "<TestCase_000><Title>Fan runs</Title><Requirement>Must</Requirement><Mode>Manual</Mode><Status>3</Status></TestCase_000>" &
                             "<TestCase_001><Title>Fan speed</Title><Description>" & csLineCutPastTheLimit & "</Description><Comments>" & csLineEndingInALongWord &
                             "</Comments><Requirement>Must</Requirement><Mode>Manual</Mode><Status>3</Status></TestCase_001>", "Module",
                  "DMM 1 01.01.2026 01.01.2027\Scope 2\Clamp 3 01.01.2026")

        ProjectWideVariables.bFT_DeviceOpen = False
        Assert.True(mod_XMLFileHandling.mod_XMLHandling_LoadXREPFile(sXrepFile))
        MFUFamilyTests.Answering(DialogResult.OK, Sub() mod_PDFGenerator.mod_PDFGenerator_cmdCreatePDF(True), sPdfFile)

        Assert.True(New FileInfo(sPdfFile).Length > 0)
        Dim sContent As String = PdfContent(sPdfFile)
        AssertInstrumentsWritten(sContent)
        AssertLongLinesWritten(sContent)
    End Sub

    ''' <summary>The content streams of all pages of a PDF, as text.</summary>
    Private Shared Function PdfContent(ByVal sPdfFile As String) As String
        Dim pdfReader As New iTextSharp.text.pdf.PdfReader(sPdfFile)
        Dim sbContent As New StringBuilder
        For iPage As Integer = 1 To pdfReader.NumberOfPages
            sbContent.Append(Encoding.GetEncoding(1252).GetString(pdfReader.GetPageContent(iPage)))
        Next
        pdfReader.Close()
        Return sbContent.ToString()
    End Function

    ''' <summary>221 characters, the first space at or after 110 at 150: rows of 150 and 70 characters.</summary>
    Private Const csLineCutPastTheLimit As String = "Check that the fans of the cabinet run after the converter is switched on and note the air flow in the file " &
                                                    "measurements/cabinet_air_flow_20261214.csv of the test, together with the name of the anemometer that was in use."
    ''' <summary>130 characters, no space after 110: rows of 110 and 20 characters.</summary>
    Private Const csLineEndingInALongWord As String = "Fan speed measured with the hand tachometer at the front of the rack, the values are in the file " &
                                                      "fan_speed_measurements_rack_A.csv"

    ''' <summary>The PDF content's instrument table holds the instruments of two and three words after the first, their
    ''' missing columns written as nothing.</summary>
    Private Shared Sub AssertInstrumentsWritten(ByVal sContent As String)
        Dim asRows As String() = sContent.Split(ControlChars.Lf).Where(Function(l) l.EndsWith("Tj")).ToArray()
        Dim iFirst As Integer = Array.IndexOf(asRows, "(DMM)Tj")
        Assert.Equal({"(DMM)Tj", "(1)Tj", "(01.01.2026)Tj", "(01.01.2027)Tj", "(1)Tj", "(Scope)Tj", "(2)Tj", "(2)Tj", "(Clamp)Tj", "(3)Tj", "(01.01.2026)Tj"}, asRows.Skip(iFirst).Take(11))
    End Sub

    ''' <summary>The PDF content holds the rows of the two long lines, each once and whole.</summary>
    Private Shared Sub AssertLongLinesWritten(ByVal sContent As String)
        Dim asRows As String() = sContent.Split(ControlChars.Lf).Where(Function(l) l.EndsWith("Tj")).ToArray()
        For Each sRow As String In {csLineCutPastTheLimit.Substring(0, 150), csLineCutPastTheLimit.Substring(151),
                                    csLineEndingInALongWord.Substring(0, 110), csLineEndingInALongWord.Substring(110)}
            Assert.Equal(1, asRows.Count(Function(l) l = "(" & sRow & ")Tj"))
        Next
    End Sub

    <Fact>
    Public Sub XgpbFileSavedAndLoadedBackKeepsItsChannels()
        Dim sXgpbFile As String = Path.Combine(sFolder, "channels.xgpb")
        OpenedForm(Of frm_Main)().mnuTools_GPIBInterface.PerformClick()
        Dim frmGPIB As frm_GPIBInterface = OpenedForm(Of frm_GPIBInterface)()
        frmGPIB.tbo_ChannelName_3.Text = "DCCT output"
        frmGPIB.tbo_DeviceAddress_3.Text = "22"
        frmGPIB.cbo_DeviceTypeSelection_3.SelectedIndex = 5

        ' File>Save writes to the current file without asking.
        GetType(frm_GPIBInterface).GetField("sXGPBFile_PathAndName", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frmGPIB, sXgpbFile)
        frmGPIB.SaveXGPBFile.PerformClick()
        frmGPIB.Close()

        OpenedForm(Of frm_Main)().mnuTools_GPIBInterface.PerformClick()
        Dim frmGPIBLoaded As frm_GPIBInterface = OpenedForm(Of frm_GPIBInterface)()
        Assert.True(CBool(GetType(frm_GPIBInterface).GetMethod("LoadXGPBFile_Function", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmGPIBLoaded, New Object() {sXgpbFile})))
        Assert.Equal("DCCT output", frmGPIBLoaded.tbo_ChannelName_3.Text)
        Assert.Equal("22", frmGPIBLoaded.tbo_DeviceAddress_3.Text)
        Assert.Equal(5, frmGPIBLoaded.cbo_DeviceTypeSelection_3.SelectedIndex)
        Assert.Equal("GPIB CH 4", frmGPIBLoaded.tbo_ChannelName_4.Text)
        frmGPIBLoaded.Close()
    End Sub

    ''' <summary>What the operator does in the editor for one test case: title, mode, requirement, expected value, Add.</summary>
    Private Shared Sub AddTestCase(ByVal frmEditor As frm_XTSTEditor, ByVal sTitle As String, ByVal sMode As String, ByVal sRequirement As String, ByVal sExpectedValue As String)
        frmEditor.tbo_Title.Text = sTitle
        frmEditor.cbo_Mode.SelectedItem = sMode
        frmEditor.cbo_Requirement.SelectedItem = sRequirement
        frmEditor.tbo_ExpectedValue.Text = sExpectedValue
        frmEditor.btn_AddTestCase.PerformClick()
    End Sub

    ''' <summary>File>Open of the report (No to saving the configuration first) loads its configuration, the MFU's form
    ''' among it, and opens the start of the power converter test filled from the report; no MFU is connected while it
    ''' loads, so the report's modules are not compared with the connected ones. The PSU's data typed on the MFU's PSU
    ''' data tab, the start form's labels refreshed from it, the test is started with the MFU connected, and Yes goes
    ''' on in the open report, where the results are written.</summary>
    Private Shared Function StartTestOfTheReport(ByVal sXrepFile As String) As frm_AcceptanceTest
        ProjectWideVariables.bFT_DeviceOpen = False
        MFUFamilyTests.Answering(DialogResult.No, Sub() OpenedForm(Of frm_Main)().mnuFile_Load.PerformClick(), sXrepFile)
        Dim frmStart As frm_StartPowerConverterTest = OpenedForm(Of frm_StartPowerConverterTest)()
        For Each sTextBox As String In {"tbo_LoadName", "tbo_PSUName", "tbo_PSUManufacturerNumber", "tbo_PSUDrawingNumber", "tbo_PSUSerialNumber", "tbo_PSU_AID"}
            mod_Functions.mod_Functions_FormSelect(0, 0).Controls.Find(sTextBox, True).First().Text = "PSU 1"
        Next
        frmStart.btn_RefreshLablesWithPSUDataInfo.PerformClick()
        ProjectWideVariables.bFT_DeviceOpen = True
        MFUFamilyTests.Answering(DialogResult.Yes, Sub() frmStart.btn_StartContinueTest_GenerateReportPDF.PerformClick())
        ProjectWideVariables.bFT_DeviceOpen = False
        Return OpenedForm(Of frm_AcceptanceTest)()
    End Function

    ''' <summary>A test case of a report, not tested yet.</summary>
    Private Shared Function NewTestCase(ByVal iNumber As Integer, ByVal sTitle As String, ByVal sRequirement As String) As String
        Return String.Format("<TestCase_{0:000}><Group>Site</Group><Title>{1}</Title><Description>{1}</Description><Requirement>{2}</Requirement>" &
                             "<Mode>Manual</Mode><Status>0</Status></TestCase_{0:000}>", iNumber, sTitle, sRequirement)
    End Function

    ''' <summary>A power converter test's report (.xrep) with the test cases and instruments given, one element a line as the program writes
    ''' its reports: an MFU and an ICM III with their descriptors' serial numbers, and the PSU data of the MFU's form.</summary>
    Private Shared Sub WriteXrep(ByVal sFile As String, ByVal sTestCases As String, Optional ByVal sProcedure As String = "FAT",
                                 Optional ByVal sInstruments As String = "DMM 1 01.01.2026 01.01.2027")
        File.WriteAllText(sFile, (
            "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf &
            "<PowerConfigAdvanced_ReportFile_XREP>" &
            "<FileDate>14.12.2026</FileDate><FileTime>10:00:00</FileTime><PCA_Version>7.9.8 / 04.09.2026</PCA_Version>" &
            "<TypeOfProcedure><Procedure>" & sProcedure & "</Procedure></TypeOfProcedure><PSU><PSPCode>P-1</PSPCode><CID>C-1</CID></PSU>" &
            "<Site><Company>Example Lab</Company><Location>Hall 1</Location><Street>Main Street 1</Street><ZIPCode>12345</ZIPCode><City>Example City</City></Site>" &
            "<People><CustomerRepresentatives>C. Roe\</CustomerRepresentatives><ManufacturerRepresentatives>J. Doe\</ManufacturerRepresentatives></People>" &
            "<InstrumentsList><Instruments>" & sInstruments & "</Instruments></InstrumentsList>" &
            "<Load><LoadName>Magnet</LoadName><LoadInductance>10</LoadInductance><LoadResistor>1</LoadResistor></Load>" &
            "<FilesAndDirectories><TestCasesFile>fat.xtst</TestCasesFile></FilesAndDirectories>" &
            "<TestCases>" & sTestCases & "</TestCases>" &
            "<Defined_Module_List><ModuleType_Power_Config_Advanced.frm_MFU_7_2_TypeNo36_USINo00_ModuleNo00>" &
            "<lSerial_MDS>0001</lSerial_MDS><wFWMajorRelease_MDS>07</wFWMajorRelease_MDS><wFWMinorRelease_MDS>0000</wFWMinorRelease_MDS>" &
            "</ModuleType_Power_Config_Advanced.frm_MFU_7_2_TypeNo36_USINo00_ModuleNo00><ModuleType_Power_Config_Advanced.frm_ICMIII_7_0_TypeNo27_USINo01_ModuleNo01>" &
            "<lSerial_MDS>0815</lSerial_MDS><wFWMajorRelease_MDS>07</wFWMajorRelease_MDS><wFWMinorRelease_MDS>0000</wFWMinorRelease_MDS>" &
            "</ModuleType_Power_Config_Advanced.frm_ICMIII_7_0_TypeNo27_USINo01_ModuleNo01></Defined_Module_List>" &
            "<tbo_PSUName>PSU 1</tbo_PSUName><tbo_PSUManufacturerNumber>M-1</tbo_PSUManufacturerNumber><tbo_PSUDrawingNumber>D-1</tbo_PSUDrawingNumber>" &
            "<tbo_PSUSerialNumber>SN-4711</tbo_PSUSerialNumber><tbo_PSU_AID>A-1</tbo_PSU_AID><tbo_DCCT10Volts>100</tbo_DCCT10Volts>" &
            "<tbo_IminPositive>10</tbo_IminPositive><tbo_InominalPositive>80</tbo_InominalPositive><tbo_ImaxPositive>100</tbo_ImaxPositive>" &
            "<tbo_InominalNegative>0</tbo_InominalNegative><tbo_IminNegative>0</tbo_IminNegative><tbo_ImaxNegative>0</tbo_ImaxNegative>" &
            "<tbo_AccuracyBase>5</tbo_AccuracyBase><tbo_AccuracyExponent>-5</tbo_AccuracyExponent><cbo_AccuracyCalculation>0</cbo_AccuracyCalculation>" &
            "<tbo_MaxRampUp>10</tbo_MaxRampUp><tbo_MaxRampDown>10</tbo_MaxRampDown><tbo_MaxFlattop>1000</tbo_MaxFlattop><tbo_MaxRepetitionRate>1</tbo_MaxRepetitionRate>" &
            "<tbo_Ud10VValue>50</tbo_Ud10VValue><tbo_UdOpenCircuit>60</tbo_UdOpenCircuit><tbo_H2OFlow>2</tbo_H2OFlow><tbo_Ip10VValue>100</tbo_Ip10VValue>" &
            "<tbo_TransducerRatio>1000</tbo_TransducerRatio><tbo_IPBurden>10</tbo_IPBurden><tbo_IEarthBurden>10</tbo_IEarthBurden>" &
            "</PowerConfigAdvanced_ReportFile_XREP>").Replace("><", ">" & vbCrLf & "<"))
    End Sub

    ''' <summary>The form that the program opened, under the name the main window gives it (its class name).</summary>
    Private Shared Function OpenedForm(Of T As Form)() As T
        Return DirectCast(mod_Functions.mod_Functions_FormSelect(GetType(T).Name), T)
    End Function

    ''' <summary>Pumps the message loop until the condition holds, 10 s (or the time given) at most.</summary>
    Private Shared Sub WaitUntil(ByVal fnCondition As Func(Of Boolean), Optional ByVal iMaxMilliseconds As Integer = 10000)
        Dim swWaited As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        While Not fnCondition() And swWaited.ElapsedMilliseconds < iMaxMilliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

End Class
