Imports System.IO
Imports System.Environment

Imports ShowMessage
Imports ShowMessage.ShowMessage
Namespace Power_Config_Advanced
''' <summary>
''' Start form of a module test (Tools>Start Module Test), the module counterpart of
''' frm_StartPowerConverterTest: it loads the tester ID (.xtid) and the test cases (.xtst, procedure
''' "Module") into clsAcceptanceTest, takes the module under test and the test folder, and raises the
''' event on which frm_Main opens frm_AcceptanceTest. A finished module test's .xrep can be loaded
''' here to generate its PDF report again.
''' </summary>
Friend Class frm_StartModuleTest

    '===============================================
    'Raised when an unsuitable XREP file was loaded (its configuration was loaded with it)
    Friend Event evt_frmModuleTest_To_frmMain_CloseAndRemoveAllOpenedModuleForms(ByVal sender As System.Object, ByVal e As System.EventArgs)
    'Raised when the acceptance test should be opened
    Friend Event frm_ModuleTest_TO_frm_Main_OpenAcceptanceTest(ByVal sender As System.Object, ByVal e As MyGenericEventArgs)
    ''' <summary>
    ''' Set only just before the form closes itself to start the test, so FormClosing neither asks
    ''' nor clears the shared data.
    ''' </summary>
    Dim bCloseWithoutAnyQuestionsBecauseAcceptanceTestFormOpens As Boolean = False
    '===============================================

    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shared test data left from an earlier session is cleared, as in frm_StartPowerConverterTest.
        clsAcceptanceTest.ClearAllMember()
        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
        cbo_ModuleUnderTest.Items.Clear()
        ' The modules whose serial number frm_AcceptanceTest's QR label and the PDF report name know.
        cbo_ModuleUnderTest.Items.AddRange(New Object() {"ADC18b-HP", "ICM", "MFU-SE"})
        btn_StartTest.Enabled = False
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing And Not bCloseWithoutAnyQuestionsBecauseAcceptanceTestFormOpens Then
            If ShowMsg("Are you sure you want to quit the Start Module Test? " & _
                       "This means that all changes made here will be lost.", _
                       "Click YES to quit anyway" & vbCrLf & "Click NO to abort", _
                       ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3, _
                       "Quit Start Module Test", "Microsoft Sans Serif", 8) <> DialogResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
            clsAcceptanceTest.ClearAllMember()
            ProjectWideVariables.sXREPFile_PathAndName = String.Empty
            ProjectWideVariables.sXTSTFile_PathAndName = String.Empty
        End If
    End Sub

    '-----------------------------------------------------------------------------------
    Private Sub LoadXTIDFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadXTIDFile.Click
        Dim LoadFile_OFD As New OpenFileDialog
        LoadFile_OFD.InitialDirectory = GetFolderForDeviceTestFiles("XTIDFiles", ProjectWideVariables.sXTIDFile_PathAndName)
        LoadFile_OFD.Filter = "XML XTIDFileData (*.xtid)|*.xtid|(*.XTID)|*.XTID|All files (*.*)|*.*"
        LoadFile_OFD.FileName = ".xtid"
        If LoadFile_OFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            If Path.GetExtension(LoadFile_OFD.FileName).ToLower.Contains("xtid") Then
                If mod_XMLHandling_LoadXTIDFile(LoadFile_OFD.FileName, clsAcceptanceTest.XTIDFileData) Then
                    ProjectWideVariables.sXTIDFile_PathAndName = LoadFile_OFD.FileName
                    FillLabels()
                End If
            End If
        End If
    End Sub

    Private Sub LoadXTSTFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadXTSTFile.Click
        Dim LoadFile_OFD As New OpenFileDialog
        LoadFile_OFD.InitialDirectory = GetFolderForDeviceTestFiles("XTSTFiles", ProjectWideVariables.sXTSTFile_PathAndName)
        LoadFile_OFD.Filter = "XML test cases file (*.xtst)|*.xtst|All files (*.*)|*.*"
        LoadFile_OFD.FileName = ".xtst"
        If LoadFile_OFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            If mod_XMLHandling_LoadXTSTFileForAcceptanceTestForm(LoadFile_OFD.FileName) Then
                ' Only test cases of the procedure "Module" belong to a module test.
                If clsAcceptanceTest.sProcedure <> "Module" Then
                    ShowMsg("The loaded .xtst file does NOT belong to a module test." & vbCrLf & _
                            "The procedure element is for: " & clsAcceptanceTest.sProcedure, _
                            "Please chose a suitable .xtst file.", ShowMsgImage.Stop, ShowMsgButtons.OK, ShowMsgDefaultButton.Button3, _
                            "Unsuitable .xtst file", "Microsoft Sans Serif", 8)
                    clsAcceptanceTest.ClearAllXTSTMember()
                End If
                FillLabels()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the .xrep of a module test and generates its PDF report; any other report is refused
    ''' and the configuration loaded with it is closed again.
    ''' </summary>
    Private Sub LoadXREPFileAndGenerateReportPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadXREPFileAndGenerateReportPDF.Click
        Dim LoadFile_OFD As New OpenFileDialog
        LoadFile_OFD.InitialDirectory = GetFolderForDeviceTestFiles("ModuleTests", ProjectWideVariables.sXREPFile_PathAndName)
        LoadFile_OFD.Filter = "XML report files (*.xrep)|*.xrep|All files (*.*)|*.*"
        If LoadFile_OFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Me.Enabled = False
            If mod_XMLHandling_LoadXREPFile(LoadFile_OFD.FileName) Then
                If clsAcceptanceTest.sProcedure <> "Module" Then
                    ShowMsg("The loaded .xrep file does NOT belong to a module test." & vbCrLf & _
                            "The procedure element is for: " & clsAcceptanceTest.sProcedure, _
                            "Please chose a suitable .xrep file.", ShowMsgImage.Stop, ShowMsgButtons.OK, ShowMsgDefaultButton.Button3, _
                            "Unsuitable .xrep file", "Microsoft Sans Serif", 8)
                    clsAcceptanceTest.ClearAllMember()
                    ProjectWideVariables.sXREPFile_PathAndName = String.Empty
                    RaiseEvent evt_frmModuleTest_To_frmMain_CloseAndRemoveAllOpenedModuleForms(Me, EventArgs.Empty)
                    ProjectWideVariables.sXPC7File_PathAndName = String.Empty
                Else
                    clsAcceptanceTest.EvaluateStatusOfTestCases()
                    mod_PDFGenerator_cmdCreatePDF(clsAcceptanceTest.iNumberOfFailedTestCases = 0)
                End If
                FillLabels()
            End If
            Me.Enabled = True
        End If
    End Sub

    Private Sub OpenXTIDFileEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenXTIDFileEditor.Click
        If Not mod_Functions_FormIsOpened("frm_XTIDEditor") Then
            Dim XTID_Form As New frm_XTIDEditor
            XTID_Form.Text = "XTID File Editor"
            XTID_Form.Name = "frm_XTIDEditor"
            XTID_Form.Show()
        End If
        GenericPCAClass.Class_Forms_BringFormToFront("frm_XTIDEditor")
    End Sub

    Private Sub cbo_ModuleUnderTest_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_ModuleUnderTest.SelectedIndexChanged
        FillLabels()
    End Sub

    ''' <summary>
    ''' Shows what is loaded; the test can start once test cases of a module test, a tester and a
    ''' module are given.
    ''' </summary>
    Private Sub FillLabels()
        lbl_ResponsiblePerson.Text = clsAcceptanceTest.XTIDFileData.sResponsiblePerson
        lbl_FGNumber.Text = clsAcceptanceTest.XTIDFileData.sFGNumber
        lbl_Procedure.Text = clsAcceptanceTest.sProcedure
        lbl_UnderlyingTestCasesFile.Text = Path.GetFileName(clsAcceptanceTest.sTestCasesFile)
        lbl_NumberOfTestCases.Text = clsAcceptanceTest.lstTestCases.Count.ToString
        btn_StartTest.Enabled = clsAcceptanceTest.sProcedure = "Module" _
                                And clsAcceptanceTest.lstTestCases.Count > 0 _
                                And Not String.IsNullOrEmpty(clsAcceptanceTest.XTIDFileData.sResponsiblePerson) _
                                And cbo_ModuleUnderTest.SelectedIndex >= 0
    End Sub

    ''' <summary>
    ''' The folder of the last file of this kind, or Documents\PowerConfigAdvanced\DeviceTests\sSubFolder
    ''' (created if missing).
    ''' </summary>
    Private Function GetFolderForDeviceTestFiles(ByVal sSubFolder As String, ByVal sLastFile_PathAndName As String) As String
        If sLastFile_PathAndName <> String.Empty Then Return Path.GetDirectoryName(sLastFile_PathAndName)
        Dim sFolderPath As String = Path.Combine(GetFolderPath(System.Environment.SpecialFolder.MyDocuments), "PowerConfigAdvanced\DeviceTests\" & sSubFolder)
        If Not Directory.Exists(sFolderPath) Then Directory.CreateDirectory(sFolderPath)
        Return sFolderPath
    End Function

    '-----------------------------------------------------------------------------------
    Private Sub btn_StartTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StartTest.Click
        If Not ProjectWideVariables.bFT_DeviceOpen Then
            ShowMsg("The minimum requirement to start a module test, is a connected MFU.", ShowMsgImage.Error, "Minimum requirements.", "Microsoft Sans Serif", 8)
            Exit Sub
        End If
        '
        clsAcceptanceTest.sModuleUnderTest = CStr(cbo_ModuleUnderTest.SelectedItem)
        ' The module's serial number from its MDS, at the position frm_AcceptanceTest's QR label reads.
        Select Case clsAcceptanceTest.sModuleUnderTest
            Case "ADC18b-HP"
                clsAcceptanceTest.sModuleSerialNumber = FriendGlobal_strctModuleInfo(1, 1).MDS.s_ISerial
            Case "ICM"
                clsAcceptanceTest.sModuleSerialNumber = FriendGlobal_strctModuleInfo(3, 1).MDS.s_ISerial
            Case "MFU-SE"
                clsAcceptanceTest.sModuleSerialNumber = FriendGlobal_strctModuleInfo(0, 0).MDS.s_ISerial
        End Select
        '
        ' As in frm_StartPowerConverterTest, the name from the save dialog becomes the test folder,
        ' where frm_AcceptanceTest writes the .xrep file.
        Dim SavedXREPFile_SFD As New SaveFileDialog
        SavedXREPFile_SFD.InitialDirectory = GetFolderForDeviceTestFiles("ModuleTests", String.Empty)
        SavedXREPFile_SFD.FileName = "Module_" & clsAcceptanceTest.sModuleUnderTest & "_Report_FG" & clsAcceptanceTest.XTIDFileData.sFGNumber & _
                                     "_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss")
        SavedXREPFile_SFD.Filter = "All Files (*.*)|*.*"
        If SavedXREPFile_SFD.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        If Not Directory.Exists(SavedXREPFile_SFD.FileName) Then Directory.CreateDirectory(SavedXREPFile_SFD.FileName)
        clsAcceptanceTest.sTestDirectoryPathAndName = SavedXREPFile_SFD.FileName
        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
        '
        RaiseEvent frm_ModuleTest_TO_frm_Main_OpenAcceptanceTest(Me, New MyGenericEventArgs(False, 0, String.Empty, Nothing))
        bCloseWithoutAnyQuestionsBecauseAcceptanceTestFormOpens = True
        Me.Close()
    End Sub
End Class
End Namespace
