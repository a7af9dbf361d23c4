' Runs an acceptance test as a Windows form that walks through the shared test-case list in
' clsAcceptanceTest one case at a time. PrepareNextTestCase picks the first untested case, or else
' the first postponed case without its passed bit, copies it into TestCase and sets up the
' controls for that case's mode. The radio-button handlers feed RespondToUserInput, which sets
' status bits and calls SaveTestResultAndMaybePrepareNextTestCase to store the case, rewrite the
' .xrep report and move on. Interlock cases are driven instead by a 300 ms timer state machine
' that polls one interlock bit through ReadOneInterlockBit and sends NOP and RESET commands until
' the bit has been triggered and cleared. When no case is left, or a module test records a
' failure, the form offers an .xpc7 save, a PDF report and, for module tests, QR labels, then
' closes itself without the quit prompt.
#Region "Option+Imports"
Option Explicit On
Option Infer Off

Imports System.IO.Path
Imports ShowMessage
#End Region

Namespace Power_Config_Advanced
Partial Friend Class frm_AcceptanceTest
#Region "Enums"
    ''' <summary>
    ''' <para>Defines the test case states.</para>
    ''' </summary>
    Public Enum enum_TestStates
        '!!!!!!! Becareful, the enum_TestStates have to be identical to the frm_IntlkTest.vb & frm_IntlkPortTest.vb & frm_PanelBoard.vb enum_TestStates!!!!!!!
        cIdle = 0 'public/not-public
        cStartTest = 1
        cTestedInterlockOK = 2
        cTriggerInterlock = 3 'not-public
        cRestoreInterlock = 4
        cInterlockSaved = 5
        cWaitingForResponse = 6
        cSaveResults = 7
        cEndTest = 8 'public/not-public
        cDone = 9 'public/not-public
        cWaitUntilInterlocktestIsDone = 10
    End Enum
    ''' <summary>
    ''' <para>Defines the interlock status.</para>
    ''' </summary>
    Public Enum enum_InterlockStatus
        ''' <summary>
        ''' Values 1 and 2 are independent bits that ReadOneInterlockBit ORs together, so a reading
        ''' of 3 means pending and memorized at once. Values 4 and 8 are returned on their own and
        ''' are never combined with the other bits, which lets the Select Case statements in the
        ''' timer match each possible reading exactly.
        ''' </summary>
        cNoInterlock = 0
        cPending = 1
        cMemorized = 2
        cWaitingForFSP004Data = 4
        cError = 8
    End Enum
    ''' <summary>
    ''' <para>Defines the interlock states, to perform the interlock test.</para>
    ''' </summary>
    Public Enum enum_InterlockTestStates
        ''' <summary>
        ''' The timer state machine normally moves cIdle, cStartTest, cTriggerInterlock,
        ''' cInterlockDetected, cDone. States 5 to 7 form a reset detour (NOP, RESET, NOP) that
        ''' afterwards returns to the state saved in iInterlockTestNextState.
        ''' </summary>
        cIdle = 0    'public
        cStartTest = 1    'public
        cTriggerInterlock = 2    'public
        cInterlockDetected = 3    'not-public
        cClearInterlock = 4    'not-public
        cSendCommandFirstNOP = 5    'not-public
        cSendCommandRESET = 6    'not-public
        cSendCommandSecondNOP = 7    'not-public
        cDone = 8    'public/not-public
    End Enum
#End Region
#Region "Global Constants"
#End Region
#Region "Global Variable"
    ''' <summary>
    ''' Working copy of the case being shown. CopyTestCaseToTemp fills it from the shared list, the
    ''' handlers change its status and details, and SaveTestResultAndMaybePrepareNextTestCase writes
    ''' it back at clsAcceptanceTest.iCurrentTestCase.
    ''' </summary>
    Private TestCase As New clsTestCase
#End Region
#Region "General Variable - Events Stuffs"
    ''' <summary>
    ''' The form does not save the .xpc7 file itself; SaveXPC7File raises this event and leaves the
    ''' saving to whatever handler the main form has attached.
    ''' </summary>
    Friend Event evt_frmAcceptanceTest_To_frmMain_SaveXPC7As(ByVal sender As Object, ByVal e As MyGenericEventArgs)
#End Region
#Region "Project Wide Variable"
    ''' <summary>
    ''' True when the procedure is "Module". A module test hides Skip and Postponed, treats every
    ''' case as mandatory and ends at the first failed case.
    ''' </summary>
    Dim bModuleTest As Boolean

#End Region
#Region "Subs"
    ''' <summary>
    ''' Picture chosen for the current case. It is cleared when a case is prepared or fails, set
    ''' only when a valid image is picked, and copied into the case details on every save.
    ''' </summary>
    Private sPictureFileNameAndPath As String = String.Empty
#Region "LoadThisForm"
    ''' <summary>
    ''' <para>This Sub is the first Sub launched when this form is loaded.</para>
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load order matters: the list box must be filled and bModuleTest set before
        ' PrepareNextTestCase reads them to lay out the first case.
        ToolTip()
        LoadAcceptanceTestCasesIntoListBox()
        rdo_Skip.BackColor = System.Drawing.Color.LightGray
        rdo_Failed.BackColor = System.Drawing.Color.LightGray
        rdo_OK_Check.BackColor = System.Drawing.Color.LightGray
        rdo_Postponed.BackColor = System.Drawing.Color.LightGray
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 0, True)
        ' The procedure string is read once here. SaveTestResultAndMaybePrepareNextTestCase and
        ' AllTestCasesDone compare clsAcceptanceTest.sProcedure directly instead of using this
        ' flag.
        If clsAcceptanceTest.sProcedure = "Module" Then
            bModuleTest = True
        Else
            bModuleTest = False
        End If
        'If there are some PostPoned test cases that had a Failed and now you decide to test them again
        'then the passed bit must be removed,
        'because the state is a summary of all states bits inside that TestCase.
        RemoveStatusPassedFromAllPostPonedTestCases()
        ' If no case is left, this call already reaches AllTestCasesDone, which closes the form
        ' while Load is still running.
        PrepareNextTestCase()
        bFormLoaded = False
    End Sub
    ''' <summary>
    ''' <para>Sets up the tooltips for the most important objects.</para>
    ''' </summary>
    ''' <remarks>
    ''' Last changes: 07.04.2022
    ''' </remarks>
    Private Sub ToolTip()
        ' The colours named in this tooltip match the fills chosen in lbo_TestCases_DrawItem. The
        ' current case is drawn light grey, and postponed cases are drawn white.
        ttp_AcceptanceTest.SetToolTip(lbo_TestCases, _
        "Read only test case list." & ControlChars.NewLine & _
        "When the test case background color is white, the test case is not yet executed," & ControlChars.NewLine & _
        "when it is green it is succesfully executed," & ControlChars.NewLine & _
        "when it is red it is failed," & ControlChars.NewLine & _
        "when it is yellow it is skipped")
        ttp_AcceptanceTest.SetToolTip(lbl_Group, "Test case group name (Read only)")
        ttp_AcceptanceTest.SetToolTip(lbl_Title, "Test case name (Read only)")
        ttp_AcceptanceTest.SetToolTip(lbl_Status, "Test case status (Read only)")
        ttp_AcceptanceTest.SetToolTip(tbo_Description, "Test case description (Read only)")
        ttp_AcceptanceTest.SetToolTip(tbo_Comments, "Add here your comments if necessary.")
        ttp_AcceptanceTest.SetToolTip(rdo_Skip, "Only the ""Optional"" test cases can be skipped.")
    End Sub
#End Region

    ''' <summary>
    ''' Set just before Me.Close when the test has ended, so that FormClosing skips the quit
    ''' question but still clears the shared test state.
    ''' </summary>
    Private bCloseWithoutAnyQuestionsBecauseAcceptanceTestIsDone As Boolean = False
    Private bFormLoaded As Boolean = False
    ''' <summary>
    ''' Lets the code that closes this form learn whether the user refused to quit. It is reset at
    ''' the start of every FormClosing and set only on the cancel path.
    ''' </summary>
    Friend Friend_bCloseCanceled As Boolean = False
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Friend_bCloseCanceled = False
        Select Case e.CloseReason

            ' Application exit, Task Manager and Windows shutdown fall through with no action, so
            ' the shared test state and file paths are left as they are.
            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                ' When the test is still running, the user is asked to confirm. The wording
                ' differs because a power-converter test can be resumed from the .xrep file, while
                ' a module test must be restarted.
                If bCloseWithoutAnyQuestionsBecauseAcceptanceTestIsDone = False Then
                    Dim iResult As DialogResult
                    If bModuleTest = False Then
                        iResult = ShowMessage.ShowMessage.ShowMsg("Are you sure you want to quit the Power Converter Acceptance Test?" & ControlChars.NewLine & _
                                  "The previously performed test points are saved," & ControlChars.NewLine & _
                                  "the test can be continued later by loading the file:" & ControlChars.NewLine & _
                                  ProjectWideVariables.sXREPFile_PathAndName, _
                                  "Click YES to quit anyway" & ControlChars.NewLine & "Click NO to abort", _
                                  ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3, _
                                  "Quit Power Converter Acceptance Test", "Microsoft Sans Serif", 8)
                    Else
                        iResult = ShowMessage.ShowMessage.ShowMsg("Are you sure you want to quit the Module Acceptance Test?" & ControlChars.NewLine & _
                                  "The previously performed test points will be lost." & ControlChars.NewLine & _
                                  "You have to start the test again.", _
                                  "Click YES to quit anyway" & ControlChars.NewLine & "Click NO to abort", _
                                  ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3, _
                                  "Quit Module Acceptance Test", "Microsoft Sans Serif", 8)
                    End If
                    ' Any answer other than Yes, including closing the message box, cancels the
                    ' close.
                    If iResult <> DialogResult.Yes Then
                        GoTo CancelClosing
                    End If
                End If
                ' Clears the shared test data and all three path variables, so the next acceptance
                ' test starts without a leftover report or test file name.
                clsAcceptanceTest.ClearAllMember()
                ProjectWideVariables.sXREPFile_PathAndName = String.Empty
                ProjectWideVariables.sXTSTFile_PathAndName = String.Empty
                ProjectWideVariables.sPowerConverterTest_Path = String.Empty
                bFormLoaded = False
                ' Needed because the CancelClosing label sits inside the same Case. Without Exit
                ' Select, a confirmed close would run on into e.Cancel = True and stay open.
                Exit Select
' Reached only through GoTo after the user declines to quit.
CancelClosing:
                e.Cancel = True
                Friend_bCloseCanceled = True

            Case CloseReason.WindowsShutDown

        End Select
    End Sub
    ''' <summary>
    ''' <para>Load ALL the acceptance test cases into the corresponding listbox.</para>
    ''' </summary>
    ''' <remarks>
    ''' Last changes: 20.09.2022
    ''' </remarks>
    Private Sub LoadAcceptanceTestCasesIntoListBox()
        ' Each entry is "index group/title", for example "3 Power/Startup". lbo_TestCases_DrawItem
        ' paints the same text, so these strings mostly give the list box its item count and
        ' selection.
        Dim iCounter As Integer
        lbo_TestCases.Items.Clear()
        For iCounter = 0 To clsAcceptanceTest.lstTestCases.Count - 1
            lbo_TestCases.Items.Add(iCounter.ToString & " " & _
                                    clsAcceptanceTest.lstTestCases.Item(iCounter).TestCaseDetails.sGroup & "/" & _
                                    clsAcceptanceTest.lstTestCases.Item(iCounter).TestCaseDetails.sTitle)
        Next iCounter
    End Sub
    ''' <summary>
    ''' <para>Draws a test case entry with the background color of its status.</para>
    ''' </summary>
    ''' <remarks>
    ''' Last changes: 02.10.2022
    ''' </remarks>
    Private Sub lbo_TestCases_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lbo_TestCases.DrawItem
        Dim textBrush As System.Drawing.Brush = Brushes.Black
        Dim colorFill As Drawing.Color = Drawing.Color.Empty
        ' Index -1 can arrive when the list has no item to draw; nothing is painted then.
        If e.Index > -1 Then
            ' The current case is highlighted grey whatever its status bits are.
            If e.Index = clsAcceptanceTest.iCurrentTestCase Then
                colorFill = Drawing.Color.LightGray
            Else
                ' Untested cases (status 0) and every postponed case are white. A postponed case
                ' that still carries cPassed is white too, so a postponed case never shows green.
                If clsAcceptanceTest.lstTestCases.Item(e.Index).iStatus = 0 Or (clsAcceptanceTest.lstTestCases.Item(e.Index).iStatus And TestCaseStates.cPostponed) <> 0 Then
                    colorFill = Drawing.Color.White
                Else
                    ' Passed is the summary bit. The bits below it decide which colour the passed
                    ' case gets.
                    If (clsAcceptanceTest.lstTestCases.Item(e.Index).iStatus And TestCaseStates.cPassed) Then
                        'Overall passed (can be due to postponded test case passed or just passed).
                        If (clsAcceptanceTest.lstTestCases.Item(e.Index).iStatus And TestCaseStates.cPictureRequired) Then
                            If (clsAcceptanceTest.lstTestCases.Item(e.Index).iStatus And TestCaseStates.cPictureSelected) Then
                                colorFill = ProjectWideConstants.cColorLightGreen
                            Else
                                colorFill = ProjectWideConstants.cColorLightCoral
                            End If
                        Else
                            ' Checked in this order: a case flagged cPassed Or cSkipped gets
                            ' strong yellow, and one flagged cPassed Or cFailed gets coral.
                            If (clsAcceptanceTest.lstTestCases.Item(e.Index).iStatus And TestCaseStates.cSuccessful) Then
                                colorFill = ProjectWideConstants.cColorLightGreen
                            ElseIf (clsAcceptanceTest.lstTestCases.Item(e.Index).iStatus And TestCaseStates.cFailed) Then
                                colorFill = ProjectWideConstants.cColorLightCoral
                            ElseIf (clsAcceptanceTest.lstTestCases.Item(e.Index).iStatus And TestCaseStates.cSkipped) Then
                                colorFill = ProjectWideConstants.cColorLightStrongYellow
                            End If
                        End If
                    Else
                        ' A non-zero status without cPassed is drawn coral. An example is
                        ' cPictureRequired alone, left after the picture dialog was cancelled on
                        ' an untested case.
                        colorFill = ProjectWideConstants.cColorLightCoral
                    End If
                End If
            End If
            ' A passed case that has none of Successful, Failed or Skipped leaves colorFill empty,
            ' and its background is not repainted.
            If Not colorFill.IsEmpty Then
                Using brushFill As New SolidBrush(colorFill)
                    e.Graphics.FillRectangle(brushFill, e.Bounds)
                End Using
            End If
            ' The text is drawn in black at the top-left of the item bounds, whatever the
            ' selection state is.
            e.Graphics.DrawString(e.Index.ToString & " " & _
                                  clsAcceptanceTest.lstTestCases.Item(e.Index).TestCaseDetails.sGroup & "/" & _
                                  clsAcceptanceTest.lstTestCases.Item(e.Index).TestCaseDetails.sTitle, _
                                  e.Font, textBrush, e.Bounds.X, e.Bounds.Y)
        End If
    End Sub

    ''' <summary>
    ''' Each result radio button follows the same pattern: being checked colours it and hands over
    ''' to RespondToUserInput. When code unchecks it later, the event fires again and only restores
    ''' the grey.
    ''' </summary>
    Private Sub rdo_OK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo_OK_Check.CheckedChanged
        If rdo_OK_Check.Checked = True Then
            rdo_OK_Check.BackColor = ProjectWideConstants.cColorLightGreen
            RespondToUserInput()
        Else
            rdo_OK_Check.BackColor = ProjectWideConstants.cColorBackGray
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as rdo_OK_CheckedChanged. RespondToUserInput requires a comment before a
    ''' failure is stored.
    ''' </summary>
    Private Sub rdo_Failed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo_Failed.CheckedChanged
        If rdo_Failed.Checked = True Then
            rdo_Failed.BackColor = ProjectWideConstants.cColorLightCoral
            RespondToUserInput()
        Else
            rdo_Failed.BackColor = ProjectWideConstants.cColorBackGray
        End If
    End Sub

    ''' <summary>
    ''' Same pattern. The Postponed button is hidden in module tests, so this handler fires only in
    ''' the other procedure.
    ''' </summary>
    Private Sub rdo_Postponed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdo_Postponed.CheckedChanged
        If rdo_Postponed.Checked = True Then
            rdo_Postponed.BackColor = ProjectWideConstants.cColorLightYellow
            RespondToUserInput()
        Else
            rdo_Postponed.BackColor = ProjectWideConstants.cColorBackGray
        End If
    End Sub

    ''' <summary>
    ''' Same pattern. Skip is visible only for cases that are not "Must" outside module tests.
    ''' </summary>
    Private Sub rdo_Skip_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdo_Skip.CheckedChanged
        If rdo_Skip.Checked = True Then
            rdo_Skip.BackColor = ProjectWideConstants.cColorLightYellow
            RespondToUserInput()
        Else
            rdo_Skip.BackColor = ProjectWideConstants.cColorBackGray
        End If
    End Sub
    ''' <summary>
    ''' <para>Looks for the next not yet tested or postponed test case and shows it.</para>
    ''' </summary>
    ''' <remarks>
    ''' Last changes: 20.09.2022
    ''' </remarks>
    Private Sub PrepareNextTestCase()
        ' Counts postponed cases for the offer to re-run them once nothing else is open.
        Dim iPostponedTestCases As Integer
        ' The call also sets clsAcceptanceTest.iCurrentTestCase, to -1 when it returns False.
        If CopyTestCaseToTemp(TestCase) = False Then
            'No not tested or postponed test case is left.
            'Offer to call up the postponed test cases again.
            iPostponedTestCases = NumberOfPostponedTestCase()
            ' The count includes postponed cases that already carry cPassed. Example: with 2 such
            ' cases and no untested case, the user is asked about 2 cases.
            If iPostponedTestCases > 0 Then
                If ShowMessage.ShowMessage.ShowMsg("A total of " & iPostponedTestCases.ToString & " test case(s) (is) are still marked as postponded." & ControlChars.NewLine & _
                                                   "Should (this) these test case(s) be called up again?", _
                                                   "Click YES if you want to do this" & ControlChars.NewLine & "Click NO if don't want to do this", _
                                                   ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3, _
                                                   "Postponded test case(s)", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
                    ' Stripping cPassed makes these cases visible to FindFirstPostponedTestCase
                    ' again, so the second copy attempt can find one.
                    RemoveStatusPassedFromAllPostPonedTestCases()
                    If CopyTestCaseToTemp(TestCase) = True Then GoTo PrepareTestCase
                    ' Only shown when the second copy attempt fails. Execution then falls through
                    ' to AllTestCasesDone like the decline path.
                    ShowMessage.ShowMessage.ShowMsg("A restart of the postponed test cases was not possible." & ControlChars.NewLine & _
                                                    "Please start from scatch by reloading the .xrep file.", _
                                                    ShowMsgImage.Info, "Restart not possible", "Microsoft Sans Serif", 8)
                End If
            End If
            ' Reached when nothing is left, when the user declines the re-run, or when no
            ' postponed case exists.
            AllTestCasesDone()
            Exit Sub
        End If
PrepareTestCase:
        ' Per-case reset. The measure-only labels are hidden here and shown again only by the
        ' "Measure" branch below.
        sPictureFileNameAndPath = String.Empty
        lbl_ExpectedValueDesc.Visible = False
        lbl_MeasuredValueDesc.Visible = False
        lbl_ToleranceDesc.Visible = False
        'clsAcceptanceTest.iCurrentTestCase: index to the test case, not yet evaluated.
        lbl_TestCaseNr.Text = clsAcceptanceTest.iCurrentTestCase.ToString
        lbl_Group.Text = TestCase.TestCaseDetails.sGroup
        lbl_Title.Text = TestCase.TestCaseDetails.sTitle
        ' Status 0 is the "not tested" marker that FindFirstNotTestedTestCase looks for.
        If (TestCase.iStatus = 0) Then
            lbl_Status.Text = "Not tested"
        Else
            If (TestCase.iStatus And TestCaseStates.cPassed) Then lbl_Status.Text = "Passed"
            If (TestCase.iStatus And TestCaseStates.cSuccessful) Then lbl_Status.Text = " Successfully"
            If (TestCase.iStatus And TestCaseStates.cFailed) Then lbl_Status.Text = " and Failed"
            If (TestCase.iStatus And TestCaseStates.cPostponed) Then lbl_Status.Text = "Postponed"
            If (TestCase.iStatus And TestCaseStates.cSkipped) Then lbl_Status.Text = " and Skipped"
            If (TestCase.iStatus And TestCaseStates.cPictureRequired) Then lbl_Status.Text &= " and Picture required"
            If (TestCase.iStatus And TestCaseStates.cPictureSelected) Then lbl_Status.Text &= " and Picture selected"
        End If
        ' The raw status in hexadecimal with an "h" suffix. For example, a status of 42 is shown
        ' as "2Ah".
        lbl_Status_Raw.Text = TestCase.iStatus.ToString("X") & "h"
        lbl_Mode.Text = TestCase.TestCaseDetails.sMode
        lbl_Requirement.Text = TestCase.TestCaseDetails.sRequirement
        ' In a module test, any requirement other than "Must" is flagged yellow, because Skip is
        ' hidden for every case there.
        If bModuleTest = True And TestCase.TestCaseDetails.sRequirement <> "Must" Then
            lbl_Requirement.Text &= " - All test cases are mandatory, due to module test."
            lbl_Requirement.BackColor = ProjectWideConstants.cColorLightYellow
        Else
            lbl_Requirement.BackColor = lbl_Mode.BackColor
        End If
        tbo_Description.Visible = True
        tbo_Description.Font = New Font("Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        tbo_Description.Text = TestCase.TestCaseDetails.sDescription
        lbl_ExpectedValue.Visible = False
        lbl_ExpectedValue.Text = TestCase.TestCaseDetails.sExpectedValue
        lbl_ExpectedValueUnit.Visible = False
        ' The unit labels get a fixed RGB background and no border again for each case, in case a
        ' previous case changed them.
        lbl_ExpectedValueUnit.BackColor = Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        lbl_ExpectedValueUnit.BorderStyle = BorderStyle.None
        lbl_ExpectedValueUnit.Text = TestCase.TestCaseDetails.sMeasuredValueUnit
        lbl_Tolerance.Visible = False
        lbl_Tolerance.Text = TestCase.TestCaseDetails.sTolerance
        tbo_MeasuredValue.Visible = False
        ' Prefilled from the stored value, so a postponed case shows what was entered before.
        ' SaveTestResultAndMaybePrepareNextTestCase copies this box back for every mode.
        tbo_MeasuredValue.Text = TestCase.TestCaseDetails.sMeasuredValue
        lbl_MeasuredValueUnit.Visible = False
        lbl_MeasuredValueUnit.BackColor = Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        lbl_MeasuredValueUnit.BorderStyle = BorderStyle.None
        lbl_MeasuredValueUnit.Text = TestCase.TestCaseDetails.sMeasuredValueUnit
        tbo_Comments.Visible = True
        tbo_Comments.Text = TestCase.TestCaseDetails.sComments
        gbo_TestResultsRDOs.Visible = True
        gbo_TestResultsRDOs.Visible = True
        ' Skip is offered only outside module tests and only for cases whose requirement is not
        ' "Must"; the "Interlock" branch hides it again.
        If bModuleTest = True Then
            rdo_Skip.Visible = False
        Else
            If TestCase.TestCaseDetails.sRequirement = "Must" Then
                rdo_Skip.Visible = False
            Else
                rdo_Skip.Visible = True
            End If
        End If
        rdo_OK_Check.Visible = True
        rdo_OK_Check.Font = New Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular)
        rdo_OK_Check.Text = "OK"
        rdo_Failed.Visible = True
        ' Postponing is not possible in a module test.
        rdo_Postponed.Visible = Not bModuleTest
        ' The mode string from the test file decides which controls are shown and how
        ' RespondToUserInput handles OK.
        Select Case TestCase.TestCaseDetails.sMode
            Case "Manual"
                lbl_UserInfo.Text = "This TestCase has to be done manually."
                lbl_UserInfo.BackColor = lbl_Requirement.BackColor
            Case "LoadPicture"
                lbl_UserInfo.Text = "A picture must be loaded."
                lbl_UserInfo.BackColor = lbl_Requirement.BackColor
            Case "Measure"
                tbo_Description.Font = New Font("Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
                lbl_ExpectedValueDesc.Visible = True
                lbl_ExpectedValue.Visible = True
                lbl_ExpectedValueUnit.Visible = True
                lbl_MeasuredValueDesc.Visible = True
                tbo_MeasuredValue.Visible = True
                tbo_MeasuredValue.Enabled = True
                tbo_MeasuredValue.ReadOnly = False
                tbo_MeasuredValue.BackColor = ProjectWideConstants.cColorLightYellow
                ' Focus goes to the value box so the measurement can be typed at once.
                tbo_MeasuredValue.Focus()
                lbl_MeasuredValueUnit.Visible = True
                lbl_ToleranceDesc.Visible = True
                lbl_Tolerance.Visible = True
                lbl_UserInfo.Text = "A measurement must be carried out."
                lbl_UserInfo.BackColor = lbl_Requirement.BackColor
            ' Interlock cases get a larger description font, no comment box, and an OK button
            ' relabelled "Start Test" that the timer watches.
            Case "Interlock"
                tbo_Description.Font = New Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular)
                tbo_Comments.Visible = False
                gbo_TestResultsRDOs.Visible = True
                rdo_OK_Check.Visible = True
                rdo_OK_Check.Font = New Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
                rdo_OK_Check.Text = "Start Test"
                If bModuleTest = True Then
                    rdo_Failed.Visible = True
                End If
                rdo_Skip.Visible = False
                ' The state machine restarts from idle for every interlock case before the timer
                ' is enabled.
                iInterlockTestState = enum_InterlockTestStates.cIdle
                Timer300ms.Enabled = True
                ' Setting Checked fires rdo_OK_CheckedChanged. RespondToUserInput returns at once
                ' for "Interlock", and the next timer tick sees the checked button and starts the
                ' test without a click.
                If chk_AutomaticallySwitchToTheNextInterlockBitDuringTheInterlockTest.Checked = True Then
                    rdo_OK_Check.Checked = True
                End If
            ' Unknown mode: Failed is hidden and a warning is shown. OK matches no branch in
            ' RespondToUserInput for such a mode, so only Skip or Postponed, where visible, can
            ' store a result.
            Case Else
                tbo_Description.Font = New Font("Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
                tbo_Comments.Visible = False
                lbl_ExpectedValueDesc.Visible = False
                lbl_ExpectedValue.Visible = False
                lbl_ExpectedValueUnit.Visible = False
                lbl_ToleranceDesc.Visible = False
                lbl_Tolerance.Visible = False
                lbl_MeasuredValueDesc.Visible = False
                tbo_MeasuredValue.Visible = False
                lbl_MeasuredValueUnit.Visible = False
                gbo_TestResultsRDOs.Visible = True
                rdo_Failed.Visible = False
                ShowMessage.ShowMessage.ShowMsg("There is an error in the used .xtst file." & ControlChars.NewLine & _
                       "The selected <Mode> is: " & TestCase.TestCaseDetails.sMode & ControlChars.NewLine & _
                       "However, this does not correspond to any valid <Mode>." & ControlChars.NewLine & _
                       "This test case is skipped. A device acceptance test can be continued later by loading the .xrep file." & ControlChars.NewLine & _
                       "Please check the <Mode> entries of the .xtst/.xrep files used beforehand.", _
                       ShowMsgImage.Warning, "Test aborted", "Microsoft Sans Serif", 8)
                rdo_Skip.Enabled = True
                lbl_UserInfo.Text = String.Empty
                lbl_UserInfo.BackColor = lbl_Requirement.BackColor
        End Select
    End Sub

    ''' <summary>
    ''' Checks the buttons in a fixed order: Postponed, then OK, then Failed, then Skip. Each branch
    ''' that stores a result goes through SaveTestResultAndMaybePrepareNextTestCase, which also
    ''' prepares the next case.
    ''' </summary>
    Private Sub RespondToUserInput()
        ' Interlock cases read their buttons in Timer300ms_Tick. Returning here leaves
        ' rdo_OK_Check checked so the timer can see it.
        If TestCase.TestCaseDetails.sMode = "Interlock" Then
            Exit Sub
        End If
        If rdo_Postponed.Checked = True Then
            rdo_Postponed.Checked = False
            ' The cPassed bit lets the case be skipped over for now.
            ' RemoveStatusPassedFromAllPostPonedTestCases later strips it so that the case is
            ' offered again.
            TestCase.iStatus = TestCaseStates.cPassed Or TestCaseStates.cPostponed
            SaveTestResultAndMaybePrepareNextTestCase()
        Else
            If rdo_OK_Check.Checked = True Then
                Select Case TestCase.TestCaseDetails.sMode
                    Case "Interlock"
                    Case "Manual"
                        ' A manual case is stored as passed and successful on OK alone.
                        TestCase.iStatus = TestCaseStates.cPassed Or TestCaseStates.cSuccessful
                        SaveTestResultAndMaybePrepareNextTestCase()
                    Case "LoadPicture"
                        With New OpenFileDialog()
                            Dim iStatus As Integer
                            ' The old status is kept so it can be merged back if no valid picture
                            ' is chosen.
                            iStatus = TestCase.iStatus
                            TestCase.iStatus = TestCaseStates.cPictureRequired
                            .InitialDirectory = clsAcceptanceTest.sTestDirectoryPathAndName
                            .Filter = "Image Files(*.JPEG;*.JPG;*.PNG;*.GIF;*.TIFF;*.BMP;*.WebP)|*.JPEG;*.JPG;*.PNG;*.GIF;*.TIFF;*.BMP;*.WebP|All files (*.*)|*.*"
                            If .ShowDialog(Me) = DialogResult.OK Then
                                ' And binds tighter than Or in VB, so this reads as "empty name,
                                ' or an extension matching none of the seven". Example: "x.png"
                                ' gives ".PNG", which matches one entry, so the And chain is False
                                ' and the file is accepted.
                                If .FileName = String.Empty _
                                    Or GetExtension(.FileName).ToUpper <> ".JPEG" _
                                        And GetExtension(.FileName).ToUpper <> ".JPG" _
                                        And GetExtension(.FileName).ToUpper <> ".PNG" _
                                        And GetExtension(.FileName).ToUpper <> ".GIF" _
                                        And GetExtension(.FileName).ToUpper <> ".TIFF" _
                                        And GetExtension(.FileName).ToUpper <> ".BMP" _
                                    And GetExtension(.FileName).ToUpper <> ".WEBP" Then

                                Else
                                    sPictureFileNameAndPath = .FileName
                                    ' The cPictureRequired bit set above stays, so DrawItem takes
                                    ' its picture branch and shows green because cPictureSelected
                                    ' is set.
                                    TestCase.iStatus = TestCase.iStatus Or TestCaseStates.cPassed Or TestCaseStates.cPictureSelected Or TestCaseStates.cSuccessful
                                    SaveTestResultAndMaybePrepareNextTestCase()
                                    ' Leaves before the warning below.
                                    ' SaveTestResultAndMaybePrepareNextTestCase has already
                                    ' unchecked the button.
                                    Exit Sub
                                End If
                            End If
                            ' Reached when the dialog is cancelled or the chosen file has a
                            ' rejected extension.
                            ShowMessage.ShowMessage.ShowMsg("It is imperative to select a valid image file. Otherwise the test cannot continue.", _
                                   ShowMsgImage.Info, "Picture required.", "Microsoft Sans Serif", 8)
                            ' ORs the old bits back in beside cPictureRequired. Example: an
                            ' untested case (status 0) ends up with cPictureRequired alone.
                            TestCase.iStatus = TestCase.iStatus Or iStatus
                        End With
                    Case "Measure"
                        ' Only checks that something was typed. The text is stored as entered and
                        ' is not compared with the expected value or tolerance here.
                        If tbo_MeasuredValue.Text = String.Empty Then
                            ShowMessage.ShowMessage.ShowMsg("You have to provide a measured value.", _
                                   ShowMsgImage.Info, "Value required.", "Microsoft Sans Serif", 8)
                        Else
                            TestCase.iStatus = TestCaseStates.cPassed Or TestCaseStates.cSuccessful
                            SaveTestResultAndMaybePrepareNextTestCase()
                        End If
                End Select
                ' Unchecked even when nothing was stored, so the user can click OK again. This
                ' refires rdo_OK_CheckedChanged, which only resets the colour.
                rdo_OK_Check.Checked = False
            Else
                If rdo_Failed.Checked = True Then
                    ' A failed case keeps no picture path.
                    sPictureFileNameAndPath = String.Empty
                    ' A failure is stored only when a comment explains it. Otherwise the button is
                    ' unchecked and the case stays open.
                    If tbo_Comments.Text = String.Empty Then
                        ShowMessage.ShowMessage.ShowMsg("In case of an error, you have to provide a test response.", _
                               ShowMsgImage.Info, "Value required.", "Microsoft Sans Serif", 8)
                    Else
                        TestCase.iStatus = TestCaseStates.cPassed Or TestCaseStates.cFailed
                        SaveTestResultAndMaybePrepareNextTestCase()
                    End If
                    rdo_Failed.Checked = False
                ElseIf rdo_Skip.Checked = True Then
                    ' Skipped cases count as passed, so they are never offered again and DrawItem
                    ' paints them strong yellow.
                    TestCase.iStatus = TestCaseStates.cPassed Or TestCaseStates.cSkipped
                    SaveTestResultAndMaybePrepareNextTestCase()
                    rdo_Skip.Checked = False
                End If
            End If
        End If
    End Sub

    Private Sub SaveTestResultAndMaybePrepareNextTestCase()
        ' Clears and greys the result buttons before the next case is laid out. Each unchecking
        ' refires its CheckedChanged handler into the grey branch.
        rdo_OK_Check.Checked = False
        rdo_OK_Check.BackColor = Drawing.Color.LightGray
        rdo_Skip.Checked = False
        rdo_Skip.BackColor = Drawing.Color.LightGray
        rdo_Failed.Checked = False
        rdo_Failed.BackColor = Drawing.Color.LightGray
        TestCase.TestCaseDetails.sPictureFileNameAndPath = sPictureFileNameAndPath
        ' An empty comment box leaves any comment already stored in the case untouched.
        If tbo_Comments.Text.Length > 0 Then
            TestCase.TestCaseDetails.sComments = tbo_Comments.Text
        End If
        ' Date and time are stored as separate strings with fixed day.month.year and 24-hour
        ' patterns.
        TestCase.sExecutionDate = Date.Now.ToString("dd.MM.yyyy")
        TestCase.sExecutionTime = Date.Now.ToString("HH:mm:ss")
        TestCase.TestCaseDetails.sMeasuredValue = tbo_MeasuredValue.Text
        ' The edited case is put back into the shared list at the current index before the report
        ' file is saved below.
        clsAcceptanceTest.lstTestCases.Item(clsAcceptanceTest.iCurrentTestCase) = TestCase
        ' The report is rewritten after every single result, which is why a quit power-converter
        ' test can later resume from the .xrep file.
        GenerateOrUpdateXREPFIle(False)
        ' Checks the whole list, not only this result. The module test therefore ends as soon as
        ' any case carries cFailed.
        If clsAcceptanceTest.sProcedure = "Module" And Not (FindFirstFailedTestCase() = -1) Then
            ShowMessage.ShowMessage.ShowMsg("The module test is ended because the last test case did fail." & ControlChars.NewLine & _
                   "Fix the problem and start the test again.", _
                   ShowMsgImage.Info, "Module test ended", "Microsoft Sans Serif", 8)
            ' Order on a failed module test: .xpc7 question, PDF report, QR label, then close
            ' without the quit prompt.
            SaveXPC7File()
            PrintReportPDFSub(False)
            PrintQRCodeLabelSub(False)
            bCloseWithoutAnyQuestionsBecauseAcceptanceTestIsDone = True
            Me.Close()
        Else
            PrepareNextTestCase()
        End If
        ' Focus is moved back to the list box after the radio buttons are reset.
        lbo_TestCases.Focus()
    End Sub
    Private Sub AllTestCasesDone()
        If clsAcceptanceTest.sProcedure = "Module" Then
            ' QR labels are printed only for module tests, and the label text shows FAIL when
            ' FindFirstFailedTestCase finds a failed case.
            PrintQRCodeLabelSub(True)
        End If
        SaveXPC7File()
        ' Passes True whether or not some cases failed or were skipped. PrintReportPDFSub still
        ' checks completeness itself.
        PrintReportPDFSub(True)
        ' Set before Me.Close so that FormClosing does not ask the quit question.
        bCloseWithoutAnyQuestionsBecauseAcceptanceTestIsDone = True
        Me.Close()
    End Sub

#Region "Task Functions"
    ''' <summary>
    ''' The ByRef parameter shadows the TestCase field. Untested cases come first and un-passed
    ''' postponed cases second. The chosen index is left in clsAcceptanceTest.iCurrentTestCase, and
    ''' it is -1 when False is returned.
    ''' </summary>
    Private Function CopyTestCaseToTemp(ByRef TestCase As clsTestCase) As Boolean
        'Find first not tested test case.
        clsAcceptanceTest.iCurrentTestCase = FindFirstNotTestedTestCase()
        If clsAcceptanceTest.iCurrentTestCase < 0 Then
            'No not yet tested test cases were found.
            clsAcceptanceTest.iCurrentTestCase = FindFirstPostponedTestCase()
            If clsAcceptanceTest.iCurrentTestCase < 0 Then
                'No postponded test cases were found either.
                Return False
            End If
        End If
        'Copy the Test case to the temp Variable.
        TestCase = clsAcceptanceTest.lstTestCases.Item(clsAcceptanceTest.iCurrentTestCase)
        Return True
    End Function
    ''' <summary>
    ''' <para>Returns the index of the first test case that has not been tested yet.</para>
    ''' </summary>
    ''' <remarks>
    ''' Last changes: 20.09.2022
    ''' </remarks>
    Private Function FindFirstNotTestedTestCase() As Integer
        Dim iCounter As Integer
        For iCounter = 0 To clsAcceptanceTest.lstTestCases.Count - 1
            ' Only a status of exactly 0 counts as untested. Any bit, even cPictureRequired alone,
            ' excludes a case.
            If clsAcceptanceTest.lstTestCases.Item(iCounter).iStatus = 0 Then
                Return iCounter
            End If
        Next iCounter
        Return -1
    End Function
    ''' <summary>
    ''' <para>Finds and returns the index of the first item from the list clsAcceptanceTest.lstTestCases</para>
    ''' <para>which has the cSkipped bit set in iStatus.</para>
    ''' </summary>
    ''' <remarks>
    ''' Last changes: 20.09.2022
    ''' </remarks>
    Private Function FindFirstSkippedTestCase() As Integer
        Dim iCounter As Integer
        For iCounter = 0 To clsAcceptanceTest.lstTestCases.Count - 1
            If clsAcceptanceTest.lstTestCases.Item(iCounter).iStatus And TestCaseStates.cSkipped Then
                Return iCounter
            End If
        Next iCounter
        Return -1
    End Function
    ''' <summary>
    ''' <para>Removes the passed status from all postponded test cases and returns their number.</para>
    ''' </summary>
    ''' <remarks>
    ''' Last changes: 20.09.2022
    ''' </remarks>
    Private Function RemoveStatusPassedFromAllPostPonedTestCases() As Integer
        ' Clears only cPassed and keeps cPostponed. Example: a case with cPassed Or cPostponed
        ' becomes cPostponed alone, which FindFirstPostponedTestCase then returns.
        Dim iCounter As Integer
        Dim iFoundPostPonedTestCases As Integer = 0
        For iCounter = 0 To clsAcceptanceTest.lstTestCases.Count - 1
            If clsAcceptanceTest.lstTestCases.Item(iCounter).iStatus And TestCaseStates.cPostponed Then
                clsAcceptanceTest.lstTestCases.Item(iCounter).iStatus = clsAcceptanceTest.lstTestCases.Item(iCounter).iStatus And Not TestCaseStates.cPassed
                iFoundPostPonedTestCases += 1
            End If
        Next iCounter
        Return iFoundPostPonedTestCases
    End Function
    ''' <summary>
    ''' <para>Counts all postponed test cases and returns the number.</para>
    ''' </summary>
    ''' <remarks>
    ''' Last changes: 20.09.2022
    ''' </remarks>
    Private Function NumberOfPostponedTestCase() As Integer
        Dim iCounter As Integer
        Dim iFoundPostPonedTestCases As Integer = 0
        For iCounter = 0 To clsAcceptanceTest.lstTestCases.Count - 1
            ' Counts every case with cPostponed, whether or not cPassed is still set.
            If clsAcceptanceTest.lstTestCases.Item(iCounter).iStatus And TestCaseStates.cPostponed Then
                iFoundPostPonedTestCases += 1
            End If
        Next iCounter
        Return iFoundPostPonedTestCases
    End Function
    ''' <summary>
    ''' <para>Finds and returns the index of the first item from the list clsAcceptanceTest.lstTestCases</para>
    ''' <para>which is postponed and not yet passed again.</para>
    ''' </summary>
    ''' <remarks>
    ''' Last changes: 29.08.2022
    ''' </remarks>
    Private Function FindFirstPostponedTestCase() As Integer
        Dim iCounter As Integer
        For iCounter = 0 To clsAcceptanceTest.lstTestCases.Count - 1
            'Check only postponded test cases and skip all others.
            If (clsAcceptanceTest.lstTestCases.Item(iCounter).iStatus And TestCaseStates.cPostponed) <> 0 And _
                Not ((clsAcceptanceTest.lstTestCases.Item(iCounter).iStatus And TestCaseStates.cPassed) <> 0) Then
                Return iCounter
            End If
        Next iCounter
        Return -1
    End Function
    ''' <summary>
    ''' <para>Finds and returns the index of the first item from the list clsAcceptanceTest.lstTestCases</para>
    ''' <para>which has the cFailed bit set in iStatus.</para>
    ''' </summary>
    ''' <remarks>
    ''' Last changes: 12.07.2022
    ''' </remarks>
    Private Function FindFirstFailedTestCase() As Integer
        Dim iCounter As Integer
        For iCounter = 0 To clsAcceptanceTest.lstTestCases.Count - 1
            ' Returns the lowest index with cFailed, or -1. It ends module tests and supplies the
            ' "TC" number on FAIL labels.
            If clsAcceptanceTest.lstTestCases.Item(iCounter).iStatus And TestCaseStates.cFailed Then
                Return iCounter
            End If
        Next iCounter
        Return -1
    End Function
#End Region

    Private Function CheckIfPSUIsRemoteControlled() As Boolean
        ' Queues a status read and then returns the shared remote flag as it stands. The timer
        ' calls this on every tick, so the flag is sampled every 300 ms.
        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")
        If ProjectWideVariables.bMFU_Remote_nLocal_Control = True Then Return True Else Return False
    End Function
    ''' <summary>
    ''' A polling read that needs several calls. The first call queues an FSP004 read, later calls
    ''' return cWaitingForFSP004Data, and the first call after bit 4 of the shared flag is set
    ''' returns the decoded bit and resets the flag.
    ''' </summary>
    Private Function ReadOneInterlockBit(ByVal iInterlockBit As Integer, ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Integer
        Dim iInterlockStatus As Integer
        Dim formActive As Form
        ' The module form is looked up by USI and module number. Without one, the result is
        ' cError.
        formActive = mod_Functions_FormSelect(iUSINr, iModuleNr)
        iInterlockStatus = enum_InterlockStatus.cWaitingForFSP004Data
        If formActive Is Nothing Then
            iInterlockStatus = enum_InterlockStatus.cError
        Else
                ' A value of 0 means no read is in progress. Setting it to 3 marks the request as
                ' sent, and the calls that follow wait for bit 4.
                If ProjectWideVariables.iReadingInterlocksFSP004 = 0 Then
                    mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                    ProjectWideVariables.iReadingInterlocksFSP004 = 3
                Else
                    ' Example sequence: tick 1 sends and sets 3; the following ticks return 4
                    ' while bit 4 stays clear; the first tick with bit 4 set decodes.
                    If Convert.ToBoolean(ProjectWideVariables.iReadingInterlocksFSP004 And 4) Then
                        ' Reset first, so the next call issues a fresh read instead of reusing
                        ' this data.
                        ProjectWideVariables.iReadingInterlocksFSP004 = 0
                        iInterlockStatus = enum_InterlockStatus.cNoInterlock
                        Dim bInterlockNotMemorized As Boolean
                        Dim bInterlockNotPending As Boolean
                        ' Each listed form type exposes its own FriendClass_strctInterlockData
                        ' array indexed by interlock bit. The cases differ only in the cast.
                        Select Case formActive.GetType
                            Case GetType(frm_ACM_7_0)
                                bInterlockNotMemorized = CType(formActive, frm_ACM_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_ACM_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_ADC_24Bits_Class1_7_0)
                                bInterlockNotMemorized = CType(formActive, frm_ADC_24Bits_Class1_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_ADC_24Bits_Class1_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_PSMIIPortA_7_0)
                                bInterlockNotMemorized = CType(formActive, frm_PSMIIPortA_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_PSMIIPortA_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_PSMIIPortA_7_1)
                                bInterlockNotMemorized = CType(formActive, frm_PSMIIPortA_7_1).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_PSMIIPortA_7_1).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_PSMIIPortA_7_2)
                                bInterlockNotMemorized = CType(formActive, frm_PSMIIPortA_7_2).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_PSMIIPortA_7_2).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_SCMIIIPortA_7_0)
                                bInterlockNotMemorized = CType(formActive, frm_SCMIIIPortA_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_SCMIIIPortA_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_SCMIIIPortA_7_1)
                                bInterlockNotMemorized = CType(formActive, frm_SCMIIIPortA_7_1).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_SCMIIIPortA_7_1).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_SCMIIIPortA_7_2)
                                bInterlockNotMemorized = CType(formActive, frm_SCMIIIPortA_7_2).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_SCMIIIPortA_7_2).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_SCMIIIPortA_7_3)
                                bInterlockNotMemorized = CType(formActive, frm_SCMIIIPortA_7_3).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_SCMIIIPortA_7_3).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_SCMIIPortA)
                                bInterlockNotMemorized = CType(formActive, frm_SCMIIPortA).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_SCMIIPortA).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_SR_InjSeptaPortA_7_0)
                                bInterlockNotMemorized = CType(formActive, frm_SR_InjSeptaPortA_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_SR_InjSeptaPortA_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_SR_InjSeptaPortA_7_1)
                                bInterlockNotMemorized = CType(formActive, frm_SR_InjSeptaPortA_7_1).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_SR_InjSeptaPortA_7_1).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_TS1MU1PortA_7_0)
                                bInterlockNotMemorized = CType(formActive, frm_TS1MU1PortA_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_TS1MU1PortA_7_0).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_TS1MU1PortA_7_1)
                                bInterlockNotMemorized = CType(formActive, frm_TS1MU1PortA_7_1).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_TS1MU1PortA_7_1).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            Case GetType(frm_TS1MU1PortA_7_2)
                                bInterlockNotMemorized = CType(formActive, frm_TS1MU1PortA_7_2).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
                                bInterlockNotPending = CType(formActive, frm_TS1MU1PortA_7_2).FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
                            ' Other forms are read through the two interfaces. If a form
                            ' implements neither, both flags stay False and the bit is reported as
                            ' pending and memorized.
                            Case Else
                                Dim IMyInterlock As IInterlockNotMemorized
                                Dim IMyInterlockNotPending As IInterlockNotPending
                                If formActive.GetType.GetInterfaces.Contains(GetType(IInterlockNotMemorized)) Then
                                    IMyInterlock = TryCast(formActive, IInterlockNotMemorized)
                                    bInterlockNotMemorized = IMyInterlock.InterlockNotMemorized(iInterlockBit)
                                End If
                                If formActive.GetType.GetInterfaces.Contains(GetType(IInterlockNotPending)) Then
                                    IMyInterlockNotPending = TryCast(formActive, IInterlockNotPending)
                                    bInterlockNotPending = IMyInterlockNotPending.InterlockNotPending(iInterlockBit)
                                End If
                        End Select
                        ' The flags are negative, so they are inverted into bits. Example:
                        ' NotMemorized False and NotPending False give 0 Or 2 Or 1 = 3, and both
                        ' True give cNoInterlock (0).
                        If bInterlockNotMemorized = True Then
                            iInterlockStatus = iInterlockStatus And Not enum_InterlockStatus.cMemorized
                        Else
                            iInterlockStatus = iInterlockStatus Or enum_InterlockStatus.cMemorized
                        End If
                        If bInterlockNotPending = True Then
                            iInterlockStatus = iInterlockStatus And Not enum_InterlockStatus.cPending
                        Else
                            iInterlockStatus = iInterlockStatus Or enum_InterlockStatus.cPending
                        End If
                    End If
                End If
        End If
        Return iInterlockStatus
    End Function
    Private Sub GenerateOrUpdateXREPFIle(ByVal bShowMessageAfterSaveProcess As Boolean)
        ' Builds the name from the test folder and its last segment. Example: folder
        ' D:\Tests\Unit5 gives D:\Tests\Unit5\Unit5.xrep. An existing path, such as one loaded
        ' earlier, is reused.
        If ProjectWideVariables.sXREPFile_PathAndName = String.Empty Then
            ProjectWideVariables.sXREPFile_PathAndName = clsAcceptanceTest.sTestDirectoryPathAndName & "\" & System.IO.Path.GetFileName(clsAcceptanceTest.sTestDirectoryPathAndName) & ".xrep"
        End If
        'Report changes into XREPFIle.
        mod_XMLHandling_SaveXREPFile(ProjectWideVariables.sXREPFile_PathAndName)
        ' Every call in this form passes False, so saves after each result happen silently.
        If bShowMessageAfterSaveProcess = True Then
            ShowMessage.ShowMessage.ShowMsg("Report file (.xrep) saved.", _
                                            ShowMsgImage.Info, "Report file saved.", "Microsoft Sans Serif", 8)
        End If
    End Sub
    ''' <summary>
    ''' <para>Asks whether the current device settings should be saved in an XPC7File.</para>
    ''' </summary>
    Private Sub SaveXPC7File()
        ' A Yes answer only raises the event; the .xpc7 file is written by whatever handles it.
        If ShowMessage.ShowMessage.ShowMsg("Would you like to save the device configuration in an .xpc7 file?", _
                   "Click YES if you want to do this" & ControlChars.NewLine & "Click NO if don't want to do this", _
                   ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3, _
                   "Save configuration file during acceptance test", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
            RaiseEvent evt_frmAcceptanceTest_To_frmMain_SaveXPC7As(Me, New MyGenericEventArgs(False, 0, String.Empty, Nothing))
        End If
    End Sub
    ''' <summary>
    ''' <para>Prints the QR Code Label.</para>
    ''' </summary>
    ''' <param name="bAllTestCasesPassedSuccessfully"></param>
    ''' <remarks>
    ''' Last changes: 30.08.2022
    ''' </remarks>
    Private Sub PrintQRCodeLabelSub(ByVal bAllTestCasesPassedSuccessfully As Boolean)
        Dim iFailedTestCase As Integer
        ' The arrays have three slots, but only indices 0 and 1 are used.
        Dim sLabels(2) As String
        Dim sMenuEntry(2) As String
        Dim iCounter As Integer
        ' The failed index is looked up once and decides whether FAIL labels or normal labels are
        ' built.
        iFailedTestCase = FindFirstFailedTestCase()
        For iCounter = 0 To 1
            sLabels(iCounter) = String.Empty
            sMenuEntry(iCounter) = String.Empty
        Next iCounter
        If ShowMessage.ShowMessage.ShowMsg("You have carried out a module test." & ControlChars.NewLine & _
                  "A sticker with a QR code is printed at the end of this." & ControlChars.NewLine & _
                  "For this it is necessary that a suitable printer is connected and switched on.", _
                  "Should the QR code sticker be printed now?", _
                  ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, _
                  "Print QR-Code sticker", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
            ' Each known module string reads its serial number from a different
            ' FriendGlobal_strctModuleInfo slot. Any other module gets a single "ERROR!!" label.
            Select Case clsAcceptanceTest.sModuleUnderTest
                Case "ADC18b-HP"
                    If iFailedTestCase <> -1 Then
                        sLabels(0) = "FAIL!!"
                        ' Characters 10 and 13 separate the lines of the menu text. The FAIL entry
                        ' adds the failed case as "TC" plus its index, for example "TC7".
                        sMenuEntry(0) = clsAcceptanceTest.sModuleUnderTest & Convert.ToChar(10) & Convert.ToChar(13) & Convert.ToChar(10) & Convert.ToChar(13) & FriendGlobal_strctModuleInfo(1, 1).MDS.s_ISerial & Convert.ToChar(10) & Convert.ToChar(13) & Convert.ToChar(10) & Convert.ToChar(13) & _
                                        "TC" & iFailedTestCase.ToString
                        sLabels(1) = String.Empty
                        sMenuEntry(1) = String.Empty
                    Else
                        sLabels(0) = clsAcceptanceTest.sModuleUnderTest & Convert.ToChar(10) & Convert.ToChar(13) & _
                                     clsAcceptanceTest.XTIDFileData.sFGNumber & Convert.ToChar(10) & Convert.ToChar(13) & _
                                     FriendGlobal_strctModuleInfo(1, 1).MDS.s_ISerial
                        sLabels(1) = "Calibr. on" & Convert.ToChar(10) & Convert.ToChar(13) & _
                                      Date.Now.ToString("dd.MM.yy") & Convert.ToChar(10) & Convert.ToChar(13) & _
                                      Date.Now.ToString("HH:mm:ss")
                        sMenuEntry(0) = sLabels(0)
                        sMenuEntry(1) = sLabels(1)
                    End If
                Case "ICM"
                    If iFailedTestCase <> -1 Then
                        sLabels(0) = "FAIL!!"
                        sMenuEntry(0) = clsAcceptanceTest.sModuleUnderTest & Convert.ToChar(10) & Convert.ToChar(13) & Convert.ToChar(10) & Convert.ToChar(13) & FriendGlobal_strctModuleInfo(3, 1).MDS.s_ISerial & Convert.ToChar(10) & Convert.ToChar(13) & Convert.ToChar(10) & Convert.ToChar(13) & _
                                        "TC" & iFailedTestCase.ToString
                        ' This branch copies label 0 into label 1, so a failed case here prints
                        ' the FAIL label twice.
                        sLabels(1) = sLabels(0)
                        sMenuEntry(1) = sMenuEntry(0)
                    Else
                        sLabels(0) = clsAcceptanceTest.sModuleUnderTest & Convert.ToChar(10) & Convert.ToChar(13) & _
                                     clsAcceptanceTest.XTIDFileData.sFGNumber & Convert.ToChar(10) & Convert.ToChar(13) & _
                                     FriendGlobal_strctModuleInfo(3, 1).MDS.s_ISerial
                        sLabels(1) = String.Empty
                        sMenuEntry(0) = sLabels(0)
                        sMenuEntry(1) = sLabels(1)
                    End If
                Case "MFU-SE"
                    If iFailedTestCase <> -1 Then
                        sLabels(0) = "FAIL!!"
                        sMenuEntry(0) = clsAcceptanceTest.sModuleUnderTest & Convert.ToChar(10) & Convert.ToChar(13) & Convert.ToChar(10) & Convert.ToChar(13) & FriendGlobal_strctModuleInfo(0, 0).MDS.s_ISerial & Convert.ToChar(10) & Convert.ToChar(13) & Convert.ToChar(10) & Convert.ToChar(13) & _
                                        "TC" & iFailedTestCase.ToString
                        sLabels(1) = String.Empty
                        sMenuEntry(1) = String.Empty
                    Else
                        sLabels(0) = clsAcceptanceTest.sModuleUnderTest & Convert.ToChar(10) & Convert.ToChar(13) & _
                                     clsAcceptanceTest.XTIDFileData.sFGNumber & Convert.ToChar(10) & Convert.ToChar(13) & _
                                     FriendGlobal_strctModuleInfo(0, 0).MDS.s_ISerial
                        sLabels(1) = "TFT" & Convert.ToChar(10) & Convert.ToChar(13) & _
                                     "FG660.026" & Convert.ToChar(10) & Convert.ToChar(13) & _
                                     FriendGlobal_strctModuleInfo(11, 1).MDS.s_ISerial
                        sMenuEntry(0) = sLabels(0)
                        sMenuEntry(1) = sLabels(1)
                    End If
                ' An unknown module still prints one label, reading "ERROR!!".
                Case Else
                    sLabels(0) = "ERROR!!"
                    sMenuEntry(0) = "ERROR!!"
                    sLabels(1) = String.Empty
                    sMenuEntry(1) = String.Empty
            End Select
            Dim iResult As DialogResult
Again:
            For i As Integer = 0 To 1
                ' Empty labels are skipped, so one or two stickers are printed depending on the
                ' branch above.
                If String.Empty <> sLabels(i) Then
                    ' The generated label is placed in the shared FriendGlobal_QR_Label2Print
                    ' right before printing, so this assignment must come before the Print call.
                    FriendGlobal_QR_Label2Print = mod_Functions_GenQR(sLabels(i), sMenuEntry(i), 94, 45)
                    frm_QR_CodeGen.pdt_PrintDocument.Print()
                End If
            Next i
            iResult = ShowMessage.ShowMessage.ShowMsg("Are the labels properly printed?", "", _
                                                      ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3, _
                                                      "Labels printing", "Microsoft Sans Serif", 8)
            ' Only a "No" followed by a "Yes" reprints, and the reprint covers every non-empty
            ' label again.
            If iResult = DialogResult.No Then
                If ShowMessage.ShowMessage.ShowMsg("Do you want to print them again?", "", _
                                                   ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3, _
                                                   "Labels printing", "Microsoft Sans Serif", 8) = DialogResult.Yes Then GoTo Again
            End If
        End If
    End Sub
    ''' <summary>
    ''' <para>Generates the PDF test report file.</para>
    ''' </summary>
    ''' <param name="bAllTestCasesPassedSuccessfully"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' Last changes: 19.09.2022
    ''' </remarks>
    Private Function PrintReportPDFSub(ByVal bAllTestCasesPassedSuccessfully As Boolean) As Boolean
        ' Starts as True, so True is also returned when the user declines the PDF for a complete
        ' test or when the incomplete-test notice is shown.
        Dim bTestCompletedSuccessfully As Boolean = True
        ' EvaluateStatusOfTestCases runs first because the counters compared below are read right
        ' after it.
        clsAcceptanceTest.EvaluateStatusOfTestCases()
        ' A PDF is offered outright only when every case counts as passed and none is postponed.
        If clsAcceptanceTest.iNumberOfPassedTestCases = clsAcceptanceTest.lstTestCases.Count And clsAcceptanceTest.iNumberOfPostponedTestCases = 0 Then
            If ShowMessage.ShowMessage.ShowMsg("The test has been completed, generate the .PDF report file?", "", _
                                               ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, _
                                               "Test completed. Generate PDF.", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
                bTestCompletedSuccessfully = mod_PDFGenerator_cmdCreatePDF(bAllTestCasesPassedSuccessfully)
            End If
        Else
            ' At the normal end of the test, an incomplete set only produces a notice with the
            ' postponed count, and no PDF is generated.
            If bAllTestCasesPassedSuccessfully = True Then
                ShowMessage.ShowMessage.ShowMsg("In order to generate the PDF report, all test cases must be completed." & ControlChars.NewLine & _
                       "Currently, " & clsAcceptanceTest.iNumberOfPostponedTestCases.ToString & " of " & clsAcceptanceTest.lstTestCases.Count.ToString & " test cases have been postponded.", _
                       ShowMsgImage.Info, "Not all test cases completed", "Microsoft Sans Serif", 8)
            Else
                ' After an early end, such as a failed module test, the user may still create a
                ' PDF. Declining returns False.
                If ShowMessage.ShowMessage.ShowMsg("Currently, only " & clsAcceptanceTest.iNumberOfPassedTestCases.ToString & " of " & clsAcceptanceTest.lstTestCases.Count.ToString & " test cases have been completed." & ControlChars.NewLine & _
                          "Should a PDF report still be generated?", _
                          "Click YES to print anyway" & ControlChars.NewLine & "Click NO to abort", _
                          ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3, _
                          "Not all test cases completed", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
                    bTestCompletedSuccessfully = mod_PDFGenerator_cmdCreatePDF(bAllTestCasesPassedSuccessfully)
                Else
                    bTestCompletedSuccessfully = False
                End If
            End If
        End If
        Return bTestCompletedSuccessfully
    End Function
#Region "Interlock Test"

#Region "Variables"
#End Region

    ''' <summary>
    ''' The current state of the interlock state machine, holding enum_InterlockTestStates values.
    ''' </summary>
    Private iInterlockTestState As Integer = 0
    ''' <summary>
    ''' The state to resume once the NOP, RESET, NOP detour has been acknowledged: either cStartTest
    ''' or cInterlockDetected.
    ''' </summary>
    Private iInterlockTestNextState As Integer = 0
    ''' <summary>
    ''' Send attempts for the command now in flight. It is reset to 0 before the detour and after
    ''' each acknowledgement.
    ''' </summary>
    Private iNumberOfCommandCommands As Integer = 0

    ''' <summary>
    ''' Drives one interlock case per enabled period: each tick handles the user's buttons, checks
    ''' remote control, then advances the state machine by one step.
    ''' </summary>
    Private Sub Timer300ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer300ms.Tick
        ' Postponed and Failed are handled here because RespondToUserInput ignores interlock
        ' cases. Both jump straight to cDone, which saves on the next tick.
        If rdo_Postponed.Checked = True Then
            rdo_Postponed.Checked = False
            TestCase.iStatus = TestCaseStates.cPassed Or TestCaseStates.cPostponed
            iInterlockTestState = enum_InterlockTestStates.cDone
        ElseIf rdo_Failed.Checked = True Then
            rdo_Failed.Checked = False
            TestCase.iStatus = TestCaseStates.cPassed Or TestCaseStates.cFailed
            iInterlockTestState = enum_InterlockTestStates.cDone
        Else
            ' Without remote control nothing advances. The warning stays and the state is kept
            ' until a later tick sees remote mode.
            If CheckIfPSUIsRemoteControlled() = False Then
                lbl_UserInfo.Text = "Caution: You need to switch to REMOTE."
                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightCoral
            Else
                Dim iInterlockBit As Integer
                Dim iUSINr As Integer
                Dim iModuleNr As Integer
                ' The USI, module and bit numbers are parsed from the case text on every tick.
                iInterlockBit = mod_Convert_StringToInteger(TestCase.TestCaseDetails.sInterlockbit)
                iUSINr = mod_Convert_StringToInteger(TestCase.TestCaseDetails.sUSINr)
                iModuleNr = mod_Convert_StringToInteger(TestCase.TestCaseDetails.sModuleNr)
                Select Case iInterlockTestState
                    Case enum_InterlockTestStates.cIdle
                        lbl_UserInfo.Text = "Test for USI{" & TestCase.TestCaseDetails.sUSINr & "}, Module{" & TestCase.TestCaseDetails.sModuleNr & "}, Interlock bit{ " & TestCase.TestCaseDetails.sInterlockbit & "}"
                        lbl_UserInfo.BackColor = lbl_Requirement.BackColor
                        ' Waits in idle until "Start Test" is checked, either by the user or
                        ' automatically by PrepareNextTestCase.
                        If rdo_OK_Check.Checked = True Then
                            iInterlockTestState = enum_InterlockTestStates.cStartTest
                        End If
                    Case enum_InterlockTestStates.cStartTest '1---------------------------------------------------------------
                        ' Before triggering, the bit must read as clear. A memorized leftover is
                        ' reset first, and a pending one blocks the test until the user removes
                        ' it.
                        Select Case ReadOneInterlockBit(iInterlockBit, iUSINr, iModuleNr)
                            Case enum_InterlockStatus.cNoInterlock
                                lbl_UserInfo.Text = "No Interlock"
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightGreen
                                'Send NOP command as a clear command
                                mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
                                iInterlockTestState = enum_InterlockTestStates.cTriggerInterlock
                            Case enum_InterlockStatus.cPending
                                lbl_UserInfo.Text = "Caution: The interlock is pending but NOT memorized! Please check!"
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightCoral
                            Case enum_InterlockStatus.cMemorized
                                lbl_UserInfo.Text = "Interlock reset is carried out."
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightYellow
                                ' Starts the reset detour. With iInterlockTestNextState set to
                                ' cStartTest, the bit is read again once the three commands have
                                ' been acknowledged.
                                iNumberOfCommandCommands = 0
                                iInterlockTestNextState = iInterlockTestState
                                iInterlockTestState = enum_InterlockTestStates.cSendCommandFirstNOP
                            Case (enum_InterlockStatus.cPending Or enum_InterlockStatus.cMemorized)
                                lbl_UserInfo.Text = "Caution: The interlock is still pending. Please remove it first."
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightCoral
                            Case enum_InterlockStatus.cWaitingForFSP004Data
                                'Do nothing: wait for next 300ms tick.
                            Case enum_InterlockStatus.cError
                                ' The timer is stopped while the modal message is open, so ticks
                                ' cannot re-enter this handler during it. It is restarted to reach
                                ' cDone.
                                Timer300ms.Enabled = False
                                ShowMessage.ShowMessage.ShowMsg("There is no Module defined for USI No." & iUSINr.ToString("00") & "Module No." & iModuleNr.ToString("00") & "." & ControlChars.NewLine & _
                                       "The interlock test for this Interlock Bit is aborted.", _
                                       ShowMsgImage.Critical, "Abort test", "Microsoft Sans Serif", 8)
                                Timer300ms.Enabled = True
                                ' A missing module form counts as a failed case.
                                TestCase.iStatus = TestCaseStates.cPassed Or TestCaseStates.cFailed
                                iInterlockTestState = enum_InterlockTestStates.cDone
                        End Select
                    Case enum_InterlockTestStates.cTriggerInterlock '2------------------------------------------------------
                        ' Waits until the user triggers the interlock. Success here requires it to
                        ' read as both pending and memorized, that is, a status of 3.
                        Select Case ReadOneInterlockBit(iInterlockBit, iUSINr, iModuleNr)
                            Case enum_InterlockStatus.cNoInterlock
                                lbl_UserInfo.Text = "Trigger the interlock according to specification. USI No:" & iUSINr.ToString("00") & " BIT No:" & iInterlockBit.ToString("00")
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightStrongYellow
                            Case enum_InterlockStatus.cPending
                                lbl_UserInfo.Text = "Caution: The interlock is pending but NOT memorized! Please check!"
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightCoral
                            Case (enum_InterlockStatus.cPending Or enum_InterlockStatus.cMemorized)
                                lbl_UserInfo.Text = "Interlock is pending and memorized"
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightGreen
                                iInterlockTestState = enum_InterlockTestStates.cInterlockDetected
                            Case enum_InterlockStatus.cWaitingForFSP004Data
                                'Do nothing: wait for next 300ms tick.
                        End Select
                    Case enum_InterlockTestStates.cInterlockDetected          '3
                        ' After the trigger, the cause must go away and the memorized bit must be
                        ' reset before the case counts as successful.
                        Select Case ReadOneInterlockBit(iInterlockBit, iUSINr, iModuleNr)
                            Case enum_InterlockStatus.cNoInterlock
                                lbl_UserInfo.Text = "Interlock tested successfully."
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightGreen
                                'Send NOP command as a clear command
                                mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
                                clsAcceptanceTest.lstTestCases.Item(clsAcceptanceTest.iCurrentTestCase).iStatus = TestCaseStates.cPassed Or TestCaseStates.cSuccessful
                                iInterlockTestState = enum_InterlockTestStates.cDone
                            Case enum_InterlockStatus.cPending
                                lbl_UserInfo.Text = "Caution: The interlock is pending but NOT memorized! Please check!"
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightCoral
                            ' Not pending but memorized starts the reset detour and then returns
                            ' to cInterlockDetected, where the next read should give cNoInterlock.
                            Case enum_InterlockStatus.cMemorized
                                lbl_UserInfo.Text = "Interlock is NOT pending, but is still memorized. -> Resetting."
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightGreen
                                iNumberOfCommandCommands = 0
                                iInterlockTestNextState = iInterlockTestState
                                iInterlockTestState = enum_InterlockTestStates.cSendCommandFirstNOP
                            ' Still pending, so nothing changes until the cause is removed.
                            Case (enum_InterlockStatus.cPending Or enum_InterlockStatus.cMemorized)
                                lbl_UserInfo.Text = "Interlock is pending and memorized. Remove cause, please."
                                lbl_UserInfo.BackColor = ProjectWideConstants.cColorLightGreen
                            Case enum_InterlockStatus.cWaitingForFSP004Data
                                'Do nothing: wait for next 300ms tick.
                        End Select
                    Case enum_InterlockTestStates.cSendCommandFirstNOP '5
                        ' A zero flag word means no command is in flight, so one is sent and
                        ' marked. Each send counts as one attempt. Then the state waits for the
                        ' MFU's answer, which the decoder marks with 32 (ACK) or 64 (NAK).
                        If ProjectWideVariables.iSendingCommmandToMFU = 0 Then
                            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
                            iNumberOfCommandCommands += 1
                            ProjectWideVariables.iSendingCommmandToMFU = ProjectWideVariables.iSendingCommmandToMFU Or 1
                            ProjectWideVariables.iSendingCommmandToMFU = ProjectWideVariables.iSendingCommmandToMFU Or 16
                        Else
                            ' On acknowledgement, the flags and the attempt counter are cleared
                            ' and the RESET command comes next.
                            If Convert.ToBoolean(ProjectWideVariables.iSendingCommmandToMFU And 32) Then
                                ProjectWideVariables.iSendingCommmandToMFU = 0
                                iNumberOfCommandCommands = 0
                                iInterlockTestState = enum_InterlockTestStates.cSendCommandRESET
                            ElseIf Convert.ToBoolean(ProjectWideVariables.iSendingCommmandToMFU And 64) Then
                                ProjectWideVariables.iSendingCommmandToMFU = 0
                                If iNumberOfCommandCommands > 3 Then
                                    ' The timer is stopped around the modal message, as in the
                                    ' cError case, before moving to cDone.
                                    Timer300ms.Enabled = False
                                    ShowMessage.ShowMessage.ShowMsg(iNumberOfCommandCommands.ToString & _
                                            " unsuccessful attempts were made to send a NOP command to the MFU, the interlock test is therefore aborted!", _
                                            ShowMsgImage.Info)
                                    Timer300ms.Enabled = True
                                    iInterlockTestState = enum_InterlockTestStates.cDone
                                End If
                            End If
                        End If
                    Case enum_InterlockTestStates.cSendCommandRESET '6
                        If ProjectWideVariables.iSendingCommmandToMFU = 0 Then
                            ' Same send and acknowledge pattern as the first NOP, but it writes
                            ' command value 3 and marks the in-flight flag with bit 8 instead of
                            ' bit 1.
                            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(3, 2))
                            iNumberOfCommandCommands += 1
                            ProjectWideVariables.iSendingCommmandToMFU = ProjectWideVariables.iSendingCommmandToMFU Or 8
                            ProjectWideVariables.iSendingCommmandToMFU = ProjectWideVariables.iSendingCommmandToMFU Or 16
                        Else
                            If Convert.ToBoolean(ProjectWideVariables.iSendingCommmandToMFU And 32) Then
                                ProjectWideVariables.iSendingCommmandToMFU = 0
                                iNumberOfCommandCommands = 0
                                iInterlockTestState = enum_InterlockTestStates.cSendCommandSecondNOP
                            ElseIf Convert.ToBoolean(ProjectWideVariables.iSendingCommmandToMFU And 64) Then
                                ProjectWideVariables.iSendingCommmandToMFU = 0
                                If iNumberOfCommandCommands > 3 Then
                                    Timer300ms.Enabled = False
                                    ShowMessage.ShowMessage.ShowMsg(iNumberOfCommandCommands.ToString & _
                                            " unsuccessful attempts were made to send a RESET command to the MFU, the interlock test is therefore aborted!", _
                                            ShowMsgImage.Info)
                                    Timer300ms.Enabled = True
                                    iInterlockTestState = enum_InterlockTestStates.cDone
                                End If
                            End If
                        End If
                    Case enum_InterlockTestStates.cSendCommandSecondNOP '7
                        If ProjectWideVariables.iSendingCommmandToMFU = 0 Then
                            ' The second NOP follows the RESET, using the same retry and abort
                            ' rules as the first.
                            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
                            iNumberOfCommandCommands += 1
                            ProjectWideVariables.iSendingCommmandToMFU = ProjectWideVariables.iSendingCommmandToMFU Or 1
                            ProjectWideVariables.iSendingCommmandToMFU = ProjectWideVariables.iSendingCommmandToMFU Or 16
                        Else
                            If Convert.ToBoolean(ProjectWideVariables.iSendingCommmandToMFU And 32) Then
                                ProjectWideVariables.iSendingCommmandToMFU = 0
                                iNumberOfCommandCommands = 0
                                ' Returns to the state that started the detour, so the interlock
                                ' bit is read again there.
                                iInterlockTestState = iInterlockTestNextState
                            ElseIf Convert.ToBoolean(ProjectWideVariables.iSendingCommmandToMFU And 64) Then
                                ProjectWideVariables.iSendingCommmandToMFU = 0
                                If iNumberOfCommandCommands > 3 Then
                                    Timer300ms.Enabled = False
                                    ShowMessage.ShowMessage.ShowMsg(iNumberOfCommandCommands.ToString & _
                                            " unsuccessful attempts were made to send a NOP command to the MFU, the interlock test is therefore aborted!", _
                                            ShowMsgImage.Info)
                                    Timer300ms.Enabled = True
                                    iInterlockTestState = enum_InterlockTestStates.cDone
                                End If
                            End If
                        End If
                    Case enum_InterlockTestStates.cDone
                        ' The timer must be disabled before saving, because
                        ' SaveTestResultAndMaybePrepareNextTestCase may lay out another interlock
                        ' case that re-enables it.
                        Timer300ms.Enabled = False
                        iInterlockTestState = enum_InterlockTestStates.cIdle
                        SaveTestResultAndMaybePrepareNextTestCase()
                End Select
            End If
        End If
    End Sub
#End Region
#End Region
End Class
End Namespace
