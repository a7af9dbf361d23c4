' Detaches change-tracking event handlers from the controls on a form's tab pages, and finds,
' closes, enables or disables open forms. The removal routine walks only the form's top-level
' TabControls, their TabPages and, one or two levels down, UserControls and GroupBoxes. Standard
' inputs lose the caller's _handler, and custom controls lose
' mod_Functions_SetAsteriskInFormTitelText. The lookup and close routines scan
' My.Application.OpenForms in order and stop at the first match, matching by name substrings, by
' exact name or by exact runtime type. The enable routine makes the same scan and sets Enabled on
' the form's own thread when needed.
Imports Power_Config_Advanced.mod_FileHandling
Imports Power_Config_Advanced.mod_SDAC_Choices
Imports Power_Config_Advanced.mod_TranslationDictionary
Imports ACU_Controls
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Module mod_Functions
    ''' <summary>
    ''' Parameterless delegate so that the lambda in mod_Functions_Form_EnableTrue_DisableFalse can
    ''' be handed to Control.Invoke, which takes a Delegate rather than a bare lambda.
    ''' </summary>
    Delegate Sub SetEnableCallback()

#Region " SUB: Handler entfernen "
    ''' <summary>
    ''' Removes the common handlers. 
    ''' Das wurde notwendig da der ControllEventHandler ständig ausgelöst wurde. 
    ''' Auchwenn keine werte geändert wurden beim laden, gab es immer wieder aufrufe 
    ''' </summary>
    ''' <param name="frmActiveForm">The FRM active form.</param>
    ''' <param name="_handler">The _handler.</param>
    Friend Function mod_Functions_RemoveCommonHandlers(ByVal frmActiveForm As Form,
                                                       ByVal _handler As System.EventHandler) As Boolean

        ' Only TabControls placed directly on the form are found; a TabControl inside a panel or
        ' another container is not visited. The Boolean result is never assigned, so callers
        ' always get False.
        Dim myTabControl = frmActiveForm.Controls.OfType(Of TabControl)()

        For Each ctrlTabControl In myTabControl
            For Each ctrlTabPage In ctrlTabControl.Controls.OfType(Of TabPage)()
                For Each ctrlTabPageControls As Control In ctrlTabPage.Controls
                    ' A UserControl on a tab page is searched twice: first its direct children for
                    ' standard inputs and GroupBoxes, then again for nested custom controls. Any
                    ' other control on the page goes to the Else branch.
                    If TypeOf (ctrlTabPageControls) Is UserControl Then
                        For Each ctrlInUserControl As Control In ctrlTabPageControls.Controls
                            ' RemoveHandler with a delegate that was never attached has no effect,
                            ' so controls that never had _handler come through unchanged.
                            If TypeOf (ctrlInUserControl) Is TextBox Then RemoveHandler DirectCast(ctrlInUserControl, TextBox).TextChanged, _handler
                            If TypeOf (ctrlInUserControl) Is ComboBox Then RemoveHandler DirectCast(ctrlInUserControl, ComboBox).SelectedIndexChanged, _handler
                            ' CheckBoxes whose Name contains ExpandControl keep their handler; a
                            ' box named chkExpandControl1 is skipped, while one named chkActive
                            ' loses _handler.
                            If TypeOf (ctrlInUserControl) Is CheckBox Then If ctrlInUserControl.Name.Contains("ExpandControl") = False Then RemoveHandler DirectCast(ctrlInUserControl, CheckBox).CheckedChanged, _handler

                            If TypeOf (ctrlInUserControl) Is GroupBox Then
                                ' Only direct children of the GroupBox are looked at; a GroupBox
                                ' nested inside it is not descended into.
                                For Each xCtrlInUserControl As Control In ctrlInUserControl.Controls
                                    ' Custom controls inside a GroupBox lose the title-asterisk
                                    ' handler, not _handler. Other control types in the GroupBox,
                                    ' apart from ComboBox and CheckBox, are left as they are.
                                    If TypeOf (xCtrlInUserControl) Is MuxControl Then RemoveHandler DirectCast(xCtrlInUserControl, MuxControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    If TypeOf (xCtrlInUserControl) Is ComparatorControl Then RemoveHandler DirectCast(xCtrlInUserControl, ComparatorControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    If TypeOf (xCtrlInUserControl) Is ComboBox Then RemoveHandler DirectCast(xCtrlInUserControl, ComboBox).SelectedIndexChanged, _handler
                                    ' TextBoxes directly in the GroupBox are handled by the
                                    ' AddHandler line below, which attaches _handler rather than
                                    ' removing it, so they are still wired to it after this
                                    ' routine returns.
                                    If TypeOf (xCtrlInUserControl) Is CheckBox Then If xCtrlInUserControl.Name.Contains("ExpandControl") = False Then RemoveHandler DirectCast(xCtrlInUserControl, CheckBox).CheckedChanged, _handler

                                    'Workaround für ungewollte Änderungen beim Laden der Controls
                                    '############################################################
                                    If TypeOf (xCtrlInUserControl) Is TextBox Then AddHandler DirectCast(xCtrlInUserControl, TextBox).TextChanged, _handler
                                    '############################################################

                                Next
                            End If

                        Next

                        ' Second pass over the same children: UserControls nested inside the tab
                        ' page's UserControl lose mod_Functions_SetAsteriskInFormTitelText, while
                        ' the tab page's UserControl keeps its own subscription.
                        For Each ctrlInUserControl As Control In ctrlTabPageControls.Controls
                            If TypeOf (ctrlInUserControl) Is UserControl Then
                                Dim aType As System.Type = ctrlInUserControl.GetType
                                ' Select Case on a Type compares exact runtime types, so a class
                                ' derived from one of the listed controls matches no Case and
                                ' keeps its handler, as does any UserControl not listed.
                                Select Case aType

                                    Case GetType(BitControl) : RemoveHandler DirectCast(ctrlInUserControl, BitControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(CoeffSelector_7_1) : RemoveHandler DirectCast(ctrlInUserControl, CoeffSelector_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ComparatorControl) : RemoveHandler DirectCast(ctrlInUserControl, ComparatorControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(DifferenceMultiplierControl) : RemoveHandler DirectCast(ctrlInUserControl, DifferenceMultiplierControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(InterlocklistControlVII) : RemoveHandler DirectCast(ctrlInUserControl, InterlocklistControlVII).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(InterlocklistControlVII_7_1) : RemoveHandler DirectCast(ctrlInUserControl, InterlocklistControlVII_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(LevelDetectorControl) : RemoveHandler DirectCast(ctrlInUserControl, LevelDetectorControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(LimitControllerControl) : RemoveHandler DirectCast(ctrlInUserControl, LimitControllerControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(MinMaxControl) : RemoveHandler DirectCast(ctrlInUserControl, MinMaxControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(MuxControl) : RemoveHandler DirectCast(ctrlInUserControl, MuxControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(PIControllerControl) : RemoveHandler DirectCast(ctrlInUserControl, PIControllerControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(PIControllerControl_7_1) : RemoveHandler DirectCast(ctrlInUserControl, PIControllerControl_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(PilotControllerControl) : RemoveHandler DirectCast(ctrlInUserControl, PilotControllerControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(PWMControl) : RemoveHandler DirectCast(ctrlInUserControl, PWMControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(PWMControlVariableFrequenz) : RemoveHandler DirectCast(ctrlInUserControl, PWMControlVariableFrequenz).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(PWMControlVariableFrequenz_7_1) : RemoveHandler DirectCast(ctrlInUserControl, PWMControlVariableFrequenz_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(PWMControlVariableFrequenz_7_2) : RemoveHandler DirectCast(ctrlInUserControl, PWMControlVariableFrequenz_7_2).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(PWMControlVariableFrequenz_7_3) : RemoveHandler DirectCast(ctrlInUserControl, PWMControlVariableFrequenz_7_3).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(SerialCom) : RemoveHandler DirectCast(ctrlInUserControl, SerialCom).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(SlopeLimiterControl) : RemoveHandler DirectCast(ctrlInUserControl, SlopeLimiterControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(SlopeLimiterControl_7_1) : RemoveHandler DirectCast(ctrlInUserControl, SlopeLimiterControl_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(StaticConverterControl) : RemoveHandler DirectCast(ctrlInUserControl, StaticConverterControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(TreshholdComparatorControl) : RemoveHandler DirectCast(ctrlInUserControl, TreshholdComparatorControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(TS1MU1SetValGenControl) : RemoveHandler DirectCast(ctrlInUserControl, TS1MU1SetValGenControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(UdCorrectionControl) : RemoveHandler DirectCast(ctrlInUserControl, UdCorrectionControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ValueControl) : RemoveHandler DirectCast(ctrlInUserControl, ValueControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(WaterMeasurementControl) : RemoveHandler DirectCast(ctrlInUserControl, WaterMeasurementControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(WaterMeasurementControl_7_0) : RemoveHandler DirectCast(ctrlInUserControl, WaterMeasurementControl_7_0).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(WaterValveControl) : RemoveHandler DirectCast(ctrlInUserControl, WaterValveControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ZFC_PWM_Control) : RemoveHandler DirectCast(ctrlInUserControl, ZFC_PWM_Control).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ZFCCmdGenControl) : RemoveHandler DirectCast(ctrlInUserControl, ZFCCmdGenControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ZFCCmdGenControl_7_1) : RemoveHandler DirectCast(ctrlInUserControl, ZFCCmdGenControl_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                End Select
                            End If

                        Next
                    Else
                        ' These are non-UserControl children sitting directly on the tab page.
                        ' Here CheckBoxes are not filtered by the ExpandControl name, and a
                        ' GroupBox on the page itself is not entered.
                        If TypeOf (ctrlTabPageControls) Is TextBox Then RemoveHandler ctrlTabPageControls.TextChanged, _handler
                        If TypeOf (ctrlTabPageControls) Is ComboBox Then RemoveHandler DirectCast(ctrlTabPageControls, ComboBox).SelectedIndexChanged, _handler
                        If TypeOf (ctrlTabPageControls) Is CheckBox Then RemoveHandler DirectCast(ctrlTabPageControls, CheckBox).CheckedChanged, _handler
                    End If

                Next
            Next
        Next

    End Function

    ''' <summary>
    ''' The reset handler of a text box: takes back the change mark of the text box's form. Added with AddressOf, it is
    ''' the same delegate that mod_Functions_RemoveTextBoxHandler removes (a lambda built anew there would remove nothing).
    ''' </summary>
    Friend Sub mod_Functions_ResetChangeOnTextBoxChange(ByVal sender As Object, ByVal e As EventArgs)
        ' FindForm walks up the parent chain to the containing Form, so a text box nested in
        ' UserControls or GroupBoxes still reaches its form. The sender must be a Control, or the
        ' DirectCast throws.
        mod_TextBoxes_ResetChangeOnTextBoxChange(DirectCast(sender, Control).FindForm())
    End Sub

    ''' <summary>
    ''' Detaches only the reset handler from tbo; the Boolean result is never assigned, so it always
    ''' returns False.
    ''' </summary>
    Friend Function mod_Functions_RemoveTextBoxHandler(ByVal frmActiveForm As Form,
                                                       ByVal tbo As TextBox) As Boolean

        ' One RemoveHandler call removes one subscription, so a handler attached twice stays
        ' attached once. If none is attached, nothing changes.
        RemoveHandler tbo.TextChanged, AddressOf mod_Functions_ResetChangeOnTextBoxChange

    End Function

#End Region

#Region " FUNC: Checks if the form is opened | Returns the Form if it is opened"
    ''' <summary>
    ''' Format 00 pads to at least two digits: USI 3 with module 12 looks for both USI No.:03 and
    ''' Module No.:12 anywhere in the form's Name. Matching is by substring, so USI 30 also matches
    ''' a name containing USI No.:301. With no match the result is Nothing.
    ''' </summary>
    Friend Function mod_Functions_FormSelect(ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Form
        For Each Formx As Form In My.Application.OpenForms
            If Formx.Name.Contains("USI No.:" + iUSINr.ToString("00")) And Formx.Name.Contains("Module No.:" + iModuleNr.ToString("00")) Then
                mod_Functions_FormSelect = Formx
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the first open form whose Name contains sFormName anywhere, so a short name can pick
    ''' up a longer one; frm_Edit also matches frm_EditModule if that form comes first in OpenForms.
    ''' </summary>
    Friend Function mod_Functions_FormSelect(ByVal sFormName As String) As Form

        For Each Formx As Form In My.Application.OpenForms
            If Formx.Name.Contains(sFormName) Then
                mod_Functions_FormSelect = Formx
                Exit Function
            End If
        Next
        mod_Functions_FormSelect = Nothing
    End Function

    ''' <summary>
    ''' Same USI and module substring test as mod_Functions_FormSelect, but it reports only whether
    ''' a match exists; with none, the unassigned result is False.
    ''' </summary>
    Friend Function mod_Functions_FormIsOpened(ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Boolean
        For Each Formx As Form In My.Application.OpenForms
            If Formx.Name.Contains("USI No.:" + iUSINr.ToString("00")) And Formx.Name.Contains("Module No.:" + iModuleNr.ToString("00")) Then
                mod_Functions_FormIsOpened = True
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Contains plus equal length means the names are identical (ordinal, case-sensitive). For
    ''' frm_Edit, a form named frm_Edit matches, while frm_EditModule contains the text but fails on
    ''' length, 14 against 8.
    ''' </summary>
    Friend Function mod_Functions_FormIsOpened(ByVal sFormName As String) As Boolean
        For Each Formx As Form In My.Application.OpenForms
            If Formx.Name.Contains(sFormName) Then
                If Formx.Name.Length = sFormName.Length Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Exact-name variant that returns the form itself instead of a flag, or Nothing; unlike the
    ''' substring overload of mod_Functions_FormSelect, it never returns a form with a longer name.
    ''' </summary>
    Friend Function mod_Functions_FormIsOpenedADV(ByVal sFormName As String) As Form
        For Each Formx As Form In My.Application.OpenForms
            If Formx.Name.Contains(sFormName) Then
                If Formx.Name.Length = sFormName.Length Then
                    Return Formx

                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' frm is used only for its runtime type, so a new, unshown instance can be passed in to find
    ''' an open form of that class. Types must be equal, not merely assignable; the first one in
    ''' OpenForms order is returned, which may be frm itself if it is open.
    ''' </summary>
    Friend Function mod_Functions_FormIsOpened(ByVal frm As Form) As Form
        For Each openForm As Form In My.Application.OpenForms
            If openForm.GetType = frm.GetType Then
                Return openForm
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Closes only the first open form whose runtime type equals that of FormNameType, and leaves
    ''' the loop at once rather than going on over OpenForms after Close. Nothing happens if no form
    ''' matches.
    ''' </summary>
    Friend Sub mod_Functions_CloseFormByType(ByVal FormNameType As Form)
        For Each openForm As Form In My.Application.OpenForms
            If FormNameType.GetType = DirectCast(openForm, Form).GetType Then
                DirectCast(openForm, Form).Close()
                Exit Sub
            End If
        Next
        Exit Sub
    End Sub

    ''' <summary>
    ''' Enables or disables all open forms except the splash screen, the progress bar and the main form.
    ''' </summary>
    ''' <param name="bEnableTrue_DisableFalse">if set to <c>true</c> the forms are enabled, otherwise disabled.</param>
    Friend Function mod_Functions_Form_EnableTrue_DisableFalse(ByVal bEnableTrue_DisableFalse As Boolean) As Boolean
        Try
            Dim bSetCursorBusyOnce As Boolean = False
            For Each Frm As Form In My.Application.OpenForms
                ' Exclusion works by substring of the full type name, namespace included, so any
                ' type whose name merely contains frm_Main, such as frm_MainSettings, is skipped
                ' as well.
                If Not Frm.GetType.ToString.Contains("frm_SplashScreen") And
                    Not Frm.GetType.ToString.Contains("MyProgressBar") And
                    Not Frm.GetType.ToString.Contains("frm_Main") Then
                    Try
                        ' A form created on another thread must have Enabled set on that thread;
                        ' Invoke blocks until that thread has run the lambda.
                        If Frm.InvokeRequired Then
                            Frm.Invoke(New SetEnableCallback(Sub()
                                                                 Frm.Enabled = bEnableTrue_DisableFalse
                                                             End Sub))
                        Else
                            Frm.Enabled = bEnableTrue_DisableFalse
                        End If

                        ' The cursor is set once per call, at the first form whose Enabled was
                        ' set: WaitCursor when disabling, Default when enabling. If every open
                        ' form is excluded, the cursor is left as it was.
                        If bSetCursorBusyOnce = False Then
                            If bEnableTrue_DisableFalse = False Then
                                Cursor.Current = Cursors.WaitCursor
                            Else
                                Cursor.Current = Cursors.Default
                            End If
                            bSetCursorBusyOnce = True
                        End If
                    Catch ex As Exception
                        ' On a failure the exception is shown first. A second message then lists
                        ' every open form as Name - Text, one per line, and the loop stops, so
                        ' later forms keep their previous Enabled state.
                        ShowMsg(ex)
                        Dim sFormList As String = String.Empty
                        Dim sMsg As String
                        For Each Frm1 As Form In My.Application.OpenForms
                            sFormList = sFormList & Frm1.Name & " - " & Frm1.Text & vbNewLine
                        Next
                        sMsg = "Unable to Enable(true)/Disable(false) (" & bEnableTrue_DisableFalse & ") the form :" & Frm.Name & vbNewLine & vbNewLine &
                            sFormList
                        ShowMsg(sMsg, ShowMsgImage.bError)
                        Exit For
                    End Try
                End If
            Next

        Catch ex As Exception
            ShowMsg(ex)

        End Try
        ' The requested state is returned whether or not every form was changed, so the result
        ' does not signal a failure.
        mod_Functions_Form_EnableTrue_DisableFalse = bEnableTrue_DisableFalse
    End Function

#End Region

End Module
End Namespace
