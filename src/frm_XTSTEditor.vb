' Edits the list of test cases stored in an .xtst XML file. LoadXTSTFile_Function reads the file
' into lstTestCases, and the cases are shown as "Group/Title" entries in lbo_TestCase with
' zero-based numbers in lbo_TestCaseNr. The user edits a case in the detail controls, and Save or
' SaveAs writes the list back. The list and the two list boxes are kept parallel, so one index
' names the same test case in all three. A leading asterisk in the form title marks unsaved file
' changes, while a visible btn_SaveChanges marks edits to the shown case not yet copied back into
' the list. The flags bOpeningXTST_File, bFormLoaded and bIgnore silence the change handlers while
' the code itself fills controls, and the form raises an event so its owner disables, then
' re-enables, its own save buttons.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports System.String
Imports System.Windows.Forms
Imports System.Math
Imports System.Text.RegularExpressions
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_XMLFileHandling


Namespace Power_Config_Advanced
Friend Class frm_XTSTEditor
#Region "Variables"
    ''' <summary>
    ''' Set from the progress bar's closed event; both reading loops in LoadXTSTFile_Function stop
    ''' once it is True, and the loader resets it to False before each load.
    ''' </summary>
    Dim bProgressBarClosedManually As Boolean = False                                       'At start set to false
    ''' <summary>
    ''' While True, ControlChangedSetAsterisk neither marks the title nor enables the save menu
    ''' items, so filling controls from a file does not count as a user change. Every exit from
    ''' LoadXTSTFile_Click has to set it back to False.
    ''' </summary>
    Dim bOpeningXTST_File As Boolean = False                                                'At start set to false - will be true when opening the file dialog window
    Dim sInstruments As String = String.Empty
    ''' <summary>
    ''' Procedure name written with the file; kept in step with cbo_Procedure by its
    ''' SelectedIndexChanged handler and passed to mod_XMLHandling_SaveXTSTFile by Save.
    ''' </summary>
    Dim sProcedure As String = String.Empty
    ''' <summary>
    ''' Test cases in display order; index i here matches item i of lbo_TestCase and of
    ''' lbo_TestCaseNr, so every insert, removal or move has to touch all three at the same index.
    ''' </summary>
    Dim lstTestCases As New List(Of clsTestCase)
    ''' <summary>
    ''' Index shown before the latest selection change; used to put the selection back when the user
    ''' cancels the save-changes prompt. -1 means nothing was selected.
    ''' </summary>
    Dim iRememberLastSelectedItemInListBox As Integer = -1
    ''' <summary>
    ''' Keeps VisibleInvisibleSaveChangesButton idle while LoadThisForm_Load sets up the combo
    ''' boxes, so the initial selections do not show btn_SaveChanges.
    ''' </summary>
    Dim bFormLoaded As Boolean = False                                                      'At start set to false - will be set to true when "LoadThisForm_Load" is finished executing
    ''' <summary>
    ''' Set only around the programmatic reset of the selection in
    ''' lbo_TestCase_SelectedIndexChanged, so the handler ignores the change it causes itself and
    ''' does not prompt a second time.
    ''' </summary>
    Dim bIgnore As Boolean = False

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Prepares the empty editor: only the menu strip stays visible until a file is created or
    ''' loaded, and the fixed combo box lists are filled.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim o As Control                                ' Declare variable (object) to hold the controls
        Dim i As Integer = 0

        'Activate tooltips
        ToolTip()

        'At opening of form show only the menu strip, hide the other controls
        For Each o In Me.Controls
            ' Iterate through controls collection
            If TypeOf o Is MenuStrip Then
                ' This is your MenuStrip, do nothing, and don't hide it
                o.Visible = True
            Else
                ' This is some other control, hide it
                o.Visible = False
            End If
        Next o

        ' USI numbers 0 to 11; the items are Integers, so stored values are matched later by their
        ' text through FindString.
        cbo_USINumber.Items.Clear()
        For i = 0 To 11
            cbo_USINumber.Items.Add(i)
        Next
        ' No USI number is selected until a test case supplies one.
        cbo_USINumber.SelectedIndex = -1

        ' Module numbers 0 to 8, with index 1 (module 1) preselected, the same default the
        ' Interlock mode and the loader use.
        cbo_ModuleNumber.Items.Clear()
        For i = 0 To 8
            cbo_ModuleNumber.Items.Add(i)
        Next
        cbo_ModuleNumber.SelectedIndex = 1

        ' Item order matters: cbo_Mode_SelectedIndexChanged chooses the visible fields by these
        ' indexes, not by the text.
        cbo_Mode.Items.Clear()
        cbo_Mode.Items.Add("Manual")                    'cbo_ModeSelectedIndex = 0
        cbo_Mode.Items.Add("Interlock")                 'cbo_ModeSelectedIndex = 1
        cbo_Mode.Items.Add("Measure")                   'cbo_ModeSelectedIndex = 2
        cbo_Mode.Items.Add("LoadPicture")               'cbo_ModeSelectedIndex = 3

        cbo_Requirement.Items.Clear()
        cbo_Requirement.Items.Add("Must")
        cbo_Requirement.Items.Add("Optional")

        cbo_Procedure.Items.Clear()
        cbo_Procedure.Items.Add("FAT")
        cbo_Procedure.Items.Add("SAT")
        cbo_Procedure.Items.Add("Module")

        ' Runs after the selections above; its final title assignment drops any asterisk those
        ' selection changes added through ControlChangedSetAsterisk.
        ClearAllControls()

        ' From here on, edits in the detail controls show btn_SaveChanges.
        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Paired with the True event raised in CloseThisForm_FormClosing, so the owner's save buttons
    ''' stay disabled only while this editor is open.
    ''' </summary>
    Private Sub ShowThisForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        'At frm_XTSTEditor opening, disable the main form's save buttons.
        RaiseEvent evt_frmXTSTEditor_To_frmMain_EnableDisableSaveButtons(Me, New MyGenericEventArgs(False, 0, String.Empty, Nothing))
    End Sub

    ''' <summary>
    ''' Only a user close asks about unsaved work; the other listed reasons close without a prompt
    ''' and without raising the enable event.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' The leading asterisk in the title is the only marker of unsaved file changes.
                If Text.IndexOf("*") >= 0 Then
                    Dim sMessage As String = "Save changes in .xtst file before closing?"
                    Dim sMessage2 As String = ""
                    Dim enuImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Question
                    Dim enuButtons As ShowMessage.ShowMsgButtons = ShowMessage.ShowMsgButtons.YesNoCancel
                    Dim enuDefaultButton As ShowMessage.ShowMsgDefaultButton = ShowMessage.ShowMsgDefaultButton.Second
                    Dim sButton1Text As String = "Exit without saving"
                    Dim sFormFontFamily As String = "Microsoft Sans Serif"
                    Dim piFormFontSize As Integer = 8
                    Dim dlgResult As DialogResult = ShowMessage.ShowMessage.ShowMsg(sMessage, sMessage2, enuImage, enuButtons, enuDefaultButton, sButton1Text, sFormFontFamily, piFormFontSize)
                    If dlgResult = Windows.Forms.DialogResult.Cancel Then
                        ' Cancel keeps the form open with all data in place.
                        e.Cancel = True
                    ElseIf dlgResult = Windows.Forms.DialogResult.Yes Then
                        ' A failed or cancelled save also keeps the form open, so changes are not
                        ' dropped silently; answering No closes without saving.
                        If Not Save() Then e.Cancel = True
                    End If
                End If
                ' The owner's save buttons are re-enabled only when the close actually goes ahead.
                If Not e.Cancel Then
                    RaiseEvent evt_frmXTSTEditor_To_frmMain_EnableDisableSaveButtons(Me, New MyGenericEventArgs(True, 0, String.Empty, Nothing))
                End If
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

#End Region

#Region "Functions and Subroutines"

    ''' <summary>
    ''' Returns the editor to an empty state: both list boxes and lstTestCases are emptied together
    ''' so they stay parallel, the detail fields are cleared and the save menu items disabled.
    ''' </summary>
    Private Sub ClearAllControls()

        lbo_TestCase.Items.Clear()
        lbo_TestCaseNr.Items.Clear()

        lstTestCases.Clear()

        sInstruments = String.Empty
        sProcedure = String.Empty

        ' Setting these controls can fire ControlChangedSetAsterisk; the title assignment at the
        ' end removes that asterisk again, so it has to stay last.
        cbo_Procedure.SelectedIndex = -1
        cbo_Group.ResetText()
        cbo_Group.Items.Clear()
        cbo_Group.IntegralHeight = False
        tbo_Title.Text = String.Empty
        tbo_Description.Text = String.Empty
        tbo_InterlockBitNumber.Text = String.Empty
        tbo_ExpectedValue.Text = String.Empty
        tbo_MeasuredValueUnit.Text = String.Empty
        tbo_Tolerance.Text = String.Empty

        ' Disabled until a change is made while at least one test case exists.
        SaveXTSTFile.Enabled = False
        SaveAsXTSTFile.Enabled = False

        Text = "XTST File Editor"

    End Sub

    ''' <summary>
    ''' Shared handler for every edit, add, remove and move; marks the file as changed unless a file
    ''' is being loaded. The save menu items are enabled only when there is at least one test case
    ''' to write.
    ''' </summary>
    Private Sub ControlChangedSetAsterisk(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cbo_Procedure.SelectedIndexChanged, tbo_Title.TextChanged, tbo_Description.TextChanged, cbo_Mode.SelectedIndexChanged, cbo_Requirement.SelectedIndexChanged _
        , tbo_InterlockBitNumber.TextChanged, tbo_ExpectedValue.TextChanged, tbo_MeasuredValueUnit.TextChanged, tbo_Tolerance.TextChanged, cbo_Group.SelectedIndexChanged _
        , cbo_ModuleNumber.SelectedIndexChanged, cbo_USINumber.SelectedIndexChanged, btn_AddTestCase.Click, btn_SaveChanges.Click, btn_RemoveTestCase.Click, btn_MoveTestCaseUp.Click _
        , btn_MoveTestCaseDown.Click

        If bOpeningXTST_File = False Then
            SetRemoveAsteriskInFormTitel(True)

            'Let user now that changes were done - so enable them to save changes
            If lstTestCases.Count > 0 Then
                SaveXTSTFile.Enabled = True
                SaveAsXTSTFile.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the marker only if the title has no asterisk at all and removes only a leading one;
    ''' e.g. "tests.xtst" becomes "*tests.xtst" and back, while a second call with True leaves
    ''' "*tests.xtst" as it is.
    ''' </summary>
    Private Sub SetRemoveAsteriskInFormTitel(ByVal bShowIt As Boolean)

        If bShowIt Then
            'Add asterisk
            If Text.IndexOf("*") < 0 Then
                Text = "*" & Text
            Else
                'Asterisk already set
            End If
        Else
            'Remove asterisk
            If Text.IndexOf("*") = 0 Then Text = Text.Remove(0, 1)
        End If

    End Sub

    ''' <summary>
    ''' Tooltip texts for the editor controls, set once from LoadThisForm_Load.
    ''' </summary>
    Private Sub ToolTip()
        ttp_TestFileEditor.SetToolTip(lbo_TestCaseNr, "List of test case numbers")
        ttp_TestFileEditor.SetToolTip(lbo_TestCase, "List of test case names")
        ttp_TestFileEditor.SetToolTip(btn_AddTestCase, "Add the test case shown in the preview window  in the list.")
        ttp_TestFileEditor.SetToolTip(btn_RemoveTestCase, "Remove the selected test case from the list.")
        ttp_TestFileEditor.SetToolTip(btn_MoveTestCaseUp, "Move up of one position per click the selected test case")
        ttp_TestFileEditor.SetToolTip(btn_MoveTestCaseDown, "Move down of one position per click the selected test case")
        ttp_TestFileEditor.SetToolTip(cbo_Procedure, "Select between FactoryAcceptanceTest or SiteAcceptanceTest")
        ttp_TestFileEditor.SetToolTip(tbo_Title, "It displays the selected test case name." & vbNewLine & _
                                                         "Add or modify here, if necessary, the test case name")
        ttp_TestFileEditor.SetToolTip(cbo_Group, "It displays the selected test group name." & vbNewLine & _
                                                         "Select, add or modify the test group name")
        ttp_TestFileEditor.SetToolTip(tbo_Description, "It displays the selected test case description text." & vbNewLine & _
                                                         "Add or modify here, if necessary, the test case description")
        ttp_TestFileEditor.SetToolTip(cbo_Mode, "It displays the selected test case mode." & vbNewLine & _
                                                         "Select here, if necessary, the test case mode")
        ttp_TestFileEditor.SetToolTip(cbo_Requirement, "It displays the selected test case requirement." & vbNewLine & _
                                                         "Select here, if necessary, the test case requirement")
        ttp_TestFileEditor.SetToolTip(cbo_ModuleNumber, "It displays the module USI number where is located the interlock to check." & vbNewLine & _
                                                         "Add or modify here, if necessary, the module USI number")
        ttp_TestFileEditor.SetToolTip(cbo_USINumber, "It displays the interlock bit number to check." & vbNewLine & _
                                                         "Add or modify here, if necessary, the interlock bit number")
        ttp_TestFileEditor.SetToolTip(tbo_ExpectedValue, "It displays the expected measure value." & vbNewLine & _
                                                         "Add or modify here, if necessary, the expected measure value")
        ttp_TestFileEditor.SetToolTip(tbo_MeasuredValueUnit, "It displays the measure value unit." & vbNewLine & _
                                                         "Add or modify here, if necessary, the measure value unit")
        ttp_TestFileEditor.SetToolTip(tbo_Tolerance, "It displays the tolerance between the expected" & vbNewLine & _
                                                         "and the measured value. Add or modify here, if necessary, the tolerance value")
        ttp_TestFileEditor.SetToolTip(btn_SaveChanges, "Click here if you want to save the test cases changes")

    End Sub

    ''' <summary>
    ''' The event argument tells whether the user closed the progress bar; a True value stops the
    ''' reading loops in LoadXTSTFile_Function.
    ''' </summary>
    Private Sub frm_ProgressBar_evts_evt_frm_ProgressBar_Closed(ByVal sender As Object, ByVal e As ProgressBarEventArgs) Handles frm_ProgressBar_evts.evt_frm_ProgressBar_Closed

        'Get the return value from the closing event. It shows if it was closed manually or programatically
        bProgressBarClosedManually = e.bShowWarningBeforeClose

    End Sub

    ''' <summary>
    ''' Starts an empty file after offering to save pending changes: Cancel aborts, No discards
    ''' them, Yes proceeds only if the save succeeds.
    ''' </summary>
    Private Sub FileNewXTST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewXTSTFile.Click
        Dim bProceed As Boolean = True

        'Check for changes and ask user to save in not saved:
        If Text.IndexOf("*") >= 0 Then
            Dim sMessage As String = "Save changes before?"
            Dim sMessage2 As String = ""
            Dim enuImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Question
            Dim enuButtons As ShowMessage.ShowMsgButtons = ShowMessage.ShowMsgButtons.YesNoCancel
            Dim enuDefaultButton As ShowMessage.ShowMsgDefaultButton = ShowMessage.ShowMsgDefaultButton.Second
            Dim sButton1Text As String = "Save changes"
            Dim sFormFontFamily As String = "Microsoft Sans Serif"
            Dim piFormFontSize As Integer = 8

            Dim dlgResult As DialogResult = ShowMessage.ShowMessage.ShowMsg(sMessage, sMessage2, enuImage, enuButtons, enuDefaultButton, sButton1Text, sFormFontFamily, piFormFontSize)

            If dlgResult = Windows.Forms.DialogResult.Yes Then
                ' A failed or cancelled save leaves bProceed False, so the unsaved data stays in
                ' the editor.
                bProceed = Save()
            ElseIf dlgResult = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                bProceed = True
            End If
            'End if changes to be saved

        End If

        If bProceed Then
            ClearAllControls()
            ' An empty path makes the next Save go through SaveAs and makes the file dialogs start
            ' in the default folder.
            ProjectWideVariables.sXTSTFile_PathAndName = String.Empty

            'Make all controls visible
            For Each o As Control In Me.Controls
                ' Iterate through controls collection
                o.Visible = True
            Next o
            'Hide save button
            btn_SaveChanges.Visible = False

            'Preview the first item of the list
            lbo_TestCase_SelectedIndexChanged(Nothing, Nothing)

            ' Resetting the detail fields through lbo_TestCase_SelectedIndexChanged fires the
            ' change handlers, which add an asterisk; removing it here leaves a new, unmodified
            ' file. Because btn_SaveChanges was hidden just before, that call does not prompt.
            SetRemoveAsteriskInFormTitel(False)

        End If
    End Sub

    ''' <summary>
    ''' Opens an .xtst file chosen by the user after offering to save pending changes, then makes
    ''' the controls visible and rebuilds both list boxes from lstTestCases.
    ''' </summary>
    Private Sub LoadXTSTFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadXTSTFile.Click
        Dim fdlg As New OpenFileDialog
        Dim bProceed As Boolean = True

        ' Set before anything else so that ClearAllControls and the loader do not mark the freshly
        ' loaded file as changed.
        bOpeningXTST_File = True   'Avoids the triggering of the change events

        'Check for changes and ask user to save in not saved:
        If Text.IndexOf("*") >= 0 Then
            Dim sMessage As String = "Save changes before?"
            Dim sMessage2 As String = ""
            Dim enuImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Question
            Dim enuButtons As ShowMessage.ShowMsgButtons = ShowMessage.ShowMsgButtons.YesNoCancel
            Dim enuDefaultButton As ShowMessage.ShowMsgDefaultButton = ShowMessage.ShowMsgDefaultButton.Second
            Dim sButton1Text As String = "Save changes"
            Dim sFormFontFamily As String = "Microsoft Sans Serif"
            Dim piFormFontSize As Integer = 8

            Dim dlgResult As DialogResult = ShowMessage.ShowMessage.ShowMsg(sMessage, sMessage2, enuImage, enuButtons, enuDefaultButton, sButton1Text, sFormFontFamily, piFormFontSize)

            If dlgResult = Windows.Forms.DialogResult.Yes Then
                bProceed = Save()
            ElseIf dlgResult = Windows.Forms.DialogResult.Cancel Then
                ' Reset here because Exit Sub skips the reset at the end of the method.
                bOpeningXTST_File = False
                Exit Sub
            Else
                bProceed = True
            End If
            'End if changes to be saved

        End If

        If bProceed Then
            ' The dialog starts in the folder of the last used file or in the default folder.
            fdlg.InitialDirectory = SetGetPathForXTSTFilesMaybeGenerateFolder()
            fdlg.FileName = ".XTST"
            fdlg.Filter = "XML test files (*.xtst)|*.xtst|(*.XTST)|*.XTST|all files (*.*)|*.*"

            ' With any result other than OK the current data and title stay as they were; the
            ' controls below are still made visible.
            If (fdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
                ' Only a name that passes this XTST check is loaded; any other choice leaves the
                ' current data untouched.
                If mod_Functions_StringRight(fdlg.FileName, 4).ToUpper = "XTST" Then
                    'Store the selected .xtst file full path
                    ProjectWideVariables.sXTSTFile_PathAndName = fdlg.FileName
                    ' The old test cases are dropped only after a file has been chosen, so
                    ' cancelling the dialog keeps them.
                    ClearAllControls()
                    'If result is positive get the path and rename the form title with the file name
                    If LoadXTSTFile_Function() Then
                        ' On success the title shows only the file name, replacing any text the
                        ' loader took from a TestCasesFile element.
                        Text = Path.GetFileName(ProjectWideVariables.sXTSTFile_PathAndName)
                    End If
                End If
            End If
            'Show the controls after loading
            Dim o As Control
            'Make all controls visible
            For Each o In Me.Controls
                ' Iterate through controls collection
                o.Visible = True
            Next o

            'Create list Test Case Numbers
            ' Only an editor cleared for loading has an empty list box here.
            If lbo_TestCase.Items.Count = 0 Then
                ' Each entry reads "Group/Title", e.g. group "Power" and title "Check" give
                ' "Power/Check"; its group is also offered in cbo_Group.
                For i As Integer = 0 To lstTestCases.Count - 1
                    lbo_TestCase.Items.Add(lstTestCases(i).TestCaseDetails.sGroup & "/" & lstTestCases(i).TestCaseDetails.sTitle)
                    'Add the new test case group to the group combobox, if already present add only if not already present
                    AddNewItemTo_cbo_Group(lstTestCases(i).TestCaseDetails.sGroup)

                Next
            End If
            'Hide the save changes button
            btn_SaveChanges.Visible = False

            'Insert the List Test CaseNumbers
            RenumberListBoxTestCaseNr()

        End If
        ' Clears the flag on the normal path, so later edits mark the file as changed again.
        bOpeningXTST_File = False
    End Sub

    ''' <summary>
    ''' Returns the folder for the file dialogs: with no current file,
    ''' PowerConfigAdvanced\DeviceTests\XTSTFiles under the user's Documents folder, created on
    ''' first use; otherwise the folder of the current file.
    ''' </summary>
    Private Function SetGetPathForXTSTFilesMaybeGenerateFolder() As String
        Dim sFileDirectory As String = String.Empty

        'If no file was selected or the default path is set
        If ProjectWideVariables.sXTSTFile_PathAndName = String.Empty Then
            ' Retrieve user's Documents path.
            sFileDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            'Add the module and file names
            sFileDirectory = Path.Combine(sFileDirectory, "PowerConfigAdvanced\DeviceTests\XTSTFiles")
            'If the Directory does not exist, create it
            If Not Directory.Exists(sFileDirectory) Then Directory.CreateDirectory(sFileDirectory)

            'Return the default path
            Return sFileDirectory
        Else
            'Return the Last used XTST file Path
            Return Path.GetDirectoryName(ProjectWideVariables.sXTSTFile_PathAndName)
        End If

    End Function

    ''' <summary>
    ''' Reads the file named in sXTSTFile_PathAndName into lstTestCases in two passes under a
    ''' progress bar: the first counts elements and checks PCA_Version, the second fills the test
    ''' cases. bValidFileImported starts True and is cleared only by a refused version or a caught
    ''' exception.
    ''' </summary>
    Private Function LoadXTSTFile_Function() As Boolean

        'Variables
        Dim my_xmlR As XmlReader
        ' iNumberOfElements becomes the progress bar maximum and iCurrentElementCount its
        ' position, capped at that maximum.
        Dim iNumberOfElements, iCurrentElementCount As Integer
        Dim sLoadedXmlItem As String = String.Empty
        Dim bValidFileImported As Boolean = True

        ' Collects the detail elements of the test case being read; copied into a new object and
        ' cleared at each TestCase_ end tag.
        Dim clstc As New clsTestCase
        ' Shared flag, reset on every path before the method returns.
        ProjectWideVariables.bCurrentlyLoadingFile = True

        'Read the .xtst file
        If File.Exists(ProjectWideVariables.sXTSTFile_PathAndName) Then
            bProgressBarClosedManually = False
            ' Using disposes the progress form on every path out of the block, including an
            ' exception.
            Using frm_ProgressBar_LoadSettingsFile As New frm_ProgressBar(New ProgressBarEventArgs(2, "Please wait while loading .xtst file. This may take several seconds.", 0, 0, "elements", True, True), 0, 0)
                ' Assigning the WithEvents field connects
                ' frm_ProgressBar_evts_evt_frm_ProgressBar_Closed to this progress bar.
                frm_ProgressBar_evts = frm_ProgressBar_LoadSettingsFile
                Try
                    'Disable all Form Controls during the while command
                    mod_Functions_Form_EnableTrue_DisableFalse(False)

                    iNumberOfElements = 0
                    'Search how many elements the file has to adjust the width of the progressbar.
                    my_xmlR = XmlReader.Create(ProjectWideVariables.sXTSTFile_PathAndName)
                    With my_xmlR
                        ' First pass: counts start tags only, so the progress bar maximum equals
                        ' the number of elements.
                        While Not .EOF And Not bProgressBarClosedManually
                            .Read()
                            If .NodeType = XmlNodeType.Element Then iNumberOfElements += 1

                            'Check if file version is correct - stop loading if it doesn't correspond to the one of the Version of the PCA software used
                            If .Name = "PCA_Version" Then
                                ' A refused version discards the file path, and Exit Try skips the
                                ' second pass, so no test case is read and the method returns
                                ' False.
                                If Not mod_XMLFileHandling.mod_Functions_CheckIfItIsAllowedToOpenThisFile(.ReadElementContentAsString) Then
                                    bValidFileImported = False
                                    ProjectWideVariables.sXTSTFile_PathAndName = String.Empty
                                    .Close()
                                    Exit Try
                                End If
                            End If

                        End While
                        ' The first reader is closed before a second one is opened on the same
                        ' file.
                        .Close()
                    End With

                    'Set maximum value and reset current pos.
                    frm_ProgressBar_LoadSettingsFile.piMaxValue = iNumberOfElements
                    iCurrentElementCount = 0
                    'Go to the top of file
                    my_xmlR = XmlReader.Create(ProjectWideVariables.sXTSTFile_PathAndName)

                    'Populate the Lists
                    With my_xmlR
                        ' Second pass, on a fresh reader from the top of the file.
                        While Not .EOF And Not bProgressBarClosedManually
                            .Read()
                            'Before adding the element to the string list replace the Xml Test MigrateXTID_XTST_XREPElementNames
                            sLoadedXmlItem = mod_XMLHandling_MigrateXTID_XTST_XREPElementNames(.Name, Path.GetExtension(ProjectWideVariables.sXTSTFile_PathAndName))
                            If .NodeType = XmlNodeType.Element Then
                                ' The cap keeps piCurrentValue from going past piMaxValue.
                                If iCurrentElementCount < iNumberOfElements Then
                                    iCurrentElementCount += 1
                                    frm_ProgressBar_LoadSettingsFile.piCurrentValue = iCurrentElementCount
                                End If
                                Select Case sLoadedXmlItem
                                    Case "Procedure"
                                        ' This local hides the field of the same name; the field
                                        ' is updated by cbo_Procedure_SelectedIndexChanged when
                                        ' the index is set below.
                                        Dim sProcedure As String = .ReadElementString
                                        If sProcedure <> String.Empty Then
                                            ' FindString picks the first item starting with the
                                            ' text, so "SAT" selects index 1; text matching no
                                            ' item gives -1.
                                            cbo_Procedure.SelectedIndex = cbo_Procedure.FindString(sProcedure)
                                        Else
                                            cbo_Procedure.SelectedIndex = -1
                                        End If

                                    Case "TestCasesFile"
                                        ' The title shows this value until LoadXTSTFile_Click
                                        ' replaces it with the file name after a successful load.
                                        Text = .ReadElementString

                                    Case Else
                                        ' Matches start tags named "TestCase_" followed by exactly
                                        ' three characters: "TestCase_001" without its last three
                                        ' gives "TestCase_".
                                        If sLoadedXmlItem.Substring(0, sLoadedXmlItem.Length - 3) = "TestCase_" Then
                                            'Test case start element - its details follow
                                        Else
                                            Select Case sLoadedXmlItem
                                                Case "Group"
                                                    clstc.TestCaseDetails.sGroup = .ReadElementString

                                                Case "Title"
                                                    clstc.TestCaseDetails.sTitle = .ReadElementString

                                                Case "Description"
                                                    clstc.TestCaseDetails.sDescription = .ReadElementString

                                                Case "Requirement"
                                                    clstc.TestCaseDetails.sRequirement = .ReadElementString

                                                Case "Mode"
                                                    clstc.TestCaseDetails.sMode = .ReadElementString

                                                Case "USINumber"
                                                    clstc.TestCaseDetails.sUSINr = .ReadElementString

                                                Case "ModuleNumber"
                                                    Dim sModuleNumber As String = .ReadElementString
                                                    Dim iModuleNumber As Integer
                                                    ' A module number that is not an integer, an empty
                                                    ' one included, falls back to "1"; e.g. "4" is kept
                                                    ' and "x" becomes "1".
                                                    If Integer.TryParse(sModuleNumber, iModuleNumber) Then
                                                        clstc.TestCaseDetails.sModuleNr = sModuleNumber
                                                    Else
                                                        clstc.TestCaseDetails.sModuleNr = "1"
                                                    End If

                                                Case "InterlockBit"
                                                    clstc.TestCaseDetails.sInterlockbit = .ReadElementString

                                                Case "ExpectedValue"
                                                    clstc.TestCaseDetails.sExpectedValue = .ReadElementString

                                                Case "MeasuredValueUnit"
                                                    clstc.TestCaseDetails.sMeasuredValueUnit = .ReadElementString

                                                Case "Tolerance"
                                                    clstc.TestCaseDetails.sTolerance = .ReadElementString

                                                Case Else

                                            End Select
                                        End If

                                End Select

                            ElseIf .NodeType = XmlNodeType.Comment Then
                                'Skip comment lines

                            ElseIf .NodeType = XmlNodeType.EndElement Then
                                ' The end tag of a test case closes its record; end tags of the
                                ' detail elements do not contain "TestCase_" and fall through.
                                If sLoadedXmlItem.Contains("TestCase_") Then
                                    'Add a new element to the test case list
                                    Dim ctstc As New clsTestCase()
                                    Dim ctstcd As New clsTestCaseDetails
                                    ctstcd.sGroup = clstc.TestCaseDetails.sGroup
                                    ctstcd.sTitle = clstc.TestCaseDetails.sTitle
                                    ctstcd.sDescription = clstc.TestCaseDetails.sDescription
                                    ctstcd.sRequirement = clstc.TestCaseDetails.sRequirement
                                    ctstcd.sMode = clstc.TestCaseDetails.sMode
                                    ctstcd.sUSINr = clstc.TestCaseDetails.sUSINr
                                    ctstcd.sModuleNr = clstc.TestCaseDetails.sModuleNr
                                    ctstcd.sInterlockbit = clstc.TestCaseDetails.sInterlockbit
                                    ctstcd.sExpectedValue = clstc.TestCaseDetails.sExpectedValue
                                    ctstcd.sMeasuredValue = String.Empty
                                    ctstcd.sMeasuredValueUnit = clstc.TestCaseDetails.sMeasuredValueUnit
                                    ctstcd.sTolerance = clstc.TestCaseDetails.sTolerance
                                    ctstcd.sComments = String.Empty
                                    ctstcd.sPictureFileNameAndPath = String.Empty
                                    ctstc.iStatus = 0
                                    ctstc.sExecutionDate = String.Empty
                                    ctstc.sExecutionTime = String.Empty
                                    ctstc.TestCaseDetails = ctstcd

                                    lstTestCases.Add(ctstc)
                                    ' Ready for the details of the next test case.
                                    clstc.ClearAllMember()

                                End If
                            End If
                            ' Lets the progress bar repaint and its closed event run, which can
                            ' stop the loop early with the test cases read so far.
                            Application.DoEvents()
                        End While
                        .Close()
                    End With

                Catch ex As Exception
                    ' Any read error is reported and the load marked invalid; test cases already
                    ' added stay in lstTestCases.
                    ShowMessage.ShowMessage.ShowMsg(ex, String.Empty, ShowMessage.ShowMsgImage.Error)
                    bValidFileImported = False

                    ' my_xmlR is still Nothing if the failure came before the first reader was
                    ' created.
                    If my_xmlR IsNot Nothing Then my_xmlR.Close()
                End Try

                ProjectWideVariables.bCurrentlyLoadingFile = False
                ' Detaches the closed handler before the Using block disposes the progress form.
                frm_ProgressBar_evts = Nothing
            End Using
        Else
            ' For a missing file only this message is shown, and lstTestCases stays as
            ' ClearAllControls left it.
            ShowMessage.ShowMessage.ShowMsg("The .xtst file (" & Path.GetFileName(ProjectWideVariables.sXTSTFile_PathAndName) & ") is not available.", ShowMessage.ShowMsgImage.Exclamation, "File not available.", "Microsoft Sans Serif", 8)
        End If
        ' Repeated here so the missing-file branch resets the flag too.
        ProjectWideVariables.bCurrentlyLoadingFile = False
        'Enable Form Controls after while command completed
        mod_Functions_Form_EnableTrue_DisableFalse(True)

        ' LoadXTSTFile_Click changes the title to the file name only when this is True.
        Return bValidFileImported
    End Function

    ''' <summary>
    ''' The result is ignored; Save reports success itself and leaves the asterisk in place on
    ''' failure.
    ''' </summary>
    Private Sub FileSaveXTST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveXTSTFile.Click
        Save()
    End Sub

    ''' <summary>
    ''' Writes lstTestCases and sProcedure to the current path. With no path it goes through SaveAs,
    ''' which stores a path and calls Save once more, where the path is now set. Returns True only
    ''' when the file was written.
    ''' </summary>
    Private Function Save() As Boolean
        Dim bSavingSuccessfull As Boolean = False
        If ProjectWideVariables.sXTSTFile_PathAndName <> String.Empty Then
            ' On failure the path is cleared, so the next Save asks for a new name.
            If mod_XMLHandling_SaveXTSTFile(ProjectWideVariables.sXTSTFile_PathAndName, lstTestCases, sProcedure) Then
                SetRemoveAsteriskInFormTitel(False)
                ' Setting the title to the bare file name leaves no asterisk either.
                Text = Path.GetFileName(ProjectWideVariables.sXTSTFile_PathAndName)
                ShowMessage.ShowMessage.ShowMsg("""" & Path.GetFileName(ProjectWideVariables.sXTSTFile_PathAndName) & """ successfully saved", ShowMessage.ShowMsgImage.Information)
                bSavingSuccessfull = True
            Else
                'Eventually the saving process failed
                ProjectWideVariables.sXTSTFile_PathAndName = String.Empty
            End If
        Else
            'The current path and name is null - ask for one
            bSavingSuccessfull = SaveAs()
        End If

        Return bSavingSuccessfull
    End Function

    ''' <summary>
    ''' Menu handler; the result of SaveAs is not needed here.
    ''' </summary>
    Private Sub FileSaveAsXTST_Click() Handles SaveAsXTSTFile.Click
        SaveAs()
    End Sub

    ''' <summary>
    ''' Asks for a file name and saves through Save; a cancelled dialog returns False and leaves the
    ''' stored path as it was.
    ''' </summary>
    Private Function SaveAs() As Boolean
        Dim fdlg As New SaveFileDialog
        Dim bSavingSuccessfull As Boolean = False

        fdlg.InitialDirectory = SetGetPathForXTSTFilesMaybeGenerateFolder()
        ' The proposed name is XTSTFile_, the text from mod_Functions_SuggestionForFileName, an
        ' underscore, the current time as dd-MM-yyyy_HH-mm-ss in 24-hour form and .xtst, so each
        ' save proposes a new name without colons.
        fdlg.FileName = "XTSTFile_" & mod_Functions_SuggestionForFileName() & "_" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xtst"
        fdlg.Filter = "XML test files (*.xtst)|*.xtst"
        If (fdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            'Store the selected .xtst file full path
            ProjectWideVariables.sXTSTFile_PathAndName = fdlg.FileName
            bSavingSuccessfull = Save()
        End If

        Return bSavingSuccessfull
    End Function

    ''' <summary>
    ''' Keeps sProcedure in step with the combo box; with index -1 there is no selected item and so
    ''' no procedure text.
    ''' </summary>
    Private Sub cbo_Procedure_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Procedure.SelectedIndexChanged
        sProcedure = CStr(cbo_Procedure.SelectedItem)
    End Sub

    ''' <summary>
    ''' Shows the case chosen in lbo_TestCase in the detail controls. A visible btn_SaveChanges
    ''' means the shown case has unsaved edits: Cancel restores the old selection, Yes copies the
    ''' edits first, No drops them. lbo_TestCaseNr is synced only after the prompt, so its index
    ''' still names the case shown before a click in lbo_TestCase.
    ''' </summary>
    Private Sub lbo_TestCase_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbo_TestCase.SelectedIndexChanged
        If bIgnore = False Then

            'First of all check if the last changes were saved - if not ask the user if he wants to save them before
            If btn_SaveChanges.Visible Then
                Dim sMessage As String = "Should the changes to the current TestCase be saved beforehand?"
                Dim sMessage2 As String = ""
                Dim enuImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Question
                Dim enuButtons As ShowMessage.ShowMsgButtons = ShowMessage.ShowMsgButtons.YesNoCancel
                Dim enuDefaultButton As ShowMessage.ShowMsgDefaultButton = ShowMessage.ShowMsgDefaultButton.Third
                Dim sButton1Text As String = "Save changes"
                Dim sFormFontFamily As String = "Microsoft Sans Serif"
                Dim piFormFontSize As Integer = 8
                Dim dlgResult As DialogResult = ShowMessage.ShowMessage.ShowMsg(sMessage, sMessage2, enuImage, enuButtons, enuDefaultButton, sButton1Text, sFormFontFamily, piFormFontSize)
                If dlgResult = Windows.Forms.DialogResult.Cancel Then
                    ' bIgnore keeps the restored selection from re-entering this handler and
                    ' asking again.
                    bIgnore = True
                    lbo_TestCase.SelectedIndex = iRememberLastSelectedItemInListBox
                    bIgnore = False
                    Exit Sub
                ElseIf dlgResult = Windows.Forms.DialogResult.Yes Then
                    'Save the current test case changes
                    If lbo_TestCaseNr.SelectedIndex >= 0 Then btn_SaveChanges_DoWork(lbo_TestCaseNr.SelectedIndex)
                End If
            End If
            'Change the selected index of lbo_TestCaseNr
            lbo_TestCaseNr.SelectedIndex = lbo_TestCase.SelectedIndex
            'Load the Testcase details
            If lbo_TestCase.SelectedIndex > -1 Then
                cbo_Group.SelectedItem = lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sGroup
                tbo_Title.Text = lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sTitle
                tbo_Description.Text = lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sDescription
                ' The mode is set before the USI, module and value fields because its change
                ' handler clears and defaults them; the lines below then restore the stored
                ' values.
                cbo_Mode.SelectedItem = lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sMode
                cbo_Requirement.SelectedItem = lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sRequirement
                ' FindString matches by prefix: "11" finds item 11, while "1" finds item 1, the
                ' first item starting with "1".
                cbo_USINumber.SelectedIndex = cbo_USINumber.FindString(lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sUSINr)
                cbo_ModuleNumber.SelectedIndex = cbo_ModuleNumber.FindString(lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sModuleNr)
                tbo_InterlockBitNumber.Text = lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sInterlockbit
                tbo_ExpectedValue.Text = lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sExpectedValue
                tbo_MeasuredValueUnit.Text = lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sMeasuredValueUnit
                tbo_Tolerance.Text = lstTestCases(lbo_TestCase.SelectedIndex).TestCaseDetails.sTolerance
            Else
                ' With nothing selected the defaults are Manual mode and Must requirement; the
                ' group returns to its first item only if one is selected.
                cbo_Mode.SelectedIndex = 0
                If cbo_Group.SelectedIndex > -1 Then cbo_Group.SelectedIndex = 0
                tbo_Title.Text = ""
                tbo_Description.Text = ""
                cbo_Mode.SelectedIndex = 0
                cbo_Requirement.SelectedIndex = 0
                tbo_InterlockBitNumber.Text = ""
                tbo_ExpectedValue.Text = ""
                tbo_MeasuredValueUnit.Text = ""
                tbo_Tolerance.Text = ""
            End If
            ' Remembered so a later Cancel can come back here; btn_SaveChanges is then hidden
            ' because filling the controls above fired the handlers that show it.
            iRememberLastSelectedItemInListBox = lbo_TestCase.SelectedIndex
            'Hide the SaveChanges button
            btn_SaveChanges.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clicking a number selects the same row in lbo_TestCase; the indexes are then equal, so the
    ''' sync back in lbo_TestCase_SelectedIndexChanged changes nothing further.
    ''' </summary>
    Private Sub lbo_TestCaseNr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbo_TestCaseNr.SelectedIndexChanged
        lbo_TestCase.SelectedIndex = lbo_TestCaseNr.SelectedIndex
    End Sub

    ''' <summary>
    ''' Rebuilds the zero-based number column from the count of lbo_TestCase, e.g. three entries
    ''' give 0, 1 and 2; needed after every insert, removal or move.
    ''' </summary>
    Private Sub RenumberListBoxTestCaseNr()
        'Delete the list and rebuild increasing the items number
        lbo_TestCaseNr.Items.Clear()

        For i As Integer = 0 To lbo_TestCase.Items.Count - 1
            lbo_TestCaseNr.Items.Add(i)
        Next i

    End Sub

    ''' <summary>
    ''' Removes one test case from lstTestCases and both list boxes at the same index. The guard
    ''' only checks that something is selected, so callers pass the selected index. bDisplayShowMsg
    ''' False skips the confirmation, as the move buttons need.
    ''' </summary>
    Private Sub RemoveTestCaseItemFromList(ByVal iItemNrToRemove As Integer, ByVal bDisplayShowMsg As Boolean)

        'This  Sub tests is there is an item selected and depending on bDisplayShowMsg asks if really remove
        'after deletion of the item renumbers the list box items.

        If lbo_TestCase.SelectedIndex >= 0 Then
            'Ask if you really want to delete.
            If bDisplayShowMsg Then
                Dim sMessage As String = "Do you really want remove the selected test case?"
                Dim sMessage2 As String = ""
                Dim enuImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Question
                Dim enuButtons As ShowMessage.ShowMsgButtons = ShowMessage.ShowMsgButtons.YesNo
                Dim enuDefaultButton As ShowMessage.ShowMsgDefaultButton = ShowMessage.ShowMsgDefaultButton.First
                Dim sButton1Text As String = "Remove test case"
                Dim sFormFontFamily As String = "Microsoft Sans Serif"
                Dim piFormFontSize As Integer = 8

                ' Only an explicit No keeps the test case.
                If ShowMessage.ShowMessage.ShowMsg(sMessage, sMessage2, enuImage, enuButtons, enuDefaultButton, sButton1Text, sFormFontFamily, piFormFontSize) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

            End If

            ' All three collections lose the same index so they stay parallel; the number column
            ' is then rebuilt so the numbers run without gaps.
            lstTestCases.RemoveAt(iItemNrToRemove)
            lbo_TestCase.Items.RemoveAt(iItemNrToRemove)
            'Delete the list and rebuild increasing the items number
            lbo_TestCaseNr.Items.RemoveAt(iItemNrToRemove)
            RenumberListBoxTestCaseNr()

            ' The number list box takes the scrollbar setting of lbo_TestCase; HorizontalExtent is
            ' given in pixels.
            lbo_TestCaseNr.HorizontalScrollbar = lbo_TestCase.HorizontalScrollbar
            lbo_TestCaseNr.HorizontalExtent = 60

        Else
            ' Shown when nothing is selected; no collection is changed.
            Dim sMessage As String = "No test case to be deleted selected."
            Dim enuImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Information
            Dim sButton1Text As String = "No test case selected"
            Dim sFormFontFamily As String = "Microsoft Sans Serif"
            Dim piFormFontSize As Integer = 8

            ShowMessage.ShowMessage.ShowMsg(sMessage, enuImage, sButton1Text, sFormFontFamily, piFormFontSize)
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected case one place up by removing it without confirmation and inserting the
    ''' saved text and object one index lower. With the selection at 2 the case moves to 1 and the
    ''' former case 1 to 2; index 0 cannot move up.
    ''' </summary>
    Private Sub btn_MoveTestCaseUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MoveTestCaseUp.Click

        Dim iSelectedIndex As Integer
        Dim sTestCaseTxt As String
        Dim tT As New clsTestCase

        If lbo_TestCase.SelectedIndex > -1 And lbo_TestCase.SelectedIndex - 1 >= 0 Then
            iSelectedIndex = lbo_TestCase.SelectedIndex
            sTestCaseTxt = CStr(lbo_TestCase.SelectedItem)

            ' The object is taken before removal, which would otherwise lose it.
            tT = lstTestCases(lbo_TestCase.SelectedIndex)
            RemoveTestCaseItemFromList(iSelectedIndex, False)
            lbo_TestCase.Items.Insert(iSelectedIndex - 1, sTestCaseTxt)
            lstTestCases.Insert(iSelectedIndex - 1, tT)

            RenumberListBoxTestCaseNr()

            ' Selecting the new position shows the moved case in the detail controls.
            lbo_TestCase.SelectedIndex = iSelectedIndex - 1
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the up move; the last entry cannot move down. With three entries, index 1 moves to
    ''' 2, while index 2 is refused.
    ''' </summary>
    Private Sub btn_MoveTestCaseDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MoveTestCaseDown.Click

        Dim iSelectedIndex As Integer
        Dim sTestCaseTxt As String
        Dim tT As New clsTestCase

        If lbo_TestCase.SelectedIndex > -1 And lbo_TestCase.SelectedIndex < lbo_TestCase.Items.Count - 1 Then
            iSelectedIndex = lbo_TestCase.SelectedIndex
            sTestCaseTxt = CStr(lbo_TestCase.SelectedItem)

            tT = lstTestCases(lbo_TestCase.SelectedIndex)
            RemoveTestCaseItemFromList(iSelectedIndex, False)
            lbo_TestCase.Items.Insert(iSelectedIndex + 1, sTestCaseTxt)
            lstTestCases.Insert(iSelectedIndex + 1, tT)

            RenumberListBoxTestCaseNr()

            lbo_TestCase.SelectedIndex = iSelectedIndex + 1
        End If

    End Sub

    ''' <summary>
    ''' With nothing selected the index is -1 and RemoveTestCaseItemFromList shows its message
    ''' instead.
    ''' </summary>
    Private Sub btn_RemoveTestCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoveTestCase.Click
        RemoveTestCaseItemFromList(lbo_TestCase.SelectedIndex, True)
    End Sub

    ''' <summary>
    ''' A group typed into cbo_Group becomes a list item once focus leaves the box.
    ''' </summary>
    Private Sub cbo_Group_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Group.Leave
        AddNewItemTo_cbo_Group(cbo_Group.Text)
    End Sub

    ''' <summary>
    ''' Adds a group name to the items and to the autocomplete source unless FindStringExact already
    ''' finds it; that search ignores case, so "power" is not added when "Power" exists.
    ''' </summary>
    Private Sub AddNewItemTo_cbo_Group(ByVal itemNameToCheck As String)
        Dim iPosition As Integer = -1
        'Add the new test case group to the group combobox, if already present add only if not already present
        iPosition = cbo_Group.FindStringExact(itemNameToCheck)
        If iPosition = -1 Then
            cbo_Group.Items.Add(itemNameToCheck)
            cbo_Group.AutoCompleteCustomSource.Add(itemNameToCheck)
        End If

    End Sub

    ''' <summary>
    ''' Shows only the fields the chosen mode uses and empties the hidden ones, so a saved test case
    ''' does not keep values from another mode. These writes fire the change handlers, so switching
    ''' mode marks the case and the file as changed.
    ''' </summary>
    Private Sub cbo_Mode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbo_Mode.SelectedIndexChanged
        Select Case cbo_Mode.SelectedIndex
            Case 0                  'A non automated Test Case
                'Hide control not used in the Test Case Status definition
                lbl_ExpectedValue.Visible = False
                tbo_ExpectedValue.Visible = False
                lbl_MeasuredValueUnit.Visible = False
                tbo_MeasuredValueUnit.Visible = False
                lbl_Tolerance.Visible = False
                tbo_Tolerance.Visible = False
                lbl_USINumber.Visible = False
                cbo_USINumber.Visible = False
                lbl_ModuleNumber.Visible = False
                cbo_ModuleNumber.Visible = False
                lbl_InterlockBitNumber.Visible = False
                tbo_InterlockBitNumber.Visible = False
                tbo_ExpectedValue.Text = ""
                tbo_MeasuredValueUnit.Text = ""
                tbo_Tolerance.Text = ""
                cbo_USINumber.SelectedIndex = -1
                cbo_ModuleNumber.SelectedIndex = -1
                tbo_InterlockBitNumber.Text = ""

            Case 1                  'Interlock Test Case
                'Hide control not used in the Test Case Status definition
                lbl_ExpectedValue.Visible = False
                tbo_ExpectedValue.Visible = False
                lbl_MeasuredValueUnit.Visible = False
                tbo_MeasuredValueUnit.Visible = False
                lbl_Tolerance.Visible = False
                tbo_Tolerance.Visible = False
                lbl_USINumber.Visible = True
                cbo_USINumber.Visible = True
                lbl_ModuleNumber.Visible = True
                cbo_ModuleNumber.Visible = True
                ' Interlock cases start on module 1, the same default the loader uses for a
                ' non-numeric module number.
                cbo_ModuleNumber.SelectedIndex = 1
                lbl_InterlockBitNumber.Visible = True
                tbo_InterlockBitNumber.Visible = True
                tbo_ExpectedValue.Text = ""
                tbo_MeasuredValueUnit.Text = ""
                tbo_Tolerance.Text = ""

            ' Measure cases use expected value, unit and tolerance only.
            Case 2                  'A measure Test Case
                'Show control used in the Test Case Status definition
                lbl_USINumber.Visible = False
                cbo_USINumber.Visible = False
                lbl_ModuleNumber.Visible = False
                cbo_ModuleNumber.Visible = False
                lbl_InterlockBitNumber.Visible = False
                tbo_InterlockBitNumber.Visible = False
                lbl_ExpectedValue.Visible = True
                tbo_ExpectedValue.Visible = True
                lbl_MeasuredValueUnit.Visible = True
                tbo_MeasuredValueUnit.Visible = True
                lbl_Tolerance.Visible = True
                tbo_Tolerance.Visible = True
                cbo_USINumber.SelectedIndex = -1
                cbo_ModuleNumber.SelectedIndex = -1
                tbo_InterlockBitNumber.Text = ""

            Case 3                  'Load Picture
                'Hide control not used in the Test Case Status definition
                lbl_ExpectedValue.Visible = False
                tbo_ExpectedValue.Visible = False
                lbl_MeasuredValueUnit.Visible = False
                tbo_MeasuredValueUnit.Visible = False
                lbl_Tolerance.Visible = False
                tbo_Tolerance.Visible = False
                lbl_USINumber.Visible = False
                cbo_USINumber.Visible = False
                lbl_ModuleNumber.Visible = False
                cbo_ModuleNumber.Visible = False
                lbl_InterlockBitNumber.Visible = False
                tbo_InterlockBitNumber.Visible = False
                tbo_ExpectedValue.Text = ""
                tbo_MeasuredValueUnit.Text = ""
                tbo_Tolerance.Text = ""
                cbo_USINumber.SelectedIndex = -1
                cbo_ModuleNumber.SelectedIndex = -1
                tbo_InterlockBitNumber.Text = ""

            ' With no mode selected every field is shown.
            Case Else
                'Return to default setting
                lbl_ExpectedValue.Visible = True
                tbo_ExpectedValue.Visible = True
                lbl_MeasuredValueUnit.Visible = True
                tbo_MeasuredValueUnit.Visible = True
                lbl_Tolerance.Visible = True
                tbo_Tolerance.Visible = True
                lbl_USINumber.Visible = True
                cbo_USINumber.Visible = True
                lbl_ModuleNumber.Visible = True
                cbo_ModuleNumber.Visible = True
                lbl_InterlockBitNumber.Visible = True
                tbo_InterlockBitNumber.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Builds a test case from the detail controls, appends it to both list boxes and lstTestCases,
    ''' then selects it. The object is added to the list before the row is selected, because the
    ''' selection handler reads the case at that index; btn_SaveChanges is hidden first so that
    ''' handler does not prompt.
    ''' </summary>
    Private Sub btn_AddTestCase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_AddTestCase.Click
        Dim clstc As New clsTestCase
        Dim sGroup As String = "Not assigned to any Group"
        Dim sTitle As String = "No Title given"

        'The Test Case Detail "Group" can be empty but if present it has to be unique (otherwise misbehave)
        'If the Test Case Group is empty assign a default
        'Check if the Group Name is present and if not add it
        If cbo_Group.SelectedItem IsNot Nothing Then
            ' Only a selected item counts; text typed but not selected is not used here.
            sGroup = cbo_Group.SelectedItem.ToString
        Else
            ' Registers the default group so it can be selected later.
            AddNewItemTo_cbo_Group(sGroup)
        End If

        'The Test Case Detail "Title" can be empty but if present it has to be unique (otherwise misbehave)
        'If the Test Case Title is empty assign a default
        If tbo_Title.Text <> String.Empty Then sTitle = tbo_Title.Text

        'Load or re-Load all the Test Case Details in the clsTestCase class structure
        clstc.TestCaseDetails.sGroup = sGroup
        clstc.TestCaseDetails.sTitle = sTitle
        clstc.TestCaseDetails.sDescription = tbo_Description.Text
        clstc.TestCaseDetails.sRequirement = CStr(cbo_Requirement.SelectedItem)
        clstc.TestCaseDetails.sMode = CStr(cbo_Mode.SelectedItem)
        ' Empty when no USI number is selected, as in Manual, Measure or LoadPicture mode.
        If cbo_USINumber.SelectedIndex < 0 Then
            clstc.TestCaseDetails.sUSINr = ""
        Else
            clstc.TestCaseDetails.sUSINr = cbo_USINumber.SelectedItem.ToString
        End If
        If cbo_ModuleNumber.SelectedIndex < 0 Then
            clstc.TestCaseDetails.sModuleNr = ""
        Else
            clstc.TestCaseDetails.sModuleNr = cbo_ModuleNumber.SelectedItem.ToString
        End If
        clstc.TestCaseDetails.sInterlockbit = tbo_InterlockBitNumber.Text
        clstc.TestCaseDetails.sExpectedValue = tbo_ExpectedValue.Text
        clstc.TestCaseDetails.sMeasuredValueUnit = tbo_MeasuredValueUnit.Text
        clstc.TestCaseDetails.sTolerance = tbo_Tolerance.Text

        'Add the new test case to the list and populate the two list boxes
        lbo_TestCase.Items.Add(sGroup & "/" & sTitle)
        ' The new number is the last index, e.g. the fourth entry gets 3.
        lbo_TestCaseNr.Items.Add(lbo_TestCase.Items.Count - 1)

        'Add the test case to the test case list
        lstTestCases.Add(clstc)

        'Hide the SaveChanges button
        btn_SaveChanges.Visible = False

        'Select the added item and preview it
        lbo_TestCase.SelectedIndex = lbo_TestCase.Items.Count - 1

        'Adapt the Horizontal scrollbar of the two list boxes
        lbo_TestCaseNr.HorizontalScrollbar = lbo_TestCase.HorizontalScrollbar
        ' Same extent as after a removal, so both list boxes scroll alike.
        lbo_TestCaseNr.HorizontalExtent = 60
    End Sub

    ''' <summary>
    ''' Shows btn_SaveChanges on any detail edit once the form is loaded. A selected index is always
    ''' below the item count and -1 also passes, so edits to a preview not yet added show it too;
    ''' btn_SaveChanges_Click handles that case.
    ''' </summary>
    Private Sub VisibleInvisibleSaveChangesButton(ByVal sender As Object, ByVal e As EventArgs) _
        Handles tbo_Description.TextChanged, tbo_Title.TextChanged, cbo_Mode.SelectedIndexChanged, cbo_Requirement.SelectedIndexChanged, tbo_InterlockBitNumber.TextChanged _
              , tbo_ExpectedValue.TextChanged, tbo_MeasuredValueUnit.TextChanged, tbo_Tolerance.TextChanged, cbo_Group.SelectedIndexChanged, cbo_ModuleNumber.SelectedIndexChanged _
              , cbo_USINumber.SelectedIndexChanged

        If bFormLoaded Then
            If lbo_TestCase.SelectedIndex < lbo_TestCase.Items.Count Then
                btn_SaveChanges.Visible = True
            Else
                btn_SaveChanges.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the detail controls into the selected test case; with no selection the user is told
    ''' to add the case first.
    ''' </summary>
    Private Sub btn_SaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveChanges.Click
        'Display the ShowMSG message and exit the sub if no test case is selected in lbo_TestCase
        If lbo_TestCase.SelectedIndex < 0 Then
            Dim sMessage As String = "No entry is selected in the test case list. Please add this test case to the list first by pressing ""Add"" before saving the changes."
            Dim sMessage2 As String = ""
            Dim enuImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Information
            Dim enuButtons As ShowMessage.ShowMsgButtons = ShowMessage.ShowMsgButtons.OK
            Dim enuDefaultButton As ShowMessage.ShowMsgDefaultButton = ShowMessage.ShowMsgDefaultButton.Third
            Dim sButton1Text As String = "Add test case to test case list"
            Dim sFormFontFamily As String = "Microsoft Sans Serif"
            Dim piFormFontSize As Integer = 8

            ShowMessage.ShowMessage.ShowMsg(sMessage, sMessage2, enuImage, enuButtons, enuDefaultButton, sButton1Text, sFormFontFamily, piFormFontSize)
            Exit Sub
        End If

        ' -1 tells btn_SaveChanges_DoWork to use the current selection.
        btn_SaveChanges_DoWork(-1)
    End Sub

    ''' <summary>
    ''' Replaces lstTestCases(index) with a new object built from the detail controls and updates
    ''' that row's Group/Title text. A non-negative argument names the target, as when
    ''' lbo_TestCase_SelectedIndexChanged saves the case shown before; -1 means the current
    ''' selection.
    ''' </summary>
    Private Sub btn_SaveChanges_DoWork(ByVal iSelectedIndex As Integer)
        Dim clstc As New clsTestCase                     'Class "constructor"
        Dim iIndex As Integer
        ' Unlike btn_AddTestCase_Click, this default group is not added to cbo_Group.
        Dim sGroup As String = "Not assigned to any Group"
        Dim sTitle As String = "No Title given"

        'Check the selection procedure to modify the selected test case or the (eventually) temporary added one
        If iSelectedIndex >= 0 Then
            iIndex = iSelectedIndex
        Else
            iIndex = lbo_TestCase.SelectedIndex
        End If

        'The Test Case Detail "Group" can be empty but if present it has to be unique (otherwise misbehave)
        If cbo_Group.SelectedItem IsNot Nothing Then sGroup = cbo_Group.SelectedItem.ToString

        'The Test Case Detail "Title" can be empty but if present it has to be unique (otherwise misbehave)
        'If the Test Case Title is empty assign a default
        If tbo_Title.Text <> String.Empty Then sTitle = tbo_Title.Text

        'Load or re-Load all the Test Case Details in the clsTestCase class structure
        clstc.TestCaseDetails.sGroup = sGroup
        clstc.TestCaseDetails.sTitle = sTitle

        clstc.TestCaseDetails.sDescription = tbo_Description.Text
        clstc.TestCaseDetails.sRequirement = CStr(cbo_Requirement.SelectedItem)
        clstc.TestCaseDetails.sMode = CStr(cbo_Mode.SelectedItem)
        If cbo_USINumber.SelectedIndex < 0 Then
            clstc.TestCaseDetails.sUSINr = String.Empty
        Else
            clstc.TestCaseDetails.sUSINr = cbo_USINumber.SelectedItem.ToString
        End If
        If cbo_ModuleNumber.SelectedIndex < 0 Then
            clstc.TestCaseDetails.sModuleNr = String.Empty
        Else
            clstc.TestCaseDetails.sModuleNr = cbo_ModuleNumber.SelectedItem.ToString
        End If
        clstc.TestCaseDetails.sInterlockbit = tbo_InterlockBitNumber.Text
        clstc.TestCaseDetails.sExpectedValue = tbo_ExpectedValue.Text
        clstc.TestCaseDetails.sMeasuredValueUnit = tbo_MeasuredValueUnit.Text
        clstc.TestCaseDetails.sTolerance = tbo_Tolerance.Text

        ' The whole object is replaced, so any field not set above takes the value a new
        ' clsTestCase has.
        lstTestCases(iIndex) = clstc

        'Hide the SaveChanges button
        btn_SaveChanges.Visible = False

        'Reflect the eventually changed data in the list box
        lbo_TestCase.Items(iIndex) = lstTestCases(iIndex).TestCaseDetails.sGroup & "/" & lstTestCases(iIndex).TestCaseDetails.sTitle

    End Sub

#End Region

#Region "Form Events"
    ''' <summary>
    ''' Raised with False when the editor is shown and with True when a user close goes ahead; the
    ''' Boolean is the first argument of MyGenericEventArgs.
    ''' </summary>
    Friend Event evt_frmXTSTEditor_To_frmMain_EnableDisableSaveButtons(ByVal sender As Object, ByVal e As MyGenericEventArgs)

#End Region

#Region "Handles"
    ''' <summary>
    ''' Set only while LoadXTSTFile_Function runs, so the closed handler is connected to the
    ''' progress bar of the current load.
    ''' </summary>
    Private WithEvents frm_ProgressBar_evts As frm_ProgressBar

#End Region
End Class
End Namespace
