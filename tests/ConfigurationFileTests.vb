Imports Power_Config_Advanced

' The files of mod_XMLFileHandling (configuration .xpc7 with its .xbak backup, test cases .xtst, report .xrep) and
' the recent-files list of frm_Main, each saved or used and read back through the program's own code.
Public Class ConfigurationFileTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "PCA_ConfigurationFileTests_" & Guid.NewGuid().ToString("N"))

    ' The jobs tell their outcome in message boxes ("saved successfully", "file doesn't exist anymore"); this
    ' answers each one with its default button, as a user pressing Enter would.
    Private WithEvents tmrAnswerMessageBoxes As New System.Windows.Forms.Timer With {.Interval = 100}

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        ' Created by PCA at its start (frm_Main.MenuFile_RecentFiles_Init); the report is written through it.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PowerConfigAdvanced")
        ProjectWideVariables.sXPC7File_PathAndName = String.Empty
        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
        tmrAnswerMessageBoxes.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrAnswerMessageBoxes.Stop()
        CloseAllModuleForms()
        TestProgram.CloseMainWindow()
        ProjectWideVariables.sXPC7File_PathAndName = String.Empty
        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
        Directory.Delete(sFolder, True)
    End Sub

    Private Sub tmrAnswerMessageBoxes_Tick(sender As Object, e As EventArgs) Handles tmrAnswerMessageBoxes.Tick
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frmOpen.Modal Then
                If frmOpen.AcceptButton IsNot Nothing Then frmOpen.AcceptButton.PerformClick() Else frmOpen.Close()
            End If
        Next
    End Sub

    <Fact>
    Public Sub ConfigurationWithTwoModuleSlotsSavedAndLoadedBackGivesTheSameSlotsAndSettings()
        Dim sXPC7File As String = Path.Combine(sFolder, "TwoModules.xpc7")

        mod_Constants.mod_Constants_SetModulDefinition()
        mod_Functions.mod_Functions_ClearAllModuleInfosForALLModules()
        ' The main window carries the "unsaved changes" asterisk that the forms' start and the edits set.
        TestProgram.OpenMainWindowOnce()
        DefineSlotAndOpenItsForm(0, 0, enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        DefineSlotAndOpenItsForm(1, 1, enum_PCAModuleTypeNumber.cPCAModuleType_ADIOMII_7_2)
        ' One text box inside a user control (the MFU's PSU data), one straight on a tab page.
        FindControl(0, 0, "tbo_PSUName").Text = "PSU 4711"
        FindControl(1, 1, "tbo_ModuleName").Text = "Septum supply"

        mod_XMLFileHandling.mod_XMLHandling_SaveXPC7File(sXPC7File)
        CloseAllModuleForms()
        mod_Functions.mod_Functions_ClearAllModuleInfosForALLModules()

        Assert.True(mod_XMLFileHandling.mod_XMLHandling_LoadXPC7File(sXPC7File))

        Assert.Equal(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2, FriendGlobal_strctModuleInfo(0, 0).MinRequirementsForPCA.iPCAModuleTypeNumber)
        Assert.Equal(enum_PCAModuleTypeNumber.cPCAModuleType_ADIOMII_7_2, FriendGlobal_strctModuleInfo(1, 1).MinRequirementsForPCA.iPCAModuleTypeNumber)
        Assert.Equal(enum_PCAModuleTypeNumber.cPCAModuleType_Disabled, FriendGlobal_strctModuleInfo(1, 2).MinRequirementsForPCA.iPCAModuleTypeNumber)
        Assert.Equal("PSU 4711", FindControl(0, 0, "tbo_PSUName").Text)
        Assert.Equal("Septum supply", FindControl(1, 1, "tbo_ModuleName").Text)
        Assert.Equal(sXPC7File, ProjectWideVariables.sXPC7File_PathAndName)
    End Sub

    <Fact>
    Public Sub SaveLeavesTheXbakBackup()
        Dim sXPC7File As String = Path.Combine(sFolder, "Backup.xpc7")

        ' Save As a new file, then Save onto it again: the file as it was before goes to the backup.
        mod_XMLFileHandling.mod_XMLHandling_SaveXPC7File(sXPC7File)
        mod_XMLFileHandling.mod_XMLHandling_SaveXPC7File(ProjectWideVariables.sXPC7File_PathAndName)

        Dim asBackups() As String = Directory.GetFiles(sFolder, "Backup_*.xbak")
        Assert.Single(asBackups)
        Assert.Contains("PowerConfigAdvanced_ConfigurationFile_XPC7", File.ReadAllText(asBackups(0)))
        Assert.True(File.Exists(sXPC7File))
    End Sub

    <Fact>
    Public Sub RecentFileThatNoLongerExistsIsDroppedFromTheList()
        Dim sMissingFile As String = Path.Combine(sFolder, "Gone.xpc7")
        Dim sExistingFile As String = Path.Combine(sFolder, "Here.xpc7")
        Dim sRecentItemsFileOfPCA As String = ProjectWideVariables.sRecentItemsFile_PathAndName
        File.WriteAllText(sExistingFile, "")
        ProjectWideVariables.sRecentItemsFile_PathAndName = Path.Combine(sFolder, "recent.dat")
        File.WriteAllLines(ProjectWideVariables.sRecentItemsFile_PathAndName, {sMissingFile, sExistingFile})
        ' Nothing unsaved, so no "save first?" question comes before the click is handled.
        ProjectWideVariables.iUnsavedChanges = 0

        Using frmMain As New frm_Main
            ' The menu shows the list as "1.<path>", "2.<path>", ...
            frmMain.mnuFileRecentDropDown01.Text = "1." & sMissingFile
            frmMain.mnuFileRecentDropDown01.PerformClick()
        End Using

        Dim asRecentFiles() As String = File.ReadAllLines(ProjectWideVariables.sRecentItemsFile_PathAndName)
        ProjectWideVariables.sRecentItemsFile_PathAndName = sRecentItemsFileOfPCA
        Assert.Equal({sExistingFile}, asRecentFiles)
    End Sub

    <Fact>
    Public Sub XtstFileSavedAndLoadedBackGivesTheSameTestCases()
        Dim sXTSTFile As String = Path.Combine(sFolder, "Cases.xtst")
        Dim lstTestCases As New List(Of clsTestCase) From {
            NewTestCase("Interlocks", "Door open", "Interlock", "2", "3", "5", "Trip", ""),
            NewTestCase("Output", "Nominal current", "Measure", "", "", "", "100", "A")}

        Assert.True(mod_XMLFileHandling.mod_XMLHandling_SaveXTSTFile(sXTSTFile, lstTestCases, "Module"))
        clsAcceptanceTest.ClearAllMember()
        Assert.True(mod_XMLFileHandling.mod_XMLHandling_LoadXTSTFileForAcceptanceTestForm(sXTSTFile))

        Assert.Equal("Module", clsAcceptanceTest.sProcedure)
        Assert.Equal(2, clsAcceptanceTest.lstTestCases.Count)
        For i As Integer = 0 To 1
            AssertSameDetails(lstTestCases(i).TestCaseDetails, clsAcceptanceTest.lstTestCases(i).TestCaseDetails)
        Next
    End Sub

    <Fact>
    Public Sub XrepReportSavedAndLoadedBackGivesTheSameReport()
        Dim sXREPFile As String = Path.Combine(sFolder, "Report.xrep")
        Dim tcDone As clsTestCase = NewTestCase("Output", "Nominal current", "Measure", "", "", "", "100", "A")
        tcDone.TestCaseDetails.sMeasuredValue = "100.2"
        tcDone.TestCaseDetails.sComments = "within tolerance"
        tcDone.iStatus = 3
        tcDone.sExecutionDate = "14.12.2026"
        tcDone.sExecutionTime = "16:30:00"

        clsAcceptanceTest.ClearAllMember()
        clsAcceptanceTest.sProcedure = "Power converter"
        clsAcceptanceTest.sPSPCode = "P-0815"
        clsAcceptanceTest.XTIDFileData.sCompany = "Test site"
        clsAcceptanceTest.sLoadName = "Dummy magnet"
        clsAcceptanceTest.lstTestCases.Add(tcDone)
        mod_XMLFileHandling.mod_XMLHandling_SaveXREPFile(sXREPFile)

        clsAcceptanceTest.ClearAllMember()
        Assert.True(mod_XMLFileHandling.mod_XMLHandling_LoadXREPFile(sXREPFile))

        Assert.Equal("Power converter", clsAcceptanceTest.sProcedure)
        Assert.Equal("P-0815", clsAcceptanceTest.sPSPCode)
        Assert.Equal("Test site", clsAcceptanceTest.XTIDFileData.sCompany)
        Assert.Equal("Dummy magnet", clsAcceptanceTest.sLoadName)
        Assert.Equal(1, clsAcceptanceTest.lstTestCases.Count)
        Dim tcLoaded As clsTestCase = clsAcceptanceTest.lstTestCases(0)
        AssertSameDetails(tcDone.TestCaseDetails, tcLoaded.TestCaseDetails)
        Assert.Equal("100.2", tcLoaded.TestCaseDetails.sMeasuredValue)
        Assert.Equal("within tolerance", tcLoaded.TestCaseDetails.sComments)
        Assert.Equal(3, tcLoaded.iStatus)
        Assert.Equal("14.12.2026", tcLoaded.sExecutionDate)
        Assert.Equal("16:30:00", tcLoaded.sExecutionTime)
        Assert.Equal(sXREPFile, ProjectWideVariables.sXREPFile_PathAndName)
    End Sub

    ' A module slot as frm_Setup defines it when the user adds a module.
    Private Shared Sub DefineSlotAndOpenItsForm(iUSINr As Integer, iModuleNr As Integer, eModuleType As enum_PCAModuleTypeNumber)
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA = FriendGlobal_strctAvailableModulesDefinition(eModuleType)
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or bMIA_ModuleDefinedByUser
        Assert.True(mod_Functions.mod_Functions_OpenSlaveModuleForm(iUSINr, iModuleNr, False))
    End Sub

    Private Shared Function FindControl(iUSINr As Integer, iModuleNr As Integer, sControlName As String) As Control
        Return mod_Functions.mod_Functions_FormSelect(iUSINr, iModuleNr).Controls.Find(sControlName, True).First()
    End Function

    Private Shared Sub CloseAllModuleForms()
        For Each frmModule As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Name.Contains("USI No.:")).ToList()
            FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
            frmModule.Close()
            frmModule.Dispose()
        Next
        FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
    End Sub

    Private Shared Function NewTestCase(sGroup As String, sTitle As String, sMode As String, sUSINr As String, sModuleNr As String,
                                        sInterlockbit As String, sExpectedValue As String, sMeasuredValueUnit As String) As clsTestCase
        Dim tc As New clsTestCase
        tc.ClearAllMember()
        With tc.TestCaseDetails
            .sGroup = sGroup
            .sTitle = sTitle
            .sDescription = sTitle & " as specified"
            .sRequirement = "Spec 4.2"
            .sMode = sMode
            .sUSINr = sUSINr
            .sModuleNr = sModuleNr
            .sInterlockbit = sInterlockbit
            .sExpectedValue = sExpectedValue
            .sMeasuredValueUnit = sMeasuredValueUnit
            .sTolerance = "1%"
        End With
        Return tc
    End Function

    ' Empty fields are left out of the files, so a missing one reads back as Nothing.
    Private Shared Sub AssertSameDetails(expected As clsTestCaseDetails, actual As clsTestCaseDetails)
        Assert.Equal(expected.sGroup, actual.sGroup)
        Assert.Equal(expected.sTitle, actual.sTitle)
        Assert.Equal(expected.sDescription, actual.sDescription)
        Assert.Equal(expected.sRequirement, actual.sRequirement)
        Assert.Equal(expected.sMode, actual.sMode)
        Assert.Equal(expected.sUSINr, If(actual.sUSINr, ""))
        Assert.Equal(expected.sModuleNr, If(actual.sModuleNr, ""))
        Assert.Equal(expected.sInterlockbit, If(actual.sInterlockbit, ""))
        Assert.Equal(expected.sExpectedValue, actual.sExpectedValue)
        Assert.Equal(expected.sMeasuredValueUnit, If(actual.sMeasuredValueUnit, ""))
        Assert.Equal(expected.sTolerance, actual.sTolerance)
    End Sub

End Class
