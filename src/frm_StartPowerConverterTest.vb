' Prepares a power converter acceptance test. Customer data come from XTID files, test cases from
' XTST files or a whole earlier run from XREP files, and PSU data from the device description
' form. Everything is collected in the shared clsAcceptanceTest object, and the main form is then
' asked through an event to open the test. ProjectWideVariables holds the paths of the files in
' use, and an empty XREP path means no report is open. Each load fills clsAcceptanceTest first,
' then FillControlsWithXTST_or_XREPData copies it into the controls and sets the caption of the
' main button, whose text later decides what a click on it does.
Imports System.IO
Imports System.Environment
Imports System.DateTime

Imports ShowMessage
Imports ShowMessage.ShowMessage
Imports ShowMessage.ShowMsgImage
Imports ShowMessage.ShowMsgButtons
Imports ShowMessage.ShowMsgDefaultButton
Namespace Power_Config_Advanced
''' <summary>
''' The controls mirror clsAcceptanceTest. The instrument list box and XTIDFileData.sInstruments are
''' kept in step by the add and remove handlers, which both put "\" between items.
''' </summary>
Friend Class frm_StartPowerConverterTest

    '===============================================
    'Declaration of a new event that will be rised when an unsuitable XREP file was loaded

    Friend Event evt_frmStartPowerConverterTest_To_frmMain_CloseAndRemoveAllOpenedModuleForms(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Set just before this form closes itself to open the test form. While it is True, FormClosing
    ''' asks nothing and keeps clsAcceptanceTest and the XREP and XTST paths, because the test form
    ''' works on that data.
    ''' </summary>
    Dim bCloseWithoutAnyQuestionsBecauseAcceptanceTestFormOpens As Boolean = False
    '===============================================

    Friend Friend_bCloseCanceled As Boolean = False
    '===============================================

    Dim bFormLoaded As Boolean = False
    '-------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles MyBase.Load
        '-------------------------------------------------------------
        'Before all, clear all TextBoxes (every TextBox control may have a designer text)
        For Each tbo_X As Control In Me.Controls
            ' Only controls placed directly on the form are visited by Me.Controls, so text boxes
            ' and list boxes inside containers keep their designer content.
            If TypeOf tbo_X Is TextBox Then
                tbo_X.Text = ""
            End If

            ' Emptying the instrument list here means CheckIfAllTextBoxesAreFilled reports a
            ' missing instrument until one is added by hand or loaded from a file.
            If TypeOf tbo_X Is ListBox Then
                CType(tbo_X, ListBox).Items.Clear()
            End If
        Next
        '-------------------------------------------------------------
        ToolTip()
        ' PSU labels are filled before the XREP branch below. When a report is already open, the
        ' load name, inductance and resistance labels are then overwritten with the values held in
        ' clsAcceptanceTest instead of those from the device form.
        FillLablesWithPSUData()
        ' Disabled until FillControlsWithXTST_or_XREPData has given it a caption. With no file
        ' loaded it stays disabled, since nothing else in this form enables it.
        btn_StartContinueTest_GenerateReportPDF.Enabled = False
        '----------------------------------------------------------------------------
        If ProjectWideVariables.sXREPFile_PathAndName <> String.Empty Then
            ' An XREP path left over means clsAcceptanceTest still holds that report, so the
            ' controls are refilled from memory without reading the file again. Otherwise the
            ' shared data are wiped so leftovers from an earlier session cannot reach a new test.
            FillControlsWithXTST_or_XREPData("xrep")

            bFormLoaded = True
        Else
            clsAcceptanceTest.ClearAllMember()
            bFormLoaded = True
        End If
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, _
                                       ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                       Handles MyBase.FormClosing

        ' Reset on every close attempt, so code outside this class reading the field sees only the
        ' outcome of the latest attempt. It becomes True only when the user refuses the quit
        ' question.
        Friend_bCloseCanceled = False

        ' Only a close by the user gets the question and the clean-up. Application exit, task
        ' manager, Windows shutdown and every other close reason fall through without touching
        ' clsAcceptanceTest or the paths.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                '---------------------------------------------------------------------------------
                Dim Result As DialogResult = DialogResult.None
                ' When the test form is about to open, no dialog is shown and Result stays None,
                ' which the check below treats exactly like Yes.
                If Not bCloseWithoutAnyQuestionsBecauseAcceptanceTestFormOpens Then
                    '
                    Dim sMessage = "Are you sure you want to quit the Start Power Converter Test? " & _
                                   "This means that all changes made here will be lost."
                    Dim sInstruction = "Click YES to quit anyway" & vbCrLf & "Click NO to abort"
                    Result = ShowMessage.ShowMessage.ShowMsg(sMessage, sInstruction, _
                                                             ShowMsgImage.Question, _
                                                             ShowMsgButtons.YesNo, _
                                                             ShowMsgDefaultButton.Button3, _
                                                             "Quit Start Power Converter Test", _
                                                             "Microsoft Sans Serif", 8)
                End If
                '
                If Result = Windows.Forms.DialogResult.Yes Or Result = Windows.Forms.DialogResult.None Then
                    ' The clean-up is skipped when the test form opens, because that form still
                    ' needs the data gathered here and the paths of the files behind them.
                    If Not bCloseWithoutAnyQuestionsBecauseAcceptanceTestFormOpens Then
                        clsAcceptanceTest.ClearAllMember()
                        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
                        ProjectWideVariables.sXTSTFile_PathAndName = String.Empty
                    End If
                    bFormLoaded = False
                Else
                    ' Cancelling keeps the form open, and Friend_bCloseCanceled records the
                    ' refusal for code outside this class that needs to know whether the close
                    ' happened.
                    e.Cancel = True
                    Friend_bCloseCanceled = True
                End If
            Case CloseReason.WindowsShutDown
        End Select
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub ToolTip()
        ' The "without spaces" hints matter because btn_AddInstrument joins name, ID and both
        ' calibration dates with single spaces into one list entry, so spaces inside a field would
        ' blur the borders between the four parts.
        ttp_AcceptStart.SetToolTip(btn_AddInstrument,
                                   "Fill the instrument name, ID and calibration time" _
                                   & vbCrLf _
                                   & "than click here to add the item to the list")
        ttp_AcceptStart.SetToolTip(tbo_InstrumentName,
                                   "Add the instrument name without spaces")
        ttp_AcceptStart.SetToolTip(tbo_InstrumentID,
                                      "Add the instrument ID without spaces.")
        ttp_AcceptStart.SetToolTip(tbo_InstrumentCalibratedOn,
                                      "Add when the instrument was calibrated (or add xxx if you don't know).")
        ttp_AcceptStart.SetToolTip(tbo_InstrumentCalibratedUntil,
                                      "Add until the instrument is calibrated (or add xxx if you don't know).")
        ' The note matches the click handler, which creates the PDF only when the number of passed
        ' test cases equals the number of test cases in the list.
        ttp_AcceptStart.SetToolTip(btn_StartContinueTest_GenerateReportPDF,
                                      "Click here if you want to start or continue a test or to generate a pdf file report." _
                                      & vbCrLf _
                                      & "NOTE!; The pdf file report is possible to generate only if the finished test point number is " _
                                      & vbCrLf _
                                      & "equal to the number of test points")
        '---------------------------------------------------------------------------------------------------------
        'These tooltips describe the fields for the customer and manufacturer representatives.
        'The names of the representatives are printed in the report file.
        ttp_AcceptStart.SetToolTip(tbo_ManufacturerRepresentatives_0,
                                      "Only this name will be displayed at the end of the report file (for signature).")
        ttp_AcceptStart.SetToolTip(tbo_CustomerRepresentatives_0,
                                      "Only this name will be displayed at the end of the report file (for signature).")
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub LoadXTIDFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadXTIDFile.Click
        '-------------------------------------------------------------------
        Dim LoadFile_OFD As New OpenFileDialog
        ' Result stays None when no XREP is open. Below, None and OK both mean go on, while Cancel
        ' from the dialog skips the whole rest. For example, with a report open and Cancel
        ' clicked, nothing is loaded and the report stays.
        Dim Result As DialogResult = DialogResult.None
        Dim sFolderPath As String = String.Empty
        '-------------------------------------------------------------------
        If ProjectWideVariables.sXREPFile_PathAndName <> String.Empty Then
            Dim sMessage1 = "An XREP file is currently open." & vbCrLf & _
                           "Before loading an XTID file, it must be closed."
            Dim sInstruction = "Click CONTINUE to continue" & vbCrLf & "Click CABCEL to abort"
            Result = ShowMessage.ShowMessage.ShowMsg(sMessage1, sInstruction, _
                                                     ShowMsgImage.Warning, _
                                                     ShowMsgButtons.ContinueCancel, _
                                                     ShowMsgDefaultButton.Button2, _
                                                     "XREP file is currently open", _
                                                     "Microsoft Sans Serif", 8)
            ' The report data are dropped and the main button is disabled, because its caption
            ' belonged to the dropped report. FillControlsWithXTST_or_XREPData is not called for
            ' an XTID load, so the button stays disabled until a test case or report file is
            ' loaded.
            If Result = Windows.Forms.DialogResult.OK Then 'user clicked the continue button
                clsAcceptanceTest.ClearAllMember()
                btn_StartContinueTest_GenerateReportPDF.Enabled = False
                ProjectWideVariables.sXREPFile_PathAndName = String.Empty
            End If
        End If
        '
        'We are here if the user closed the XREP file or he didn't open one in
        'this session up to now
        If Result = Windows.Forms.DialogResult.None Or Result = Windows.Forms.DialogResult.OK Then
            '
            If tbo_Company.Text <> String.Empty Or tbo_Location.Text <> String.Empty Or _
               tbo_Street.Text <> String.Empty Or tbo_ZIPCode.Text <> String.Empty Or _
               tbo_City.Text <> String.Empty Or lbo_Instruments.Items.Count > 0 Then

                ' Any entry in the five customer fields or the instrument list triggers this
                ' single warning. Yes goes on and No leaves everything unchanged. For example,
                ' only City filled gives the warning, while all five empty and no instruments skip
                ' it.
                Dim sMessage = "The following text fields are not empty:" & vbCrLf & _
                               "- Company" & vbCrLf & _
                               "- Location" & vbCrLf & _
                               "- Street" & vbCrLf & _
                               "- ZIP" & vbCrLf & _
                               "- Citiy" & vbCrLf & _
                               "- Instuments" & vbCrLf & _
                               "If you load an .xtid file, the entries there will be overwritten."
                Dim sInstruction = "Load anyway?"
                Result = ShowMsg(sMessage, sInstruction, _
                                 ShowMsgImage.Warning, _
                                 ShowMsgButtons.YesNo, _
                                 ShowMsgDefaultButton.Button2, _
                                 "Some text fields are not empty", _
                                 "Microsoft Sans Serif", 8)
                If Result = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
            '
            If ProjectWideVariables.sXTIDFile_PathAndName = String.Empty Then
                ' With no XTID loaded yet, the start folder is
                ' Documents\PowerConfigAdvanced\DeviceTests\XTIDFiles, created if missing so the
                ' dialog can open there. After a good load it is the folder of that file, kept in
                ' ProjectWideVariables beyond this form's lifetime.
                sFolderPath = GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
                sFolderPath = Path.Combine(sFolderPath, "PowerConfigAdvanced\DeviceTests\XTIDFiles")
                If Not (Directory.Exists(sFolderPath)) Then
                    Directory.CreateDirectory(sFolderPath)
                End If
            Else
                sFolderPath = Path.GetDirectoryName(ProjectWideVariables.sXTIDFile_PathAndName)
            End If
            '
            LoadFile_OFD.InitialDirectory = sFolderPath
            ' The first two filters differ only in case. The chosen name is checked again below
            ' because "All files" lets any file through.
            LoadFile_OFD.Filter = "XML XTIDFileData (*.xtid)|*.xtid|(*.XTID)|*.XTID|All files (*.*)|*.*"
            ' The preset name ".xtid" shows the expected extension in the dialog's name field.
            LoadFile_OFD.FileName = ".xtid"
            '
            Dim DiaRes = LoadFile_OFD.ShowDialog(Me)
            If DiaRes = Windows.Forms.DialogResult.OK Then
                sFolderPath = LoadFile_OFD.FileName
                ' The extension is lower-cased and searched for "xtid", so ".XTID" passes too. A
                ' file with any other extension is ignored without a message and the form stays as
                ' it was.
                If Path.GetExtension(sFolderPath).ToLower.Contains("xtid") Then
                    '--------------------------------------------------------------
                    'ATTENTION: for better modularity, the XML function to load 
                    'an XTID file is made generic.
                    If mod_XMLHandling_LoadXTIDFile(sFolderPath,
                              clsAcceptanceTest.XTIDFileData) Then 'comes only true if loading was OK
                        ' Reached only when the loader returned True after filling
                        ' clsAcceptanceTest.XTIDFileData. The form caption then shows the bare
                        ' file name of the loaded file.
                        Me.Text = Path.GetFileName(sFolderPath)
                        tbo_Company.Text = clsAcceptanceTest.XTIDFileData.sCompany
                        tbo_Location.Text = clsAcceptanceTest.XTIDFileData.sLocation
                        tbo_Street.Text = clsAcceptanceTest.XTIDFileData.sStreet
                        tbo_ZIPCode.Text = clsAcceptanceTest.XTIDFileData.sZIPCode
                        tbo_City.Text = clsAcceptanceTest.XTIDFileData.sCity
                        '
                        lbo_Instruments.Items.Clear()
                        ' Instruments are stored as one "\"-separated string: "DMM 1 x x\Scope 2 x
                        ' x" gives two items. An empty string gives no item, so nothing is
                        ' added to the list.
                        Dim sInstruments() As String = _
                            clsAcceptanceTest.XTIDFileData.sInstruments.Split(New Char() {"\"c}, StringSplitOptions.RemoveEmptyEntries)
                        ' The upper bound is Count minus one, so an empty array gives a loop from
                        ' 0 to -1 that runs zero times and leaves the list box empty.
                        Dim iNumberOfInstruments As Integer = sInstruments.Count - 1
                        For i = 0 To iNumberOfInstruments
                            lbo_Instruments.Items.Add(sInstruments(i))
                        Next
                        '
                        ProjectWideVariables.sXTIDFile_PathAndName = sFolderPath
                    End If
                End If
            End If
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub LoadXTSTFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadXTSTFile.Click
        '-------------------------------------------------------------------
        Dim LoadFile_OFD As New OpenFileDialog
        Dim Result As DialogResult = DialogResult.None
        Dim sFolderPath As String = String.Empty
        '-------------------------------------------------------------------
        '
        If ProjectWideVariables.sXREPFile_PathAndName <> String.Empty Then
            Dim sMessage1 = "An XREP file is currently open." & vbCrLf & _
                            "Before loading an XTST file, it must be closed."
            Dim sInstruction = "Click CONTINUE to continue" & vbCrLf & "Click CABCEL to abort"
            Result = ShowMessage.ShowMessage.ShowMsg(sMessage1, sInstruction, _
                                                     ShowMsgImage.Warning, _
                                                     ShowMsgButtons.ContinueCancel, _
                                                     ShowMsgDefaultButton.Button2, _
                                                     "XREP file is currently open", _
                                                     "Microsoft Sans Serif", 8)
            If Result = Windows.Forms.DialogResult.OK Then 'user clicked the continue button
                ' Same XREP check as for XTID files, but the main button is not touched here.
                ' FillControlsWithXTST_or_XREPData enables and relabels it after a good load.
                clsAcceptanceTest.ClearAllMember()
                ProjectWideVariables.sXREPFile_PathAndName = String.Empty
            End If
        End If
        '
        'We are here if the user closed the XREP file or he didn't open one in
        'this session up to now
        If Result = Windows.Forms.DialogResult.None Or Result = Windows.Forms.DialogResult.OK Then
            ' Default folder is DeviceTests\XTSTFiles under Documents, otherwise the folder of the
            ' last XTST file. This handler itself never writes sXTSTFile_PathAndName.
            If ProjectWideVariables.sXTSTFile_PathAndName = String.Empty Then
                sFolderPath = GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
                sFolderPath = Path.Combine(sFolderPath, "PowerConfigAdvanced\DeviceTests\XTSTFiles")
                If Not (Directory.Exists(sFolderPath)) Then
                    Directory.CreateDirectory(sFolderPath)
                End If
            Else
                sFolderPath = Path.GetDirectoryName(ProjectWideVariables.sXTSTFile_PathAndName)
            End If
            '
            LoadFile_OFD.InitialDirectory = sFolderPath
            LoadFile_OFD.Filter = "XML test cases file (*.xtst)|*.xtst|All files (*.*)|*.*"
            LoadFile_OFD.FileName = ".xtst"

            '-------------------------------------------------------------------------------------
            If LoadFile_OFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                '-------------------------------------------------------------------------
                'ATTENTION: for better modularity, the XML function to load an XTST file
                '           is made generic (that means nothing in the function body
                '           is related to this form or concrete variables of this form).
                If mod_XMLHandling_LoadXTSTFileForAcceptanceTestForm(LoadFile_OFD.FileName) Then
                    ' The extension is passed upper-cased, e.g. ".XTST".
                    ' FillControlsWithXTST_or_XREPData lower-cases it and finds no "xrep", so only
                    ' the procedure, the test case file name, the counters and the button are
                    ' refreshed, and the customer, representative and instrument fields keep their
                    ' text.
                    FillControlsWithXTST_or_XREPData(Path.GetExtension(LoadFile_OFD.FileName).ToUpper)
                End If
                '-------------------------------------------------------------------------
            End If
            '-------------------------------------------------------------------------------------
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub LoadXREPFile_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles LoadXREPFile.Click
        '-------------------------------------------------------------------
        If LoadXREPFileFct() Then
            ' After a good load the PSU labels are reread from the device description form. This
            ' overwrites the load name, inductance and resistance that
            ' FillControlsWithXTST_or_XREPData had just taken from the report.
            FillLablesWithPSUData()
        End If
    End Sub
    '-----------------------------------------------------------------------------
    Private Function LoadXREPFileFct() As Boolean

        '-------------------------------------------------------------------------------------
        Dim LoadFile_OFD As New OpenFileDialog
        ' Returns True only if a file was chosen, the user confirmed, the loader succeeded and the
        ' procedure is not "Module". Every other path leaves the False set below.
        Dim sFolderPath As String = String.Empty
        '-------------------------------------------------------------------
        LoadXREPFileFct = False
        '-------------------------------------------------------------------
        If ProjectWideVariables.sXREPFile_PathAndName = String.Empty Then
            ' This default is the same PowerConverterTests folder that the start button offers for
            ' saving, so test folders created there are found again here.
            sFolderPath = GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
            sFolderPath = Path.Combine(sFolderPath, "PowerConfigAdvanced\DeviceTests\PowerConverterTests")
            If Not (Directory.Exists(sFolderPath)) Then
                Directory.CreateDirectory(sFolderPath)
            End If
        Else
            sFolderPath = Path.GetDirectoryName(ProjectWideVariables.sXREPFile_PathAndName)
        End If
        '
        LoadFile_OFD.InitialDirectory = sFolderPath
        LoadFile_OFD.Filter = "XML report files (*.xrep)|*.xrep|All files (*.*)|*.*"
        '
        '-------------------------------------------------------------------------------------
        If LoadFile_OFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            ' The warning comes after the file choice, so cancelling the file dialog asks nothing
            ' further. Continue in the message maps to DialogResult.OK.
            Dim sMessage = "Warning: opening an XREP file overwrites all entries in this form." & vbCrLf & _
                           "It also closes the current configuration (.XPC7) and loads a new one from the XREP file."
            Dim sInstruction = "Click CONTINUE if you want to continue" & vbCrLf & _
                               "Click CANCEL to abort."
            Dim Result = ShowMessage.ShowMessage.ShowMsg(sMessage, sInstruction, _
                                                          ShowMsgImage.Warning, _
                                                          ShowMsgButtons.ContinueCancel, _
                                                          ShowMsgDefaultButton.Button1, _
                                                          "Load XREP-file", "Microsoft Sans Serif", 8)

            If Result = DialogResult.OK Then
                '-------------------------------------------------------------------------
                'ATTENTION: for better modularity, the XML function to load an XREP file
                '           is made generic (that means nothing in the function body
                '           is related to this form or concrete variables of this form).
                If mod_XMLHandling_LoadXREPFile(LoadFile_OFD.FileName) Then

                    ' A procedure of "Module" marks a report of another kind of test. It is
                    ' rejected only after loading, so clsAcceptanceTest already holds its data and
                    ' has to be cleared.
                    If clsAcceptanceTest.sProcedure = "Module" Then
                        Dim sMessage1 = "The loaded .xrep file does NOT belong to any Power Converter Acceptance Test." & vbCrLf _
                                      & "The procedure element is for: " & clsAcceptanceTest.sProcedure
                        Dim sInstruction1 = "Please chose a suitable .xrep file."
                        ShowMsg(sMessage1, sInstruction1, ShowMsgImage.Stop, ShowMsgButtons.OK, ShowMsgDefaultButton.Button3, _
                                "Unsuitable .xrep file", "Microsoft Sans Serif", 8)
                        '----------------------------------------------------------------------------------
                        clsAcceptanceTest.ClearAllMember()
                        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
                        ' RaiseEvent runs the handlers before the next line executes. They
                        ' therefore see empty shared data and an empty XREP path, while
                        ' sXPC7File_PathAndName still holds the old configuration path; that path
                        ' is cleared only afterwards.
                        RaiseEvent evt_frmStartPowerConverterTest_To_frmMain_CloseAndRemoveAllOpenedModuleForms(Me, EventArgs.Empty)
                        ProjectWideVariables.sXPC7File_PathAndName = String.Empty
                        '----------------------------------------------------------------------------------
                        Exit Function
                    End If

                    ' The extension is passed unchanged, e.g. ".xrep", which contains "xrep".
                    ' Every field is therefore filled from the report, including representatives,
                    ' customer data and instruments.
                    FillControlsWithXTST_or_XREPData(Path.GetExtension(LoadFile_OFD.FileName))
                    LoadXREPFileFct = True
                End If
                '-------------------------------------------------------------------------
            End If
        End If
    End Function

    '-----------------------------------------------------------------------------------
    Private Sub OpenXTIDFileEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenXTIDFileEditor.Click
        '------------------------------------------------------
        'Open the editor if it is not open yet
        If Not mod_Functions_FormIsOpened("frm_XTIDEditor") Then
            ' The form's Name is set to the very string mod_Functions_FormIsOpened searches for. A
            ' second click therefore finds this instance and only brings it to the front instead
            ' of creating another editor.
            Dim XTID_Form As New frm_XTIDEditor
            '-----------------------------------------------------------------------------------
            XTID_Form.Text = "XTID File Editor"
            XTID_Form.Name = "frm_XTIDEditor"
            XTID_Form.Show()
            '-----------------------------------------------------------------------------------
        End If
        'Set form active (if already open, or was closed and then reopened)
        GenericPCAClass.Class_Forms_BringFormToFront("frm_XTIDEditor")
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub LoadXREPFileAndGenerateReportPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadXREPFileAndGenerateReportPDF.Click
        ' The form is disabled during the dialogs, the load and the PDF generation, so no other
        ' button can start work meanwhile. It is enabled again at the end on both the success and
        ' the failure path.
        Me.Enabled = False
        If LoadXREPFileFct() Then
            ' A report needs every case passed and none postponed. Example: 12 cases with 11
            ' passed and 1 postponed fails the check, and the message shows "(1)". 12 passed and 0
            ' postponed creates the PDF.
            If Not (clsAcceptanceTest.iNumberOfPassedTestCases = clsAcceptanceTest.lstTestCases.Count) _
            Or clsAcceptanceTest.iNumberOfPostponedTestCases <> 0 Then
                Dim sMessage As String = "Not all test cases have been completed for the currently open XREP file." & vbCrLf & _
                    "(" & clsAcceptanceTest.iNumberOfPostponedTestCases.ToString & ") of them are postponded." & vbCrLf & _
                    "No report can be created." & vbCrLf & "If necessary, please try and open another XREP file."
                ShowMsg(sMessage, ShowMsgImage.Error, "Cannot create report PDF file", "Microsoft Sans Serif", 8)
            Else
                mod_PDFGenerator_cmdCreatePDF(True)
            End If
        End If
        Me.Enabled = True
    End Sub
    '===============================================
    Private Sub btn_RefreshLablesWithPSUDataInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RefreshLablesWithPSUDataInfo.Click
        FillLablesWithPSUData()
    End Sub
    '===============================================
    Private Sub FillLablesWithPSUData()
        '===============================================
        Dim frmDeviceDescriptionMDIForm As Form


        ' Every label is read from the "TabPSUData" tab of the form returned here. The labels
        ' therefore change only on form load, after an XREP load or through the refresh button,
        ' not while that tab is being edited.
        frmDeviceDescriptionMDIForm = mod_Functions_FormSelect(GenericPCAClass.DeviceDescriptionMDIForm, 0)

        lbl_LoadName_.Text = mod_Functions_FindTextBoxAndReturnItsValue(frmDeviceDescriptionMDIForm, "TabPSUData", "tbo_LoadName")
        lbl_LoadInductance_.Text = mod_Functions_FindTextBoxAndReturnItsValue(frmDeviceDescriptionMDIForm, "TabPSUData", "tbo_LoadInductance")
        lbl_LoadResistance_.Text = mod_Functions_FindTextBoxAndReturnItsValue(frmDeviceDescriptionMDIForm, "TabPSUData", "tbo_LoadResistor")
        lbl_PSUName_.Text = mod_Functions_FindTextBoxAndReturnItsValue(frmDeviceDescriptionMDIForm, "TabPSUData", "tbo_PSUName")
        lbl_TypeNo_.Text = mod_Functions_FindTextBoxAndReturnItsValue(frmDeviceDescriptionMDIForm, "TabPSUData", "tbo_PSUManufacturerNumber")
        lbl_DrawingNo_.Text = mod_Functions_FindTextBoxAndReturnItsValue(frmDeviceDescriptionMDIForm, "TabPSUData", "tbo_PSUDrawingNumber")
        lbl_SerialNo_.Text = mod_Functions_FindTextBoxAndReturnItsValue(frmDeviceDescriptionMDIForm, "TabPSUData", "tbo_PSUSerialNumber")
        lbl_AID_.Text = mod_Functions_FindTextBoxAndReturnItsValue(frmDeviceDescriptionMDIForm, "TabPSUData", "tbo_PSU_AID")
        ' Only the file name of the current configuration is shown. An empty path gives an empty
        ' label, which CheckIfAllTextBoxesAreFilled reports as missing because the label name ends
        ' with "_".
        lbl_CfgFileName_.Text = Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName)
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub FillControlsWithXTST_or_XREPData(ByVal sLoadedFileExtension As String)
        '-----------------------------------------------------------------------------
        lbl_Procedure.Text = clsAcceptanceTest.sProcedure
        '===============================================
        If sLoadedFileExtension.ToLower.Contains("xrep") Then
            '
            tbo_PSPCode.Text = clsAcceptanceTest.sPSPCode                            'NO check
            tbo_CID.Text = clsAcceptanceTest.sCID
            '
            Dim sManufacturerRepresentativesArray() As String = Nothing
            ' A representatives string is split on "/" if it has one, otherwise on "\". The array
            ' stays Nothing when neither occurs, so a single name without separator, or an empty
            ' string, leaves the five boxes unchanged. Example: "A/B" gives "A" and "B".
            Dim sCustomerRepresentativesArray() As String = Nothing
            '
            '---------------------------------------
            'ManufacturerRepresentatives
            If clsAcceptanceTest.sManufacturerRepresentatives.Contains("/") Then
                sManufacturerRepresentativesArray = clsAcceptanceTest.sManufacturerRepresentatives.Split(CChar("/"))
            ElseIf clsAcceptanceTest.sManufacturerRepresentatives.Contains("\") Then
                sManufacturerRepresentativesArray = clsAcceptanceTest.sManufacturerRepresentatives.Split(CChar("\"))
            End If
            'CustomerRepresentatives
            If clsAcceptanceTest.sCustomerRepresentatives.Contains("/") Then
                sCustomerRepresentativesArray = clsAcceptanceTest.sCustomerRepresentatives.Split(CChar("/"))
            ElseIf clsAcceptanceTest.sCustomerRepresentatives.Contains("\") Then
                sCustomerRepresentativesArray = clsAcceptanceTest.sCustomerRepresentatives.Split(CChar("\"))
            End If
            If sManufacturerRepresentativesArray IsNot Nothing Then
                ' The copy has six slots, of which the first five reach the text boxes. Slots the
                ' loop does not reach stay Nothing, which a TextBox shows as empty text, so "A/B"
                ' fills boxes 0 and 1 and empties boxes 2 to 4.
                Dim sManufacterRepresentatives(5) As String
                For i = 0 To sManufacturerRepresentativesArray.Count - 1
                    sManufacterRepresentatives(i) = sManufacturerRepresentativesArray(i)
                Next
                tbo_ManufacturerRepresentatives_0.Text = sManufacterRepresentatives(0)
                tbo_ManufacturerRepresentatives_1.Text = sManufacterRepresentatives(1)
                tbo_ManufacturerRepresentatives_2.Text = sManufacterRepresentatives(2)
                tbo_ManufacturerRepresentatives_3.Text = sManufacterRepresentatives(3)
                tbo_ManufacturerRepresentatives_4.Text = sManufacterRepresentatives(4)
            End If
            If sCustomerRepresentativesArray IsNot Nothing Then
                ' Same copying as for the manufacturer names, done for the customer boxes; each
                ' side is handled on its own, so one may be filled while the other is left as it
                ' was.
                Dim sCustomerRepresentatives(5) As String
                For i = 0 To sCustomerRepresentativesArray.Count - 1
                    sCustomerRepresentatives(i) = sCustomerRepresentativesArray(i)
                Next
                tbo_CustomerRepresentatives_0.Text = sCustomerRepresentatives(0)
                tbo_CustomerRepresentatives_1.Text = sCustomerRepresentatives(1)
                tbo_CustomerRepresentatives_2.Text = sCustomerRepresentatives(2)
                tbo_CustomerRepresentatives_3.Text = sCustomerRepresentatives(3)
                tbo_CustomerRepresentatives_4.Text = sCustomerRepresentatives(4)
            End If
            '---------------------------------------
            tbo_Company.Text = clsAcceptanceTest.XTIDFileData.sCompany
            tbo_Location.Text = clsAcceptanceTest.XTIDFileData.sLocation
            tbo_Street.Text = clsAcceptanceTest.XTIDFileData.sStreet
            tbo_ZIPCode.Text = clsAcceptanceTest.XTIDFileData.sZIPCode
            tbo_City.Text = clsAcceptanceTest.XTIDFileData.sCity
            ' Load values come from the report here and replace those read from the device form at
            ' load time, until the refresh button reads the form again.
            lbl_LoadName_.Text = clsAcceptanceTest.sLoadName
            lbl_LoadInductance_.Text = clsAcceptanceTest.sLoadInductance
            lbl_LoadResistance_.Text = clsAcceptanceTest.sLoadResistance
            '
            lbo_Instruments.Items.Clear()
            ' Same "\" format as in XTID files. RemoveEmptyEntries drops empty parts, so a
            ' trailing or doubled separator adds no blank item to the list.
            Dim sInstruments() As String = clsAcceptanceTest.XTIDFileData.sInstruments.Split(New Char() {"\"c}, StringSplitOptions.RemoveEmptyEntries)

            Dim iNumberOfInstruments As Integer = sInstruments.Count - 1
            For i = 0 To iNumberOfInstruments
                lbo_Instruments.Items.Add(sInstruments(i))
            Next
        End If
        ' Runs for both file kinds. Path.GetFileName drops the folder, and this bare name is what
        ' the start button later writes back into sTestCasesFile.
        lbl_UnderlyingTestCasesFile.Text = Path.GetFileName(clsAcceptanceTest.sTestCasesFile)

        '===============================================

        clsAcceptanceTest.EvaluateStatusOfTestCases()
        ' The counters are read only after EvaluateStatusOfTestCases above has run, so they match
        ' the current list of test cases.
        lbl_NumberOfTestCases.Text = clsAcceptanceTest.lstTestCases.Count.ToString
        lbl_NotTestedTestCases.Text = Convert.ToInt32(clsAcceptanceTest.iNumberOfNOTTestedTestCases).ToString
        lbl_PassedTestCases.Text = Convert.ToInt32(clsAcceptanceTest.iNumberOfPassedTestCases).ToString
        lbl_SuccessfulTestCases.Text = Convert.ToInt32(clsAcceptanceTest.iNumberOfSuccessfulTestCases).ToString
        lbl_PostponedTestCases.Text = Convert.ToInt32(clsAcceptanceTest.iNumberOfPostponedTestCases).ToString
        lbl_SkippedTestCases.Text = Convert.ToInt32(clsAcceptanceTest.iNumberOfSkippedTestCases).ToString
        lbl_FailedTestCases.Text = Convert.ToInt32(clsAcceptanceTest.iNumberOfFailedTestCases).ToString

        '----------------------------------------------------------------------------
        If clsAcceptanceTest.iNumberOfNOTTestedTestCases > 0 Or clsAcceptanceTest.iNumberOfPostponedTestCases > 0 Then 'If test haven't start or is paused
            ' Example with 10 cases: 10 not tested gives "Start the test", while 3 not tested or 1
            ' postponed gives "Continue the test". With neither, the caption is "Generate report
            ' PDF", even when some cases failed or were skipped.
            If clsAcceptanceTest.iNumberOfNOTTestedTestCases = clsAcceptanceTest.lstTestCases.Count Then 'If none of all TP is tested look for Start to test
                btn_StartContinueTest_GenerateReportPDF.Text = "Start the test"
            Else
                btn_StartContinueTest_GenerateReportPDF.Text = "Continue the test"
            End If
        Else
            btn_StartContinueTest_GenerateReportPDF.Text = "Generate report PDF"
        End If
        ' Enabled after every fill. Its caption, not a separate state field, decides which branch
        ' the click handler takes.
        btn_StartContinueTest_GenerateReportPDF.Enabled = True
    End Sub

    '-------------------------------------------------------------------------------------
    'Declaration of a new event that will be rised when the acceptance test should be opened
    Friend Event frm_StartPowerConverterTest_TO_frm_Main_OpenAcceptanceTest(ByVal sender As System.Object, ByVal e As MyGenericEventArgs)
    '-------------------------------------------------------------------------------------
    Private Sub btn_StartContinueTest_GeneratePDFReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StartContinueTest_GenerateReportPDF.Click
        '-----------------------------------------------------------------------------------
        'Declaration of variables needed in the function
        Dim SavedXREPFile_SFD As New SaveFileDialog
        ' The button caption set in FillControlsWithXTST_or_XREPData is compared as plain text
        ' below, so changing one of those caption strings means changing this comparison too.
        Dim bXREPfileAlreadyOpenSoNoDirectoryIsSearchedByUser As Boolean = False
        '-----------------------------------------------------------------------------------
        If btn_StartContinueTest_GenerateReportPDF.Text = "Generate report PDF" Then
            '-----------------------------------------------------------------------------------
            'Only if all test cases are passed a report can be generated.
            '-----------------------------------------------------------------------------------
            clsAcceptanceTest.EvaluateStatusOfTestCases()
            ' The counts are refreshed first, and the PDF is made only if every case passed.
            ' Example: 10 cases with 9 passed and 1 failed makes the click do nothing, without a
            ' message.
            If clsAcceptanceTest.iNumberOfPassedTestCases = clsAcceptanceTest.lstTestCases.Count Then
                mod_PDFGenerator_cmdCreatePDF(True)
            End If
        Else
            ' Starting or continuing needs the form found by mod_Functions_FormIsOpened(0, 0) and
            ' an open FT device. Otherwise the Else branch below reports the missing MFU.
            If mod_Functions_FormIsOpened(0, 0) And ProjectWideVariables.bFT_DeviceOpen Then
                '-----------------------------------------------------------------------------------
                Dim sMessage As String
                Dim Result As DialogResult = DialogResult.None
                Dim sSelectedSaveLocationFolder As String = String.Empty
                '-----------------------------------------------------------------------------------
                'Check if all fields are filled
                sMessage = CheckIfAllTextBoxesAreFilled()
                ' A non-empty list of missing fields stops here, before anything is written to
                ' clsAcceptanceTest or any folder is chosen.
                If sMessage <> String.Empty Then
                    ShowMsg("Please specify (some entries are on the MFU " & Chr(34) & "PSUData" & Chr(34) & " tab)" & vbCrLf & _
                            "and/or press " & Chr(34) & "Refresh labels with..." & Chr(34) & " button to update data" & vbCrLf & _
                            "for the following fields:" & vbCrLf & vbCrLf & sMessage, _
                            ShowMsgImage.Error, _
                           "Some fields still need values.", _
                            "Microsoft Sans Serif", 8)
                    '-------------------------------------------
                    Exit Sub
                End If
                'If the application comes here, this means that all mandatory fields are filled in.
                If ProjectWideVariables.sXREPFile_PathAndName <> String.Empty Then 'If an XREP file fileName is known to the application
                    ' With a report open the user picks one of three answers. Yes reuses its
                    ' folder, No asks for a new location, and Cancel stops.
                    bXREPfileAlreadyOpenSoNoDirectoryIsSearchedByUser = True
                    Dim sMessage1 = "An XREP file is already open:" & vbCrLf & _
                                    Path.GetFileName(ProjectWideVariables.sXREPFile_PathAndName) & vbCrLf & _
                                    "Should the other test results also be updated in this file?"
                    Dim sInstruction = "Click YES" & vbCrLf _
                                      & "Click NO, if you want to specify an new file location" & vbCrLf _
                                      & "Click CANCEL to abort"
                    Result = ShowMessage.ShowMessage.ShowMsg(sMessage1, sInstruction, _
                                                    ShowMsgImage.Warning, _
                                                    ShowMsgButtons.YesNoCancel, _
                                                    ShowMsgDefaultButton.Button1, _
                                                    "Select location.", _
                                                    "Microsoft Sans Serif", 8)
                End If
                ' None means no XREP is open, so the location is asked for just as after No.
                If Result = Windows.Forms.DialogResult.No Or _
                   Result = Windows.Forms.DialogResult.None Then

                    Dim sMessage1 = "Please select the folder/the location in which/where the testing progress files should be saved."
                    Dim sInstruction = "There, a folder is created in which all documents generated during module test are saved."

                    Result = ShowMsg(sMessage1, sInstruction, _
                                     ShowMsgImage.Question, _
                                     ShowMsgButtons.OKCancel, _
                                     ShowMsgDefaultButton.Button1, _
                                     "Select location.", _
                                     "Microsoft Sans Serif", 8)

                    If Result = Windows.Forms.DialogResult.OK Then

                        ' The default start folder is
                        ' Documents\PowerConfigAdvanced\DeviceTests\PowerConverterTests, created
                        ' if missing. After a first save, the dialog starts inside the last chosen
                        ' test folder instead.
                        If ProjectWideVariables.sPowerConverterTest_Path = String.Empty Then
                            sSelectedSaveLocationFolder = GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
                            sSelectedSaveLocationFolder = Path.Combine(sSelectedSaveLocationFolder, "PowerConfigAdvanced\DeviceTests\PowerConverterTests")
                            If Not (Directory.Exists(sSelectedSaveLocationFolder)) Then
                                Directory.CreateDirectory(sSelectedSaveLocationFolder)
                            End If
                        Else
                            sSelectedSaveLocationFolder = ProjectWideVariables.sPowerConverterTest_Path
                        End If

                        SavedXREPFile_SFD.InitialDirectory = sSelectedSaveLocationFolder
                        ' The suggested name joins the procedure, the PSU name label and the
                        ' current time as day-month-year_hour-minute-second. Example: procedure
                        ' "P1" and PSU "PSU7" give "PowerConverter_P1_Report_PSU7_" followed by
                        ' the time stamp.
                        SavedXREPFile_SFD.FileName = "PowerConverter_" & clsAcceptanceTest.sProcedure & _
                                                    "_Report_" & lbl_PSUName_.Text & "_" & _
                                                    DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss")
                        SavedXREPFile_SFD.Filter = "All Files (*.*)|*.*"
                        If SavedXREPFile_SFD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                            Exit Sub

                        Else ' this is true if the file save dialog result is OK
                            ' The name picked in the save dialog is used as a folder, not as a
                            ' file. It is created if missing and becomes both the test directory
                            ' and the start folder for the next save.
                            If Not My.Computer.FileSystem.DirectoryExists(SavedXREPFile_SFD.FileName) Then
                                My.Computer.FileSystem.CreateDirectory(SavedXREPFile_SFD.FileName)
                            End If
                            'the actual test data are saved here!
                            clsAcceptanceTest.sTestDirectoryPathAndName = SavedXREPFile_SFD.FileName
                            ProjectWideVariables.sPowerConverterTest_Path = SavedXREPFile_SFD.FileName
                            ' The XREP path is cleared so that no earlier report stays linked to
                            ' the new test folder.
                            ProjectWideVariables.sXREPFile_PathAndName = String.Empty
                            '----------------------------------
                        End If
                        '-----------------------------------------------------------------------------
                    Else
                        Exit Sub
                    End If
                    '
                ElseIf Result = Windows.Forms.DialogResult.Cancel Then 'user clicked cancel
                    Exit Sub
                ElseIf Result = Windows.Forms.DialogResult.Yes Then
                    ' Yes keeps writing into the folder of the report that is already open.
                    clsAcceptanceTest.sTestDirectoryPathAndName = Path.GetDirectoryName(ProjectWideVariables.sXREPFile_PathAndName)
                End If
                '
                '------------------------------------------------------------------------------------
                'set the values in the acceptance test class
                '------------------------------------------------------------------------------------
                clsAcceptanceTest.XTIDFileData.sResponsiblePerson = String.Empty
                ' Fields this form has no controls for are blanked, and the rest are copied from
                ' the controls. The test form thus receives exactly what is shown here, including
                ' label values and any edits made after loading.
                clsAcceptanceTest.sModuleUnderTest = String.Empty
                clsAcceptanceTest.XTIDFileData.sFGNumber = String.Empty
                clsAcceptanceTest.sProcedure = lbl_Procedure.Text
                clsAcceptanceTest.sTestCasesFile = lbl_UnderlyingTestCasesFile.Text
                '
                clsAcceptanceTest.XTIDFileData.sCompany = tbo_Company.Text
                clsAcceptanceTest.XTIDFileData.sLocation = tbo_Location.Text
                clsAcceptanceTest.XTIDFileData.sStreet = tbo_Street.Text
                clsAcceptanceTest.XTIDFileData.sZIPCode = tbo_ZIPCode.Text
                clsAcceptanceTest.XTIDFileData.sCity = tbo_City.Text
                '
                clsAcceptanceTest.sManufacturerRepresentatives = String.Empty
                clsAcceptanceTest.sCustomerRepresentatives = String.Empty
                Dim sMRtextBox As String
                Dim sCRtextBox As String
                ' Me.Controls(name) finds only controls placed directly on the form. Both strings
                ' were emptied just above, so names removed from the boxes also vanish from the
                ' stored text.
                For i As Integer = 0 To 4
                    sMRtextBox = CType(Me.Controls("tbo_ManufacturerRepresentatives_" & i.ToString), TextBox).Text
                    If sMRtextBox <> String.Empty Then
                        ' Each non-empty name goes after what is already stored, followed by
                        ' "\". Example: box 0 "A" and box 2 "C" give "A\C\". Loading that back
                        ' fills box 0 with "A", box 1 with "C" and box 2 with an empty string.
                        clsAcceptanceTest.sManufacturerRepresentatives &= sMRtextBox & "\"
                    End If
                    sCRtextBox = CType(Me.Controls("tbo_CustomerRepresentatives_" & i.ToString), TextBox).Text
                    If sCRtextBox <> String.Empty Then
                        clsAcceptanceTest.sCustomerRepresentatives &= sCRtextBox & "\"
                    End If
                Next
                '---------------------------------------
                'Instruments
                Dim sInstrumentsInVariable As String
                Dim iNumberOfInstrument As Integer
                ' Items are joined with "\" and no trailing separator, e.g. "DMM 1 x x" and "Scope
                ' 2 x x" give "DMM 1 x x\Scope 2 x x". An empty list never gets here, because
                ' CheckIfAllTextBoxesAreFilled has already stopped that case.
                If lbo_Instruments.Items.Count > 0 Then
                    sInstrumentsInVariable = String.Empty
                    iNumberOfInstrument = lbo_Instruments.Items.Count - 1 'the minus 1 comes from starting at 0
                    '
                    For i As Integer = 0 To iNumberOfInstrument
                        If sInstrumentsInVariable.Length > 0 Then
                            sInstrumentsInVariable &= "\" & CStr(lbo_Instruments.Items(i))
                        Else
                            sInstrumentsInVariable = CStr(lbo_Instruments.Items(i))
                        End If
                    Next
                    clsAcceptanceTest.XTIDFileData.sInstruments = sInstrumentsInVariable
                End If
                '---------------------------------------
                clsAcceptanceTest.sLoadName = lbl_LoadName_.Text
                clsAcceptanceTest.sLoadInductance = lbl_LoadInductance_.Text
                clsAcceptanceTest.sLoadResistance = lbl_LoadResistance_.Text
                '
                clsAcceptanceTest.sPSPCode = tbo_PSPCode.Text
                clsAcceptanceTest.sCID = tbo_CID.Text
                '
                RaiseEvent frm_StartPowerConverterTest_TO_frm_Main_OpenAcceptanceTest(Me, New MyGenericEventArgs(False, 0, String.Empty, Nothing))
                ' Set before Close, so FormClosing neither asks the quit question nor clears
                ' clsAcceptanceTest and the file paths.
                bCloseWithoutAnyQuestionsBecauseAcceptanceTestFormOpens = True
                '
                Me.Close()
            Else
                ' Reached when the form or device check fails. Nothing is written to
                ' clsAcceptanceTest and the form stays open.
                Dim sMessage As String = "The minimum requirement to start a power converter test, is a connected MFU."
                ShowMsg(sMessage, ShowMsgImage.Error, "Minimum requirements.", "Microsoft Sans Serif", 8)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one line per missing entry, and an empty result lets the start go on. Text box names
    ''' lose their four-character prefix, so "tbo_City" is reported as "City".
    ''' </summary>
    Private Function CheckIfAllTextBoxesAreFilled() As String
        '-----------------------------------------------------
        Dim sMissingTextBoxes As String = String.Empty
        '
        For Each ctl_Control As Control In Me.Controls
            '-----------------------------------------------
            'Check if any field is empty and return the name of the empty field
            '--------------------------------------
            'Labels whose name ends with "_" show the PSU data
            If TypeOf ctl_Control Is Label Then
                ' For labels ending in "_", Substring(4, Length - 5) removes both "lbl_" and the
                ' final "_". "lbl_PSUName_" has 12 characters and gives the 7 characters
                ' "PSUName". A text of "---" counts as empty.
                Dim sName As String = mod_Functions_StringRight(ctl_Control.Name, 1)
                If sName = "_" Then
                    If ctl_Control.Text = "---" Or ctl_Control.Text = "" Then
                        sMissingTextBoxes &= ctl_Control.Name.Substring(4, ctl_Control.Name.Length - 5) & vbCrLf '4 = "lbl_"
                    End If
                End If
            End If
            '
            If (TypeOf ctl_Control Is TextBox) Then
                If ctl_Control.Text = String.Empty Then
                    ' Only the first representative box of each side is required, so boxes 1 to 4
                    ' may stay empty.
                    If ctl_Control.Name.Contains("ManufacturerRepresentatives") Or _
                       ctl_Control.Name.Contains("CustomerRepresentatives") Then
                        If mod_Functions_StringRight(ctl_Control.Name, 1) = "0" Then
                            sMissingTextBoxes &= ctl_Control.Name.Substring(4, ctl_Control.Name.Length - 4) & " (at least in the first line)" & vbCrLf
                        End If
                    ElseIf ctl_Control.Name.Contains("InstrumentName") Or _
                           ctl_Control.Name.Contains("InstrumentID") Or _
                           ctl_Control.Name.Contains("InstrumentCalibratedOn") Or _
                           ctl_Control.Name.Contains("InstrumentCalibratedUntil") Then

                        'The instrument text boxes are only used to add items to the list box
                    ElseIf ctl_Control.Name.Contains("PSPCode") Then
                        ' PSP code and CID get a hint that a placeholder text is accepted instead
                        ' of a real value.
                        sMissingTextBoxes &= ctl_Control.Name.Substring(4, ctl_Control.Name.Length - 4) & " or write " & Chr(34) & "No PSP-Code" & Chr(34) & vbCrLf
                    ElseIf ctl_Control.Name.Contains("CID") Then
                        sMissingTextBoxes &= ctl_Control.Name.Substring(4, ctl_Control.Name.Length - 4) & " or write " & Chr(34) & "No CID" & Chr(34) & vbCrLf
                    Else
                        ' Every other empty text box on the form is reported, e.g. "tbo_ZIPCode"
                        ' as "ZIPCode".
                        sMissingTextBoxes &= ctl_Control.Name.Substring(4, ctl_Control.Name.Length - 4) & vbCrLf '4 = "tbo_"
                    End If
                End If
            End If
        Next
        ' The instrument list is checked on its own, because the loop above only looks at labels
        ' and text boxes.
        If lbo_Instruments.Items.Count = 0 Then
            sMissingTextBoxes &= "Please specify at least one instrument" & vbCrLf
        End If
        Return sMissingTextBoxes
    End Function

    '-----------------------------------------------------------------------------------
    Private Sub btn_AddTestInstrument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AddInstrument.Click
        '-------------------------------------------------------------
        Dim sInstruction As String
        '
        sInstruction = tbo_InstrumentName.Text _
                     & " " & tbo_InstrumentID.Text _
                     & " " & tbo_InstrumentCalibratedOn.Text _
                     & " " & tbo_InstrumentCalibratedUntil.Text
        ' The entry is built with single spaces and without checks, so empty boxes still add an
        ' item. Example: "DMM", "7", "xxx", "xxx" gives "DMM 7 xxx xxx".
        lbo_Instruments.Items.Add(sInstruction)
        '
        'Update Class data now
        If lbo_Instruments.Items.Count > 1 Then 'So, we added a new item to the list
            ' The class string follows the list. With one item it is replaced, which also drops
            ' text left from an earlier list; with more items it gets "\" plus the new entry.
            clsAcceptanceTest.XTIDFileData.sInstruments &= "\" & sInstruction
        Else
            clsAcceptanceTest.XTIDFileData.sInstruments = sInstruction
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub tbo_X_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_InstrumentName.TextChanged, tbo_ManufacturerRepresentatives_0.TextChanged, tbo_ManufacturerRepresentatives_1.TextChanged, tbo_ManufacturerRepresentatives_2.TextChanged, tbo_ManufacturerRepresentatives_3.TextChanged, tbo_ManufacturerRepresentatives_4.TextChanged, tbo_CustomerRepresentatives_0.TextChanged, tbo_InstrumentID.TextChanged, tbo_InstrumentCalibratedOn.TextChanged, tbo_InstrumentCalibratedUntil.TextChanged, tbo_CustomerRepresentatives_1.TextChanged, tbo_CustomerRepresentatives_2.TextChanged, tbo_CustomerRepresentatives_3.TextChanged, tbo_CustomerRepresentatives_4.TextChanged
        'The string split character is "\" therefore we cannot use this character
        'in these text boxes!
        Dim sString As String = String.Empty
        '
        Dim actualTextBox As TextBox = CType(sender, TextBox)
        ' Rebuilds the text without backslashes and warns once per removed character, so "A\B\C"
        ' shows two warnings and leaves "ABC". The message title is built by passing the box name
        ' to mod_Functions_StringRight with its length minus four, the width of "tbo_".
        Dim sCharactersInString() As Char = actualTextBox.Text.ToCharArray
        Dim iNumberOfCharacters As Integer = sCharactersInString.Length - 1
        For i As Integer = 0 To iNumberOfCharacters
            ' Convert.ToInt32 accepts every character value.
            Dim iCharacterValue As Integer = Convert.ToInt32(sCharactersInString(i))
            ' 92 is the character code of "\", the separator used in the instrument and
            ' representative strings.
            If iCharacterValue = 92 Then
                ShowMsg(Chr(34) & sCharactersInString(i).ToString() & Chr(34) & " is not allowed in this TextBox and will be removed!", _
                            ShowMsgImage.Warning, mod_Functions_StringRight(actualTextBox.Name, _
                            actualTextBox.Name.Length - 4) & "-Illegal character in TextBox", "Microsoft Sans Serif", 8)
            Else
                sString &= CStr(sCharactersInString(i))
            End If
        Next
        actualTextBox.Text = sString
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub btn_RemoveInstr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoveInstrument.Click
        '-------------------------------------------------------------
        If lbo_Instruments.SelectedIndex >= 0 Then
            ' With nothing selected, SelectedIndex is -1 and nothing happens. After removal the
            ' class string is rebuilt from the remaining items: removing "B" from A, B, C gives
            ' "A\C", and removing the only item gives an empty string.
            lbo_Instruments.Items.RemoveAt(lbo_Instruments.SelectedIndex)
            'Update Class data now
            clsAcceptanceTest.XTIDFileData.sInstruments = ""
            '
            Dim iNumberOfInstruments = lbo_Instruments.Items.Count - 1
            For i As Integer = 0 To iNumberOfInstruments
                If clsAcceptanceTest.XTIDFileData.sInstruments.Length > 0 Then
                    clsAcceptanceTest.XTIDFileData.sInstruments &= "\" & CStr(lbo_Instruments.Items(i))
                Else
                    clsAcceptanceTest.XTIDFileData.sInstruments = CStr(lbo_Instruments.Items(i))
                End If
            Next
        End If
    End Sub
End Class
End Namespace
