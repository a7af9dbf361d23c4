Imports Power_Config_Advanced

' The configuration file of mod_XMLFileHandling (.xpc7 with its .xbak backup) and the recent-files list of frm_Main,
' each saved or used and read back through the program's own code.
Public Class ConfigurationFileTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "PCA_ConfigurationFileTests_" & Guid.NewGuid().ToString("N"))

    ' The jobs tell their outcome in message boxes ("saved successfully", "file doesn't exist anymore"); this
    ' answers each one with its default button, as a user pressing Enter would.
    Private WithEvents tmrAnswerMessageBoxes As New System.Windows.Forms.Timer With {.Interval = 100}

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        ProjectWideVariables.sXPC7File_PathAndName = String.Empty
        tmrAnswerMessageBoxes.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrAnswerMessageBoxes.Stop()
        CloseAllModuleForms()
        TestProgram.CloseMainWindow()
        ProjectWideVariables.sXPC7File_PathAndName = String.Empty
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
        ' The main window's Load names PCA's own recent-files list, which the test puts aside.
        Dim frmMain As frm_Main = TestProgram.OpenMainWindowOnce()
        Dim sRecentItemsFileOfPCA As String = ProjectWideVariables.sRecentItemsFile_PathAndName
        File.WriteAllText(sExistingFile, "")
        ProjectWideVariables.sRecentItemsFile_PathAndName = Path.Combine(sFolder, "recent.dat")
        File.WriteAllLines(ProjectWideVariables.sRecentItemsFile_PathAndName, {sMissingFile, sExistingFile})
        ' Nothing unsaved, so no "save first?" question comes before the click is handled.
        ProjectWideVariables.iUnsavedChanges = 0

        ' The menu shows the list as "1.<path>", "2.<path>", ...
        frmMain.mnuFileRecentDropDown01.Text = "1." & sMissingFile
        frmMain.mnuFileRecentDropDown01.PerformClick()

        Dim asRecentFiles() As String = File.ReadAllLines(ProjectWideVariables.sRecentItemsFile_PathAndName)
        ProjectWideVariables.sRecentItemsFile_PathAndName = sRecentItemsFileOfPCA
        Assert.Equal({sExistingFile}, asRecentFiles)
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

End Class
