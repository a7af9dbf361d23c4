' Decodes hex-text replies from a module, one numbered data block (FSP) per call, and shows the
' results on the module's monitoring form. The main routine finds the form for the given USI and
' module numbers and branches on the block number. It then cuts fixed character ranges out of the
' reply with Mid, parses them as hex and scales them. The results go into label texts and colours,
' the form's Friend fields and the values of embedded controls. The two helper functions at the
' end supply threshold set values and tolerance limits for the comparator blocks. FSP051 fills the
' set and adjusted threshold labels, and FSP052 colours its readings against the adjusted labels,
' so FSP052 colours only mean something after FSP051 has been decoded.
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants

Namespace Power_Config_Advanced
Module mod_USIDecoder_TS1MU1_7_0
    ''' <summary>
    ''' Every field is read at a fixed 1-based character position of sDataToBeDecoded, and no branch
    ''' reads characters before position 6. A reply that is too short gives Mid a shorter or empty
    ''' substring, so that field's parse result changes. iUSINr and iModuleNr only choose the form,
    ''' and iFSPNr only chooses the branch.
    ''' </summary>
    Friend Sub TS1MU1USIDecoder_7_0(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        Dim frmActiveForm As frm_TS1MU1PortA_7_0
        ' The form lookup depends on both the USI number and the module number. If no form
        ' matches, the rest of the routine does nothing.
        frmActiveForm = mod_Functions_FormSelect(iUSINr, iModuleNr)
        Dim dTempDataValue As Double = 0.0
        Dim ulTempDataValue As ULong = 0
        Dim lblTemp As Label = Nothing

        ' Guard for the Nothing case: when no form is open for this USI and module, the reply is
        ' thrown away without any error.
        If (IsNothing(frmActiveForm) = False) Then
            ' VB evaluates the Case expressions from top to bottom until one equals iFSPNr, so
            ' mod_Convert_FSPStringIntoInteger runs once for each Case it reaches. A block number
            ' that matches no Case leaves the form unchanged.
            Select Case iFSPNr
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus_USI_Slave_1")  'ModulStatus FSP 1 Lesen
                    ' Ten hex digits, characters 6 to 15, give a value of up to 40 bits. That is
                    ' wide enough for bit 37, the highest bit tested below. The value is also
                    ' stored on the form before any label is updated.
                    ulTempDataValue = CULng("&H" & Mid(sDataToBeDecoded, 6, 10))

                    'Status FSP1 Mittels Checkbox für Bit  37 Tripline 3
                    frmActiveForm.FriendClass_sFSP001_ModuleStatus = ulTempDataValue
                    ' Every flag below follows the same rule: a set bit paints its label light
                    ' green with the OK text, and a clear bit paints it light coral with the KO or
                    ' negative text. A label's text and colour therefore always change together.
                    ' Note that bit 37 feeds lbl_Tripline1 and bit 36 feeds lbl_Tripline0.
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulTempDataValue, 37) = True) Then
                        frmActiveForm.lbl_Tripline1.BackColor = cColorLightGreen
                        frmActiveForm.lbl_Tripline1.Text = "Tripline 3 OK"
                    Else
                        frmActiveForm.lbl_Tripline1.BackColor = cColorLightCoral
                        frmActiveForm.lbl_Tripline1.Text = "Tripline 3 KO"
                    End If

                    'Status FSP1 Mittels Checkbox für Bit  36 Tripline 2
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulTempDataValue, 36) = True) Then
                        frmActiveForm.lbl_Tripline0.BackColor = cColorLightGreen
                        frmActiveForm.lbl_Tripline0.Text = "Tripline 2 OK"
                    Else
                        frmActiveForm.lbl_Tripline0.BackColor = cColorLightCoral
                        frmActiveForm.lbl_Tripline0.Text = "Tripline 2 KO"
                    End If

                    'Status FSP1 Mittels Checkbox für Bit  35 Tripline Mem 1
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulTempDataValue, 35) = True) Then
                        frmActiveForm.lbl_TriplineMem1.BackColor = cColorLightGreen
                        frmActiveForm.lbl_TriplineMem1.Text = "Tripline Mem 1 OK"
                    Else
                        frmActiveForm.lbl_TriplineMem1.BackColor = cColorLightCoral
                        frmActiveForm.lbl_TriplineMem1.Text = "Tripline Mem 1 KO"
                    End If

                    'Status FSP1 Mittels Checkbox für Bit  34 Tripline Mem 0
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulTempDataValue, 34) = True) Then
                        frmActiveForm.lbl_TriplineMem0.BackColor = cColorLightGreen
                        frmActiveForm.lbl_TriplineMem0.Text = "Tripline Mem 0 OK"
                    Else
                        frmActiveForm.lbl_TriplineMem0.BackColor = cColorLightCoral
                        frmActiveForm.lbl_TriplineMem0.Text = "Tripline Mem 0 KO"
                    End If

                    'Status FSP1 Mittels Checkbox für Bit  24 Extern Tripline
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulTempDataValue, 24) = True) Then
                        frmActiveForm.lbl_USI_Tripline.BackColor = cColorLightGreen
                        frmActiveForm.lbl_USI_Tripline.Text = "Ext USI Tripline OK"
                    Else
                        frmActiveForm.lbl_USI_Tripline.BackColor = cColorLightCoral
                        frmActiveForm.lbl_USI_Tripline.Text = "Ext USI Tripline KO"
                    End If

                    'Status FSP1 Mittels Textbox für Bit  21 Controller Enabled
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulTempDataValue, 21) = True) Then
                        ' Bit 21 drives only this label. The separate state text in
                        ' lbl_ModuleStatus comes from the nibble decoded further down, so the two
                        ' labels can show different wording.
                        frmActiveForm.lbl_ControllerEnabled.BackColor = cColorLightGreen
                        frmActiveForm.lbl_ControllerEnabled.Text = "Controller Enabled"
                    Else
                        frmActiveForm.lbl_ControllerEnabled.BackColor = cColorLightCoral
                        frmActiveForm.lbl_ControllerEnabled.Text = "Controller Disabled"
                    End If

                    'Status FSP1 Mittels Checkbox für Bit   8 USI Slave 3 HS
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulTempDataValue, 8) = True) Then
                        frmActiveForm.lbl_USI_Slave3_is_HS.BackColor = cColorLightGreen
                        frmActiveForm.lbl_USI_Slave3_is_HS.Text = "USI Slave 3 HS"
                    Else
                        frmActiveForm.lbl_USI_Slave3_is_HS.BackColor = cColorLightCoral
                        frmActiveForm.lbl_USI_Slave3_is_HS.Text = "USI Slave 3"
                    End If

                    'Status FSP1 Mittels Checkbox für Bit  7 USI Slave 1 HS
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulTempDataValue, 7) = True) Then
                        frmActiveForm.lbl_USI_Slave1_is_HS.BackColor = cColorLightGreen
                        frmActiveForm.lbl_USI_Slave1_is_HS.Text = "USI Slave 1 HS"
                    Else
                        frmActiveForm.lbl_USI_Slave1_is_HS.BackColor = cColorLightCoral
                        frmActiveForm.lbl_USI_Slave1_is_HS.Text = "USI Slave 1"
                    End If

                    'Status FSP1 Mittels Checkbox für Bit  5 Interlock
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulTempDataValue, 5) = True) Then
                        ' The bit is read in the positive sense: set means "No Interlock" in
                        ' green, and clear means "Interlock/s" in coral.
                        frmActiveForm.lbl_noInterlock.BackColor = cColorLightGreen
                        frmActiveForm.lbl_noInterlock.Text = "No Interlock"
                    Else
                        frmActiveForm.lbl_noInterlock.BackColor = cColorLightCoral
                        frmActiveForm.lbl_noInterlock.Text = "Interlock/s"
                    End If

                    'Status FSP1 Mittels Checkbox für Bit   1 ParamChksumOK
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulTempDataValue, 1) = True) Then
                        frmActiveForm.lbl_ParamCheckSumOK.BackColor = cColorLightGreen
                        frmActiveForm.lbl_ParamCheckSumOK.Text = "Param ChekSum OK"
                    Else
                        frmActiveForm.lbl_ParamCheckSumOK.BackColor = cColorLightCoral
                        frmActiveForm.lbl_ParamCheckSumOK.Text = "Param ChekSum KO"
                    End If

                    'New mod_Function to calculated every Nibble and give it back as an Integer!! if there is no condition check whether ther value (in decimal) is inside the list
                    Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(ulTempDataValue, 16)
                        ' The nibble helper returns one 4-bit field of the same status value as an
                        ' Integer. Each state value 0 to 11, 14 and 15 has its own text. Yellow is
                        ' used for the transitional states 3, 4 and 8, green for 5 and 7, and
                        ' coral for the rest.
                        Case 0
                            frmActiveForm.lbl_ModuleStatus.Text = "No Status Readable"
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
                        ' Values 12 and 13 have no Case of their own and land here, so they show
                        ' the same coral text as state 0, apart from the lowercase "readable".
                        Case Else
                            frmActiveForm.lbl_ModuleStatus.Text = "No Status readable"    'No Status received
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                    End Select


                ' The payload holds two 32-bit masks of eight hex digits each. Characters 6 to 13
                ' set the "not memorized" flag and characters 14 to 21 set the "not pending" flag.
                ' Bit n of each mask goes to interlock entry n, for n from 0 to 31.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks_USI_Slave_1")
                    For iLoopCounter = 0 To 31 Step 1
                        ' The two masks are parsed again on every pass. Example: with "00000005"
                        ' at characters 6 to 13, this call is made with bit numbers 0 and 2 for
                        ' the two set bits and feeds entries 0 and 2. Entries whose bits are clear
                        ' are set to whatever the helper returns for a clear bit.
                        frmActiveForm.FriendClass_strctInterlockData(iLoopCounter).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 8)), iLoopCounter)
                        frmActiveForm.FriendClass_strctInterlockData(iLoopCounter).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 14, 8)), iLoopCounter)
                    Next

                ' Only one eight-hex-digit mask is read here, at characters 6 to 13. Each of its
                ' 32 bits sets the armed-by-jumper actual value of the interlock entry with the
                ' same index.
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable_USI_Slave_1")
                    For iLoopCounter = 0 To 31 Step 1
                        frmActiveForm.FriendClass_strctInterlockData(iLoopCounter). _
                            bInterlockArmedByHWJumperActualValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 8)), iLoopCounter)
                    Next

                ' Ten serial numbers are taken as raw eight-character text and are not parsed.
                ' They start at character 10 and every 12 characters after that: 10, 22, 34 and so
                ' on up to 118. This means the four characters between two numbers are skipped.
                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber_USI_Slave_1")
                    'X28 im Channel 5 -6 und 7 rein ohne Kästchen wegen Mapping?????
                    frmActiveForm.lbl_ExtesnionModuleSN_X28.Text = Mid(sDataToBeDecoded, 10, 8)
                    ' Comparator module numbers run from 7 down to 1 in reply order. The label for
                    ' comparator 7 is filled from character 34 and the label for comparator 1 from
                    ' character 106.
                    frmActiveForm.lbl_ExtesnionModuleSN_X25.Text = Mid(sDataToBeDecoded, 22, 8)
                    frmActiveForm.lbl_ComparatorModuleSN7.Text = Mid(sDataToBeDecoded, 34, 8)
                    frmActiveForm.lbl_ComparatorModuleSN6.Text = Mid(sDataToBeDecoded, 46, 8)
                    frmActiveForm.lbl_ComparatorModuleSN5.Text = Mid(sDataToBeDecoded, 58, 8)
                    frmActiveForm.lbl_ComparatorModuleSN4.Text = Mid(sDataToBeDecoded, 70, 8)
                    frmActiveForm.lbl_ComparatorModuleSN3.Text = Mid(sDataToBeDecoded, 82, 8)
                    frmActiveForm.lbl_ComparatorModuleSN2.Text = Mid(sDataToBeDecoded, 94, 8)
                    frmActiveForm.lbl_ComparatorModuleSN1.Text = Mid(sDataToBeDecoded, 106, 8)
                    frmActiveForm.lbl_TS1MU1_SN.Text = Mid(sDataToBeDecoded, 118, 8)

                    ' Comparators 1 to 7 are checked by building control names from the loop index
                    ' (lLoopCounter + 1) and looking them up in TabEnvironmentData.Controls. The
                    ' lookup works only if each expected-value textbox and each label sits
                    ' directly in that container under exactly these names. The compare is exact,
                    ' case-sensitive string equality, so an expected value with extra spaces or
                    ' different case turns coral.
                    For lLoopCounter = 0 To 6 Step 1
                        If ((DirectCast(frmActiveForm.TabEnvironmentData.Controls("tbo_ExpectedComparatorModuleSN" & Format$(lLoopCounter + 1, "0")), TextBox).Text) =
                            ((DirectCast(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format$(lLoopCounter + 1, "0")), Label).Text))) Then
                            DirectCast(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format$(lLoopCounter + 1, "0")), Label).BackColor = cColorLightGreen
                        Else
                            DirectCast(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format$(lLoopCounter + 1, "0")), Label).BackColor = cColorLightCoral
                        End If
                    Next

                    ' The two extension modules and the TS1MU1 unit are compared by direct field
                    ' access instead of a name lookup. The same green/coral rule applies as in the
                    ' loop above.
                    If (frmActiveForm.lbl_ExtesnionModuleSN_X28.Text = frmActiveForm.tbo_ExpectedExtensionModuleSN_X28.Text) Then
                        frmActiveForm.lbl_ExtesnionModuleSN_X28.BackColor = cColorLightGreen
                    Else
                        frmActiveForm.lbl_ExtesnionModuleSN_X28.BackColor = cColorLightCoral
                    End If

                    If (frmActiveForm.lbl_ExtesnionModuleSN_X25.Text = frmActiveForm.tbo_ExpectedExtensionModuleSN_X25.Text) Then
                        frmActiveForm.lbl_ExtesnionModuleSN_X25.BackColor = cColorLightGreen
                    Else
                        frmActiveForm.lbl_ExtesnionModuleSN_X25.BackColor = cColorLightCoral
                    End If

                    If (frmActiveForm.lbl_TS1MU1_SN.Text = frmActiveForm.tbo_ExpectedTS1MU1_SN.Text) Then
                        frmActiveForm.lbl_TS1MU1_SN.BackColor = cColorLightGreen
                    Else
                        frmActiveForm.lbl_TS1MU1_SN.BackColor = cColorLightCoral
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n_USI_Slave_1")
                    ' Only the first mask word, characters 6 to 13, is shown, as raw hex text in a
                    ' message. Nothing on the form changes for this block.
                    ShowMessage.ShowMessage.ShowMsg(Mid(sDataToBeDecoded, 6, 8))

                ' The eight supply readings are four hex digits each and lie back to back from
                ' character 6 to character 37. Each one is scaled, shown with two decimals and a
                ' "V" suffix, and coloured against its own max and min fields on the form.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring_USI_Slave_1")
                    'AnalogPowerMon
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.00030517578125
                    ' Worked example: "1000" is 4096, and 4096 × 0.00030517578125 = 1.25, shown as
                    ' "1.25V". The full-scale value "8000" (32768) gives 10.00V.
                    frmActiveForm.lbl_ModuleAnalogPowerPos2_75V.Text = Format(dTempDataValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendClass_dMaxModuleAnalogPowerPos2_75V, frmActiveForm.FriendClass_dMinModuleAnalogPowerPos2_75V, cColorLightCoral, cColorLightGreen)

                    'AnalogNegPowerMon
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.00030517578125 * 1.524
                    ' The three 12 V readings are scaled by an extra factor of 1.524. For example,
                    ' "1000" gives 1.25 × 1.524 = 1.905, shown as "1.91V".
                    frmActiveForm.lbl_ModuleAnalogPowerNeg12_0V.Text = Format(dTempDataValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendClass_dMaxModuleAnalogPowerNeg12_0V, frmActiveForm.FriendClass_dMinModuleAnalogPowerNeg12_0V, cColorLightCoral, cColorLightGreen)

                    'AnalogPosPowerMon
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 1.524
                    frmActiveForm.lbl_ModuleAnalogPowerPos12_0V.Text = Format(dTempDataValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendClass_dMaxModuleAnalogPowerPos12_0V, frmActiveForm.FriendClass_dMinModuleAnalogPowerPos12_0V, cColorLightCoral, cColorLightGreen)

                    'DigiPosPowerMon12V
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.00030517578125 * 1.524
                    frmActiveForm.lbl_ModuleDigitalPowerPos12_0V.Text = Format(dTempDataValue, "0.00") & "V"
                    ' The limits for this rail are read from the FriendGlobal_ members of the
                    ' form, while every other rail here uses FriendClass_ members.
                    frmActiveForm.lbl_ModuleDigitalPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendGlobal_dMaxModuleDigitalPowerPos12_0V, frmActiveForm.FriendGlobal_dMinModuleDigitalPowerPos12_0V, cColorLightCoral, cColorLightGreen)

                    'DigiPosPowerMon5V
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos5_0V.Text = Format(dTempDataValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos5_0V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos5_0V, cColorLightCoral, cColorLightGreen)

                    'DigiPosPowerMon3.3V
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos3_3V.Text = Format(dTempDataValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos3_3V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos3_3V, cColorLightCoral, cColorLightGreen)

                    'DigiPosPowerMon2.5V
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos2_5V.Text = Format(dTempDataValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos2_5V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos2_5V, cColorLightCoral, cColorLightGreen)

                    'DigiPosPowerMon1.2V
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos1_2V.Text = Format(dTempDataValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos1_2V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos1_2V, cColorLightCoral, cColorLightGreen)


                ' This block runs two loops in a fixed order. The first loop fills the "Set"
                ' threshold labels from the interlock list, not from the reply. The second loop
                ' parses the adjusted thresholds from the reply and reads those Set labels back as
                ' the centres of its tolerance bands, so swapping the loops would colour against
                ' the previous values.
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues_USI_Slave_1")
                    'Binary 13 Value
                    'ThresholdValue per Tuple 1:LSB+xvalue(0.0005115),1:MSB,Byte2 LSB,  1: SeL C1, Comp 1, 7 Comp7, Slave, byte1 MSB, Yelllow PosThresholdValue, Dark Yellow, Current Value, pink comment

                    For ilLoopCounter As Integer = 0 To 12 Step 1
                        ' Thirteen interlock bit numbers, 0 to 12, map onto seven positive and six
                        ' negative comparator labels. Even numbers go to positive label i/2+1, so
                        ' 0 goes to 1 and 12 goes to 7. Because i is even, CInt(i/2) is exact.
                        Select Case ilLoopCounter
                            Case 0, 2, 4, 6, 8, 10, 12
                                'Even numbers
                                lblTemp = DirectCast(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & Format$(CInt(ilLoopCounter / 2) + 1, "0")), Label)

                                'ilLoopCounter /2 he this iterates to 6 in the end the half again to correct layout in forms
                                lblTemp.Text = Format$(GetSetTresholdValue(frmActiveForm, ilLoopCounter), "0.00V")
                                mod_Convert_StringToDouble(lblTemp.Text)

                            ' Odd numbers go to negative label (i-1)/2+1, so 1 goes to 1, 5 goes
                            ' to 3 and 11 goes to 6. No negative label 7 exists, which matches the
                            ' six negative thresholds decoded in the next loop.
                            Case Else
                                'Odd numbers
                                DirectCast(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & Format$(CInt((ilLoopCounter - 1) / 2) + 1, "0")), Label).Text = Format$(GetSetTresholdValue(frmActiveForm, ilLoopCounter), "0.00V")
                        End Select
                    Next
                    ' Each comparator takes eight hex characters starting at i*8+6. The first four
                    ' characters hold the negative threshold and the next four hold the positive
                    ' one. For example, comparator index 2 reads its negative value at character
                    ' 22 and its positive value at character 26. Index 6, the seventh comparator,
                    ' has a positive value only.
                    For ilLoopCounter = 0 To 6 Step 1
                        'Every Second configuration has a fifth value
                        If (ilLoopCounter < 6) Then
                            ' Worked example: "1000" is 4096, and 4096 × 0.000335693359375 =
                            ' 1.375, shown as "1.38V". Full scale, "8000", gives 11.00V.
                            dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, ilLoopCounter * 8 + 6, 4)) * 0.000335693359375
                            'Just for select
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format$(ilLoopCounter + 1, "0")), Label).Text = Format(dTempDataValue, "0.00") & "V"
                            ' The unrounded value is kept in the comparator structure, while the
                            ' label shows it rounded to two decimals.
                            frmActiveForm.FriendClass_strctComparatorModule(ilLoopCounter).dNegAdjustedThresholdValue = dTempDataValue

                            ' The limits are the matching Set label value plus and minus the
                            ' tolerance textbox value divided by 1000. The plus result goes in as
                            ' the max and the minus result as the min. For example, with set 1.50
                            ' and tolerance 20, the band is 1.48 to 1.52, so an adjusted 1.375
                            ' turns coral.
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format$((ilLoopCounter + 1), "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & Format$((ilLoopCounter + 1), "0")), Label).Text), mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), False),
                                                                                                                                                     CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & Format$((ilLoopCounter + 1), "0")), Label).Text), mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                        End If

                        ' The positive threshold is read for all seven comparators, including
                        ' index 6, whose negative half is skipped above.
                        dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, ilLoopCounter * 8 + 10, 4)) * 0.000335693359375

                        CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format$(ilLoopCounter + 1, "0")), Label).Text = Format(dTempDataValue, "0.00") & "V"
                        frmActiveForm.FriendClass_strctComparatorModule(ilLoopCounter).dPosAdjustedThresholdValue = dTempDataValue

                        ' The same band rule as the negative threshold applies, with the positive
                        ' Set label as the centre.
                        CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format$((ilLoopCounter + 1), "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & Format$((ilLoopCounter + 1), "0")), Label).Text), mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), False),
                                                                                                                                                     CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & Format$((ilLoopCounter + 1), "0")), Label).Text), mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                    Next

                ' The layout is the same as in FSP051: eight characters per comparator from i*8+6.
                ' The first four characters are the filtered measurement and the next four the
                ' direct measurement, with the same 0.000335693359375 scale.
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues_USI_Slave_1")
                    For ilLoopCounter = 0 To 6 Step 1
                        dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, ilLoopCounter * 8 + 6, 4)) * 0.000335693359375

                        CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format$(ilLoopCounter + 1, "0")), Label).Text = Format(dTempDataValue, "0.00") & "V"
                        frmActiveForm.FriendClass_strctComparatorModule(ilLoopCounter).dFilteredMeasuredValue = dTempDataValue
                        ' The colour limits are parsed from the positive and negative adjusted
                        ' threshold labels that FSP051 wrote. The reading is judged against the
                        ' thresholds shown on screen, rounded to two decimals, and not against the
                        ' stored Double values.
                        If (ilLoopCounter < 6) Then
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format$(ilLoopCounter + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format$(ilLoopCounter + 1, "0")), Label).Text), mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format$(ilLoopCounter + 1, "0")), Label).Text), cColorLightCoral, cColorLightGreen)
                        Else
                            ' The seventh comparator has no negative threshold label, so a fixed
                            ' -11 is used as its lower limit.
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format$(ilLoopCounter + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format$(ilLoopCounter + 1, "0")), Label).Text), -11, cColorLightCoral, cColorLightGreen)
                            'Max Band 10,75V
                        End If

                        ' The direct measurement is the second four-character half of the same
                        ' eight-character group, at i*8+10.
                        dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, ilLoopCounter * 8 + 10, 4)) * 0.000335693359375

                        CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format$(ilLoopCounter + 1, "0")), Label).Text = Format(dTempDataValue, "0.00") & "V"
                        frmActiveForm.FriendClass_strctComparatorModule(ilLoopCounter).dDirectMeasuredValue = dTempDataValue
                        If (ilLoopCounter < 6) Then
                            ' The direct values are coloured by the same rule as the filtered
                            ' values: within the adjusted positive/negative thresholds, or down to
                            ' -11 for the seventh comparator.
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format$(ilLoopCounter + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format$(ilLoopCounter + 1, "0")), Label).Text), mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format$(ilLoopCounter + 1, "0")), Label).Text), cColorLightCoral, cColorLightGreen)
                        Else
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format$(ilLoopCounter + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format$(ilLoopCounter + 1, "0")), Label).Text), -11, cColorLightCoral, cColorLightGreen)
                            'Max Band 10,75V
                        End If
                    Next

                ' Three temperatures, each one byte as two hex digits, at characters 8, 10 and 12.
                ' They are shown unscaled in degrees, so the range is 0 to 255. Characters 6 and 7
                ' are not read.
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures_USI_Slave_1")
                    'Temperature Board
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))

                    frmActiveForm.FriendClass_dEnvironmentTemperatureValue = dTempDataValue
                    ' The "00" format pads single digits. For example, "07" parses to 7 and shows
                    ' as "07°C", while "2A" gives 42 and shows as "42°C".
                    frmActiveForm.lbl_EnvirementTemperatureValue.Text = Format(dTempDataValue, "00") & "°C"
                    frmActiveForm.lbl_EnvirementTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendClass_dMaxEnvironmentTemperatureValue, frmActiveForm.FriendClass_dMinEnvironmentTemperatureValue, cColorLightCoral, cColorLightGreen)

                    'Temperature FPGA
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))

                    frmActiveForm.FriendClass_dFPGATemperatureValue = dTempDataValue
                    frmActiveForm.lbl_FPGATemperatureValue.Text = Format(dTempDataValue, "00") & "°C"
                    frmActiveForm.lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendClass_dMaxFPGATemperatureValue, frmActiveForm.FriendClass_dMinFPGATemperatureValue, cColorLightCoral, cColorLightGreen)

                    'Temperature Regulator
                    dTempDataValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))

                    frmActiveForm.FriendClass_dRegulatorTemperatureValue = dTempDataValue
                    frmActiveForm.lbl_RegulatorTemperatureValue.Text = Format(dTempDataValue, "00") & "°C"
                    frmActiveForm.lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, frmActiveForm.FriendClass_dMaxRegulatorTemperatureValue, frmActiveForm.FriendClass_dMinRegulatorTemperatureValue, cColorLightCoral, cColorLightGreen)


                ' Four channels of four hex digits each at characters 6, 10, 14 and 18, with the
                ' same 0.000335693359375 scale. Unlike the other blocks, the Double is assigned
                ' straight to Text, so it appears with all its decimals and no unit. For example,
                ' "1000" shows as 1.375.
                Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values_USI_Slave_1")
                    'Direct_Signals
                    'Nicht ganz richtig nochmal rechnen, 16 kanäle a 2 byte sind 32 Bytes, mutlipliziert mal 8 sind Bits insgesamt. Unterteilung müsste in 4 mal sein also logischerweise *4 Kanäle mit je 8 Bytes /4
                    'Warum nochmal bitweise daurch 16 dividieren** Binary
                    frmActiveForm.lbl_HS_Ch1_Value.Text = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                    frmActiveForm.lbl_HS_Ch2_Value.Text = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375

                    frmActiveForm.lbl_HS_Ch3_Value.Text = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                    frmActiveForm.lbl_HS_Ch4_Value.Text = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375

                ' Each of the four values is a 24-bit field of six hex digits, at characters 6,
                ' 12, 18 and 24. Adding "00" shifts the field into the upper three bytes of a
                ' 32-bit pattern before it goes to the 32-bit scaling helper. For example,
                ' "123456" becomes "&H12345600".
                Case mod_Convert_FSPStringIntoInteger("FSP069_Mux_Cx_ADC_CompVal_DorF_USI_Slave_1")    'ADC and Setpoing values from ADC thing check DSP and call it after
                    frmActiveForm.MuxControlADC_ActVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.MuxControlADC_SetVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.MuxControlADC_ActVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmActiveForm.MuxControlADC_SetVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))

                    ' Each control's DoWork is called only after all four live values are
                    ' assigned, so the calls see the newly decoded numbers.
                    frmActiveForm.MuxControlADC_ActVal_C2.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_SetVal_C2.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_ActVal_C1.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_SetVal_C1.chk_ExpandControl_DoWork()

                ' Seven six-hex-digit fields follow each other every six characters from character
                ' 6 to character 47, using the same "00" shift as FSP069. The order is: slope
                ' limiter, PI total, I, P, difference multiplier, then the actual-value and
                ' set-value multiplexers.
                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values_USI_Slave_1")
                    frmActiveForm.SlopeLimiterControl_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.SlopeLimiterControl_C1.chk_ExpandControl_DoWork()

                    frmActiveForm.PiController1Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.PiController1Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmActiveForm.PiController1Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))
                    frmActiveForm.PiController1Control.chk_ExpandControl_DoWork()


                    frmActiveForm.DifferenceMultiplierController1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")))
                    frmActiveForm.DifferenceMultiplierController1.chk_ExpandControl_DoWork()

                    frmActiveForm.MuxControl_ActVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")))
                    frmActiveForm.MuxControl_ActVal_C1.chk_ExpandControl_DoWork()

                    frmActiveForm.MuxControl_SetVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 42, 6) & "00")))
                    frmActiveForm.MuxControl_SetVal_C1.chk_ExpandControl_DoWork()

                ' Same field layout as FSP079, with every value sent to the controller 2
                ' counterparts of the controls.
                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values_USI_Slave_1")
                    frmActiveForm.SlopeLimiterControl_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.SlopeLimiterControl_C2.chk_ExpandControl_DoWork()

                    frmActiveForm.PiController2Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.PiController2Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmActiveForm.PiController2Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))
                    frmActiveForm.PiController2Control.chk_ExpandControl_DoWork()


                    frmActiveForm.DifferenceMultiplierController2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")))
                    frmActiveForm.DifferenceMultiplierController2.chk_ExpandControl_DoWork()

                    frmActiveForm.MuxControl_ActVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")))
                    frmActiveForm.MuxControl_ActVal_C2.chk_ExpandControl_DoWork()

                    frmActiveForm.MuxControl_SetVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 42, 6) & "00")))
                    frmActiveForm.MuxControl_SetVal_C2.chk_ExpandControl_DoWork()

                ' Only one 24-bit field at characters 6 to 11 is decoded, with the same "00" shift
                ' and scaling as the controller blocks.
                Case mod_Convert_FSPStringIntoInteger("FSP099_PWM_SetValueIn_USI_Slave_1")    'ADC and Setpoing values from ADC thing check DSP and call it after
                    frmActiveForm.MuxControlSetPWM_Value.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.MuxControlSetPWM_Value.chk_ExpandControl_DoWork()


            End Select

        End If
    End Sub

    ' Slave1 is below Master 1 in contrast to the Slave10measured and DAC Measured values
    'This one shoudl also still be ok --> not 3v3 4.5 5 V or  12V this is independently of the measured power, All values still 13 Bit like in M-Box.
    'In this function the lowest bit before should be shifted up by 3 values so the resolution is better

    'requested FSP desired
    Friend Function GetSetTresholdValue(frmActiveForm As frm_TS1MU1PortA_7_0, BitNr As Integer) As Double
        ' The bit index has to be set before the read, because the read is called with -1 and the
        ' control only gets the bit number through piInterlockBitIndex. The call also changes the
        ' control's state: after the FSP051 loop, piInterlockBitIndex stays at 12.
        frmActiveForm.InterlocklistControl.piInterlockBitIndex = BitNr
        frmActiveForm.InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        ' The threshold set value is taken from the control after the read, so it belongs to the
        ' bit index set just above.
        Return frmActiveForm.InterlocklistControl.pdInterlockComparatorThresholdSetValue
    End Function


    'Gibt die zweite Version eines lohnt sich mal zu machen für größeren Treshold und Filterchecks
    Friend Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        ' Converts the accuracy from mV to V by dividing by 1000. False adds it to give the upper
        ' limit, and True subtracts it to give the lower limit. For example, input 2.00 with 50
        ' gives 2.05 for False and 1.95 for True.
        If SmallerBigger = False Then
            Return Input + AccuracyInmV / 1000
        Else
            ' Multiplying by -1 has the same effect as subtracting AccuracyInmV / 1000. A negative
            ' accuracy would swap the two limits.
            Return Input + AccuracyInmV / 1000 * (-1)
        End If
    End Function
End Module
End Namespace
