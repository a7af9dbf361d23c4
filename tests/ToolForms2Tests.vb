Imports System.IO
Imports System.Reflection
Imports System.Text
Imports Power_Config_Advanced

' The tool forms' jobs on files the tests make: the .xtst editor, the acceptance test, the PDF report of a loaded
' .xrep and the GPIB interface's .xgpb file, with the main window open as in the program (TestProgram); the messages
' shown on the way are closed, which answers them with "no".
Public Class ToolForms2Tests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "PCA_ToolForms2Tests_" & Guid.NewGuid().ToString("N"))

    Private ReadOnly tmCloseMessages As New System.Windows.Forms.Timer With {.Interval = 200}

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        ' The messages the tool forms show on the way (e.g. "successfully saved") are closed for the whole test.
        AddHandler tmCloseMessages.Tick, Sub() CloseModalForms()
        tmCloseMessages.Start()
        TestProgram.OpenMainWindowOnce()
        clsAcceptanceTest.ClearAllMember()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        clsAcceptanceTest.ClearAllMember()
        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
        ProjectWideVariables.sXTSTFile_PathAndName = String.Empty
        TestProgram.CloseMainWindow()
        tmCloseMessages.Dispose()
        Try
            Directory.Delete(sFolder, True)
        Catch ex As IOException
        End Try
    End Sub

    <Fact>
    Public Sub XtstMadeInTheEditorLoadsBackWithTheSameCases()
        Dim sXtstFile As String = Path.Combine(sFolder, "cases.xtst")
        Dim frmEditor As New frm_XTSTEditor With {.Name = "frm_XTSTEditor"}
        frmEditor.Show()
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
    Public Sub AcceptanceTestWritesTheResultsGivenIntoTheXrep()
        Dim sXtstFile As String = Path.Combine(sFolder, "fat.xtst")
        Dim lstCases As New List(Of clsTestCase) From {NewTestCase("Fan runs", "Must"), NewTestCase("Door closes", "Must"), NewTestCase("Lamp lights", "Optional")}
        Assert.True(mod_XMLFileHandling.mod_XMLHandling_SaveXTSTFile(sXtstFile, lstCases, "FAT"))
        Assert.True(mod_XMLFileHandling.mod_XMLHandling_LoadXTSTFileForAcceptanceTestForm(sXtstFile))
        ' What frm_StartPowerConverterTest sets before it raises the event that opens the test.
        clsAcceptanceTest.sTestDirectoryPathAndName = Path.Combine(sFolder, "Run")
        Directory.CreateDirectory(clsAcceptanceTest.sTestDirectoryPathAndName)
        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
        ' The name frm_AcceptanceTest gives the report in the test folder.
        Dim sXrepFile As String = clsAcceptanceTest.sTestDirectoryPathAndName & "\" & "Run.xrep"

        Dim frmTest As New frm_AcceptanceTest With {.Name = "frm_AcceptanceTest"}
        frmTest.Show()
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

        Assert.True(File.Exists(sXrepFile))
        Assert.True(mod_XMLFileHandling.mod_XMLHandling_LoadXREPFile(sXrepFile))
        Assert.Equal(New Integer() {mod_Constants.TestCaseStates.cPassed Or mod_Constants.TestCaseStates.cSuccessful,
                                    mod_Constants.TestCaseStates.cPassed Or mod_Constants.TestCaseStates.cFailed,
                                    mod_Constants.TestCaseStates.cPassed Or mod_Constants.TestCaseStates.cSkipped},
                     clsAcceptanceTest.lstTestCases.Select(Function(tc) tc.iStatus).ToArray())
        Assert.Equal("Door sticks", clsAcceptanceTest.lstTestCases(1).TestCaseDetails.sComments)
    End Sub

    <Fact>
    Public Sub PDFReportOfALoadedXrepHoldsItsSerialNumber()
        Dim sXrepFile As String = Path.Combine(sFolder, "report.xrep")
        Dim sPdfFile As String = Path.Combine(sFolder, "report.pdf")
        ' One element a line, as the program writes its reports.
        File.WriteAllText(sXrepFile, (
            "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf &
            "<PowerConfigAdvanced_ReportFile_XREP>" &
            "<FileDate>14.12.2026</FileDate><FileTime>10:00:00</FileTime><PCA_Version>7.9.8 / 04.09.2026</PCA_Version>" &
            "<TypeOfProcedure><Procedure>FAT</Procedure></TypeOfProcedure>" &
            "<Site><Company>Example Lab</Company><Location>Hall 1</Location><Street>Main Street 1</Street><ZIPCode>12345</ZIPCode><City>Example City</City></Site>" &
            "<People><CustomerRepresentatives>C. Roe\</CustomerRepresentatives><ManufacturerRepresentatives>J. Doe\</ManufacturerRepresentatives></People>" &
            "<InstrumentsList><Instruments>DMM 1 01.01.2026 01.01.2027</Instruments></InstrumentsList>" &
            "<Load><LoadName>Magnet</LoadName><LoadInductance>10</LoadInductance><LoadResistor>1</LoadResistor></Load>" &
            "<FilesAndDirectories><TestCasesFile>fat.xtst</TestCasesFile></FilesAndDirectories>" &
            "<TestCases><TestCase_000><Group>Cooling</Group><Title>Fan runs</Title><Description>Look at the fan.</Description>" &
            "<Requirement>Must</Requirement><Mode>Manual</Mode><Status>3</Status><ExecutionDate>14.12.2026</ExecutionDate>" &
            "<ExecutionTime>10:00:00</ExecutionTime></TestCase_000></TestCases>" &
            "<Defined_Module_List><ModuleType_Power_Config_Advanced.frm_ICMIII_7_0_TypeNo27_USINo01_ModuleNo01>" &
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

        ' No MFU connected, so the report's module is not compared with the connected ones.
        ProjectWideVariables.bFT_DeviceOpen = False
        Assert.True(mod_XMLFileHandling.mod_XMLHandling_LoadXREPFile(sXrepFile))
        ' The two passes of mod_PDFGenerator_cmdCreatePDF once its save dialog returns the file.
        Assert.True(mod_PDFGenerator.mod_PDFGenerator_Generate_PowerConverterTestPDFReport(sPdfFile, True))
        Assert.True(mod_PDFGenerator.mod_PDFGenerator_Generate_PowerConverterTestPDFReport(sPdfFile, False))

        Dim pdfReader As New iTextSharp.text.pdf.PdfReader(sPdfFile)
        Dim sbContent As New StringBuilder
        For iPage As Integer = 1 To pdfReader.NumberOfPages
            sbContent.Append(Encoding.GetEncoding(1252).GetString(pdfReader.GetPageContent(iPage)))
        Next
        pdfReader.Close()
        Assert.Contains("(SN-4711", sbContent.ToString())
        ' The module's serial number from its descriptor (FSP000), in the firmware table.
        Assert.Contains("(0815", sbContent.ToString())
    End Sub

    <Fact>
    Public Sub XgpbFileSavedAndLoadedBackKeepsItsChannels()
        Dim sXgpbFile As String = Path.Combine(sFolder, "channels.xgpb")
        Dim frmGPIB As New frm_GPIBInterface With {.Name = "frm_GPIBInterface"}
        frmGPIB.Show()
        frmGPIB.tbo_ChannelName_3.Text = "DCCT output"
        frmGPIB.tbo_DeviceAddress_3.Text = "22"
        frmGPIB.cbo_DeviceTypeSelection_3.SelectedIndex = 5

        ' File>Save writes to the current file without asking.
        GetType(frm_GPIBInterface).GetField("sXGPBFile_PathAndName", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frmGPIB, sXgpbFile)
        frmGPIB.SaveXGPBFile.PerformClick()
        frmGPIB.Close()

        Dim frmGPIBLoaded As New frm_GPIBInterface With {.Name = "frm_GPIBInterface"}
        frmGPIBLoaded.Show()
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

    Private Shared Function NewTestCase(ByVal sTitle As String, ByVal sRequirement As String) As clsTestCase
        Dim tcNew As New clsTestCase
        tcNew.TestCaseDetails.sGroup = "Site"
        tcNew.TestCaseDetails.sTitle = sTitle
        tcNew.TestCaseDetails.sDescription = sTitle
        tcNew.TestCaseDetails.sRequirement = sRequirement
        tcNew.TestCaseDetails.sMode = "Manual"
        Return tcNew
    End Function

    Private Shared Sub CloseModalForms()
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frmOpen.Modal Then frmOpen.Close()
        Next
    End Sub

    ''' <summary>Pumps the message loop until the condition holds, 10 s at most.</summary>
    Private Shared Sub WaitUntil(ByVal fnCondition As Func(Of Boolean))
        Dim swWaited As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        While Not fnCondition() And swWaited.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

End Class
