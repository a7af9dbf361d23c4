' Collects the interlock texts of every open module form into one text block, queues it as a
' single write command, and tracks unsaved edits by putting an asterisk in form titles. The write
' routine scans 12 USI slots by 9 module slots. The form's exact type sets how many bits are read,
' and mod_Functions_GenerateInterlockDescription turns each bit into one line beneath a per-module
' header. The asterisk helpers share ProjectWideVariables state: marking happens only when no file
' load or MDS read is in progress and sets bit value 4 of iUnsavedChanges. Removal strips leading
' asterisks from all open forms and resets iUnsavedChanges to zero.
Option Strict On
Option Explicit On
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Module mod_Functions
#Region "General Functions"

    ''' <summary>
    ''' Writes the interlock texts of all opened module forms into the MFU flash
    ''' </summary>
    ''' <param name="bAskMe">If true a MessageBox with request for confirmation will be shown</param>
    Friend Sub mod_Functions_WriteInterlockTextsIntoMFUFlash(ByVal bAskMe As Boolean)
        Dim frmActiveForm As Form
        Dim comAllInterlocks As InterlocklistControl
        ' Three control variables are needed because the form types expose different interlock
        ' list classes. The two VII variants are read with an argument of -1, while the older
        ' InterlocklistControl is read with no argument.
        Dim comAllInterlocks7_0 As InterlocklistControlVII
        Dim comAllInterlocks7_1 As InterlocklistControlVII_7_1
        Dim iMax As Int32 = 0
        Dim bCounterReached As Boolean = False
        ' Holds the bit lines of the module being processed and is reset at the start of each Case
        ' branch, so lines never carry over between modules.
        Dim sSingleLine As String = ""
        ' Accumulates a header plus its bit lines for every matched module, in scan order (USI
        ' outer, module inner). It is sent as one payload at the end.
        Dim sAllLines As String = ""

        ' When bAskMe is False, the Else branch runs straight away. When it is True and the user
        ' answers Yes, the GoTo jumps to the label inside that same Else branch, so both paths
        ' share one body.
        If bAskMe Then
            ' Only DialogResult.Yes continues. Any other answer leaves the Sub before anything is
            ' built or queued.
            If ShowMessage.ShowMessage.ShowMsg("Would you really like to write interlock texts into MFU flash?", "", ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Default, "Write interlock texts into MFU flash", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                GoTo lblWrite
            Else
                Exit Sub
            End If
        Else
lblWrite:
            ' USI numbers stop at 11, so the header's single hex digit from
            ' mod_Convert_LongToHexString(iUSINr, 1) covers every slot.
            For iUSINr As Int32 = 0 To 11
                ' Module numbers 0 to 8 are written with format "0", one decimal digit, next to
                ' the hex USI digit in the header.
                For iModuleNr As Int32 = 0 To 8
                    ' Slots without an open form add neither a header nor lines.
                    If mod_Functions_FormIsOpened(iUSINr, iModuleNr) Then
                        frmActiveForm = mod_Functions_FormSelect(iUSINr, iModuleNr)
                        ' Matching compares Type objects for equality, so only the exact listed
                        ' classes hit a Case. Derived forms fall through to Case Else.
                        Select Case frmActiveForm.GetType
                            Case Is = GetType(frm_ACM_7_0)
                                comAllInterlocks7_0 = CType(frmActiveForm, frm_ACM_7_0).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 15
                                    ' The bit index must be set before the read, because
                                    ' psInterlockTFTDisplayedName is taken after the read and
                                    ' reflects the entry for this index.
                                    comAllInterlocks7_0.piInterlockBitIndex = i
                                    comAllInterlocks7_0.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_0.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_ACM_7_0).tbo_ModuleName.Text)
                                Next
                                ' Header layout: the USI digit, the module digit, the line count,
                                ' then the literal "000000" and CRLF, followed by the bit lines.
                                ' The count (16) equals the loop's upper bound plus one, so it
                                ' matches the number of lines that follow.
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(16, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_ADC_24Bits_Class1_7_0)
                                comAllInterlocks7_0 = CType(frmActiveForm, frm_ADC_24Bits_Class1_7_0).InterlocklistControl
                                sSingleLine = ""
                                ' This form type reads only bits 0 to 4, and its header reports a
                                ' count of 5.
                                For i As Int32 = 0 To 4
                                    comAllInterlocks7_0.piInterlockBitIndex = i
                                    comAllInterlocks7_0.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_0.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_ADC_24Bits_Class1_7_0).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(5, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_PSMIIPortA_7_0)
                                comAllInterlocks7_0 = CType(frmActiveForm, frm_PSMIIPortA_7_0).InterlocklistControl
                                sSingleLine = ""
                                ' Bits 0 to 31 give 32 lines, and the header count is 32 to match.
                                For i As Int32 = 0 To 31
                                    comAllInterlocks7_0.piInterlockBitIndex = i
                                    comAllInterlocks7_0.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_0.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_PSMIIPortA_7_0).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(32, 2) & "000000" & vbCrLf & sSingleLine
                            ' This form uses the same InterlocklistControlVII class as the 7_0
                            ' variant; only the form cast differs.
                            Case Is = GetType(frm_PSMIIPortA_7_1)
                                comAllInterlocks7_0 = CType(frmActiveForm, frm_PSMIIPortA_7_1).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 31
                                    comAllInterlocks7_0.piInterlockBitIndex = i
                                    comAllInterlocks7_0.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_0.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_PSMIIPortA_7_1).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(32, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_PSMIIPortA_7_2)
                                ' From this form type on, the list is an
                                ' InterlocklistControlVII_7_1, held in its own variable but read
                                ' the same way.
                                comAllInterlocks7_1 = CType(frmActiveForm, frm_PSMIIPortA_7_2).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 31
                                    comAllInterlocks7_1.piInterlockBitIndex = i
                                    comAllInterlocks7_1.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_1.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_PSMIIPortA_7_2).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(32, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_SCMIIIPortA_7_0)
                                comAllInterlocks7_0 = CType(frmActiveForm, frm_SCMIIIPortA_7_0).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 31
                                    comAllInterlocks7_0.piInterlockBitIndex = i
                                    comAllInterlocks7_0.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_0.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_SCMIIIPortA_7_0).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(32, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_SCMIIIPortA_7_1)
                                comAllInterlocks7_0 = CType(frmActiveForm, frm_SCMIIIPortA_7_1).InterlocklistControl
                                sSingleLine = ""
                                ' Forty bits are read here, so the header below carries 40; the
                                ' loop bound and header count must be changed together.
                                For i As Int32 = 0 To 39
                                    comAllInterlocks7_0.piInterlockBitIndex = i
                                    comAllInterlocks7_0.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_0.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_SCMIIIPortA_7_1).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(40, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_SCMIIIPortA_7_2)
                                comAllInterlocks7_0 = CType(frmActiveForm, frm_SCMIIIPortA_7_2).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 39
                                    comAllInterlocks7_0.piInterlockBitIndex = i
                                    comAllInterlocks7_0.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_0.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_SCMIIIPortA_7_2).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(40, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_SCMIIIPortA_7_3)
                                comAllInterlocks7_1 = CType(frmActiveForm, frm_SCMIIIPortA_7_3).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 39
                                    comAllInterlocks7_1.piInterlockBitIndex = i
                                    comAllInterlocks7_1.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_1.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_SCMIIIPortA_7_3).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(40, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_SCMIIPortA)
                                ' The older InterlocklistControl is read without the -1 argument
                                ' used by the VII controls.
                                comAllInterlocks = CType(frmActiveForm, frm_SCMIIPortA).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 31
                                    comAllInterlocks.piInterlockBitIndex = i
                                    comAllInterlocks.ReadInterlockDataFromInterlockList()
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_SCMIIPortA).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(32, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_SR_InjSeptaPortA_7_0)
                                ' Although the form is a 7_0 variant, its list is the VII_7_1
                                ' control class.
                                comAllInterlocks7_1 = CType(frmActiveForm, frm_SR_InjSeptaPortA_7_0).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 31
                                    comAllInterlocks7_1.piInterlockBitIndex = i
                                    comAllInterlocks7_1.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_1.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_SR_InjSeptaPortA_7_0).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(32, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_SR_InjSeptaPortA_7_1)
                                comAllInterlocks7_1 = CType(frmActiveForm, frm_SR_InjSeptaPortA_7_1).InterlocklistControl
                                sSingleLine = ""
                                ' This variant extends to 40 bits where the 7_0 form above has 32.
                                For i As Int32 = 0 To 39
                                    comAllInterlocks7_1.piInterlockBitIndex = i
                                    comAllInterlocks7_1.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_1.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_SR_InjSeptaPortA_7_1).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(40, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_TS1MU1PortA_7_0)
                                comAllInterlocks7_0 = CType(frmActiveForm, frm_TS1MU1PortA_7_0).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 31
                                    comAllInterlocks7_0.piInterlockBitIndex = i
                                    comAllInterlocks7_0.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_0.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_TS1MU1PortA_7_0).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(32, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_TS1MU1PortA_7_1)
                                comAllInterlocks7_0 = CType(frmActiveForm, frm_TS1MU1PortA_7_1).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 31
                                    comAllInterlocks7_0.piInterlockBitIndex = i
                                    comAllInterlocks7_0.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_0.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_TS1MU1PortA_7_1).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(32, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_TS1MU1PortA_7_2)
                                comAllInterlocks7_1 = CType(frmActiveForm, frm_TS1MU1PortA_7_2).InterlocklistControl
                                sSingleLine = ""
                                For i As Int32 = 0 To 31
                                    comAllInterlocks7_1.piInterlockBitIndex = i
                                    comAllInterlocks7_1.ReadInterlockDataFromInterlockList(-1)
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks7_1.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_TS1MU1PortA_7_2).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(32, 2) & "000000" & vbCrLf & sSingleLine
                            Case Is = GetType(frm_WMEPSU)
                                comAllInterlocks = CType(frmActiveForm, frm_WMEPSU).InterlocklistControl
                                sSingleLine = ""
                                ' The largest block: 64 bits, with a header count of 64.
                                For i As Int32 = 0 To 63
                                    comAllInterlocks.piInterlockBitIndex = i
                                    comAllInterlocks.ReadInterlockDataFromInterlockList()
                                    sSingleLine += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, comAllInterlocks.psInterlockTFTDisplayedName, CType(frmActiveForm, frm_WMEPSU).tbo_ModuleName.Text)
                                Next
                                sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(64, 2) & "000000" & vbCrLf & sSingleLine
                            Case Else
                                ' Unlisted forms contribute only if they implement
                                ' Iplst_AllInterlockTexts; all others are skipped without any
                                ' output.
                                If frmActiveForm.GetType.GetInterfaces.Contains(GetType(Iplst_AllInterlockTexts)) Then
                                    ' Here the list length, not a fixed loop bound, sets both the
                                    ' number of lines and the header count. An empty list still
                                    ' adds a header with count 0 and no lines.
                                    Dim allInterlockTexts As List(Of String) = TryCast(frmActiveForm, Iplst_AllInterlockTexts).plst_AllInterlockTexts
                                    Dim sAllTexts As String = String.Empty
                                    For i As Int32 = 0 To allInterlockTexts.Count - 1
                                        ' Unlike the typed cases, the module name comes from the
                                        ' IpsModuleName interface rather than a tbo_ModuleName
                                        ' text box.
                                        sAllTexts += mod_Functions_GenerateInterlockDescription(iUSINr, iModuleNr, i, allInterlockTexts(i), TryCast(frmActiveForm, IpsModuleName).psModuleName)
                                    Next
                                    sAllLines += mod_Convert_LongToHexString(iUSINr, 1) & iModuleNr.ToString("0") & mod_Convert_LongToHexString(Convert.ToInt64(allInterlockTexts.Count), 2) & "000000" & vbCrLf & sAllTexts
                                End If
                        End Select
                    End If
                Next
            Next
            ' Runs once after the whole scan, on both the confirmed and unconfirmed paths. If no
            ' form matched, an empty sAllLines is still queued.
            mod_Events_WriteIntoUSBSendBuffer(Nothing, New USICommunication("WR", 0, 0, "FSP233_SW_InterlockTexts", sAllLines))
        End If
    End Sub

    ''' <summary>
    ''' Generates the interlockline for text file
    ''' </summary>
    Friend Function mod_Functions_GenerateInterlockDescription(ByVal iUSINr As Int32, ByVal iModuleNr As Int32, ByVal iBitNr As Int32, ByVal sInterlockName As String, Optional ByVal sModuleName As String = "") As String
        ' Builds a code of hex USI, hex module and two-digit hex bit, optionally prefixed by the
        ' module name, then caps its length.
        Dim sReturn As String

        ' An empty interlock name yields the code plus "_UNUSED" and drops the module name. For
        ' example, USI 10, module 3, bit 5 gives "A305_UNUSED".
        If sInterlockName = "" Then
            sReturn = iUSINr.ToString("X") & iModuleNr.ToString("X") & iBitNr.ToString("X2") & "_UNUSED"
        Else
            ' With a module name, the name and a space come before the code, so the same interlock
            ' reads "Name A305_Text" instead of "A305_Text".
            If sModuleName = "" Then
                sReturn = iUSINr.ToString("X") & iModuleNr.ToString("X") & iBitNr.ToString("X2") & "_" & sInterlockName
            Else
                sReturn = sModuleName & " " & iUSINr.ToString("X") & iModuleNr.ToString("X") & iBitNr.ToString("X2") & "_" & sInterlockName
            End If
        End If
        ' The 45-character cap is applied after the module name is added, so a long module name
        ' squeezes out the interlock name. For example, a 40-character name plus the space and the
        ' 4-character code fills all 45, cutting off "_" and the text.
        If sReturn.Length > 45 Then
            sReturn = sReturn.Substring(0, 45)
        End If
        ' The prefix is iBitNr + 1, a one-based line number, and it is not counted in the
        ' 45-character cap; CRLF ends each line so lines concatenate directly.
        Return mod_Convert_LongToHexString(iBitNr + 1, 2) & sReturn & vbCrLf
    End Function

#Region "General subs for every form"

    ''' <summary>
    ''' Marks the changed control and sets an asterisk in front of the form title
    ''' </summary>
    Friend Sub mod_Functions_ControlContentOrIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs, ByVal frmActiveForm As Form)
        ' Shared change handler: it marks the edited control and flags the form as having unsaved
        ' changes.
        Dim tmp_Control As Control
        ' Senders that are not Controls are ignored completely, including the asterisk.
        If TypeOf sender Is Control Then
            tmp_Control = DirectCast(sender, Control)

            ' CheckBoxes keep their colour but still set the asterisk below.
            If Not TypeOf tmp_Control Is CheckBox Then
                tmp_Control.BackColor = ProjectWideConstants.cColorBackChanged
            End If
            mod_Functions_SetAsteriskInFormTitelText(frmActiveForm, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a leading asterisk to a form title and, the first time since the last reset, also to
    ''' the main form, recording bit value 4 in iUnsavedChanges.
    ''' </summary>
    Friend Sub mod_Functions_SetAsteriskInFormTitelText(ByVal frmForm As Form, ByVal bShowIt As Boolean)
        ' Calling with bShowIt False does nothing; removal is done only by
        ' mod_Functions_RemoveAsteriskInFormTitelText.
        If Not frmForm Is Nothing And bShowIt Then
            ' Each of the three checks below suppresses marking: an explicit suppress flag, a file
            ' load in progress, or a nonzero MDS reading status.
            If Not ProjectWideVariables.bDoNotSetAsterisk Then
                If Not ProjectWideVariables.bCurrentlyLoadingFile Then
                    If ProjectWideVariables.iStatusFlags_ReadingMDS = 0 Then
                        ' IndexOf searches the whole title, so a title that already holds "*"
                        ' anywhere is left as it is.
                        If frmForm.Text.IndexOf("*") < 0 Then
                            frmForm.Text = "*" & frmForm.Text
                            ' The main form title is touched only when bit value 4 is newly set.
                            ' Once the bit is on, later changes skip this block until
                            ' iUnsavedChanges is cleared.
                            If Not ((ProjectWideVariables.iUnsavedChanges And 4) = 4) Then
                                ProjectWideVariables.iUnsavedChanges = ProjectWideVariables.iUnsavedChanges Or 4
                                ' Looks up the main form by name through the string overload of
                                ' mod_Functions_FormSelect.
                                Dim tmp_Form As Form = mod_Functions_FormSelect("frm_Main")
                                If tmp_Form.Text.IndexOf("*") < 0 Then
                                    tmp_Form.Text = "*" & tmp_Form.Text
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears unsaved-change marking from all open forms. No value is ever assigned, so callers
    ''' always receive False.
    ''' </summary>
    Friend Function mod_Functions_RemoveAsteriskInFormTitelText() As Boolean
        ' While a file is loading, titles are left untouched, but iUnsavedChanges is still reset
        ' below.
        If Not ProjectWideVariables.bCurrentlyLoadingFile Then
            For Each tmp_Form As Form In My.Application.OpenForms
                ' Only an asterisk in the first position is removed, one character, which matches
                ' where mod_Functions_SetAsteriskInFormTitelText puts it.
                If tmp_Form.Text.IndexOf("*") = 0 Then tmp_Form.Text = tmp_Form.Text.Remove(0, 1)
            Next
        End If
        ' Resets every bit, not just value 4, so the next edit marks both its own form and the
        ' main form again.
        ProjectWideVariables.iUnsavedChanges = 0
    End Function
#End Region

#End Region

End Module
End Namespace
