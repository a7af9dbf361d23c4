Option Explicit On
Imports System.Math
Imports ShowMessage

Namespace Power_Config_Advanced
''' <summary>
''' Holds the telegram decoder for the SR_InjSepta port A form and two helper functions used by its
''' FSP051 branch. The module keeps no state of its own. Everything decoded goes into the form
''' instance found for the call: into its labels, its Friend fields and its child controls. Its
''' members are Friend, so they can be reached from the whole assembly but not from outside it.
''' </summary>
Module mod_USIDecoder_SR_InjSepta_7_1
    ''' <summary>
    ''' Decodes one telegram, sDataToBeDecoded, according to the FSP number iFSPNr and writes the
    ''' results straight into the form registered for iUSINr and iModuleNr. Field positions are
    ''' 1-based character positions as Mid counts them, and numeric fields are hex text. The method
    ''' sets control properties such as Text and BackColor directly, so it has to run on the thread
    ''' that created the form's controls. Nothing is returned; the result shows only on the form.
    ''' </summary>
    Friend Sub SR_InjSeptaUSIDecoder_7_1(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)

        ' The lookup uses only the USI and module numbers, so every telegram for that pair lands
        ' on the same form instance, whatever its FSP number.
        Dim frmActiveForm As frm_SR_InjSeptaPortA_7_1 = DirectCast(mod_Functions.mod_Functions_FormSelect(iUSINr, iModuleNr), frm_SR_InjSeptaPortA_7_1)

        ' Scratch value shared by the analog branches. Each branch assigns it before reading it,
        ' so no value carries over from one field to the next.
        Dim dAnalogValue As Double = 0
        ' Used only by the FSP001 branch. ULong is needed because the tested bits go up to 37,
        ' beyond the range of a 32-bit type.
        Dim lActualValue As ULong = 0
        ' Used only by the FSP051 set-threshold loop, where it holds the positive set-threshold
        ' label of the current comparator.
        Dim Comparator As Label = Nothing

        ' When the form lookup returns Nothing, the whole telegram is dropped. A form of any other
        ' type makes DirectCast throw.
        If Not IsNothing(frmActiveForm) Then
            ' The Case expressions are evaluated top to bottom for each telegram, and an FSP
            ' number that matches none of them is ignored. Every field below starts at position 6
            ' or later, so characters 1 to 5 of the telegram are never decoded here.
            Select Case iFSPNr
                ' Select Case takes the first matching Case. If two FSP names converted to the
                ' same integer, the later branch could never run, so each name here must map to a
                ' distinct number.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus_USI_Slave_1")
                    ' Ten hex digits give a 40-bit status word, and bits up to 37 are tested
                    ' below. The value is kept as decimal text in
                    ' FriendClass_sFSP001_ModuleStatus.
                    lActualValue = CULng("&H" & Mid(sDataToBeDecoded, 6, 10))
                    ' The raw word is stored before any label is updated, so the form field holds
                    ' the whole status, including bits that no label shows.
                    frmActiveForm.FriendClass_sFSP001_ModuleStatus = CStr(lActualValue)
                    ' For every flag below, a set bit shows green with the first text and a clear
                    ' bit shows red with the second.
                    If (mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lActualValue, 37)) Then
                        ' Label names and texts are offset by two here: lbl_Tripline1 shows
                        ' Tripline 3 for bit 37, and lbl_Tripline0 below shows Tripline 2 for bit
                        ' 36. When matching labels to bits, go by the bit number tested, not by
                        ' the label name.
                        frmActiveForm.lbl_Tripline1.BackColor = ProjectWideConstants.cColorLightGreen
                        frmActiveForm.lbl_Tripline1.Text = "Tripline 3 OK"
                    Else
                        frmActiveForm.lbl_Tripline1.BackColor = ProjectWideConstants.cColorLightCoral
                        frmActiveForm.lbl_Tripline1.Text = "Tripline 3 KO"
                    End If
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lActualValue, 36) Then
                        frmActiveForm.lbl_Tripline0.BackColor = ProjectWideConstants.cColorLightGreen
                        frmActiveForm.lbl_Tripline0.Text = "Tripline 2 OK"
                    Else
                        frmActiveForm.lbl_Tripline0.BackColor = ProjectWideConstants.cColorLightCoral
                        frmActiveForm.lbl_Tripline0.Text = "Tripline 2 KO"
                    End If

                    ' Bits 35 and 34 drive the two memory labels. Here the numbers in the label
                    ' names match the texts: Mem 1 for bit 35 and Mem 0 for bit 34.
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lActualValue, 35) Then
                        frmActiveForm.lbl_TriplineMem1.BackColor = ProjectWideConstants.cColorLightGreen
                        frmActiveForm.lbl_TriplineMem1.Text = "Tripline Mem 1 OK"
                    Else
                        frmActiveForm.lbl_TriplineMem1.BackColor = ProjectWideConstants.cColorLightCoral
                        frmActiveForm.lbl_TriplineMem1.Text = "Tripline Mem 1 KO"
                    End If
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lActualValue, 34) Then
                        frmActiveForm.lbl_TriplineMem0.BackColor = ProjectWideConstants.cColorLightGreen
                        frmActiveForm.lbl_TriplineMem0.Text = "Tripline Mem 0 OK"
                    Else
                        frmActiveForm.lbl_TriplineMem0.BackColor = ProjectWideConstants.cColorLightCoral
                        frmActiveForm.lbl_TriplineMem0.Text = "Tripline Mem 0 KO"
                    End If
                    ' Bits 25 to 33 are not tested, so the next flag down is bit 24, the external
                    ' tripline. Of the 40 bits in the word, this branch shows only ten as flags:
                    ' 37, 36, 35, 34, 24, 21, 8, 7, 5 and 1.
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lActualValue, 24) Then
                        frmActiveForm.lbl_USI_Tripline.BackColor = ProjectWideConstants.cColorLightGreen
                        frmActiveForm.lbl_USI_Tripline.Text = "Ext USI Tripline OK"
                    Else
                        frmActiveForm.lbl_USI_Tripline.BackColor = ProjectWideConstants.cColorLightCoral
                        frmActiveForm.lbl_USI_Tripline.Text = "Ext USI Tripline KO"
                    End If
                    ' This flag comes from bit 21 and does not depend on the status code decoded
                    ' below. That code also shows "Controller Enabled" for value 7, so the two
                    ' labels can show different states for the same telegram.
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lActualValue, 21) Then
                        frmActiveForm.lbl_ControllerEnabled.BackColor = ProjectWideConstants.cColorLightGreen
                        frmActiveForm.lbl_ControllerEnabled.Text = "Controller Enabled"
                    Else
                        frmActiveForm.lbl_ControllerEnabled.BackColor = ProjectWideConstants.cColorLightCoral
                        frmActiveForm.lbl_ControllerEnabled.Text = "Controller Disabled"
                    End If
                    ' When the bit is clear, the slave is named without the HS suffix, in red. The
                    ' set and clear texts differ only by that suffix.
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lActualValue, 8) Then
                        frmActiveForm.lbl_USI_Slave3_is_HS.BackColor = ProjectWideConstants.cColorLightGreen
                        frmActiveForm.lbl_USI_Slave3_is_HS.Text = "USI Slave 3 HS"
                    Else
                        frmActiveForm.lbl_USI_Slave3_is_HS.BackColor = ProjectWideConstants.cColorLightCoral
                        frmActiveForm.lbl_USI_Slave3_is_HS.Text = "USI Slave 3"
                    End If
                    ' Bit 7 is the slave 1 counterpart of bit 8 and is decoded the same way.
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lActualValue, 7) Then
                        frmActiveForm.lbl_USI_Slave1_is_HS.BackColor = ProjectWideConstants.cColorLightGreen
                        frmActiveForm.lbl_USI_Slave1_is_HS.Text = "USI Slave 1 HS"
                    Else
                        frmActiveForm.lbl_USI_Slave1_is_HS.BackColor = ProjectWideConstants.cColorLightCoral
                        frmActiveForm.lbl_USI_Slave1_is_HS.Text = "USI Slave 1"
                    End If
                    ' Here a set bit is the good state: bit 5 set shows "No Interlock" in green,
                    ' and a clear bit shows "Interlock/s" in red.
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lActualValue, 5) Then
                        frmActiveForm.lbl_noInterlock.BackColor = ProjectWideConstants.cColorLightGreen
                        frmActiveForm.lbl_noInterlock.Text = "No Interlock"
                    Else
                        frmActiveForm.lbl_noInterlock.BackColor = ProjectWideConstants.cColorLightCoral
                        frmActiveForm.lbl_noInterlock.Text = "Interlock/s"
                    End If
                    ' Bit 1 set means the parameter checksum is reported as good. The texts are
                    ' kept exactly as written, "ChekSum" included, so anything that compares this
                    ' label's text must use the same spelling.
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lActualValue, 1) Then
                        frmActiveForm.lbl_ParamCheckSumOK.BackColor = ProjectWideConstants.cColorLightGreen
                        frmActiveForm.lbl_ParamCheckSumOK.Text = "Param ChekSum OK"
                    Else
                        frmActiveForm.lbl_ParamCheckSumOK.BackColor = ProjectWideConstants.cColorLightCoral
                        frmActiveForm.lbl_ParamCheckSumOK.Text = "Param ChekSum KO"
                    End If

                    ' Codes 3, 4 and 8 are shown yellow, 5 and 7 green, the others red. Codes 12
                    ' and 13 and any unlisted value fall to Case Else.
                    Select Case mod_Functions.mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lActualValue, 16)
                        ' The texts for Case 0 and Case Else differ only in the capital R of
                        ' "Readable". On the label, a zero code and an unlisted code can be told
                        ' apart only by that letter.
                        Case 0
                            frmActiveForm.lbl_ModuleStatus.Text = "No Status Readable"
                            ' The status label takes Color.LightCoral, LightYellow and LightGreen
                            ' from the framework, while the flags above use the
                            ' ProjectWideConstants colours. The two sets look alike only if those
                            ' constants hold the same colours.
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                        Case 1
                            frmActiveForm.lbl_ModuleStatus.Text = "Waiting for Parameters"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                        Case 2
                            frmActiveForm.lbl_ModuleStatus.Text = "Unit is Switched Off"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                        Case 3
                            frmActiveForm.lbl_ModuleStatus.Text = "Charging Capacitor Bank"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightYellow
                        Case 4
                            frmActiveForm.lbl_ModuleStatus.Text = "Switching Unit On"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightYellow
                        Case 5
                            frmActiveForm.lbl_ModuleStatus.Text = "Unit is On"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightGreen
                        Case 6
                            frmActiveForm.lbl_ModuleStatus.Text = "Controller Locked"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                        Case 7
                            frmActiveForm.lbl_ModuleStatus.Text = "Controller Enabled"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightGreen
                        Case 8
                            frmActiveForm.lbl_ModuleStatus.Text = "Switching Unit Off"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightYellow
                        Case 9
                            frmActiveForm.lbl_ModuleStatus.Text = "Contr. disab. by Software"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                        Case 10
                            frmActiveForm.lbl_ModuleStatus.Text = "Controller disab. Externally"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                        Case 11
                            frmActiveForm.lbl_ModuleStatus.Text = "Resetting Interlocks"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                        Case 14
                            frmActiveForm.lbl_ModuleStatus.Text = "Power On Reset"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                        Case 15
                            frmActiveForm.lbl_ModuleStatus.Text = "Undefined Status Info"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                        Case Else
                            frmActiveForm.lbl_ModuleStatus.Text = "No Status readable"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                    End Select

                ' Only the not-memorized and not-pending fields of each interlock entry are
                ' written here. All other fields of the entries keep what earlier telegrams left
                ' in them.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks_USI_Slave_1")
                    'Anzeige aller Interlocks
                    Dim i As Integer = 0
                    ' A Do ... Loop Until runs its body before testing. With i starting at 0, the
                    ' body runs for i = 0 to 39, forty passes, and the loop stops once i reaches
                    ' 40.
                    Do
                        ' The leading 0 after &h keeps the literal valid when Mid returns an empty
                        ' string, so a short telegram reads as all bits clear. Memorized flags
                        ' come from the 10 hex digits at position 6 and pending flags from the 10
                        ' at position 16. Both cover bits 0 to 39, so
                        ' FriendClass_strctInterlockData must hold at least 40 entries.
                        frmActiveForm.FriendClass_strctInterlockData(i).bInterlockNotMemorized = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 10)), i)
                        ' The bit is stored as it is: a set bit i gives True in
                        ' bInterlockNotPending of entry i, and no inversion is applied here. Both
                        ' hex fields are parsed again in every pass, and only the bit index
                        ' changes between passes.
                        frmActiveForm.FriendClass_strctInterlockData(i).bInterlockNotPending = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 16, 10)), i)
                        i += 1
                    Loop Until i > 39

                ' For each of the 40 entries, only bInterlockArmedByHWJumperActualValue is
                ' written. The fields filled by FSP004 are left as they are, so the two telegrams
                ' can arrive in either order without overwriting each other.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable_USI_Slave_1")
                    ' Each Case block is its own scope in Visual Basic, so i can be declared again
                    ' here without clashing with the i of the FSP004 branch.
                    Dim i As Integer = 0
                    Do
                        ' Same layout as the first field of FSP004: 10 hex digits at position 6,
                        ' bits 0 to 39.
                        frmActiveForm.FriendClass_strctInterlockData(i).bInterlockArmedByHWJumperActualValue = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 10)), i)
                        i += 1
                    Loop Until i > 39

                ' The ten 12-character blocks start at 6 + 12 × n for n = 0 to 9, and the shown
                ' part starts 4 characters into its block. Block n is therefore read from 10 + 12
                ' × n; for n = 2 that is 34, the serial number of comparator 7.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber_USI_Slave_1")
                    ' The serial numbers sit in 12-character blocks from position 6, and only the
                    ' last 8 characters of each block are shown (10, 22, ... 118). The checks
                    ' below compare exact text, so case and leading zeros must match the set IDs.
                    frmActiveForm.lbl_ExtesionModuleID_X28.Text = Mid(sDataToBeDecoded, 10, 8)
                    ' When the telegram ends inside or before a block, Mid returns a shorter or
                    ' empty string, so the label shows a blank or cut-off value. Such a label
                    ' turns green only if the set text is just as short.
                    frmActiveForm.lbl_ExtesionModuleID_X25.Text = Mid(sDataToBeDecoded, 22, 8)
                    ' The comparator labels are filled from SN7 down to SN1. The first comparator
                    ' block, at 34, therefore belongs to comparator 7, and the block at 106 to
                    ' comparator 1.
                    frmActiveForm.lbl_ComparatorModuleSN7.Text = Mid(sDataToBeDecoded, 34, 8)
                    frmActiveForm.lbl_ComparatorModuleSN6.Text = Mid(sDataToBeDecoded, 46, 8)
                    frmActiveForm.lbl_ComparatorModuleSN5.Text = Mid(sDataToBeDecoded, 58, 8)
                    frmActiveForm.lbl_ComparatorModuleSN4.Text = Mid(sDataToBeDecoded, 70, 8)
                    frmActiveForm.lbl_ComparatorModuleSN3.Text = Mid(sDataToBeDecoded, 82, 8)
                    frmActiveForm.lbl_ComparatorModuleSN2.Text = Mid(sDataToBeDecoded, 94, 8)
                    frmActiveForm.lbl_ComparatorModuleSN1.Text = Mid(sDataToBeDecoded, 106, 8)
                    ' This last block ends at 118 + 8 − 1 = 125, so all ten serial numbers are
                    ' complete only when the telegram is at least 125 characters long.
                    frmActiveForm.lbl_SR_InjSeptaReadSN.Text = Mid(sDataToBeDecoded, 118, 8)

                    ' Controls.Item finds controls by name among the direct children of
                    ' TabEnvironmentData. tbo_ComparatorSetModuleID1 to 7 and
                    ' lbl_ComparatorModuleSN1 to 7 must sit there under exactly these names,
                    ' otherwise CType yields Nothing and reading .Text throws.
                    For C As Integer = 0 To 6
                        ' Format(C + 1, "0") turns C = 0 to 6 into the suffixes "1" to "7", so the
                        ' first pass compares tbo_ComparatorSetModuleID1 with
                        ' lbl_ComparatorModuleSN1. The labels were filled just above, so the
                        ' comparison uses the text of this telegram.
                        If CType(frmActiveForm.TabEnvironmentData.Controls.Item("tbo_ComparatorSetModuleID" & Format(C + 1, "0")), TextBox).Text = CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSN" & Format(C + 1, "0")), Label).Text Then
                            ' The same label is looked up by name again for the colour; each use
                            ' of it is a separate lookup.
                            CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSN" & Format(C + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                        Else
                            CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSN" & Format(C + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                        End If
                    Next

                    ' The set IDs for X28, X25 and the septa unit are direct members of the form,
                    ' not controls looked up in TabEnvironmentData. Only the comparator fields
                    ' depend on control names inside that tab.
                    If frmActiveForm.lbl_ExtesionModuleID_X28.Text = frmActiveForm.tbo_SetExtesionModuleID_X28.Text Then
                        frmActiveForm.lbl_ExtesionModuleID_X28.BackColor = ProjectWideConstants.cColorLightGreen
                    Else
                        frmActiveForm.lbl_ExtesionModuleID_X28.BackColor = ProjectWideConstants.cColorLightCoral
                    End If

                    If frmActiveForm.lbl_ExtesionModuleID_X25.Text = frmActiveForm.tbo_SetExtesionModuleID_X25.Text Then
                        frmActiveForm.lbl_ExtesionModuleID_X25.BackColor = ProjectWideConstants.cColorLightGreen
                    Else
                        frmActiveForm.lbl_ExtesionModuleID_X25.BackColor = ProjectWideConstants.cColorLightCoral
                    End If

                    ' lbl_SR_InjSeptaReadSN holds the block from position 118. It is checked
                    ' against tbo_SetSR_InjSeptaID with the same exact text comparison.
                    If frmActiveForm.lbl_SR_InjSeptaReadSN.Text = frmActiveForm.tbo_SetSR_InjSeptaID.Text Then
                        frmActiveForm.lbl_SR_InjSeptaReadSN.BackColor = ProjectWideConstants.cColorLightGreen
                    Else
                        frmActiveForm.lbl_SR_InjSeptaReadSN.BackColor = ProjectWideConstants.cColorLightCoral
                    End If

                ' This branch writes nothing into the form. It shows the eight characters from
                ' position 6 in a message box and does not store them.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n_USI_Slave_1")
                    Dim TestString As String = Mid(sDataToBeDecoded, 6, 8)
                    ' The image, buttons and default button are passed as the integers 0, 0 and 2,
                    ' cast to the ShowMessage enums. If those enum values changed, what the box
                    ' shows would change with them.
                    ShowMessage.ShowMessage.ShowMsg(TestString, "", CType(0, ShowMsgImage), CType(0, ShowMsgButtons), CType(2, ShowMsgDefaultButton), "", "Microsoft Sans Serif", 8)

                ' Eight supply readings are decoded in turn. Each is scaled, written as text and
                ' then coloured against a min/max pair held on the form.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring_USI_Slave_1")
                    ' The supply readings are 4 hex digits each, back to back from position 6 (6,
                    ' 10, ... 34). The factor 0.00030517578125 is 10/32768, so &H2333 (9011) gives
                    ' 2.75V.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 6, 4))) * 0.00030517578125
                    ' The label text is rounded to two decimals, but the colour check below uses
                    ' the unrounded dAnalogValue. A reading can therefore show a limit value such
                    ' as 2.75V and still be coloured by its exact value.
                    frmActiveForm.lbl_ModuleAnalogPowerPos2_75V.Text = Format(dAnalogValue, "0.00") & "V"
                    ' The limits are passed maximum first, then minimum, followed by the
                    ' out-of-range and the in-range colour.
                    frmActiveForm.lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendClass_dMaxModuleAnalogPowerPos2_75V, frmActiveForm.FriendClass_dMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' The 12V rails carry the extra factor 1.524: &H64C9 (25801) gives 7.874 ×
                    ' 1.524 = 12.00V.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 10, 4))) * 0.00030517578125 * 1.524
                    ' This rail uses the same scale and factor as the positive 12V rails, and this
                    ' branch applies no sign to it. Its limits on the form must be given for the
                    ' value as computed here.
                    frmActiveForm.lbl_ModuleAnalogPowerNeg12_0V.Text = Format(dAnalogValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendClass_dMaxModuleAnalogPowerNeg12_0V, frmActiveForm.FriendClass_dMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' Position 14 holds the analog +12V rail, read the same way as the rail at 10.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 14, 4))) * 0.00030517578125 * 1.524
                    frmActiveForm.lbl_ModuleAnalogPowerPos12_0V.Text = Format(dAnalogValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendClass_dMaxModuleAnalogPowerPos12_0V, frmActiveForm.FriendClass_dMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' The digital +12V rail at 18 is the last reading that uses the factor 1.524.
                    ' The remaining rails use the plain 10/32768 scale.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 18, 4))) * 0.00030517578125 * 1.524
                    frmActiveForm.lbl_ModuleDigitalPowerPos12_0V.Text = Format(dAnalogValue, "0.00") & "V"
                    ' This rail takes its limits from the FriendGlobal_ members, while every other
                    ' rail in this branch uses FriendClass_ members.
                    frmActiveForm.lbl_ModuleDigitalPowerPos12_0V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendGlobal_dMaxModuleDigitalPowerPos12_0V, frmActiveForm.FriendGlobal_dMinModuleDigitalPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' Example: &H4000 (16384) × 10/32768 gives 5.00V.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 22, 4))) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos5_0V.Text = Format(dAnalogValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos5_0V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' Example: &H2A3D (10813) × 10/32768 gives 3.2999, shown as 3.30V.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 26, 4))) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos3_3V.Text = Format(dAnalogValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos3_3V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' Example: &H2000 (8192) × 10/32768 gives exactly 2.50V.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 30, 4))) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos2_5V.Text = Format(dAnalogValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos2_5V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' The last reading ends at position 37. Example: &H0F5C (3932) × 10/32768
                    ' gives 1.19995, shown as 1.20V.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 34, 4))) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos1_2V.Text = Format(dAnalogValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos1_2V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                ' FSP051 fills two sets of labels. The set thresholds come from the interlock list
                ' and do not depend on the telegram; the adjusted thresholds are read from the
                ' telegram. Every pass of the first loop calls GetSetTresholdValue, which moves
                ' the bit index of the interlock list control.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP051_PotiValues_USI_Slave_1")
                    ' The set thresholds must be written to the labels before the second loop
                    ' runs, because the tolerance colouring there reads them back from the label
                    ' text. Interlock list bit C belongs to comparator C\2+1. Even bits give the
                    ' positive set threshold and odd bits the negative one. Bit 12 is only the
                    ' positive threshold of comparator 7.
                    For C As Integer = 0 To 12
                        ' C runs from 0 to 12, thirteen interlock bits. An even C fills a positive
                        ' set label and an odd C a negative one.
                        Select Case C
                            Case 0, 2, 4, 6, 8, 10, 12
                                ' For an even C the division C / 2 is exact, so CInt adds no
                                ' rounding: C = 12 gives 6 + 1 = 7.
                                Comparator = CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSetPosThresholdValue" & Format(CInt(C / 2) + 1, "0")), Label)
                                ' The V in the format string is a literal, so a set value of 5
                                ' becomes "5.00V". The second loop converts this text back to a
                                ' number.
                                Comparator.Text = Format(GetSetTresholdValue(frmActiveForm, C), "0.00V")
                                mod_Convert.mod_Convert_StringToDouble(Comparator.Text)
                            Case 1, 3, 5, 7, 9, 11
                                ' Subtracting 1 first keeps the division exact: C = 11 gives (11 −
                                ' 1) / 2 + 1 = 6. Without it, CInt(11 / 2) would round 5.5 to the
                                ' even 6, which would give label 7.
                                CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSetNegThresholdValue" & Format(CInt((C - 1) / 2) + 1, "0")), Label).Text = Format(GetSetTresholdValue(frmActiveForm, C), "0.00V")
                        End Select
                    Next

                    ' The adjusted thresholds are decoded per comparator: six with both
                    ' thresholds, and the seventh, C = 6, with only the positive one.
                    For C As Integer = 0 To 6
                        If C < 6 Then
                            ' Each comparator takes 8 characters starting at position 6: the
                            ' negative threshold in the first 4 hex digits and the positive
                            ' threshold in the next 4. The factor 0.000335693359375 is 11/32768,
                            ' so &H4000 (16384) reads as 5.50V. Comparator 7 (C = 6) has no
                            ' negative threshold, so its first four characters are skipped.
                            dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, (C * 8) + 6, 4))) * 0.000335693359375
                            ' Example: C = 2 reads the negative threshold of comparator 3 from
                            ' positions 2 × 8 + 6 = 22 to 25.
                            CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" & Format(C + 1, "0")), Label).Text = Format(dAnalogValue, "0.00") & "V"
                            ' The form's comparator array keeps the unrounded value; the label
                            ' shows it with two decimals.
                            frmActiveForm.FriendClass_strctComparatorModule(C).dNegAdjustedThresholdValue = dAnalogValue
                            ' The band is the set threshold, read back from its label and so
                            ' rounded to two decimals, plus and minus the tolerance in
                            ' tbo_FieldToleranceBand, given in mV. The upper edge is passed first.
                            ' A set value of 5.00V with 50 mV gives a band from 4.95V to 5.05V.
                            CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" & Format(C + 1, "0")), Label).BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, CalcToleranceBandOfAccuracy(mod_Convert.mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSetNegThresholdValue" & Format(C + 1, "0")), Label).Text), mod_Convert.mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert.mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSetNegThresholdValue" & Format(C + 1, "0")), Label).Text), mod_Convert.mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), True), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If

                        ' The positive field starts 4 characters after the negative one. For C = 6
                        ' it is read from positions 58 to 61, the last field this branch reads.
                        dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, (C * 8) + 10, 4))) * 0.000335693359375
                        CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" & Format(C + 1, "0")), Label).Text = Format(dAnalogValue, "0.00") & "V"
                        frmActiveForm.FriendClass_strctComparatorModule(C).dPosAdjustedThresholdValue = dAnalogValue
                        ' Example: a set label of "3.30V" with a tolerance of 20 mV gives 3.32 as
                        ' the upper edge and 3.28 as the lower. A reading of &H2666 (9830) ×
                        ' 11/32768 = 3.2999 falls between them.
                        CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" & Format(C + 1, "0")), Label).BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, CalcToleranceBandOfAccuracy(mod_Convert.mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSetPosThresholdValue" & Format(C + 1, "0")), Label).Text), mod_Convert.mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert.mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSetPosThresholdValue" & Format(C + 1, "0")), Label).Text), mod_Convert.mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), True), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Next

                ' Decodes the filtered and the direct measured value for all seven comparators. It
                ' uses the same 8-character layout as FSP051: the filtered value in the first 4
                ' hex digits and the direct value in the next 4.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues_USI_Slave_1")
                    For C As Integer = 0 To 6
                        ' Example: C = 0 reads positions 6 to 9, and C = 6 reads 54 to 57.
                        dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, (C * 8) + 6, 4))) * 0.000335693359375
                        CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" & Format(C + 1, "0")), Label).Text = Format(dAnalogValue, "0.00") & "V"
                        ' FriendClass_strctComparatorModule is written at indexes 0 to 6 and must
                        ' hold at least 7 entries.
                        frmActiveForm.FriendClass_strctComparatorModule(C).dFilteredMeasuredValue = dAnalogValue
                        If C < 6 Then
                            ' The filtered and direct values are coloured against the adjusted
                            ' thresholds read back from the label text. These labels are written
                            ' only by the FSP051 branch, so the colouring depends on the last
                            ' FSP051 telegram decoded.
                            CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" & Format(C + 1, "0")), Label).BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, mod_Convert.mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" & Format(C + 1, "0")), Label).Text), mod_Convert.mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" & Format(C + 1, "0")), Label).Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Else
                            ' Comparator 7 has no negative threshold, so its lower limit is fixed
                            ' at -11.0.
                            CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" & Format(C + 1, "0")), Label).BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, mod_Convert.mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" & Format(C + 1, "0")), Label).Text), -11.0, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If

                        ' The direct value of comparator C starts at (C × 8) + 10, for example 58
                        ' for C = 6.
                        dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, (C * 8) + 10, 4))) * 0.000335693359375
                        CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" & Format(C + 1, "0")), Label).Text = Format(dAnalogValue, "0.00") & "V"
                        ' The comparator array keeps filtered and direct values apart, in
                        ' dFilteredMeasuredValue and dDirectMeasuredValue.
                        frmActiveForm.FriendClass_strctComparatorModule(C).dDirectMeasuredValue = dAnalogValue
                        If C < 6 Then
                            ' The limits are the same as for the filtered value: the positive
                            ' adjusted threshold is the upper edge and the negative one the lower.
                            ' Example: thresholds of 5.50V and 1.00V with a direct reading of
                            ' 3.00V give green.
                            CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" & Format(C + 1, "0")), Label).BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, mod_Convert.mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" & Format(C + 1, "0")), Label).Text), mod_Convert.mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" & Format(C + 1, "0")), Label).Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Else
                            CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" & Format(C + 1, "0")), Label).BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, mod_Convert.mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" & Format(C + 1, "0")), Label).Text), -11.0, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If
                    Next

                ' Three temperatures, environment, FPGA and regulator, are read in turn. Each is
                ' stored on the form, written to a label and coloured against the form's min/max
                ' pair.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures_USI_Slave_1")
                    ' Each temperature is 2 hex digits read as whole °C from 0 to 255, and
                    ' characters 6 and 7 are skipped. The format "00" pads single digits, so &H05
                    ' shows "05°C", while values above 99 show three digits.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 8, 2)))
                    ' The form field holds the unformatted value in whole °C.
                    frmActiveForm.FriendClass_dEnvironmentTemperatureValue = dAnalogValue
                    ' Example: &H2D is 45, shown as "45°C".
                    frmActiveForm.lbl_EnvirementTemperatureValue.Text = Format((dAnalogValue), "00") & "°C"
                    frmActiveForm.lbl_EnvirementTemperatureValue.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendClass_dMaxEnvironmentTemperatureValue, frmActiveForm.FriendClass_dMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' The FPGA temperature comes from characters 10 and 11.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 10, 2)))
                    frmActiveForm.FriendClass_dFPGATemperatureValue = dAnalogValue
                    frmActiveForm.lbl_FPGATemperatureValue.Text = Format((dAnalogValue), "00") & "°C"
                    frmActiveForm.lbl_FPGATemperatureValue.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendClass_dMaxFPGATemperatureValue, frmActiveForm.FriendClass_dMinFPGATemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' The regulator temperature comes from characters 12 and 13, the last ones
                    ' this branch reads.
                    dAnalogValue = (Val("&H" & Mid(sDataToBeDecoded, 12, 2)))
                    frmActiveForm.FriendClass_dRegulatorTemperatureValue = dAnalogValue
                    frmActiveForm.lbl_RegulatorTemperatureValue.Text = Format((dAnalogValue), "00") & "°C"
                    frmActiveForm.lbl_RegulatorTemperatureValue.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(dAnalogValue, frmActiveForm.FriendClass_dMaxRegulatorTemperatureValue, frmActiveForm.FriendClass_dMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                ' Four HS channels of 4 hex digits each, at positions 6, 10, 14 and 18.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values_USI_Slave_1")
                    ' These use the same 11/32768 scale as the comparator values, but are shown at
                    ' full Double precision and are not coloured.
                    frmActiveForm.lbl_HS_Ch1_Value.Text = CStr((Val("&H" & Mid(sDataToBeDecoded, 6, 4))) * 0.000335693359375)
                    ' Example: &H2666 (9830) gives the text 3.29986572265625. CStr uses the
                    ' current culture, so the decimal separator follows the system settings.
                    frmActiveForm.lbl_HS_Ch2_Value.Text = CStr((Val("&H" & Mid(sDataToBeDecoded, 10, 4))) * 0.000335693359375)
                    frmActiveForm.lbl_HS_Ch3_Value.Text = CStr((Val("&H" & Mid(sDataToBeDecoded, 14, 4))) * 0.000335693359375)
                    frmActiveForm.lbl_HS_Ch4_Value.Text = CStr((Val("&H" & Mid(sDataToBeDecoded, 18, 4))) * 0.000335693359375)

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP068_Mux_C_3_4_ADC_CompVal_DorF_USI_Slave_1")
                    ' Appending "00" places the six hex digits in the top 24 bits of a 32-bit word
                    ' before scaling, so "12AB34" becomes &H12AB3400. The four fields at 6, 12, 18
                    ' and 24 are C4 actual, C4 set, C3 actual and C3 set.
                    frmActiveForm.MuxControlADC_ActVal_C4.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    ' The four 6-digit fields sit back to back in positions 6 to 29, and each goes
                    ' through the same scaling call.
                    frmActiveForm.MuxControlADC_SetVal_C4.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.MuxControlADC_ActVal_C3.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmActiveForm.MuxControlADC_SetVal_C3.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))

                    ' The controls are refreshed only after all four values have been set.
                    frmActiveForm.MuxControlADC_ActVal_C4.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_SetVal_C4.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_ActVal_C3.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_SetVal_C3.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP069_Mux_C_1_2_ADC_CompVal_DorF_USI_Slave_1")
                    ' Same layout as FSP068, for C2 actual, C2 set, C1 actual and C1 set.
                    frmActiveForm.MuxControlADC_ActVal_C2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.MuxControlADC_SetVal_C2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.MuxControlADC_ActVal_C1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmActiveForm.MuxControlADC_SetVal_C1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))

                    frmActiveForm.MuxControlADC_ActVal_C2.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_SetVal_C2.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_ActVal_C1.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_SetVal_C1.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values_USI_Slave_1")
                    frmActiveForm.PiController_C1.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.PiController_C1.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.PiController_C1.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    ' The PI control is refreshed as soon as its three outputs are set, before the
                    ' following fields are decoded. This differs from FSP068, which sets all
                    ' values first.
                    frmActiveForm.PiController_C1.chk_ExpandControl_DoWork()

                    frmActiveForm.DifferenceMultiplierC1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))
                    frmActiveForm.DifferenceMultiplierC1.chk_ExpandControl_DoWork()
                    ' These are the MuxControl_ controls, not the MuxControlADC_ controls filled
                    ' by FSP068 and FSP069, so FSP069 and FSP079 write to different controls for
                    ' C1.
                    frmActiveForm.MuxControl_ActVal_C1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")))
                    frmActiveForm.MuxControl_ActVal_C1.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControl_SetVal_C1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")))
                    frmActiveForm.MuxControl_SetVal_C1.chk_ExpandControl_DoWork()

                ' Same layout as FSP079, written to the controller 2 controls.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values_USI_Slave_1")
                    frmActiveForm.PiController_C2.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.PiController_C2.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.PiController_C2.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmActiveForm.PiController_C2.chk_ExpandControl_DoWork()

                    frmActiveForm.DifferenceMultiplierC2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))
                    frmActiveForm.DifferenceMultiplierC2.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControl_ActVal_C2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")))
                    frmActiveForm.MuxControl_ActVal_C2.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControl_SetVal_C2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")))
                    frmActiveForm.MuxControl_SetVal_C2.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP099_PWM_SetValueIn_USI_Slave_1")
                    ' In the telegram the order is 270, 180, 90, 0.
                    frmActiveForm.MuxControlSetPWM_270_Value.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.MuxControlSetPWM_180_Value.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.MuxControlSetPWM_90_Value.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmActiveForm.MuxControlSetPWM_0_Value.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))

                    ' As in FSP068, the four controls are refreshed only after all four values
                    ' have been set.
                    frmActiveForm.MuxControlSetPWM_270_Value.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlSetPWM_180_Value.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlSetPWM_90_Value.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlSetPWM_0_Value.chk_ExpandControl_DoWork()

                ' Same layout as FSP079, written to the controller 3 controls.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP109_Controller_3_Values_USI_Slave_1")
                    frmActiveForm.PiController_C3.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.PiController_C3.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.PiController_C3.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmActiveForm.PiController_C3.chk_ExpandControl_DoWork()

                    frmActiveForm.DifferenceMultiplierC3.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))
                    frmActiveForm.DifferenceMultiplierC3.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControl_ActVal_C3.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")))
                    frmActiveForm.MuxControl_ActVal_C3.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControl_SetVal_C3.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")))
                    frmActiveForm.MuxControl_SetVal_C3.chk_ExpandControl_DoWork()

                ' Same layout as FSP079, written to the controller 4 controls, so all four
                ' controller telegrams share one field layout.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP119_Controller_4_Values_USI_Slave_1")
                    frmActiveForm.PiController_C4.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.PiController_C4.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.PiController_C4.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmActiveForm.PiController_C4.chk_ExpandControl_DoWork()

                    frmActiveForm.DifferenceMultiplierC4.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))
                    frmActiveForm.DifferenceMultiplierC4.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControl_ActVal_C4.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")))
                    frmActiveForm.MuxControl_ActVal_C4.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControl_SetVal_C4.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")))
                    frmActiveForm.MuxControl_SetVal_C4.chk_ExpandControl_DoWork()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns the comparator threshold set value stored for one interlock bit in the form's
    ''' interlock list. It leaves InterlocklistControl.piInterlockBitIndex at BitNr, so after the
    ''' FSP051 loop the index stays at 12.
    ''' </summary>
    Friend Function GetSetTresholdValue(ByVal frmActiveForm As frm_SR_InjSeptaPortA_7_1, ByVal BitNr As Integer) As Double
        ' The three steps must stay in this order: set the bit index, run the read call, then take
        ' the property. The value returned is whatever the control holds after that read.
        frmActiveForm.InterlocklistControl.piInterlockBitIndex = BitNr
        frmActiveForm.InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        Return frmActiveForm.InterlocklistControl.pdInterlockComparatorThresholdSetValue
    End Function

    ''' <summary>
    ''' With SmallerBigger False this returns the upper edge, Input + AccuracyInmV/1000, and with
    ''' True the lower edge, Input - AccuracyInmV/1000. For example, 2.00 with 30 mV gives 2.03 and
    ''' 1.97. An accuracy of zero puts both edges on Input.
    ''' </summary>
    Friend Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        ' Only the Boolean picks the sign, so a negative AccuracyInmV swaps the edges: 2.00 with
        ' −30 gives 1.97 for False. Dividing by 1000 turns mV into volts, matching the threshold
        ' values.
        If SmallerBigger = False Then
            'Smaller
            Return (Input + ((AccuracyInmV / 1000)))
        Else
            'Bigger
            Return (Input + ((AccuracyInmV / 1000) * -1))
        End If
    End Function

End Module
End Namespace
