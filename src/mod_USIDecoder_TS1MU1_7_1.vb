' Decodes hex-coded service replies from a TS1MU1 module reached through a USI slave and shows the
' results on the matching frm_TS1MU1PortA_7_1 form. The single entry Sub finds the form from the
' USI and module numbers, then branches on the FSP number. Each branch cuts fixed character
' windows out of the reply string with Mid and turns hex words into volts, degrees, bit flags or
' serial numbers. Labels are then coloured against limits held on the form. Two helper functions
' supply comparator set thresholds from the form's interlock list control and turn a set value
' plus a millivolt tolerance into band limits. FSP 051 writes label text that FSP 052 reads back,
' so an FSP 051 reply has to be decoded first for FSP 052 colours to be meaningful.
Imports Power_Config_Advanced.ProjectConstants
Imports Power_Config_Advanced.ProjectWideConstants
Imports System.Math
Imports Power_Config_Advanced.Declarations


Namespace Power_Config_Advanced
''' <summary>
''' The module holds no state of its own. Everything decoded goes into controls and Friend fields of
''' the selected form, and later replies and other code read it back from there.
''' </summary>
Module mod_USIDecoder_TS1MU1_7_1

    ''' <summary>
    ''' iFSPNr is compared with the integer that mod_Convert_FSPStringIntoInteger returns for each
    ''' named service, so an FSP number that matches no Case leaves the form untouched.
    ''' sDataToBeDecoded is read with 1-based Mid offsets, and no branch here reads its first five
    ''' characters. Mid returns fewer characters, or an empty string, when a window runs past the
    ''' end of a short reply; it does not fail.
    ''' </summary>
    Friend Sub TS1MU1USIDecoder_7_1(iUSINr As Integer, iModuleNr As Integer, iFSPNr As Integer, sDataToBeDecoded As String)

        ' Every branch except FSP 011 writes only into this form's controls and Friend fields.
        Dim DecodedFormPort As frm_TS1MU1PortA_7_1

        ' mod_Functions_FormSelect resolves the form belonging to this USI/module pair. When it
        ' yields Nothing, the check below skips the whole Sub.
        DecodedFormPort = mod_Functions_FormSelect(iUSINr, iModuleNr)

        ' dTempDataValue is reused for every reading; each Case overwrites it before use.
        Dim dTempDataValue As Double
        ' Holds the FSP 001 status register. It is UInt64 so that the 40-bit value from a 10 hex
        ' digit window fits.
        Dim uiStatusRegisterValue As UInt64
        ' Used only by FSP 051, to hold the positive set-threshold label while it is filled.
        Dim lblSetPosThreshold As Label

        ' When no form is found, the reply is dropped and no error is raised.
        If IsNothing(DecodedFormPort) = False Then
            ' Each Case expression calls mod_Convert_FSPStringIntoInteger at run time, so the
            ' service names must match exactly what that converter expects. If two names map to
            ' the same integer, only the first of those Cases runs.
            Select Case iFSPNr

                'Fill up content as decoding is defined

                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus_USI_Slave_1")

                    ''''''''' Begin FSP 001 Analysis '''''''''
                    uiStatusRegisterValue = CULng("&H" + Mid(sDataToBeDecoded, 6, 10))
                    ' The register comes from the 10 hex digits starting at character 6, so it
                    ' holds bits 39 to 0, and every bit number tested below is in that range. It
                    ' is also stored on the form as a decimal string: for example, window
                    ' "0000200000" gives "2097152", which has only bit 21 set.
                    DecodedFormPort.FriendClass_sFSP001_ModuleStatus = CStr(uiStatusRegisterValue)

                    'Bit 63 till 32 tested with corresponding bit mask
                    'if equal then show with good color code the corresponding word in a specific label                
                    If mod_Functions_CheckIfSpecificBitIsSet(uiStatusRegisterValue, 37) = True Then
                        ' Bit 37 feeds the label named lbl_Tripline1 with the wording Tripline 3,
                        ' and bit 36 feeds lbl_Tripline0 as Tripline 2, so the label suffix is not
                        ' the tripline number.
                        DecodedFormPort.lbl_Tripline1.BackColor = cColorLightGreen
                        DecodedFormPort.lbl_Tripline1.Text = "Tripline 3 OK"
                    Else
                        DecodedFormPort.lbl_Tripline1.BackColor = cColorLightCoral
                        DecodedFormPort.lbl_Tripline1.Text = "Tripline 3 KO"
                    End If

                    ' Each test rewrites both BackColor and Text in both branches, so a label
                    ' never keeps wording from an earlier reply. A set bit gives green with the OK
                    ' wording; a clear bit gives coral with KO.
                    If mod_Functions_CheckIfSpecificBitIsSet(uiStatusRegisterValue, 36) = True Then
                        DecodedFormPort.lbl_Tripline0.BackColor = cColorLightGreen
                        DecodedFormPort.lbl_Tripline0.Text = "Tripline 2 OK"
                    Else
                        DecodedFormPort.lbl_Tripline0.BackColor = cColorLightCoral
                        DecodedFormPort.lbl_Tripline0.Text = "Tripline 2 KO"
                    End If

                    ' Bits 35 and 34 drive the two memory tripline labels, in that order.
                    If mod_Functions_CheckIfSpecificBitIsSet(uiStatusRegisterValue, 35) = True Then
                        DecodedFormPort.lbl_TriplineMem1.BackColor = cColorLightGreen
                        DecodedFormPort.lbl_TriplineMem1.Text = "Tripline Mem 1 OK"
                    Else
                        DecodedFormPort.lbl_TriplineMem1.BackColor = cColorLightCoral
                        DecodedFormPort.lbl_TriplineMem1.Text = "Tripline Mem 1 KO"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(uiStatusRegisterValue, 34) = True Then
                        DecodedFormPort.lbl_TriplineMem0.BackColor = cColorLightGreen
                        DecodedFormPort.lbl_TriplineMem0.Text = "Tripline Mem 0 OK"
                    Else
                        DecodedFormPort.lbl_TriplineMem0.BackColor = cColorLightCoral
                        DecodedFormPort.lbl_TriplineMem0.Text = "Tripline Mem 0 KO"
                    End If


                    'Bit 31 till 0 tested with corresponding bit mask
                    'if equal then show with good color code the corresponding word in a specific label                
                    If mod_Functions_CheckIfSpecificBitIsSet(uiStatusRegisterValue, 24) = True Then
                        ' With the example register above, where only bit 21 is set, this label
                        ' turns coral and shows KO.
                        DecodedFormPort.lbl_USI_Tripline.BackColor = cColorLightGreen
                        DecodedFormPort.lbl_USI_Tripline.Text = "Ext USI Tripline OK"
                    Else
                        DecodedFormPort.lbl_USI_Tripline.BackColor = cColorLightCoral
                        DecodedFormPort.lbl_USI_Tripline.Text = "Ext USI Tripline KO"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(uiStatusRegisterValue, 21) = True Then
                        ' Bit 21 is the only test that would be true for the example window
                        ' "0000200000".
                        DecodedFormPort.lbl_ControllerEnabled.BackColor = cColorLightGreen
                        DecodedFormPort.lbl_ControllerEnabled.Text = "Controller Enabled"
                    Else
                        DecodedFormPort.lbl_ControllerEnabled.BackColor = cColorLightCoral
                        DecodedFormPort.lbl_ControllerEnabled.Text = "Controller Disabled"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(uiStatusRegisterValue, 8) = True Then
                        ' Bits 8 and 7 choose the high-speed wording for slaves 3 and 1. A clear
                        ' bit still names the slave, without HS, and colours it coral.
                        DecodedFormPort.lbl_USI_Slave3_is_HS.BackColor = cColorLightGreen
                        DecodedFormPort.lbl_USI_Slave3_is_HS.Text = "USI Slave 3 HS"
                    Else
                        DecodedFormPort.lbl_USI_Slave3_is_HS.BackColor = cColorLightCoral
                        DecodedFormPort.lbl_USI_Slave3_is_HS.Text = "USI Slave 3"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(uiStatusRegisterValue, 7) = True Then
                        DecodedFormPort.lbl_USI_Slave1_is_HS.BackColor = cColorLightGreen
                        DecodedFormPort.lbl_USI_Slave1_is_HS.Text = "USI Slave 1 HS"
                    Else
                        DecodedFormPort.lbl_USI_Slave1_is_HS.BackColor = cColorLightCoral
                        DecodedFormPort.lbl_USI_Slave1_is_HS.Text = "USI Slave 1"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(uiStatusRegisterValue, 5) = True Then
                        ' A set bit 5 means green "No Interlock"; a clear bit shows "Interlock/s"
                        ' in coral.
                        DecodedFormPort.lbl_noInterlock.BackColor = cColorLightGreen
                        DecodedFormPort.lbl_noInterlock.Text = "No Interlock"
                    Else
                        DecodedFormPort.lbl_noInterlock.BackColor = cColorLightCoral
                        DecodedFormPort.lbl_noInterlock.Text = "Interlock/s"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(uiStatusRegisterValue, 1) = True Then
                        ' Apart from what the nibble extraction below reads, no bit other than 37,
                        ' 36, 35, 34, 24, 21, 8, 7, 5 and 1 is inspected by this branch.
                        DecodedFormPort.lbl_ParamCheckSumOK.BackColor = cColorLightGreen
                        DecodedFormPort.lbl_ParamCheckSumOK.Text = "Param ChekSum OK"
                    Else
                        DecodedFormPort.lbl_ParamCheckSumOK.BackColor = cColorLightCoral
                        DecodedFormPort.lbl_ParamCheckSumOK.Text = "Param ChekSum KO"
                    End If

                    ' The extracted nibble selects one of sixteen states. Values 5 and 7 are light
                    ' green, the transitional values 3, 4 and 8 are light yellow, and every other
                    ' value is light coral. These colours come from Drawing.Color directly rather
                    ' than from the cColor constants used for the bit labels.
                    Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(uiStatusRegisterValue, 16)

                        ' Case 0 shows "No Status Readable" with a capital R, while Case Else
                        ' shows a lower-case r, which is the only on-screen difference between the
                        ' two.
                        Case 0  '0HEX   No valid state readable
                            DecodedFormPort.lbl_ModuleStatus.Text = "No Status Readable"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightCoral

                        Case 1  '1HEX   Waiting for Parameters
                            DecodedFormPort.lbl_ModuleStatus.Text = "Waiting for Parameters"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightCoral

                        Case 2  '2HEX   Unit is Switched Off
                            DecodedFormPort.lbl_ModuleStatus.Text = "Unit is Switched Off"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightCoral

                        Case 3  '3HEX   Charging Capacitor Bank
                            DecodedFormPort.lbl_ModuleStatus.Text = "Charging Capacitor Bank"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightYellow

                        Case 4  '4HEX   Switching Unit On
                            DecodedFormPort.lbl_ModuleStatus.Text = "Switching Unit On"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightYellow

                        Case 5  '5HEX   Unit is On
                            DecodedFormPort.lbl_ModuleStatus.Text = "Unit is On"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightGreen

                        Case 6  '6HEX   Controller Locked
                            DecodedFormPort.lbl_ModuleStatus.Text = "Controller Locked"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightCoral

                        Case 7  '7HEX   Controller Enabled
                            DecodedFormPort.lbl_ModuleStatus.Text = "Controller Enabled"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightGreen

                        Case 8  '8HEX   Switching Unit Off
                            DecodedFormPort.lbl_ModuleStatus.Text = "Switching Unit Off"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightYellow

                        Case 9  '9HEX   Controller disabled by software
                            DecodedFormPort.lbl_ModuleStatus.Text = "Contr. disab. by Software"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightCoral

                        Case 10 'AHEX   Controller disabled by Hardware Trigger
                            DecodedFormPort.lbl_ModuleStatus.Text = "Controller disab. Externally"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightCoral

                        Case 11 'BHEX   Resetting Interlocks
                            DecodedFormPort.lbl_ModuleStatus.Text = "Resetting Interlocks"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightCoral

                        Case 14 'EHEX   Power On Reset
                            DecodedFormPort.lbl_ModuleStatus.Text = "Power On Reset"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightCoral

                        Case 15 'FHEX   Undefined Status Info
                            DecodedFormPort.lbl_ModuleStatus.Text = "Undefined Status Info"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightCoral

                        ' Any value not listed lands here; for a 4-bit nibble that means 12 or 13.
                        Case Else
                            'No further definition for indexes 12 and 13 available
                            DecodedFormPort.lbl_ModuleStatus.Text = "No Status readable"
                            DecodedFormPort.lbl_ModuleStatus.BackColor = Drawing.Color.LightCoral
                    End Select

                    ''''''''' End FSP 001 Analysis '''''''''

                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks_USI_Slave_1")
                    ''''''''' Begin FSP 004 Analysis '''''''''

                    'Used to distribute the messages to the content labels

                    For siLoopCounter As Integer = 0 To 31

                        ' For each of the 32 interlock bits, bit n of the 8 hex digits from
                        ' character 6 sets entry n's not-memorized flag, and bit n of the next 8
                        ' digits, from character 14, sets its not-pending flag. Both words are
                        ' parsed again on every pass with the same result each time. Example: a
                        ' first word of "00000005" sets bInterlockNotMemorized True for entries 0
                        ' and 2 only.
                        DecodedFormPort.FriendClass_strctInterlockData(siLoopCounter).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" + Mid(sDataToBeDecoded, 6, 8)), siLoopCounter)
                        DecodedFormPort.FriendClass_strctInterlockData(siLoopCounter).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" + Mid(sDataToBeDecoded, 14, 8)), siLoopCounter)

                    Next
                    ''''''''' End FSP 004 Analysis '''''''''

                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable_USI_Slave_1")
                    ''''''''' Begin FSP 005 Analysis '''''''''

                    'Used to distribute the messages to the content labels

                    For siLoopCounter As Integer = 0 To 31

                        ' Uses the same layout as FSP 004 but with a single word: bit n of the 8
                        ' hex digits at character 6 becomes entry n's
                        ' bInterlockArmedByHWJumperActualValue.
                        DecodedFormPort.FriendClass_strctInterlockData(siLoopCounter).bInterlockArmedByHWJumperActualValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" + Mid(sDataToBeDecoded, 6, 8)), siLoopCounter)

                    Next
                    ''''''''' End FSP 005 Analysis ''''''''

                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber_USI_Slave_1")
                    ''''''''' Begin FSP 009 Analysis '''''''''

                    DecodedFormPort.lbl_ExtesnionModuleSN_X28.Text = Mid(sDataToBeDecoded, 10, 8)
                    ' Serial numbers sit in 12-character slots starting at character 10, each 8
                    ' characters long. The 4 characters between slots, such as 18 to 21, are never
                    ' read. The reply order is X28, X25, comparator 7 down to comparator 1, then
                    ' the TS1MU1 itself. Serials are copied as text, so the checks below are plain
                    ' string comparisons.
                    DecodedFormPort.lbl_ExtesnionModuleSN_X25.Text = Mid(sDataToBeDecoded, 22, 8)
                    DecodedFormPort.lbl_ComparatorModuleSN7.Text = Mid(sDataToBeDecoded, 34, 8)
                    DecodedFormPort.lbl_ComparatorModuleSN6.Text = Mid(sDataToBeDecoded, 46, 8)
                    DecodedFormPort.lbl_ComparatorModuleSN5.Text = Mid(sDataToBeDecoded, 58, 8)
                    DecodedFormPort.lbl_ComparatorModuleSN4.Text = Mid(sDataToBeDecoded, 70, 8)
                    DecodedFormPort.lbl_ComparatorModuleSN3.Text = Mid(sDataToBeDecoded, 82, 8)
                    DecodedFormPort.lbl_ComparatorModuleSN2.Text = Mid(sDataToBeDecoded, 94, 8)
                    DecodedFormPort.lbl_ComparatorModuleSN1.Text = Mid(sDataToBeDecoded, 106, 8)
                    ' This last slot spans characters 118 to 125. A shorter reply leaves the label
                    ' partial or empty because Mid truncates.
                    DecodedFormPort.lbl_TS1MU1_SN.Text = Mid(sDataToBeDecoded, 118, 8)

                    ' The seven comparator serials are checked by building control names from
                    ' index+1, giving names 1 to 7. Controls(name) searches only the direct
                    ' children of TabEnvironmentData and returns Nothing for a missing key, so the
                    ' text access after the DirectCast would then throw.
                    For siLoopCounter As Integer = 0 To 6
                        ' A match gives green and a mismatch gives coral. An empty expected box
                        ' matches only an empty label.
                        If DirectCast(DecodedFormPort.TabEnvironmentData.Controls("tbo_ExpectedComparatorModuleSN" + Format(siLoopCounter + 1, "0")), TextBox).Text = DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" + Format(siLoopCounter + 1, "0")), Label).Text Then
                            DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" + Format(siLoopCounter + 1, "0")), Label).BackColor = cColorLightGreen
                        Else
                            DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" + Format(siLoopCounter + 1, "0")), Label).BackColor = cColorLightCoral
                        End If

                    Next

                    ' The two extension modules and the main unit are compared through direct
                    ' field access instead of name lookup, each against its own tbo_Expected
                    ' textbox.
                    If DecodedFormPort.lbl_ExtesnionModuleSN_X28.Text = DecodedFormPort.tbo_ExpectedExtensionModuleSN_X28.Text Then
                        DecodedFormPort.lbl_ExtesnionModuleSN_X28.BackColor = cColorLightGreen
                    Else
                        DecodedFormPort.lbl_ExtesnionModuleSN_X28.BackColor = cColorLightCoral
                    End If

                    If DecodedFormPort.lbl_ExtesnionModuleSN_X25.Text = DecodedFormPort.tbo_ExpectedExtensionModuleSN_X25.Text Then
                        DecodedFormPort.lbl_ExtesnionModuleSN_X25.BackColor = cColorLightGreen
                    Else
                        DecodedFormPort.lbl_ExtesnionModuleSN_X25.BackColor = cColorLightCoral
                    End If

                    ' The TS1MU1 serial is checked last; like the others, it compares only the 8
                    ' characters taken from the reply.
                    If DecodedFormPort.lbl_TS1MU1_SN.Text = DecodedFormPort.tbo_ExpectedTS1MU1_SN.Text Then
                        DecodedFormPort.lbl_TS1MU1_SN.BackColor = cColorLightGreen
                    Else
                        DecodedFormPort.lbl_TS1MU1_SN.BackColor = cColorLightCoral
                    End If


                    ''''''''' End FSP 009 Analysis '''''''''

                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n_USI_Slave_1")
                    ''''''''' Begin FSP 011 Analysis '''''''''

                    ShowMessage.ShowMessage.ShowMsg(Mid(sDataToBeDecoded, 6, 8), "")

                    ''''''''' End FSP 011 Analysis ''''''''


                    ''''''''' Begin FSP 050'''''''''

                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring_USI_Slave_1")
                    '"&h0"   "000 0003 0000 0000 00c3  0001  e310  FF18  0000		D100  0000  0000  0701 0000  0088 0000  0000"
                    '"1D0F0003 0000 0000 00C3,0001 E310 FF18 0000 D100,0000 0000 0701 0000 0088 0000 0000 A98C" 1FA4
                    '"1D0F0003 0000 0000 00C3,0001 E310	FF18	0000	2031,0000 0000 0000	0000 0000 0000 8F7B 223C

                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 6, 4)) * 0.000305175781250
                    ' FSP 050 reads eight supply readings of 4 hex digits each, back to back from
                    ' character 6 to character 37. Raw count times 0.00030517578125, which equals
                    ' 10/32768, gives volts: for example, "2000" = 8192 gives 2.50 V. The label
                    ' shows two decimals followed by V.
                    DecodedFormPort.lbl_ModuleAnalogPowerPos2_75V.Text = Format(dTempDataValue, "0.00") + "V"
                    ' mod_Functions_CheckValueSetColor receives the form's Max field and then its
                    ' Min field, followed by coral and green as the two colours.
                    DecodedFormPort.lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendClass_dMaxModuleAnalogPowerPos2_75V, DecodedFormPort.FriendClass_dMinModuleAnalogPowerPos2_75V, cColorLightCoral, cColorLightGreen)

                    ' The 12 V rails are multiplied by a further 1.524, so "2000" here gives 2.5 ×
                    ' 1.524 = 3.81 V. The -12 V rail uses the same positive factors as the +12 V
                    ' rails.
                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 10, 4)) * 0.000305175781250 * 1.524
                    DecodedFormPort.lbl_ModuleAnalogPowerNeg12_0V.Text = Format(dTempDataValue, "0.00") + "V"
                    DecodedFormPort.lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendClass_dMaxModuleAnalogPowerNeg12_0V, DecodedFormPort.FriendClass_dMinModuleAnalogPowerNeg12_0V, cColorLightCoral, cColorLightGreen)

                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 14, 4)) * 0.000305175781250 * 1.524
                    DecodedFormPort.lbl_ModuleAnalogPowerPos12_0V.Text = Format(dTempDataValue, "0.00") + "V"
                    DecodedFormPort.lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendClass_dMaxModuleAnalogPowerPos12_0V, DecodedFormPort.FriendClass_dMinModuleAnalogPowerPos12_0V, cColorLightCoral, cColorLightGreen)

                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 18, 4)) * 0.000305175781250 * 1.524
                    DecodedFormPort.lbl_ModuleDigitalPowerPos12_0V.Text = Format(dTempDataValue, "0.00") + "V"
                    ' This rail takes its limits from FriendGlobal_ fields, while its neighbours
                    ' use FriendClass_ fields.
                    DecodedFormPort.lbl_ModuleDigitalPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendGlobal_dMaxModuleDigitalPowerPos12_0V, DecodedFormPort.FriendGlobal_dMinModuleDigitalPowerPos12_0V, cColorLightCoral, cColorLightGreen)

                    ' The 5.0, 3.3, 2.5 and 1.2 V rails use the base scale without the 1.524
                    ' factor. For example, a raw count of 10813 gives about 3.30 V.
                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 22, 4)) * 0.000305175781250
                    DecodedFormPort.lbl_ModuleDigitalPowerPos5_0V.Text = Format(dTempDataValue, "0.00") + "V"
                    DecodedFormPort.lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendClass_dMaxModuleDigitalPowerPos5_0V, DecodedFormPort.FriendClass_dMinModuleDigitalPowerPos5_0V, cColorLightCoral, cColorLightGreen)

                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 26, 4)) * 0.000305175781250
                    DecodedFormPort.lbl_ModuleDigitalPowerPos3_3V.Text = Format(dTempDataValue, "0.00") + "V"
                    DecodedFormPort.lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendClass_dMaxModuleDigitalPowerPos3_3V, DecodedFormPort.FriendClass_dMinModuleDigitalPowerPos3_3V, cColorLightCoral, cColorLightGreen)

                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 30, 4)) * 0.000305175781250
                    DecodedFormPort.lbl_ModuleDigitalPowerPos2_5V.Text = Format(dTempDataValue, "0.00") + "V"
                    DecodedFormPort.lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendClass_dMaxModuleDigitalPowerPos2_5V, DecodedFormPort.FriendClass_dMinModuleDigitalPowerPos2_5V, cColorLightCoral, cColorLightGreen)

                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 34, 4)) * 0.000305175781250
                    DecodedFormPort.lbl_ModuleDigitalPowerPos1_2V.Text = Format(dTempDataValue, "0.00") + "V"
                    ' This last reading ends at character 37; nothing after it is used by FSP 050.
                    DecodedFormPort.lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendClass_dMaxModuleDigitalPowerPos1_2V, DecodedFormPort.FriendClass_dMinModuleDigitalPowerPos1_2V, cColorLightCoral, cColorLightGreen)

                    ''''''''' Begin FSP 051'''''''''                
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues_USI_Slave_1")

                    'Get set-threshold values

                    For siLoopCounter As Integer = 0 To 12
                        ' The first loop maps interlock bit indexes 0 to 12 onto set-threshold
                        ' labels. An even n fills positive label n/2+1 (1 to 7); an odd n fills
                        ' negative label (n-1)/2+1 (1 to 6). For example, n=5 fills negative label
                        ' 3 and n=12 fills positive label 7. This loop must run before the second
                        ' one, which reads these labels back as the centre of each tolerance band.
                        Select Case siLoopCounter
                            'All even values are positive thresholds
                            Case 0, 2, 4, 6, 8, 10, 12
                                ' n/2 is a Double, but for even n it is exact, so the CInt
                                ' conversion gives the intended index.
                                lblSetPosThreshold = DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" + Format(CInt(siLoopCounter / 2) + 1, "0")), Label)
                                ' The value comes from the interlock list control, not from the
                                ' reply, and is written with the format "0.00V".
                                lblSetPosThreshold.Text = Format(GetSetTresholdValue(DecodedFormPort, siLoopCounter), "0.00V")
                                mod_Convert_StringToDouble(lblSetPosThreshold.Text)
                            Case 1, 3, 5, 7, 9, 11
                                'All odd values are negative bit indexes and thresholds
                                DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" + Format(CInt((siLoopCounter - 1) / 2) + 1, "0")), Label).Text = Format(GetSetTresholdValue(DecodedFormPort, siLoopCounter), "0.00V")

                        End Select
                    Next siLoopCounter

                    ' Each comparator occupies 8 characters starting at character 6 + 8×i: the
                    ' first 4 digits are the measured negative threshold and the next 4 the
                    ' positive threshold. Comparator 7 (i = 6) has no negative threshold, so
                    ' characters 54 to 57 are skipped and only its positive threshold at character
                    ' 58 is read.
                    For siLoopCounter As Integer = 0 To 6
                        If siLoopCounter < 6 Then
                            ' The scale 0.000335693359375 equals 11/32768, so "2000" = 8192 gives
                            ' 2.75 V.
                            dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, siLoopCounter * 8 + 6, 4)) * 0.000335693359375
                            DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text = Format(dTempDataValue, "0.00") + "V"
                            ' The unrounded value goes into the comparator structure, while the
                            ' label shows only two decimals.
                            DecodedFormPort.FriendClass_strctComparatorModule(siLoopCounter).dNegAdjustedThresholdValue = dTempDataValue
                            ' The colour check parses back the set-threshold text written by the
                            ' first loop and widens it by the millivolt tolerance in
                            ' tbo_FieldToleranceBand. CalcToleranceBandOfAccuracy with False gives
                            ' the upper limit, passed as max, and with True the lower limit,
                            ' passed as min. Example: set 2.00 V with tolerance 50 gives a band of
                            ' 1.95 to 2.05 V, so a measured 2.75 V turns coral.
                            DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" + Format(siLoopCounter + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text), mod_Convert_StringToDouble(DecodedFormPort.tbo_FieldToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleSetNegThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text), mod_Convert_StringToDouble(DecodedFormPort.tbo_FieldToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)

                        End If

                        dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, siLoopCounter * 8 + 10, 4)) * 0.000335693359375
                        DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text = Format(dTempDataValue, "0.00") + "V"
                        ' Stored beside the negative value in the same structure entry; for
                        ' comparator 7 only this positive value is filled.
                        DecodedFormPort.FriendClass_strctComparatorModule(siLoopCounter).dPosAdjustedThresholdValue = dTempDataValue
                        ' Checked the same way, against the positive set label of the same
                        ' comparator.
                        DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + Format(siLoopCounter + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text), mod_Convert_StringToDouble(DecodedFormPort.tbo_FieldToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleSetPosThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text), mod_Convert_StringToDouble(DecodedFormPort.tbo_FieldToleranceBand.Text), True), cColorLightCoral, cColorLightGreen)
                    Next siLoopCounter

                    ''''''''' End FSP 051'''''''''  

                    ''''''''' Begin FSP 052'''''''''                
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues_USI_Slave_1")
                    'Filtered measured values are valid values and are not adjusted

                    For siLoopCounter As Integer = 0 To 6
                        ' FSP 052 uses the same 8-character slot per comparator as FSP 051: the
                        ' filtered value is in the first 4 digits and the direct value in the next
                        ' 4, both scaled by 11/32768.
                        dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, siLoopCounter * 8 + 6, 4)) * 0.000335693359375
                        DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" + Format(siLoopCounter + 1, "0")), Label).Text = Format(dTempDataValue, "0.00") + "V"
                        DecodedFormPort.FriendClass_strctComparatorModule(siLoopCounter).dFilteredMeasuredValue = dTempDataValue
                        ' The limits are the positive and negative threshold labels last written
                        ' by an FSP 051 reply, parsed back from their text. Comparator 7 (i = 6)
                        ' has no negative threshold label, so -11 V is passed as its lower limit
                        ' and only its positive threshold bounds the value.
                        If siLoopCounter < 6 Then
                            DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" + Format(siLoopCounter + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, mod_Convert_StringToDouble(DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text), mod_Convert_StringToDouble(DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text), cColorLightCoral, cColorLightGreen)

                        Else
                            'For bit indexes 7 & 8
                            DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" + Format(siLoopCounter + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, mod_Convert_StringToDouble(DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text), CDbl(-11), cColorLightCoral, cColorLightGreen)

                        End If

                        ' The direct reading from the second half of the slot is stored and
                        ' coloured exactly like the filtered reading.
                        dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, siLoopCounter * 8 + 10, 4)) * 0.000335693359375
                        DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" + Format(siLoopCounter + 1, "0")), Label).Text = Format(dTempDataValue, "0.00") + "V"
                        DecodedFormPort.FriendClass_strctComparatorModule(siLoopCounter).dDirectMeasuredValue = dTempDataValue
                        If siLoopCounter < 6 Then
                            DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" + Format(siLoopCounter + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, mod_Convert_StringToDouble(DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text), mod_Convert_StringToDouble(DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text), cColorLightCoral, cColorLightGreen)

                        Else
                            'For bit indexes 7 & 8
                            DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" + Format(siLoopCounter + 1, "0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, mod_Convert_StringToDouble(DirectCast(DecodedFormPort.TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" + Format(siLoopCounter + 1, "0")), Label).Text), CDbl(-11), cColorLightCoral, cColorLightGreen)

                        End If

                    Next siLoopCounter

                    ''''''''' End FSP 052'''''''''  

                    ''''''''' Begin FSP 053'''''''''                    
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures_USI_Slave_1")

                    'Temperature values are not scaled and are in data word in hex coded and must be read before the full hit of the data vector is used.

                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 8, 2))
                    ' FSP 053 temperatures are one byte each, at characters 8, 10 and 12, and
                    ' characters 6 and 7 are skipped. Values are not scaled: "2A" = 42 gives
                    ' "42°C". The "00" format pads single digits, so 7 shows as "07°C". Each value
                    ' is stored on the form before it is coloured.
                    DecodedFormPort.FriendClass_dEnvironmentTemperatureValue = dTempDataValue
                    DecodedFormPort.lbl_EnvirementTemperatureValue.Text = Format(dTempDataValue, "00") + "°C"
                    DecodedFormPort.lbl_EnvirementTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendClass_dMaxEnvironmentTemperatureValue, DecodedFormPort.FriendClass_dMinEnvironmentTemperatureValue, cColorLightCoral, cColorLightGreen)

                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 10, 2))
                    ' The FPGA temperature comes from the byte at character 10 and follows the
                    ' same store, show and colour steps.
                    DecodedFormPort.FriendClass_dFPGATemperatureValue = dTempDataValue
                    DecodedFormPort.lbl_FPGATemperatureValue.Text = Format(dTempDataValue, "00") + "°C"
                    DecodedFormPort.lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendClass_dMaxFPGATemperatureValue, DecodedFormPort.FriendClass_dMinFPGATemperatureValue, cColorLightCoral, cColorLightGreen)

                    dTempDataValue = Val("&H" + Mid(sDataToBeDecoded, 12, 2))
                    ' The regulator temperature comes from the byte at character 12; bytes beyond
                    ' character 13 are not read.
                    DecodedFormPort.FriendClass_dRegulatorTemperatureValue = dTempDataValue
                    DecodedFormPort.lbl_RegulatorTemperatureValue.Text = Format(dTempDataValue, "00") + "°C"
                    DecodedFormPort.lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dTempDataValue, DecodedFormPort.FriendClass_dMaxRegulatorTemperatureValue, DecodedFormPort.FriendClass_dMinRegulatorTemperatureValue, cColorLightCoral, cColorLightGreen)


                    ''''''''' End FSP 053'''''''''

                    ''''''''' Begin FSP 054'''''''''                   
                Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values_USI_Slave_1")

                    'High speed ADC values are directly displayed in V and have according to PI an accuracy over temp of 0.5%
                    DecodedFormPort.lbl_HS_Ch1_Value.Text = Val("&H" + Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                    ' FSP 054 reads four channels of 4 hex digits each from character 6, scaled by
                    ' 11/32768. The Double is assigned to Text without Format, so these labels
                    ' show the full unrounded value and no unit: for example, 8192 shows as
                    ' "2.75".
                    DecodedFormPort.lbl_HS_Ch2_Value.Text = Val("&H" + Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                    DecodedFormPort.lbl_HS_Ch3_Value.Text = Val("&H" + Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                    DecodedFormPort.lbl_HS_Ch4_Value.Text = Val("&H" + Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375


                    ''''''''' End FSP 054 Analysis '''''''''

                    ''''''''' Begin FSP 069 Analysis '''''''''
                Case mod_Convert_FSPStringIntoInteger("FSP069_Mux_Cx_ADC_CompVal_DorF_USI_Slave_1") 'Muxcontrol

                    ' FSP 069 reads four 24-bit values of 6 hex digits each, at characters 6, 12,
                    ' 18 and 24, in the order C2 actual, C2 set, C1 actual, C1 set. Appending "00"
                    ' shifts each value left by 8 bits into a 32-bit pattern: for example,
                    ' "123456" becomes &H12345600, so the top bit of the 24-bit field lands in bit
                    ' 31 before mod_Convert_IntegerToDouble32BitScale converts it.
                    DecodedFormPort.MuxControlADC_ActVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 6, 6) + "00"))
                    DecodedFormPort.MuxControlADC_SetVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 12, 6) + "00"))
                    DecodedFormPort.MuxControlADC_ActVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 18, 6) + "00"))
                    DecodedFormPort.MuxControlADC_SetVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 24, 6) + "00"))

                    ' Each control's chk_ExpandControl_DoWork runs only after all four values have
                    ' been assigned, so every refresh sees its new value.
                    DecodedFormPort.MuxControlADC_ActVal_C2.chk_ExpandControl_DoWork()
                    DecodedFormPort.MuxControlADC_SetVal_C2.chk_ExpandControl_DoWork()
                    DecodedFormPort.MuxControlADC_ActVal_C1.chk_ExpandControl_DoWork()
                    DecodedFormPort.MuxControlADC_SetVal_C1.chk_ExpandControl_DoWork()

                    ''''''''' End FSP 069 Analysis '''''''''

                    'No service available in compairing mode for MUX on TS1MU1

                    ''''''''' Begin FSP 079 Analysis '''''''''
                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values_USI_Slave_1")

                    ' '0. = NumberForDecimalDecoding        6xbyte    
                    DecodedFormPort.SlopeLimiterControl_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 6, 6) + "00"))
                    DecodedFormPort.SlopeLimiterControl_C1.chk_ExpandControl_DoWork()

                    '1. = DataStructure        4*6xbyte    

                    DecodedFormPort.PiController1Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 12, 6) + "00"))
                    DecodedFormPort.PiController1Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 18, 6) + "00"))
                    DecodedFormPort.PiController1Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 24, 6) + "00"))
                    ' The PI control is refreshed once, after all three of its outputs have been
                    ' written.
                    DecodedFormPort.PiController1Control.chk_ExpandControl_DoWork()


                    '2. = NumberForDecimalDecoding         6xbyte    
                    DecodedFormPort.DifferenceMultiplierController1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 30, 6) + "00"))
                    DecodedFormPort.DifferenceMultiplierController1.chk_ExpandControl_DoWork()

                    '3. = NumberForDecimalDecoding         6xbyte    
                    DecodedFormPort.MuxControl_ActVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 36, 6) + "00"))
                    ' The mux actual value for controller 1 comes from characters 36 to 41.
                    DecodedFormPort.MuxControl_ActVal_C1.chk_ExpandControl_DoWork()
                    '4. = NumberForDecimalDecoding         6xbyte    
                    DecodedFormPort.MuxControl_SetVal_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 42, 6) + "00"))
                    ' The last field ends at character 47.
                    DecodedFormPort.MuxControl_SetVal_C1.chk_ExpandControl_DoWork()

                    ''''''''' End FSP 079 Analysis '''''''''

                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values_USI_Slave_1")

                    DecodedFormPort.SlopeLimiterControl_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 6, 6) + "00"))
                    ' FSP 089 matches FSP 079 field for field at the same offsets, but for
                    ' controller 2's controls.
                    DecodedFormPort.SlopeLimiterControl_C2.chk_ExpandControl_DoWork()

                    '1. = DataStructure        4*6xbyte    

                    DecodedFormPort.PiController2Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 12, 6) + "00"))
                    DecodedFormPort.PiController2Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 18, 6) + "00"))
                    DecodedFormPort.PiController2Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 24, 6) + "00"))
                    ' As for controller 1, the PI refresh follows the three output assignments.
                    DecodedFormPort.PiController2Control.chk_ExpandControl_DoWork()


                    '2. = NumberForDecimalDecoding         6xbyte    
                    DecodedFormPort.DifferenceMultiplierController2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 30, 6) + "00"))
                    DecodedFormPort.DifferenceMultiplierController2.chk_ExpandControl_DoWork()

                    '3. = NumberForDecimalDecoding         6xbyte    
                    DecodedFormPort.MuxControl_ActVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 36, 6) + "00"))
                    DecodedFormPort.MuxControl_ActVal_C2.chk_ExpandControl_DoWork()

                    '4. = NumberForDecimalDecoding         6xbyte    
                    DecodedFormPort.MuxControl_SetVal_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 42, 6) + "00"))
                    ' The last field, characters 42 to 47, fills the controller 2 mux set value.
                    DecodedFormPort.MuxControl_SetVal_C2.chk_ExpandControl_DoWork()


                    ''''''''' End FSP 089 Analysis '''''''''
                Case mod_Convert_FSPStringIntoInteger("FSP099_PWM_SetValueIn_USI_Slave_1")
                    ' FSP 099 carries a single 6-digit value at character 6, widened and converted
                    ' like the controller fields.
                    DecodedFormPort.MuxControlSetPWM_Value.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid(sDataToBeDecoded, 6, 6) + "00"))
                    DecodedFormPort.MuxControlSetPWM_Value.chk_ExpandControl_DoWork()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Fetches the set threshold for one interlock bit from the form's interlock list control. The
    ''' control is stateful: the bit index has to be assigned before
    ''' ReadInterlockDataFromInterlockList is called, and the result is then read from a property,
    ''' so these three steps cannot be reordered. Afterwards the control stays on BitNr, for example
    ''' 12 after the FSP 051 loop.
    ''' </summary>
    Friend Function GetSetTresholdValue(ByVal frmActiveForm As frm_TS1MU1PortA_7_1, BitNr As Integer) As Double

        frmActiveForm.InterlocklistControl.piInterlockBitIndex = BitNr
        ' Reads the entry selected by piInterlockBitIndex, so it has to follow the assignment
        ' above.
        frmActiveForm.InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

        GetSetTresholdValue = frmActiveForm.InterlocklistControl.pdInterlockComparatorThresholdSetValue

    End Function

    ''' <summary>
    ''' Shifts a set value by a tolerance given in millivolts: SmallerBigger False adds it to give
    ''' the upper limit, and True subtracts it to give the lower limit. Example: Input 2.00 with
    ''' AccuracyInmV 50 gives 2.05 or 1.95. A zero tolerance returns Input for both, and a negative
    ''' one swaps the two limits.
    ''' </summary>
    Friend Function CalcToleranceBandOfAccuracy(Input As Double, AccuracyInmV As Double, SmallerBigger As Boolean) As Double

        If SmallerBigger = False Then
            ' Dividing by 1000 converts millivolts to volts before the tolerance is added.
            CalcToleranceBandOfAccuracy = Input + (AccuracyInmV / 1000)
        Else
            CalcToleranceBandOfAccuracy = Input + (AccuracyInmV / 1000 * -1)
        End If

    End Function


End Module
End Namespace
