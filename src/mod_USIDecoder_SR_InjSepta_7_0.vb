' Decodes hex-text telemetry strings into the labels, data structures and live-view controls of a
' frm_SR_InjSeptaPortA_7_0 form. The entry routine finds the form for the given USI and module
' numbers. It then branches on the FSP number by comparing it with
' mod_Convert_FSPStringIntoInteger of each FSP name. Each branch cuts fixed-width hex fields out
' of the string with 1-based Mid, scales them, and colours labels against limits held on the form.
' FSP051 fills the set-threshold labels through GetSetTresholdValue and checks the read thresholds
' with CalcToleranceBandOfAccuracy; FSP052 then colours its readings against the threshold labels
' that FSP051 last wrote.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Net.Mail
Imports System.Threading.Thread
Imports System.Drawing.Printing

Namespace Power_Config_Advanced
''' <summary>
''' Has no module-level variables. Decoded values go onto the form instance, or, for FSP011, into a
''' message box, so they last only as long as that form does.
''' </summary>
Module mod_USIDecoder_SR_InjSepta_7_0

    ''' <summary>
    ''' sDataToBeDecoded is read with 1-based Mid, and every branch starts at character 6 or later.
    ''' FSP053 starts at 8 and FSP009 at 10. When the string is shorter than a field, Mid returns a
    ''' shorter or empty piece instead of failing, so the outcome depends on the conversion that
    ''' follows. An FSP number that matches no Case is ignored without any message.
    ''' </summary>
    Friend Sub SR_InjSeptaUSIDecoder_7_0(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, _
                                     ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)

        ' Every control and field used below is reached through this reference, so each of them
        ' must exist on this form type under exactly the name used.
        Dim SR_InjSeptaFormInstance As frm_SR_InjSeptaPortA_7_0
        ' Reused for each scaled reading in turn. Every branch assigns it before reading it, so
        ' the initial zero is never used.
        Dim dConvertedFloatValue As Double = 0.0
        ' Holds the FSP001 status word. Ten hex digits make 40 bits, which exceeds the 32-bit
        ' range, so a 64-bit unsigned type is needed.
        Dim uINT64DecodeValue As UInt64 = 0
        ' Used only in FSP051, to hold the positive set-threshold label fetched by name before its
        ' text is written.
        Dim lblComparatorSetModuleID As Label = Nothing

        ' The form is chosen by USI and module number only; the FSP number plays no part in the
        ' selection.
        SR_InjSeptaFormInstance = mod_Functions_FormSelect(iUSINr, iModuleNr)

        ' With no form open for this USI and module pair, the message is dropped silently, so none
        ' of the branches below meets a Nothing form reference.
        If (IsNothing(SR_InjSeptaFormInstance) = False) Then
            ' Each Case expression is a function call evaluated at run time, in order, until one
            ' equals iFSPNr. If two FSP names mapped to the same integer, only the first matching
            ' branch would ever run.
            Select Case (iFSPNr)
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus_USI_Slave_1")

                    ' Ten hex digits starting at character 6 give a 40-bit word, enough room for
                    ' the highest bit checked here (37). For example, the field 0000210000 becomes
                    ' 0x210000 = 2162688. CULng throws on text that is not valid hex, so a
                    ' malformed field aborts the whole decode before any label changes.
                    uINT64DecodeValue = CULng("&H" & VB.Mid(sDataToBeDecoded, 6, 10))
                    ' Keeps the whole raw word on the form; only the bits tested below and the
                    ' nibble at 16 are turned into labels.
                    SR_InjSeptaFormInstance.FriendClass_sFSP001_ModuleStatus = uINT64DecodeValue

                    '*********************************************************************************************************
                    '**** Check Bit37 ********

                    If (mod_Functions_CheckIfSpecificBitIsSet(uINT64DecodeValue, 37)) Then
                        ' Each status bit below follows the same pattern. A set bit gives the
                        ' light-green constant and an OK-style text; a clear bit gives the
                        ' light-coral constant and a KO-style text. The label text is fixed in
                        ' code, not derived from the bit number.
                        SR_InjSeptaFormInstance.lbl_Tripline1.BackColor = ProjectWideConstants.cColorLightGreen
                        SR_InjSeptaFormInstance.lbl_Tripline1.Text = "Tripline 3 OK"
                    Else
                        SR_InjSeptaFormInstance.lbl_Tripline1.BackColor = ProjectWideConstants.cColorLightCoral
                        SR_InjSeptaFormInstance.lbl_Tripline1.Text = "Tripline 3 KO"
                    End If

                    '*********************************************************************************************************
                    '**** Check Bit36 ********

                    If (mod_Functions_CheckIfSpecificBitIsSet(uINT64DecodeValue, 36)) Then
                        ' Bit 36 is shown on lbl_Tripline0 with the text Tripline 2, just as bit
                        ' 37 above is shown on lbl_Tripline1 with Tripline 3. Keep label name and
                        ' text together if the mapping is changed.
                        SR_InjSeptaFormInstance.lbl_Tripline0.BackColor = ProjectWideConstants.cColorLightGreen
                        SR_InjSeptaFormInstance.lbl_Tripline0.Text = "Tripline 2 OK"
                    Else
                        SR_InjSeptaFormInstance.lbl_Tripline0.BackColor = ProjectWideConstants.cColorLightCoral
                        SR_InjSeptaFormInstance.lbl_Tripline0.Text = "Tripline 2 KO"
                    End If

                    '*********************************************************************************************************
                    '**** Check Bit35 ********

                    If (mod_Functions_CheckIfSpecificBitIsSet(uINT64DecodeValue, 35)) Then
                        ' Bits 35 and 34 feed the two memory tripline labels, numbered 1 and 0 to
                        ' match their label names.
                        SR_InjSeptaFormInstance.lbl_TriplineMem1.BackColor = ProjectWideConstants.cColorLightGreen
                        SR_InjSeptaFormInstance.lbl_TriplineMem1.Text = "Tripline Mem 1 OK"
                    Else
                        SR_InjSeptaFormInstance.lbl_TriplineMem1.BackColor = ProjectWideConstants.cColorLightCoral
                        SR_InjSeptaFormInstance.lbl_TriplineMem1.Text = "Tripline Mem 1 KO"
                    End If

                    '*********************************************************************************************************
                    '**** Check Bit34 ********

                    If (mod_Functions_CheckIfSpecificBitIsSet(uINT64DecodeValue, 34)) Then
                        SR_InjSeptaFormInstance.lbl_TriplineMem0.BackColor = ProjectWideConstants.cColorLightGreen
                        SR_InjSeptaFormInstance.lbl_TriplineMem0.Text = "Tripline Mem 0 OK"
                    Else
                        SR_InjSeptaFormInstance.lbl_TriplineMem0.BackColor = ProjectWideConstants.cColorLightCoral
                        SR_InjSeptaFormInstance.lbl_TriplineMem0.Text = "Tripline Mem 0 KO"
                    End If

                    '*********************************************************************************************************
                    '**** Check Bit24 ********

                    If (mod_Functions_CheckIfSpecificBitIsSet(uINT64DecodeValue, 24)) Then
                        ' Bit 24 is the only tripline flag outside the group of bits 34 to 37.
                        SR_InjSeptaFormInstance.lbl_USI_Tripline.BackColor = ProjectWideConstants.cColorLightGreen
                        SR_InjSeptaFormInstance.lbl_USI_Tripline.Text = "Ext USI Tripline OK"
                    Else
                        SR_InjSeptaFormInstance.lbl_USI_Tripline.BackColor = ProjectWideConstants.cColorLightCoral
                        SR_InjSeptaFormInstance.lbl_USI_Tripline.Text = "Ext USI Tripline KO"
                    End If

                    '*********************************************************************************************************
                    '**** Check Bit21 ********

                    If (mod_Functions_CheckIfSpecificBitIsSet(uINT64DecodeValue, 21)) Then
                        ' Reflects only bit 21. The nibble decoded further down writes its own
                        ' controller text to lbl_ModuleStatus from different bits. The two labels
                        ' can therefore disagree, for example this one green while the nibble
                        ' shows state 9.
                        SR_InjSeptaFormInstance.lbl_ControllerEnabled.BackColor = ProjectWideConstants.cColorLightGreen
                        SR_InjSeptaFormInstance.lbl_ControllerEnabled.Text = "Controller Enabled"
                    Else
                        SR_InjSeptaFormInstance.lbl_ControllerEnabled.BackColor = ProjectWideConstants.cColorLightCoral
                        SR_InjSeptaFormInstance.lbl_ControllerEnabled.Text = "Controller Disabled"
                    End If

                    '*********************************************************************************************************
                    '**** Check Bit8 ********

                    If (mod_Functions_CheckIfSpecificBitIsSet(uINT64DecodeValue, 8)) Then
                        ' Bits 8 and 7 refer to slaves 3 and 1. A clear bit keeps the slave name
                        ' and drops the HS suffix instead of showing KO.
                        SR_InjSeptaFormInstance.lbl_USI_Slave3_is_HS.BackColor = ProjectWideConstants.cColorLightGreen
                        SR_InjSeptaFormInstance.lbl_USI_Slave3_is_HS.Text = "USI Slave 3 HS"
                    Else
                        SR_InjSeptaFormInstance.lbl_USI_Slave3_is_HS.BackColor = ProjectWideConstants.cColorLightCoral
                        SR_InjSeptaFormInstance.lbl_USI_Slave3_is_HS.Text = "USI Slave 3"

                    End If

                    '*********************************************************************************************************
                    '**** Check Bit7 ********

                    If (mod_Functions_CheckIfSpecificBitIsSet(uINT64DecodeValue, 7)) Then
                        SR_InjSeptaFormInstance.lbl_USI_Slave1_is_HS.BackColor = ProjectWideConstants.cColorLightGreen
                        SR_InjSeptaFormInstance.lbl_USI_Slave1_is_HS.Text = "USI Slave 1 HS"
                    Else
                        SR_InjSeptaFormInstance.lbl_USI_Slave1_is_HS.BackColor = ProjectWideConstants.cColorLightCoral
                        SR_InjSeptaFormInstance.lbl_USI_Slave1_is_HS.Text = "USI Slave 1"

                    End If

                    '*********************************************************************************************************
                    '**** Check Bit5 ********

                    If (mod_Functions_CheckIfSpecificBitIsSet(uINT64DecodeValue, 5)) Then
                        ' Here a set bit is the healthy case, so green pairs with No Interlock and
                        ' coral with Interlock/s.
                        SR_InjSeptaFormInstance.lbl_noInterlock.BackColor = ProjectWideConstants.cColorLightGreen
                        SR_InjSeptaFormInstance.lbl_noInterlock.Text = "No Interlock"
                    Else
                        SR_InjSeptaFormInstance.lbl_noInterlock.BackColor = ProjectWideConstants.cColorLightCoral
                        SR_InjSeptaFormInstance.lbl_noInterlock.Text = "Interlock/s"
                    End If

                    '*********************************************************************************************************
                    '**** Check Bit1 ********

                    If (mod_Functions_CheckIfSpecificBitIsSet(uINT64DecodeValue, 1)) Then
                        ' Bit 1 is the lowest bit examined. Bits not tested in this branch and
                        ' outside the nibble at 16 are not displayed anywhere by this routine.
                        SR_InjSeptaFormInstance.lbl_ParamCheckSumOK.BackColor = ProjectWideConstants.cColorLightGreen
                        SR_InjSeptaFormInstance.lbl_ParamCheckSumOK.Text = "Param ChekSum OK"
                    Else
                        SR_InjSeptaFormInstance.lbl_ParamCheckSumOK.BackColor = ProjectWideConstants.cColorLightCoral
                        SR_InjSeptaFormInstance.lbl_ParamCheckSumOK.Text = "Param ChekSum KO"
                    End If

                    '*********************************************************************************************************
                    '**** Check Nibble from Bit16 ********

                    Select Case (mod_Functions_ExtractNibbleAndGetItsValueAsInteger(uINT64DecodeValue, 16))
                        ' The state value chooses both text and colour. Light yellow marks states
                        ' 3, 4 and 8, light green states 5 and 7, and light coral all the others.
                        ' For example, a nibble of 5 shows Unit is On in light green. These cases
                        ' use Color members directly, not the ProjectWideConstants colours used
                        ' for the bits above.
                        Case 0
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "No Status Readable"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightCoral
                            'Module Status: No Status Readable 0
                        Case 1
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Waiting for Parameters"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightCoral
                            'Module Status: Waiting for Parameters 1
                        Case 2
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Unit is Switched Off"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightCoral
                            'Module Status: Unit is Switched Off 2
                        Case 3
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Charging Capacitor Bank"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightYellow
                            'Module Status: Charging Capacitor Bank3
                        Case 4
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Switching Unit On"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightYellow
                            'Module Status: Switching Unit On4
                        Case 5
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Unit is On"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightGreen
                            'Module Status: Unit is On 5
                        Case 6
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Controller Locked"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightCoral
                            'Module Status: Controller Locked6
                        Case 7
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Controller Enabled"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightGreen
                            'Module Status: Controller Enabled7
                        Case 8
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Switching Unit Off"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightYellow
                            'Module Status: Switching Unit Off8
                        Case 9
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Contr. disab. by Software"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightCoral
                            'Module Status: Controller disabled by Software9
                        Case 10
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Controller disab. Externally"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightCoral
                            'Module Status: Controller disabled Externally10
                        Case 11
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Resetting Interlocks"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightCoral
                            'Module Status: Resetting Interlocks11
                        Case 14
                            ' Values 12 and 13 have no Case of their own and end in Case Else.
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Power On Reset"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightCoral
                            'Module Status: Power On Reset14
                        Case 15
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "Undefined Status Info"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightCoral
                            'Module Status: Undefined Status Info15
                        Case Else
                            ' Reached for 12, 13 and any value outside 0 to 15. Its text differs
                            ' from the Case 0 text only by a lower-case r.
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.Text = "No Status readable"
                            SR_InjSeptaFormInstance.lbl_ModuleStatus.BackColor = Color.LightCoral
                    End Select

                ' Two 32-bit words of eight hex digits each sit at characters 6 to 13 and 14 to
                ' 21. Bit t of the first word sets bInterlockNotMemorized, and bit t of the second
                ' sets bInterlockNotPending, for interlock entry t. FriendClass_strctInterlockData
                ' therefore needs at least 32 elements.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks_USI_Slave_1")
                    For t = 0 To 31
                        ' The &h0 prefix keeps the text a valid hex literal even when Mid returns
                        ' nothing; an empty field then reads as zero, and every flag in the loop
                        ' becomes False.
                        SR_InjSeptaFormInstance.FriendClass_strctInterlockData(t).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & VB.Mid(sDataToBeDecoded, 6, 8)), t)
                        SR_InjSeptaFormInstance.FriendClass_strctInterlockData(t).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & VB.Mid(sDataToBeDecoded, 14, 8)), t)
                    Next t

                ' Only one 32-bit word here, at characters 6 to 13. It sets
                ' bInterlockArmedByHWJumperActualValue for entries 0 to 31. The pending and
                ' memorized flags set by FSP004 keep their last values.
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable_USI_Slave_1")
                    For t = 0 To 31
                        SR_InjSeptaFormInstance.FriendClass_strctInterlockData(t).bInterlockArmedByHWJumperActualValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & VB.Mid(sDataToBeDecoded, 6, 8)), t)
                    Next t

                ' Serial numbers arrive in 12-character slots starting at character 6. Each label
                ' shows the last eight characters of its slot (positions 10, 22, and so on up to
                ' 118), so the first four characters of every slot are never displayed. Ten slots
                ' are read: the two extension IDs, comparator modules 7 down to 1, then
                ' lbl_SR_InjSeptaReadSN.
                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber_USI_Slave_1")
                    ' The characters are copied as text with no hex conversion, so any character,
                    ' including a space, appears exactly as received.
                    SR_InjSeptaFormInstance.lbl_ExtesionModuleID_X28.Text = VB.Mid(sDataToBeDecoded, 10, 8)
                    SR_InjSeptaFormInstance.lbl_ExtesionModuleID_X25.Text = VB.Mid(sDataToBeDecoded, 22, 8)
                    SR_InjSeptaFormInstance.lbl_ComparatorModuleSN7.Text = VB.Mid(sDataToBeDecoded, 34, 8)
                    SR_InjSeptaFormInstance.lbl_ComparatorModuleSN6.Text = VB.Mid(sDataToBeDecoded, 46, 8)
                    SR_InjSeptaFormInstance.lbl_ComparatorModuleSN5.Text = VB.Mid(sDataToBeDecoded, 58, 8)
                    SR_InjSeptaFormInstance.lbl_ComparatorModuleSN4.Text = VB.Mid(sDataToBeDecoded, 70, 8)
                    SR_InjSeptaFormInstance.lbl_ComparatorModuleSN3.Text = VB.Mid(sDataToBeDecoded, 82, 8)
                    SR_InjSeptaFormInstance.lbl_ComparatorModuleSN2.Text = VB.Mid(sDataToBeDecoded, 94, 8)
                    SR_InjSeptaFormInstance.lbl_ComparatorModuleSN1.Text = VB.Mid(sDataToBeDecoded, 106, 8)
                    ' Last slot, characters 118 to 125. A shorter string leaves this label, and
                    ' possibly earlier ones, with truncated or empty text, because Mid does not
                    ' fail.
                    SR_InjSeptaFormInstance.lbl_SR_InjSeptaReadSN.Text = VB.Mid(sDataToBeDecoded, 118, 8)


                    '*** Check Comparator Module and LED colours
                    For iCnt = 0 To 6
                        ' Control names such as tbo_ComparatorSetModuleID3 and
                        ' lbl_ComparatorModuleSN3 are built from n = iCnt + 1. Both controls must
                        ' be direct children of TabEnvironmentData with exactly these names;
                        ' otherwise the lookup yields Nothing and the member access throws. The
                        ' test is plain string equality, so any difference in spacing or padding
                        ' shows coral.
                        If (DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("tbo_ComparatorSetModuleID" & VB.Format(iCnt + 1, "0")), TextBox).Text = DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & _
                                                VB.Format(iCnt + 1, "0")), Label).Text) Then
                            DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & _
                            VB.Format(iCnt + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                        Else
                            DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & _
                            VB.Format(iCnt + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                        End If
                    Next

                    ' The two extension module IDs and lbl_SR_InjSeptaReadSN are checked the same
                    ' way, each against its own set-ID text box and independently of the others.
                    If (SR_InjSeptaFormInstance.lbl_ExtesionModuleID_X28.Text = SR_InjSeptaFormInstance.tbo_SetExtesionModuleID_X28.Text) Then
                        SR_InjSeptaFormInstance.lbl_ExtesionModuleID_X28.BackColor = ProjectWideConstants.cColorLightGreen
                    Else
                        SR_InjSeptaFormInstance.lbl_ExtesionModuleID_X28.BackColor = ProjectWideConstants.cColorLightCoral
                    End If

                    If (SR_InjSeptaFormInstance.lbl_ExtesionModuleID_X25.Text = SR_InjSeptaFormInstance.tbo_SetExtesionModuleID_X25.Text) Then
                        SR_InjSeptaFormInstance.lbl_ExtesionModuleID_X25.BackColor = ProjectWideConstants.cColorLightGreen
                    Else
                        SR_InjSeptaFormInstance.lbl_ExtesionModuleID_X25.BackColor = ProjectWideConstants.cColorLightCoral
                    End If

                    ' Colours are recomputed only when an FSP009 message is decoded. Editing a
                    ' set-ID text box therefore changes the colour only after the next such
                    ' message arrives.
                    If (SR_InjSeptaFormInstance.lbl_SR_InjSeptaReadSN.Text = SR_InjSeptaFormInstance.tbo_SetSR_InjSeptaID.Text) Then
                        SR_InjSeptaFormInstance.lbl_SR_InjSeptaReadSN.BackColor = ProjectWideConstants.cColorLightGreen
                    Else
                        SR_InjSeptaFormInstance.lbl_SR_InjSeptaReadSN.BackColor = ProjectWideConstants.cColorLightCoral
                    End If

                ' The raw eight hex characters at positions 6 to 13 are shown as they are, without
                ' decoding and without being stored on the form.
                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n_USI_Slave_1")
                    ShowMessage.ShowMessage.ShowMsg(VB.Mid(sDataToBeDecoded, 6, 8), "", ShowMessage.ShowMsgImage.None, _
                                                    ShowMessage.ShowMsgButtons.OK, ShowMessage.ShowMsgDefaultButton.Button3, _
                                                    "", "Microsoft Sans Serif", 8)

                ' Eight 4-hex-digit words follow one another from character 6 (positions 6, 10,
                ' 14, and so on up to 34). Each is multiplied by 0.00030517578125, which is
                ' 10/32768 per count. The words at 10, 14 and 18 are multiplied by a further
                ' 1.524. Val stops at the first character that is not a hex digit instead of
                ' throwing, unlike the CULng used for FSP001.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring_USI_Slave_1")

                    ' Characters 6 to 9. For example, 0x2000 = 8192 counts gives 8192 × 10/32768 =
                    ' 2.5, shown as 2.50V.
                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 6, 4)) * 0.00030517578125
                    SR_InjSeptaFormInstance.lbl_ModuleAnalogPowerPos2_75V.Text = VB.Format(dConvertedFloatValue, "0.00") & "V"
                    ' The colour comes from mod_Functions_CheckValueSetColor. It is given the
                    ' reading, the form's max and min limits for this rail, then coral and green.
                    ' The limits are read at every decode, so changing them on the form takes
                    ' effect with the next message.
                    SR_InjSeptaFormInstance.lbl_ModuleAnalogPowerPos2_75V.BackColor = _
                                    mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendClass_dMaxModuleAnalogPowerPos2_75V, _
                                    SR_InjSeptaFormInstance.FriendClass_dMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' With the extra factor, 0x6000 = 24576 counts gives 7.5 × 1.524 = 11.43,
                    ' shown as 11.43V.
                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 10, 4)) * 0.00030517578125 * 1.524
                    SR_InjSeptaFormInstance.lbl_ModuleAnalogPowerNeg12_0V.Text = VB.Format(dConvertedFloatValue, "0.00") & "V"
                    SR_InjSeptaFormInstance.lbl_ModuleAnalogPowerNeg12_0V.BackColor = _
                                    mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendClass_dMaxModuleAnalogPowerNeg12_0V, _
                                    SR_InjSeptaFormInstance.FriendClass_dMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 1.524
                    SR_InjSeptaFormInstance.lbl_ModuleAnalogPowerPos12_0V.Text = VB.Format(dConvertedFloatValue, "0.00") & "V"
                    SR_InjSeptaFormInstance.lbl_ModuleAnalogPowerPos12_0V.BackColor = _
                                    mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendClass_dMaxModuleAnalogPowerPos12_0V, _
                                    SR_InjSeptaFormInstance.FriendClass_dMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 18, 4)) * 0.00030517578125 * 1.524
                    SR_InjSeptaFormInstance.lbl_ModuleDigitalPowerPos12_0V.Text = VB.Format(dConvertedFloatValue, "0.00") & "V"
                    ' This rail takes its limits from FriendGlobal_ fields, while every other rail
                    ' in this branch uses FriendClass_ fields; both are members of the same form
                    ' instance.
                    SR_InjSeptaFormInstance.lbl_ModuleDigitalPowerPos12_0V.BackColor = _
                                    mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendGlobal_dMaxModuleDigitalPowerPos12_0V, _
                                    SR_InjSeptaFormInstance.FriendGlobal_dMinModuleDigitalPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    ' From here on, the words at 22, 26, 30 and 34 use the plain 10/32768 scale
                    ' without the 1.524 factor.
                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                    SR_InjSeptaFormInstance.lbl_ModuleDigitalPowerPos5_0V.Text = VB.Format(dConvertedFloatValue, "0.00") & "V"
                    SR_InjSeptaFormInstance.lbl_ModuleDigitalPowerPos5_0V.BackColor = _
                                    mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendClass_dMaxModuleDigitalPowerPos5_0V, _
                                    SR_InjSeptaFormInstance.FriendClass_dMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                    SR_InjSeptaFormInstance.lbl_ModuleDigitalPowerPos3_3V.Text = VB.Format(dConvertedFloatValue, "0.00") & "V"
                    SR_InjSeptaFormInstance.lbl_ModuleDigitalPowerPos3_3V.BackColor = _
                                    mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendClass_dMaxModuleDigitalPowerPos3_3V, _
                                    SR_InjSeptaFormInstance.FriendClass_dMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                    SR_InjSeptaFormInstance.lbl_ModuleDigitalPowerPos2_5V.Text = VB.Format(dConvertedFloatValue, "0.00") & "V"
                    SR_InjSeptaFormInstance.lbl_ModuleDigitalPowerPos2_5V.BackColor = _
                                    mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendClass_dMaxModuleDigitalPowerPos2_5V, _
                                    SR_InjSeptaFormInstance.FriendClass_dMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 34, 4)) * 0.00030517578125
                    SR_InjSeptaFormInstance.lbl_ModuleDigitalPowerPos1_2V.Text = VB.Format(dConvertedFloatValue, "0.00") & "V"
                    SR_InjSeptaFormInstance.lbl_ModuleDigitalPowerPos1_2V.BackColor = _
                                    mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendClass_dMaxModuleDigitalPowerPos1_2V, _
                                    SR_InjSeptaFormInstance.FriendClass_dMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)


                ' Works in two passes. The first pass fills the set-threshold labels from the
                ' interlock list. The second decodes the adjusted thresholds from the message and
                ' colours each one against its set value plus or minus the tolerance in
                ' tbo_FieldToleranceBand. The second pass parses the labels the first pass just
                ' wrote, so the passes must stay in this order.
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues_USI_Slave_1")
                    For iCnt = 0 To 12
                        Select Case (iCnt)
                            ' Even indices 0 to 12 map to positive set labels 1 to 7 through iCnt
                            ' / 2 + 1; for example, iCnt = 4 gives label 3. The division gives a
                            ' whole number here, so CInt does no rounding. The same index goes to
                            ' GetSetTresholdValue as the interlock bit whose threshold is read.
                            Case 0, 2, 4, 6, 8, 10, 12
                                'Odd values
                                lblComparatorSetModuleID = SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & VB.Format(CInt(iCnt / 2) + 1, "0"))
                                ' The 0.00V format rounds to two decimals and appends V. The
                                ' second pass parses this text back, so the tolerance band is
                                ' built from the rounded value.
                                lblComparatorSetModuleID.Text = VB.Format(GetSetTresholdValue(SR_InjSeptaFormInstance, iCnt), "0.00V")
                                mod_Convert_StringToDouble(lblComparatorSetModuleID.Text)

                            ' Odd indices 1 to 11 map to negative set labels 1 to 6 through (iCnt
                            ' − 1) / 2 + 1; for example, iCnt = 5 gives label 3. No negative set
                            ' label 7 is written.
                            Case 1, 3, 5, 7, 9, 11
                                'Even values
                                DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & VB.Format(CInt((iCnt - 1) / 2) + 1, "0")), Label).Text = _
                                    VB.Format(GetSetTresholdValue(SR_InjSeptaFormInstance, iCnt), "0.00V")

                        End Select
                    Next

                    '*** Actual Comparator Module: Negative Threshold set values
                    For iCntModule = 0 To 6   'just 7 Modules on the SR Injection and Septa
                        ' Module 7 (index 6) gets no negative threshold: its first four hex digits
                        ' are skipped, and nothing negative is written to its label or structure
                        ' entry.
                        If (iCntModule < 6) Then
                            ' Each module owns eight hex characters starting at 6 + 8 × index: the
                            ' first four hold the negative threshold and the next four the
                            ' positive one. The scale is 0.000335693359375, which is 11/32768 per
                            ' count. For example, index 2 reads characters 22 to 25, and 0x4000 =
                            ' 16384 counts gives 5.50V.
                            dConvertedFloatValue = _
                                Val("&H" & VB.Mid(sDataToBeDecoded, iCntModule * 8 + 6, 4)) * 0.000335693359375

                            ' The label name is built from module number 1 to 6. Text is set on
                            ' the looked-up control without a cast, so a missing name throws at
                            ' this line.
                            SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & _
                            VB.Format(iCntModule + 1, "0")).Text = VB.Format(dConvertedFloatValue, "0.00") & "V"

                            ' The unrounded value goes into FriendClass_strctComparatorModule,
                            ' while the label keeps only two decimals.
                            SR_InjSeptaFormInstance.FriendClass_strctComparatorModule(iCntModule).dNegAdjustedThresholdValue = dConvertedFloatValue

                            ' The upper bound is the set label value plus the tolerance, and the
                            ' lower bound is the set value minus it. Both come from
                            ' CalcToleranceBandOfAccuracy, with the text box value taken as
                            ' millivolts. For example, a set label of 2.50V with a tolerance of 50
                            ' gives bounds of 2.55 and 2.45. The label and the text box are parsed
                            ' again for each bound.
                            SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & _
                                                                                VB.Format(iCntModule + 1, "0")).BackColor = _
                                mod_Functions_CheckValueSetColor(dConvertedFloatValue, _
                                                       (CalcToleranceBandOfAccuracy( _
                                                        mod_Convert_StringToDouble( _
                                                        (DirectCast( _
                                                         SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & _
                                                                                                            VB.Format(iCntModule + 1, "0")), Label)).Text), _
                                                        mod_Convert_StringToDouble( _
                                                        SR_InjSeptaFormInstance.tbo_FieldToleranceBand.Text), False)), _
                                                       (CalcToleranceBandOfAccuracy( _
                                                        mod_Convert_StringToDouble( _
                                                        DirectCast( _
                                                        SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & _
                                                                                                            VB.Format(iCntModule + 1, "0")), Label).Text), _
                                                       mod_Convert_StringToDouble( _
                                                       SR_InjSeptaFormInstance.tbo_FieldToleranceBand.Text), True)), _
                                                       ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If

                        '*** Actual Comparator Module: Positive Threshold set values
                        dConvertedFloatValue = _
                            Val("&H" & VB.Mid(sDataToBeDecoded, iCntModule * 8 + 10, 4)) * 0.000335693359375

                        ' The positive word sits four characters after the negative one, at 10 + 8
                        ' × index. It is decoded for all seven modules, including index 6, whose
                        ' only value is at characters 58 to 61.
                        SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & _
                                 VB.Format(iCntModule + 1, "0")).Text = VB.Format(dConvertedFloatValue, "0.00") & "V"


                        SR_InjSeptaFormInstance.FriendClass_strctComparatorModule(iCntModule).dPosAdjustedThresholdValue = dConvertedFloatValue

                        ' Same tolerance band check as for the negative value, but against the
                        ' positive set label filled by the even indices of the first pass.
                        SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & _
                                                                                   VB.Format(iCntModule + 1, "0")).BackColor = _
                                mod_Functions_CheckValueSetColor(dConvertedFloatValue, _
                                                       (CalcToleranceBandOfAccuracy( _
                                                        mod_Convert_StringToDouble( _
                                                        DirectCast( _
                                                        SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & _
                                                                                                            VB.Format(iCntModule + 1, "0")), Label).Text), _
                                                        mod_Convert_StringToDouble( _
                                                        SR_InjSeptaFormInstance.tbo_FieldToleranceBand.Text), False)), _
                                                       (CalcToleranceBandOfAccuracy( _
                                                        mod_Convert_StringToDouble( _
                                                        DirectCast( _
                                                        SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & _
                                                                                                            VB.Format(iCntModule + 1, "0")), Label).Text), _
                                                       mod_Convert_StringToDouble( _
                                                       SR_InjSeptaFormInstance.tbo_FieldToleranceBand.Text), True)), _
                                                       ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    Next iCntModule

                ' Uses the same eight-characters-per-module layout as FSP051: the filtered reading
                ' in the first four hex digits and the direct reading in the next four, both
                ' scaled by 11/32768. Colouring parses the actual-threshold labels from the last
                ' decoded FSP051 message. Until one has arrived, the bounds come from whatever
                ' text those labels already hold.
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues_USI_Slave_1")
                    For iCntModule = 0 To 6   'just 7 Modules on the SR Injection and Septa
                        dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, iCntModule * 8 + 6, 4)) * 0.000335693359375

                        ' Filtered readings go to lbl_ComparatorModuleFilterValue1 to 7. As with
                        ' every named lookup here, a missing control makes the access throw.
                        SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & VB.Format(iCntModule + 1, "0")).Text = VB.Format(dConvertedFloatValue, "0.00") & "V"

                        ' Stored unrounded in the comparator module structure; the label shows two
                        ' decimals only.
                        SR_InjSeptaFormInstance.FriendClass_strctComparatorModule(iCntModule).dFilteredMeasuredValue = dConvertedFloatValue
                        ' Modules 1 to 6 are bounded by their own positive and negative threshold
                        ' labels. Module 7 has no negative threshold label filled, so its lower
                        ' bound is the fixed −11 passed in the Else branch.
                        If (iCntModule < 6) Then
                            SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & VB.Format(iCntModule + 1, "0")).BackColor = _
                            mod_Functions_CheckValueSetColor(dConvertedFloatValue, mod_Convert_StringToDouble(DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & _
                            VB.Format(iCntModule + 1, "0")), Label).Text), mod_Convert_StringToDouble(DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & _
                                                                                  VB.Format(iCntModule + 1, "0")), Label).Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Else
                            SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & VB.Format(iCntModule + 1, "0")).BackColor = _
                            mod_Functions_CheckValueSetColor(dConvertedFloatValue, mod_Convert_StringToDouble(DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & _
                            VB.Format(iCntModule + 1, "0")), Label).Text), -11, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If

                        ' The direct reading sits at 10 + 8 × index, four characters after the
                        ' filtered one, and is checked against the same bounds.
                        dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, iCntModule * 8 + 10, 4)) * 0.000335693359375
                        SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & VB.Format(iCntModule + 1, "0")).Text = VB.Format(dConvertedFloatValue, "0.00") & "V"

                        SR_InjSeptaFormInstance.FriendClass_strctComparatorModule(iCntModule).dDirectMeasuredValue = dConvertedFloatValue

                        If (iCntModule < 6) Then
                            SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & VB.Format(iCntModule + 1, "0")).BackColor = _
                            mod_Functions_CheckValueSetColor(dConvertedFloatValue, mod_Convert_StringToDouble(DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & _
                            VB.Format(iCntModule + 1, "0")), Label).Text), mod_Convert_StringToDouble(DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & _
                                                                                  VB.Format(iCntModule + 1, "0")), Label).Text), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Else
                            SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & VB.Format(iCntModule + 1, "0")).BackColor = _
                            mod_Functions_CheckValueSetColor(dConvertedFloatValue, mod_Convert_StringToDouble(DirectCast(SR_InjSeptaFormInstance.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & _
                            VB.Format(iCntModule + 1, "0")), Label).Text), -11, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If
                    Next iCntModule

                ' Three temperatures of two hex digits each, at characters 8, 10 and 12, used
                ' unscaled; for example, 2A becomes 42 and shows as 42°C. Characters 6 and 7 are
                ' skipped.
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures_USI_Slave_1")
                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 8, 2))
                    ' Each value is stored on the form before its label is formatted and coloured
                    ' against the matching max and min fields.
                    SR_InjSeptaFormInstance.FriendClass_dEnvironmentTemperatureValue = dConvertedFloatValue
                    ' The 00 format pads to two digits, so 7 shows as 07°C, while a value of 100
                    ' or more shows all its digits.
                    SR_InjSeptaFormInstance.lbl_EnvirementTemperatureValue.Text = VB.Format(dConvertedFloatValue, "00") & "°C"
                    SR_InjSeptaFormInstance.lbl_EnvirementTemperatureValue.BackColor = _
                                     mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendClass_dMaxEnvironmentTemperatureValue, _
                                     SR_InjSeptaFormInstance.FriendClass_dMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 10, 2))
                    SR_InjSeptaFormInstance.FriendClass_dFPGATemperatureValue = dConvertedFloatValue
                    SR_InjSeptaFormInstance.lbl_FPGATemperatureValue.Text = VB.Format(dConvertedFloatValue, "00") & "°C"
                    SR_InjSeptaFormInstance.lbl_FPGATemperatureValue.BackColor = _
                                    mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendClass_dMaxFPGATemperatureValue, _
                                    SR_InjSeptaFormInstance.FriendClass_dMinFPGATemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    dConvertedFloatValue = Val("&H" & VB.Mid(sDataToBeDecoded, 12, 2))
                    SR_InjSeptaFormInstance.FriendClass_dRegulatorTemperatureValue = dConvertedFloatValue
                    SR_InjSeptaFormInstance.lbl_RegulatorTemperatureValue.Text = VB.Format(dConvertedFloatValue, "00") & "°C"
                    SR_InjSeptaFormInstance.lbl_RegulatorTemperatureValue.BackColor = _
                                     mod_Functions_CheckValueSetColor(dConvertedFloatValue, SR_InjSeptaFormInstance.FriendClass_dMaxRegulatorTemperatureValue, _
                                     SR_InjSeptaFormInstance.FriendClass_dMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                ' Four 4-hex-digit words at 6, 10, 14 and 18, with the comparator scale of
                ' 11/32768. The Double is assigned to Text directly, so under Option Strict Off it
                ' gets the default string conversion: full precision, no V suffix and no colour.
                ' For example, 3 counts shows 0.001007080078125.
                Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values_USI_Slave_1")
                    SR_InjSeptaFormInstance.lbl_HS_Ch1_Value.Text = Val("&H" & VB.Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375

                    SR_InjSeptaFormInstance.lbl_HS_Ch2_Value.Text = Val("&H" & VB.Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375

                    SR_InjSeptaFormInstance.lbl_HS_Ch3_Value.Text = Val("&H" & VB.Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375

                    SR_InjSeptaFormInstance.lbl_HS_Ch4_Value.Text = Val("&H" & VB.Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375

                ' Four 6-hex-digit fields at 6, 12, 18 and 24. Appending 00 multiplies each 24-bit
                ' field by 256, which puts its top bit at bit 31 of the value handed to
                ' mod_Convert_IntegerToDouble32BitScale. For example, 400000 becomes 0x40000000 =
                ' 1073741824.
                Case mod_Convert_FSPStringIntoInteger("FSP068_Mux_C_3_4_ADC_CompVal_DorF_USI_Slave_1")
                    ' Characters 6 to 11 go to the C4 actual value. CInt throws OverflowException
                    ' whenever the Val result lies outside the Integer range.
                    SR_InjSeptaFormInstance.MuxControlADC_ActVal_C4.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 6, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlADC_SetVal_C4.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 12, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlADC_ActVal_C3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 18, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlADC_SetVal_C3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 24, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlADC_ActVal_C4.chk_ExpandControl_DoWork()
                    ' These refresh calls run only after all four values of the message are
                    ' assigned, in the same order as the assignments: C4 actual, C4 set, C3
                    ' actual, C3 set.
                    SR_InjSeptaFormInstance.MuxControlADC_SetVal_C4.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControlADC_ActVal_C3.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControlADC_SetVal_C3.chk_ExpandControl_DoWork()

                ' Same layout and conversion as FSP068, for channels C2 and C1: C2 actual at 6, C2
                ' set at 12, C1 actual at 18, C1 set at 24.
                Case mod_Convert_FSPStringIntoInteger("FSP069_Mux_C_1_2_ADC_CompVal_DorF_USI_Slave_1")
                    SR_InjSeptaFormInstance.MuxControlADC_ActVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 6, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlADC_SetVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 12, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlADC_ActVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 18, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlADC_SetVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 24, 6) & "00")))
                    'Now update Value 
                    SR_InjSeptaFormInstance.MuxControlADC_ActVal_C2.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControlADC_SetVal_C2.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControlADC_ActVal_C1.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControlADC_SetVal_C1.chk_ExpandControl_DoWork()

                ' Six 6-hex-digit fields at 6, 12, 18, 24, 30 and 36, converted as in FSP068.
                ' Unlike the mux-only branches, each control's chk_ExpandControl_DoWork follows
                ' directly after that control's own values are set.
                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values_USI_Slave_1")
                    ' Characters 6 to 11 feed pdPI_Out_PI_Value, 12 to 17 pdPI_Out_I_Value, and 18
                    ' to 23 pdPI_Out_P_Value. All three are set before the single refresh call for
                    ' PiController_C1.
                    SR_InjSeptaFormInstance.PiController_C1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 6, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 12, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 18, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C1.chk_ExpandControl_DoWork()

                    ' Characters 24 to 29 feed the difference multiplier, which is refreshed on
                    ' its own before the mux values are set.
                    SR_InjSeptaFormInstance.DifferenceMultiplierC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 24, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.DifferenceMultiplierC1.chk_ExpandControl_DoWork()


                    SR_InjSeptaFormInstance.MuxControl_ActVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 30, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControl_ActVal_C1.chk_ExpandControl_DoWork()
                    ' Characters 36 to 41 form the last field, so every field is complete only
                    ' when the string has at least 41 characters.
                    SR_InjSeptaFormInstance.MuxControl_SetVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 36, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControl_SetVal_C1.chk_ExpandControl_DoWork()

                ' Controller 2 uses exactly the FSP079 layout, writing to the C2 controls.
                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values_USI_Slave_1")
                    SR_InjSeptaFormInstance.PiController_C2.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 6, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C2.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 12, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C2.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 18, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C2.chk_ExpandControl_DoWork()

                    SR_InjSeptaFormInstance.DifferenceMultiplierC2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 24, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.DifferenceMultiplierC2.chk_ExpandControl_DoWork()

                    SR_InjSeptaFormInstance.MuxControl_ActVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 30, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControl_ActVal_C2.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControl_SetVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 36, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControl_SetVal_C2.chk_ExpandControl_DoWork()

                ' Four 6-hex-digit fields at 6, 12, 18 and 24 feed the 270, 180, 90 and 0 PWM
                ' controls in that order, converted as in FSP068. All four are assigned before any
                ' refresh call.
                Case mod_Convert_FSPStringIntoInteger("FSP099_PWM_SetValueIn_USI_Slave_1")
                    SR_InjSeptaFormInstance.MuxControlSetPWM_270_Value.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 6, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlSetPWM_180_Value.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 12, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlSetPWM_90_Value.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 18, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlSetPWM_0_Value.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 24, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControlSetPWM_270_Value.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControlSetPWM_180_Value.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControlSetPWM_90_Value.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControlSetPWM_0_Value.chk_ExpandControl_DoWork()
                ' FSP109 and FSP119 repeat the FSP079 layout for the C3 and C4 controls.
                Case mod_Convert_FSPStringIntoInteger("FSP109_Controller_3_Values_USI_Slave_1")
                    SR_InjSeptaFormInstance.PiController_C3.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 6, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C3.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 12, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C3.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 18, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C3.chk_ExpandControl_DoWork()

                    SR_InjSeptaFormInstance.DifferenceMultiplierC3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 24, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.DifferenceMultiplierC3.chk_ExpandControl_DoWork()

                    SR_InjSeptaFormInstance.MuxControl_ActVal_C3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 30, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControl_ActVal_C3.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControl_SetVal_C3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 36, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControl_SetVal_C3.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP119_Controller_4_Values_USI_Slave_1")
                    SR_InjSeptaFormInstance.PiController_C4.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 6, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C4.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 12, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C4.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 18, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.PiController_C4.chk_ExpandControl_DoWork()

                    SR_InjSeptaFormInstance.DifferenceMultiplierC4.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 24, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.DifferenceMultiplierC4.chk_ExpandControl_DoWork()

                    SR_InjSeptaFormInstance.MuxControl_ActVal_C4.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 30, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControl_ActVal_C4.chk_ExpandControl_DoWork()
                    SR_InjSeptaFormInstance.MuxControl_SetVal_C4.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & VB.Mid(sDataToBeDecoded, 36, 6) & "00")))
                    'Now update Value  
                    SR_InjSeptaFormInstance.MuxControl_SetVal_C4.chk_ExpandControl_DoWork()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Reads a comparator threshold set value through the form's InterlocklistControl. The code
    ''' sets the bit index, calls ReadInterlockDataFromInterlockList, and only then reads
    ''' pdInterlockComparatorThresholdSetValue. It leaves the control's index at BitNr, so after the
    ''' FSP051 loop the index stays at 12.
    ''' </summary>
    Friend Function GetSetTresholdValue(ByVal frmActiveForm As frm_SR_InjSeptaPortA_7_0, ByVal BitNr As Integer) As Double
        '*** Set/Fill Interlock List.
        frmActiveForm.InterlocklistControl.piInterlockBitIndex = BitNr
        frmActiveForm.InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

        ' Returned without rounding; the FSP051 caller formats the value to two decimals.
        Return frmActiveForm.InterlocklistControl.pdInterlockComparatorThresholdSetValue
    End Function

    ''' <summary>
    ''' Shifts Input by AccuracyInmV converted from millivolts to volts. False adds the shift,
    ''' giving the upper edge of the band; True subtracts it, giving the lower edge. For example,
    ''' Input 3.30 with AccuracyInmV 25 gives 3.325 for False and 3.275 for True. A negative
    ''' accuracy swaps the two edges, and zero makes both edges equal Input.
    ''' </summary>
    Friend Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        If SmallerBigger = False Then
            CalcToleranceBandOfAccuracy = Input + (AccuracyInmV) / 1000
        Else
            CalcToleranceBandOfAccuracy = Input + (AccuracyInmV) / 1000 * (-1)
        End If
    End Function
End Module
End Namespace
