' Decodes hex-text replies from one USI slave module and writes the results onto the matching port
' form. TS1MU1USIDecoder_7_2 picks the form for the USI and module numbers, then branches on the
' FSP number. Status and interlock words are split into bits, fixed-width hex fields are cut out
' with Mid and scaled into volts or degrees, and serial numbers are copied verbatim and compared
' with expected values. Readings are colored green or coral against limits held on the form, or
' against bands that CalcToleranceBandOfAccuracy builds from set thresholds fetched by
' GetSetTresholdValue. FSP052 colors read threshold label texts that the FSP051 branch writes, so
' those colors depend on FSP051 having been decoded first.
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Module mod_USIDecoder_TS1MU1_7_2
    ''' <summary>
    ''' Entry point for one received reply. sDataToBeDecoded is 1-based hex text whose payload
    ''' fields start at character 6 in most branches (FSP009 and FSP053 start later), and every
    ''' offset below assumes that layout. A field cut short by Mid yields fewer digits and therefore
    ''' a different number, with no length check here.
    ''' </summary>
    Friend Sub TS1MU1USIDecoder_7_2(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        ' When no form is open for this USI/module pair the lookup gives Nothing, and the check
        ' below skips decoding entirely, so the reply is dropped.
        Dim frmActiveForm As frm_TS1MU1PortA_7_2 = mod_Functions_FormSelect(iUSINr, iModuleNr)
        ' Scratch holders reused across the branches; each branch overwrites them before reading,
        ' so no value carries over between replies.
        Dim tempValue As Double = 0.0
        Dim tempLngValue As ULong = 0
        Dim tempLabel As Label = Nothing

        If Not IsNothing(frmActiveForm) Then
            ' Each Case label is computed by converting an FSP name to its number at the time of
            ' comparison; an FSP number matching none of them falls through silently because there
            ' is no Case Else.
            Select Case iFSPNr
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus_USI_Slave_1")
                    'Fill the string for use in other Subs.
                    tempLngValue = CULng("&H" & Mid(sDataToBeDecoded, 6, 10))
                    ' The raw word is kept on the form so other code can re-read the status bits
                    ' without decoding again.
                    frmActiveForm.FriendClass_sFSP001_ModuleStatus = tempLngValue

                    ' Each block below tests one status bit and sets its label to a green
                    ' "OK"-style text when the bit is set, or a coral text otherwise, so every
                    ' label is rewritten on every status reply.
                    If mod_Functions_CheckIfSpecificBitIsSet(tempLngValue, 37) Then
                        frmActiveForm.lbl_Tripline1.BackColor = cColorLightGreen
                        frmActiveForm.lbl_Tripline1.Text = "Tripline 3 OK"
                    Else
                        frmActiveForm.lbl_Tripline1.BackColor = cColorLightCoral
                        frmActiveForm.lbl_Tripline1.Text = "Tripline 3 KO"
                    End If
                    If mod_Functions_CheckIfSpecificBitIsSet(tempLngValue, 36) Then
                        frmActiveForm.lbl_Tripline0.BackColor = cColorLightGreen
                        frmActiveForm.lbl_Tripline0.Text = "Tripline 2 OK"
                    Else
                        frmActiveForm.lbl_Tripline0.BackColor = cColorLightCoral
                        frmActiveForm.lbl_Tripline0.Text = "Tripline 2 KO"
                    End If
                    If mod_Functions_CheckIfSpecificBitIsSet(tempLngValue, 35) Then
                        frmActiveForm.lbl_TriplineMem1.BackColor = cColorLightGreen
                        frmActiveForm.lbl_TriplineMem1.Text = "Tripline Mem 1 OK"
                    Else
                        frmActiveForm.lbl_TriplineMem1.BackColor = cColorLightCoral
                        frmActiveForm.lbl_TriplineMem1.Text = "Tripline Mem 1 KO"
                    End If
                    If mod_Functions_CheckIfSpecificBitIsSet(tempLngValue, 34) Then
                        frmActiveForm.lbl_TriplineMem0.BackColor = cColorLightGreen
                        frmActiveForm.lbl_TriplineMem0.Text = "Tripline Mem 0 OK"
                    Else
                        frmActiveForm.lbl_TriplineMem0.BackColor = cColorLightCoral
                        frmActiveForm.lbl_TriplineMem0.Text = "Tripline Mem 0 KO"
                    End If
                    If mod_Functions_CheckIfSpecificBitIsSet(tempLngValue, 24) Then
                        frmActiveForm.lbl_USI_Tripline.BackColor = cColorLightGreen
                        frmActiveForm.lbl_USI_Tripline.Text = "Ext USI Tripline OK"
                    Else
                        frmActiveForm.lbl_USI_Tripline.BackColor = cColorLightCoral
                        frmActiveForm.lbl_USI_Tripline.Text = "Ext USI Tripline KO"
                    End If

                    ' This bit drives only the dedicated enabled label; lbl_ModuleStatus gets its
                    ' own text from the state nibble further down.
                    If mod_Functions_CheckIfSpecificBitIsSet(tempLngValue, 21) Then
                        frmActiveForm.lbl_ControllerEnabled.BackColor = cColorLightGreen
                        frmActiveForm.lbl_ControllerEnabled.Text = "Controller Enabled"
                    Else
                        frmActiveForm.lbl_ControllerEnabled.BackColor = cColorLightCoral
                        frmActiveForm.lbl_ControllerEnabled.Text = "Controller Disabled"
                    End If

                    ' Bits 8 and 7 report the high-speed flag for two slaves; the cleared text
                    ' omits "HS" rather than saying KO.
                    If mod_Functions_CheckIfSpecificBitIsSet(tempLngValue, 8) Then
                        frmActiveForm.lbl_USI_Slave3_is_HS.BackColor = cColorLightGreen
                        frmActiveForm.lbl_USI_Slave3_is_HS.Text = "USI Slave 3 HS"
                    Else
                        frmActiveForm.lbl_USI_Slave3_is_HS.BackColor = cColorLightCoral
                        frmActiveForm.lbl_USI_Slave3_is_HS.Text = "USI Slave 3"
                    End If
                    If mod_Functions_CheckIfSpecificBitIsSet(tempLngValue, 7) Then
                        frmActiveForm.lbl_USI_Slave1_is_HS.BackColor = cColorLightGreen
                        frmActiveForm.lbl_USI_Slave1_is_HS.Text = "USI Slave 1 HS"
                    Else
                        frmActiveForm.lbl_USI_Slave1_is_HS.BackColor = cColorLightCoral
                        frmActiveForm.lbl_USI_Slave1_is_HS.Text = "USI Slave 1"
                    End If
                    ' Here a set bit means no interlock is active, so green goes with the bit
                    ' being set, matching the other blocks.
                    If mod_Functions_CheckIfSpecificBitIsSet(tempLngValue, 5) Then
                        frmActiveForm.lbl_noInterlock.BackColor = cColorLightGreen
                        frmActiveForm.lbl_noInterlock.Text = "No Interlock"
                    Else
                        frmActiveForm.lbl_noInterlock.BackColor = cColorLightCoral
                        frmActiveForm.lbl_noInterlock.Text = "Interlock/s"
                    End If
                    If mod_Functions_CheckIfSpecificBitIsSet(tempLngValue, 1) Then
                        frmActiveForm.lbl_ParamCheckSumOK.BackColor = cColorLightGreen
                        frmActiveForm.lbl_ParamCheckSumOK.Text = "Param ChekSum OK"
                    Else
                        frmActiveForm.lbl_ParamCheckSumOK.BackColor = cColorLightCoral
                        frmActiveForm.lbl_ParamCheckSumOK.Text = "Param ChekSum KO"
                    End If
                    ' The nibble taken at position 16 of the status word holds a state code 0 to
                    ' 15. Yellow marks transitional states (3, 4, 8), green the running states (5,
                    ' 7), coral the rest; codes 12 and 13 have no own case and reach Case Else.
                    ' Example: a nibble of 5 shows "Unit is On" on green.
                    Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(tempLngValue, 16)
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
                        ' Any code not listed above lands here, shown like code 0 but with
                        ' different capitalization.
                        Case Else
                            frmActiveForm.lbl_ModuleStatus.Text = "No Status readable"
                            frmActiveForm.lbl_ModuleStatus.BackColor = Color.LightCoral
                    End Select
                ' Two 32-bit words follow the header: characters 6 to 13 and 14 to 21. Bit i of
                ' the first sets the memorized flag of interlock entry i, bit i of the second its
                ' pending flag, for entries 0 to 31, so the form's interlock array must hold at
                ' least 32 entries.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks_USI_Slave_1")
                    Dim i As Integer = 0
                    For i = 0 To 31
                        ' The same eight hex digits are re-parsed on each of the 32 iterations;
                        ' only the bit index changes.
                        frmActiveForm.FriendClass_strctInterlockData(i).bInterlockNotMemorized = (mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 8)), i))
                        frmActiveForm.FriendClass_strctInterlockData(i).bInterlockNotPending = (mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 14, 8)), i))
                    Next
                ' A single 32-bit word at characters 6 to 13; bit i becomes the
                ' armed-by-hardware-jumper flag of interlock entry i.
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable_USI_Slave_1")
                    Dim i As Integer = 0
                    For i = 0 To 31
                        frmActiveForm.FriendClass_strctInterlockData(i).bInterlockArmedByHWJumperActualValue = (mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 8)), i))
                    Next
                ' Ten 8-character serial numbers lie 12 characters apart, starting at 10 (10, 22,
                ' 34 ... 118), so four characters between fields are skipped. They are shown as
                ' raw text, with no hex conversion.
                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber_USI_Slave_1")
                    frmActiveForm.lbl_ExtesnionModuleSN_X28.Text = Mid(sDataToBeDecoded, 10, 8)
                    frmActiveForm.lbl_ExtesnionModuleSN_X25.Text = Mid(sDataToBeDecoded, 22, 8)
                    frmActiveForm.lbl_ComparatorModuleSN7.Text = Mid(sDataToBeDecoded, 34, 8)
                    frmActiveForm.lbl_ComparatorModuleSN6.Text = Mid(sDataToBeDecoded, 46, 8)
                    frmActiveForm.lbl_ComparatorModuleSN5.Text = Mid(sDataToBeDecoded, 58, 8)
                    frmActiveForm.lbl_ComparatorModuleSN4.Text = Mid(sDataToBeDecoded, 70, 8)
                    frmActiveForm.lbl_ComparatorModuleSN3.Text = Mid(sDataToBeDecoded, 82, 8)
                    frmActiveForm.lbl_ComparatorModuleSN2.Text = Mid(sDataToBeDecoded, 94, 8)
                    frmActiveForm.lbl_ComparatorModuleSN1.Text = Mid(sDataToBeDecoded, 106, 8)
                    frmActiveForm.lbl_TS1MU1_SN.Text = Mid(sDataToBeDecoded, 118, 8)

                    ' Compares comparator serials 1 to 7 with their expected text boxes by exact
                    ' string equality; an empty or differently cased entry counts as a mismatch
                    ' and turns coral. The named controls must be direct children of
                    ' TabEnvironmentData, because a name lookup that finds nothing gives Nothing
                    ' and the cast then fails.
                    For n As Integer = 0 To 6
                        If CType(frmActiveForm.TabEnvironmentData.Controls("tbo_ExpectedComparatorModuleSN" & Format(n + 1, "0")), TextBox).Text = CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format(n + 1, "0")), Label).Text Then
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format(n + 1, "0")), Label).BackColor = cColorLightGreen
                        Else
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format(n + 1, "0")), Label).BackColor = cColorLightCoral
                        End If
                    Next

                    ' The two extension-module serials and the unit's own serial use separately
                    ' named controls, so they are checked one by one outside the loop.
                    If frmActiveForm.lbl_ExtesnionModuleSN_X28.Text = frmActiveForm.tbo_ExpectedExtensionModuleSN_X28.Text Then
                        frmActiveForm.lbl_ExtesnionModuleSN_X28.BackColor = cColorLightGreen
                    Else
                        frmActiveForm.lbl_ExtesnionModuleSN_X28.BackColor = cColorLightCoral
                    End If

                    If frmActiveForm.lbl_ExtesnionModuleSN_X25.Text = frmActiveForm.tbo_ExpectedExtensionModuleSN_X25.Text Then
                        frmActiveForm.lbl_ExtesnionModuleSN_X25.BackColor = cColorLightGreen
                    Else
                        frmActiveForm.lbl_ExtesnionModuleSN_X25.BackColor = cColorLightCoral
                    End If

                    If frmActiveForm.lbl_TS1MU1_SN.Text = frmActiveForm.tbo_ExpectedTS1MU1_SN.Text Then
                        frmActiveForm.lbl_TS1MU1_SN.BackColor = cColorLightGreen
                    Else
                        frmActiveForm.lbl_TS1MU1_SN.BackColor = cColorLightCoral
                    End If
                ' Only the first 32-bit field (characters 6 to 13) is passed to a message box,
                ' without conversion; nothing is stored on the form.
                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n_USI_Slave_1")
                    ShowMsg(Mid(sDataToBeDecoded, 6, 8))
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring_USI_Slave_1")
                    ' Each supply reading is four hex digits scaled by 0.00030517578125. Example:
                    ' "2400" is 9216, giving 2.8125, shown as "2.81V", then colored by comparing
                    ' against the form's stored upper and lower limit fields for that rail.
                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.00030517578125
                    frmActiveForm.lbl_ModuleAnalogPowerPos2_75V.Text = Format(tempValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendClass_dMaxModuleAnalogPowerPos2_75V, frmActiveForm.FriendClass_dMinModuleAnalogPowerPos2_75V, cColorLightCoral, cColorLightGreen)

                    ' The three 12 V rails apply an extra factor of 1.524. Example: "2800" is
                    ' 10240, which scales to 3.125 and then to 4.7625, shown as "4.76V".
                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.00030517578125 * 1.524
                    frmActiveForm.lbl_ModuleAnalogPowerNeg12_0V.Text = Format(tempValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendClass_dMaxModuleAnalogPowerNeg12_0V, frmActiveForm.FriendClass_dMinModuleAnalogPowerNeg12_0V, cColorLightCoral, cColorLightGreen)

                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 1.524
                    frmActiveForm.lbl_ModuleAnalogPowerPos12_0V.Text = Format(tempValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendClass_dMaxModuleAnalogPowerPos12_0V, frmActiveForm.FriendClass_dMinModuleAnalogPowerPos12_0V, cColorLightCoral, cColorLightGreen)

                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.00030517578125 * 1.524
                    frmActiveForm.lbl_ModuleDigitalPowerPos12_0V.Text = Format(tempValue, "0.00") & "V"
                    ' Unlike its neighbours, this rail reads its limits from FriendGlobal_ fields,
                    ' so limits edited in the FriendClass_ set do not affect it.
                    frmActiveForm.lbl_ModuleDigitalPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendGlobal_dMaxModuleDigitalPowerPos12_0V, frmActiveForm.FriendGlobal_dMinModuleDigitalPowerPos12_0V, cColorLightCoral, cColorLightGreen)

                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos5_0V.Text = Format(tempValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos5_0V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos5_0V, cColorLightCoral, cColorLightGreen)

                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos3_3V.Text = Format(tempValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos3_3V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos3_3V, cColorLightCoral, cColorLightGreen)

                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos2_5V.Text = Format(tempValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos2_5V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos2_5V, cColorLightCoral, cColorLightGreen)

                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.00030517578125
                    frmActiveForm.lbl_ModuleDigitalPowerPos1_2V.Text = Format(tempValue, "0.00") & "V"
                    frmActiveForm.lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendClass_dMaxModuleDigitalPowerPos1_2V, frmActiveForm.FriendClass_dMinModuleDigitalPowerPos1_2V, cColorLightCoral, cColorLightGreen)

                ' First pass: fills the 13 set-threshold labels from the interlock list. Even n
                ' goes to positive label n/2+1 (0→1 ... 12→7), odd n to negative label (n-1)/2+1
                ' (1→1 ... 11→6). Both divisions are exact, so no rounding occurs, and there is no
                ' negative set label 7.
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues_USI_Slave_1")
                    For n As Integer = 0 To 12
                        Select Case n
                            Case 0, 2, 4, 6, 8, 10, 12
                                tempLabel = CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & Format(CInt(n / 2) + 1, "0")), Label)
                                ' The threshold is rendered with the unit inside the format, e.g.
                                ' 2.5 becomes "2.50V"; later steps read this text back as a
                                ' number.
                                tempLabel.Text = Format(GetSetTresholdValue(frmActiveForm, n), "0.00V")
                                ' The conversion result is not assigned, so the label text stays
                                ' as just written.
                                mod_Convert_StringToDouble(tempLabel.Text)
                            Case 1, 3, 5, 7, 9, 11 'note: Remember: ((n / 2) + 1) sequences look like: 0.5, 1.5, 2.5, 3.5, 4.5, 5.5, 6.5. (xxx.5 does round to next higher! (5.5=>6))
                                CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & Format(CInt((n - 1) / 2) + 1, "0")), Label).Text = Format(GetSetTresholdValue(frmActiveForm, n), "0.00V")
                        End Select
                    Next

                    ' Second pass: each comparator module has an 8-character record starting at
                    ' i*8+6, its negative threshold in the first four digits and its positive
                    ' threshold in the next four. Example for i = 2: negative at characters 22 to
                    ' 25, positive at 26 to 29.
                    For i As Integer = 0 To 6
                        If i < 6 Then 'Negative Thresholds of Comparator Modules Numbers 1 through 6 are deconfigured.
                            ' Thresholds scale by 0.000335693359375 per count. Example: "2000" is
                            ' 8192, giving 2.75, shown as "2.75V"; the value is also stored on the
                            ' form's comparator array for later use.
                            tempValue = Val("&H" & Mid(sDataToBeDecoded, i * 8 + 6, 4)) * 0.000335693359375
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), Label).Text = Format(tempValue, "0.00") & "V"
                            frmActiveForm.FriendClass_strctComparatorModule(i).dNegAdjustedThresholdValue = tempValue
                            ' The adjusted negative threshold is green only when it lies within
                            ' the tolerance band around the set value just written; the band
                            ' half-width is the tolerance text box read as millivolts, and the
                            ' False call gives the upper edge, the True call the lower edge.
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(tempValue, _
                            CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & Format(i + 1, "0")), Label).Text), mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), False), _
                            CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" & Format(i + 1, "0")), Label).Text), mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                        End If

                        ' Runs for all seven modules, including module 7 whose negative part was
                        ' skipped above, and it is colored against the band around the positive
                        ' set label filled in the first pass.
                        tempValue = Val("&H" & Mid(sDataToBeDecoded, i * 8 + 10, 4)) * 0.000335693359375 'Positive Thresholds of Comparator Modules Numbers 1 through 7 are deconfigured.
                        CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), Label).Text = Format(tempValue, "0.00") & "V"
                        frmActiveForm.FriendClass_strctComparatorModule(i).dPosAdjustedThresholdValue = tempValue
                        CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(tempValue, _
                        CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & Format(i + 1, "0")), Label).Text), mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), False), _
                        CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" & Format(i + 1, "0")), Label).Text), mod_Convert_StringToDouble(frmActiveForm.tbo_FieldToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                    Next

                ' Same 8-character record layout as FSP051: the filtered measurement in the first
                ' four digits, the direct measurement in the next four, both scaled like the
                ' thresholds and stored on the comparator array.
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues_USI_Slave_1")
                    For i As Integer = 0 To 6
                        tempValue = Val("&H" & Mid(sDataToBeDecoded, i * 8 + 6, 4)) * 0.000335693359375 'Filter Values of all Comparator Modules are deconfigured.
                        CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), Label).Text = Format(tempValue, "0.00") & "V"
                        frmActiveForm.FriendClass_strctComparatorModule(i).dFilteredMeasuredValue = tempValue
                        'Calculate the color of the labels lbl_ComparatorModuleFilterValue(i), except for the 7th module.
                        If i < 6 Then 'Filter Values of Comparator Modules Numbers 1 through 6 are colored.
                            ' Modules 1 to 6 are green only between the adjusted positive and
                            ' negative threshold texts written by the FSP051 branch, so the result
                            ' depends on that branch having filled those labels.
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(tempValue, _
                            mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), Label).Text), mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), Label).Text), cColorLightCoral, cColorLightGreen)
                        Else ' Filter Value 7 is always red because of zero volts.
                            ' Module 7 has no decoded negative threshold label, so a fixed -11.0
                            ' replaces the lower limit while the upper limit still comes from its
                            ' positive threshold label.
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(i + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(tempValue, _
                            mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), Label).Text), -11.0, cColorLightCoral, cColorLightGreen)
                        End If

                        tempValue = Val("&H" & Mid(sDataToBeDecoded, i * 8 + 10, 4)) * 0.000335693359375 'Direct Values of all Comparator Modules are deconfigured.
                        CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), Label).Text = Format(tempValue, "0.00") & "V"
                        frmActiveForm.FriendClass_strctComparatorModule(i).dDirectMeasuredValue = tempValue
                        'Calculate the color of the labels lbl_ComparatorModuleDirectValue(i), except for the 7th module.
                        If i < 6 Then 'Direct Values of Comparator Modules Numbers 1 through 6 are colored.
                            ' Same rule as for the filtered value: coloring uses the FSP051
                            ' threshold texts of the same module.
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(tempValue, _
                            mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), Label).Text), mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(i + 1, "0")), Label).Text), cColorLightCoral, cColorLightGreen)
                        Else ' Direct Value 7 is always red because of zero volts.
                            ' As for the filtered value, module 7 uses -11.0 as the lower limit.
                            CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(i + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(tempValue, _
                            mod_Convert_StringToDouble(CType(frmActiveForm.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(i + 1, "0")), Label).Text), -11.0, cColorLightCoral, cColorLightGreen)
                        End If
                    Next

                ' Three temperatures of two hex digits each, at characters 8, 10 and 12, with no
                ' scaling. Example: "2D" is 45, shown as "45°C". Each value is stored on the form
                ' and colored against its stored limit pair.
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures_USI_Slave_1")
                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                    frmActiveForm.FriendClass_dEnvironmentTemperatureValue = tempValue
                    frmActiveForm.lbl_EnvirementTemperatureValue.Text = Format(tempValue, "00") & "°C"
                    frmActiveForm.lbl_EnvirementTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendClass_dMaxEnvironmentTemperatureValue, frmActiveForm.FriendClass_dMinEnvironmentTemperatureValue, cColorLightCoral, cColorLightGreen)

                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    frmActiveForm.FriendClass_dFPGATemperatureValue = tempValue
                    frmActiveForm.lbl_FPGATemperatureValue.Text = Format(tempValue, "00") & "°C"
                    frmActiveForm.lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendClass_dMaxFPGATemperatureValue, frmActiveForm.FriendClass_dMinFPGATemperatureValue, cColorLightCoral, cColorLightGreen)

                    tempValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))
                    frmActiveForm.FriendClass_dRegulatorTemperatureValue = tempValue
                    frmActiveForm.lbl_RegulatorTemperatureValue.Text = Format(tempValue, "00") & "°C"
                    frmActiveForm.lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(tempValue, frmActiveForm.FriendClass_dMaxRegulatorTemperatureValue, frmActiveForm.FriendClass_dMinRegulatorTemperatureValue, cColorLightCoral, cColorLightGreen)

                Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values_USI_Slave_1")
                    ' Four channels of four hex digits each, scaled like the comparator values.
                    ' The Double is assigned to Text directly, so it shows the default
                    ' number-to-text form without a unit or fixed decimals; for example "1000"
                    ' shows 1.375.
                    frmActiveForm.lbl_HS_Ch1_Value.Text = (Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375)
                    frmActiveForm.lbl_HS_Ch2_Value.Text = (Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375)
                    frmActiveForm.lbl_HS_Ch3_Value.Text = (Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375)
                    frmActiveForm.lbl_HS_Ch4_Value.Text = (Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375)

                Case mod_Convert_FSPStringIntoInteger("FSP069_Mux_Cx_ADC_CompVal_DorF_USI_Slave_1")
                    ' Each controller field is six hex digits; appending "00" puts the 24-bit
                    ' value into the upper bits of a 32-bit integer (for example "123456" becomes
                    ' &H12345600) before mod_Convert_IntegerToDouble32BitScale turns it into a
                    ' double.
                    frmActiveForm.MuxControlADC_ActVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.MuxControlADC_SetVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmActiveForm.MuxControlADC_ActVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmActiveForm.MuxControlADC_SetVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))
                    ' The refresh calls come after all four values are assigned, so each control
                    ' works with the values just written.
                    frmActiveForm.MuxControlADC_ActVal_C2.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_SetVal_C2.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_ActVal_C1.chk_ExpandControl_DoWork()
                    frmActiveForm.MuxControlADC_SetVal_C1.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values_USI_Slave_1")
                    frmActiveForm.SlopeLimiterControl_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
                    ' The three PI outputs are all assigned before the single refresh call on that
                    ' control.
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

                ' Same field layout and conversion as the controller 1 branch, written to the
                ' controller 2 controls.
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

                ' A single 6-digit field at character 6, widened and scaled like the other
                ' controller values, then the control is refreshed.
                Case mod_Convert_FSPStringIntoInteger("FSP099_PWM_SetValueIn_USI_Slave_1")
                    frmActiveForm.MuxControlSetPWM_Value.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmActiveForm.MuxControlSetPWM_Value.chk_ExpandControl_DoWork()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns the set threshold for interlock bit BitNr by pointing the interlock list control at
    ''' that bit and having it read its data, then taking its threshold property. The control's bit
    ''' index is left at the last BitNr used, so callers that rely on another index must set it
    ''' again.
    ''' </summary>
    Friend Function GetSetTresholdValue(ByVal frmActiveForm As frm_TS1MU1PortA_7_2, ByVal BitNr As Integer) As Double
        frmActiveForm.InterlocklistControl.piInterlockBitIndex = BitNr
        frmActiveForm.InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        Return frmActiveForm.InterlocklistControl.pdInterlockComparatorThresholdSetValue
    End Function

    ''' <summary>
    ''' Shifts Input by a tolerance given in millivolts, converted to volts. False adds it (upper
    ''' edge), True subtracts it (lower edge). Example: Input 2.50 with 50 mV gives 2.55 for False
    ''' and 2.45 for True; a tolerance of zero returns Input unchanged.
    ''' </summary>
    Friend Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        If SmallerBigger = False Then 'Return Maximum
            Return Input + (AccuracyInmV / 1000.0)
        Else
            Return Input + ((AccuracyInmV / 1000.0) * -1.0)
        End If
    End Function

End Module
End Namespace
