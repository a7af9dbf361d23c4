' Decodes one hex-text reply, chosen by its FSP number, into the controls and stored fields of an
' frm_MFU_SE_7_3 form, then refreshes the data-logger channels that belong to that form. The USI
' and module numbers serve only to look up the form. The FSP number selects one Case of a large
' Select. Most Cases cut fixed character positions out of the reply with Mid, parse them as hex,
' scale them and write the result to a control property, a form field or a shared global. After
' any Case, including empty or unmatched ones, a loop copies the form's latest stored values into
' the matching global data-logger slots. CalcRampTimeParameters turns raw ramp counts into times
' for the two slope-limiter Cases.
Namespace Power_Config_Advanced
Module mod_USIDecoder_MFU_SE_7_3

    ''' <summary>
    ''' Mid positions are 1-based, and in most Cases the payload fields start at character 6. The
    ''' method returns nothing; all results land on the form, its child controls or module-wide
    ''' globals. sDataToBeDecoded is passed ByVal, which is the VB.NET default, so the trimming done
    ''' in the external-RAM Case changes only the local copy and not the caller's string.
    ''' </summary>
    Friend Sub MFU_SE_USIDecoder_7_3(iUSINr As Integer, iModuleNr As Integer, iFSPNr As Integer, sDataToBeDecoded As String)

        ' Scratch string shared by two Cases: the real-time-clock Case copies the whole reply into
        ' it, and the external-RAM loop holds each 8-character chunk in it.
        Dim sDataFromZigBeeSplitted As String
        ' Holds a parsed status word despite its name: the 24-bit module status in the FSP001 Case
        ' and the 16-bit comparator control word in the FSP095 Case. It starts at 0 and is only
        ' meaningful inside the Case that filled it.
        Dim lFrameCounter As ULong = 0
        Dim bSetBit As Boolean
        ' Chosen once in the controller-status Case and then applied to every lock label, so all
        ' of them always show the same colour for one reply.
        Dim lFrameColor As Color


        'get form
        Dim frmModule As frm_MFU_SE_7_3
        ' The lookup result is assigned straight to the typed form variable. It can be Nothing,
        ' which the next test handles.
        frmModule = mod_Functions_FormSelect(iUSINr, iModuleNr)


        ' With no matching form, nothing is decoded and the data-logger refresh further down is
        ' skipped too, because it reads values from this form.
        If Not IsNothing(frmModule) Then

            'now refresh SOA value labels
            Select Case iFSPNr
                ' The descriptor FSP is matched but decodes nothing. Matching it still ends the
                ' Select, so only the data-logger refresh below runs.
                Case = mod_Convert_FSPStringIntoInteger("FSP000_ModulDescriptorStructure")

                Case = mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' Six hex digits at characters 6 to 11 are parsed as one 24-bit word. The bit
                    ' numbers checked below count across the whole word and not across a single
                    ' digit.
                    lFrameCounter = CULng("&H" & Mid(sDataToBeDecoded, 6, 6))
                    bSetBit = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 20)
                    If bSetBit = True Then
                        ' Bit 20 only changes the lock label's text here. Its background colour is
                        ' set separately by the controller-status Case.
                        frmModule.lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"
                    Else
                        frmModule.lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                    End If
                    bSetBit = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 21)
                    If bSetBit = True Then
                        ' Bit 21 selects remote or local mode. Remote shows the remote set-value
                        ' label and hides both local ones, and local does the reverse, so the two
                        ' kinds are never visible together.
                        frmModule.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightGreen
                        frmModule.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"
                        frmModule.lbl_LocalSetValue_1.Visible = False
                        frmModule.lbl_LocalSetValue_2.Visible = False
                        frmModule.lbl_RemoteSetValue.Visible = True
                    Else
                        frmModule.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightCoral
                        frmModule.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Local operation"
                        frmModule.lbl_LocalSetValue_1.Visible = True
                        frmModule.lbl_LocalSetValue_2.Visible = True
                        frmModule.lbl_RemoteSetValue.Visible = False
                    End If

                Case = mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                    ' Appending "00" shifts the 24-bit field up 8 bits, so its top bit becomes bit
                    ' 31 of the 32-bit pattern handed to the converter; for example "123456"
                    ' becomes &H12345600. Both actual values go to shared globals, not to the
                    ' form.
                    FriendGlobal_dSystemActualValueA = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                Case = mod_Convert_FSPStringIntoInteger("FSP021_ActualValue_B")
                    FriendGlobal_dSystemActualValueB = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))

                Case = mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A")
                    ' The four set values use the same 24-bit-to-32-bit widening as the actual
                    ' values and are shown with two decimals in their text boxes.
                    frmModule.tbo_ControllerSetValueA.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")), "0.00")
                Case = mod_Convert_FSPStringIntoInteger("FSP031_SetValue_B")
                    frmModule.tbo_ControllerSetValueB.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")), "0.00")
                Case = mod_Convert_FSPStringIntoInteger("FSP032_SetValue_C")
                    frmModule.tbo_ControllerSetValueC.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")), "0.00")
                Case = mod_Convert_FSPStringIntoInteger("FSP033_SetValue_D")
                    frmModule.tbo_ControllerSetValueD.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")), "0.00")


                Case = mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Eight 4-hex-digit fields sit back to back from character 6 to character 37.
                    ' Worked example: raw &H0800 = 2048 gives 2048 × 1.25 / 4096 = 0.625, and the
                    ' ±12 V rails multiply by 11 to get 6.875.
                    frmModule.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * (1.25 / 2 ^ 12) * 11 'Value * 1,25/2^12 * Faktor Widerstand*10 + 1 => 0... 5,5
                    ' The pad and digital rails have no factor of 11, so the same raw &H0800 would
                    ' store 0.625 here.
                    frmModule.FriendClass_dModulePowerPad1 = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * (1.25 / 2 ^ 12)
                    frmModule.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * (1.25 / 2 ^ 12) * 11 'Value * 1,25/2^12 * Faktor Widerstand*10 + 1 => 0... 5,5
                    frmModule.FriendClass_dModulePowerPad2 = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * (1.25 / 2 ^ 12)
                    frmModule.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * (1.25 / 2 ^ 12)
                    frmModule.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * (1.25 / 2 ^ 12)
                    frmModule.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * (1.25 / 2 ^ 12)
                    frmModule.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * (1.25 / 2 ^ 12)

                Case = mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    ' Three single-byte hex fields at characters 8, 10 and 12 are stored unscaled,
                    ' so each value lies between 0 and 255. Characters 6 and 7 are not read in
                    ' this Case.
                    frmModule.FriendClass_dEnvirementTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                    frmModule.FriendClass_dDCDCConverterTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    frmModule.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))


                Case = mod_Convert_FSPStringIntoInteger("FSP060_SlopeLimiter_C1")
                    ' Each threshold is 4 hex digits with "0000" appended, which shifts it up 16
                    ' bits into the top half of the 32-bit pattern. D is the leftmost field at
                    ' character 8 and A the rightmost at character 20; "7FFF" becomes &H7FFF0000.
                    frmModule.SlopeLimiterControl_C1.pdThreshold_D = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 8, 4) & "0000")))
                    frmModule.SlopeLimiterControl_C1.pdThreshold_C = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 4) & "0000")))
                    frmModule.SlopeLimiterControl_C1.pdThreshold_B = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 16, 4) & "0000")))
                    frmModule.SlopeLimiterControl_C1.pdThreshold_A = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 20, 4) & "0000")))


                    Dim iSlopeLimiterFlags As Integer = CInt(CULng("&H" & Mid(sDataToBeDecoded, 6, 4)))
                    ' The hex digit at character 7 carries two flags here: bit 2 selects expert
                    ' mode and bit 3 selects the scaling for ramp A. In expert mode the digit at
                    ' character 6 supplies the scaling flags for E, D, C and B in bits 3, 2, 1 and
                    ' 0.
                    frmModule.SlopeLimiterControl_C1.pbchk_ExpertMode = _
                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    ' Outside expert mode only one ramp time is decoded. B, C and D are zeroed
                    ' together with their units, and E is copied from A.
                    If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2) = False Then

                        frmModule.SlopeLimiterControl_C1.pdRampRiseTime_D = 0
                        frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
                        frmModule.SlopeLimiterControl_C1.pdRampRiseTime_C = 0
                        frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
                        frmModule.SlopeLimiterControl_C1.pdRampRiseTime_B = 0
                        frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0
                        ' Ramp A comes from the 6-hex-digit field at characters 48 to 53. With 6
                        ' digits the raw count is at most &HFFFFFF = 16777215, so CInt always fits
                        ' and the count is never negative.
                        frmModule.SlopeLimiterControl_C1.pdRampRiseTime_A = _
                            CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        ' E takes A's time here and A's unit a few lines further down, so both
                        ' ramps show identical values in this mode.
                        frmModule.SlopeLimiterControl_C1.pdRampRiseTime_E = frmModule.SlopeLimiterControl_C1.pdRampRiseTime_A
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) Then
                            ' Unit 1 is set exactly when the same flag made CalcRampTimeParameters
                            ' multiply by 1000, so each stored time always agrees with its unit.
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_A = 1
                        Else
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
                        End If

                        frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_E = frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_A

                    Else
                        ' In expert mode each ramp has its own 6-digit field: E at 24, D at 30, C
                        ' at 36, B at 42 and A at 48. The flags for E to B come from the digit at
                        ' character 6, bits 3 down to 0.
                        frmModule.SlopeLimiterControl_C1.pdRampRiseTime_E = _
                            CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 24, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3) Then
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_E = 1
                        Else
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_E = 0
                        End If

                        ' The extra leading zero in "&H0" does not change the parsed value, so D
                        ' is read exactly like the other ramp fields.
                        frmModule.SlopeLimiterControl_C1.pdRampRiseTime_D = _
                            CalcRampTimeParameters(CInt("&H0" & Mid(sDataToBeDecoded, 30, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2) Then
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_D = 1
                        Else
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
                        End If

                        frmModule.SlopeLimiterControl_C1.pdRampRiseTime_C = _
                            CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 36, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1) Then
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_C = 1
                        Else
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
                        End If

                        frmModule.SlopeLimiterControl_C1.pdRampRiseTime_B = _
                            CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 42, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0) = True Then
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_B = 1
                        Else
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0
                        End If


                        ' A is decoded from the same field with the same flag as in the non-expert
                        ' branch, so switching modes never changes how A is read.
                        frmModule.SlopeLimiterControl_C1.pdRampRiseTime_A = _
                            CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) = True Then
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_A = 1
                        Else
                            frmModule.SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
                        End If

                    End If


                    ' The output limits are read after either branch, from 24-bit fields at
                    ' characters 54 and 60, so a complete reply for this Case must reach character
                    ' 65.
                    frmModule.SlopeLimiterControl_C1.pdUoMaxValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")))
                    frmModule.SlopeLimiterControl_C1.pdUoMinValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")))


                Case = mod_Convert_FSPStringIntoInteger("FSP061_DifferenceCalculatorMultiplier")
                    ' The two multipliers are read in reverse order: control 1 takes the right
                    ' field at characters 14 to 17, and control 2 takes the left field at
                    ' characters 10 to 13.
                    frmModule.DifferenceMultiplierControl1.piMultiplierSelectedValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4))
                    frmModule.DifferenceMultiplierControl2.piMultiplierSelectedValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4))


                ' Even though it has no body, this Case still matches its FSP number, so no other
                ' Case runs and only the data-logger refresh follows.
                Case = mod_Convert_FSPStringIntoInteger("FSP063_MSP")
                    'here would be the MSP depacket.
                    'DO NOT INSERT NEW CODE HERE FOR THIS FSP, BECAUSE THIS CODE IS REDIRECTED WITHIN THE HIGH SPEED STREAM

                Case = mod_Convert_FSPStringIntoInteger("FSP064_USIxHS_Multiplexer")
                    ' A single hex digit with an "&H" prefix is assigned directly to an integer
                    ' property and relies on VB's implicit string-to-number conversion, which
                    ' reads the prefix as hex; "&HA" becomes 10. Each index is therefore between 0
                    ' and 15. Selectors 6 down to 1 read characters 6 to 11, so the
                    ' highest-numbered control takes the leftmost digit.
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl6.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 6, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl5.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 7, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 8, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 9, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl2.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 10, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl1.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 11, 1)

                    ' The ten USI-to-system selectors read characters 12 to 21 in the same
                    ' highest-first order.
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl10.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 12, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl09.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 13, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 14, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 15, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl06.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 16, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl05.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 17, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl04.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 18, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl03.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 19, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl02.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 20, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl01.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 21, 1)

                    ' The ten data-to-USI selectors read characters 22 to 31, again from control
                    ' 10 down to control 01.
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl10.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 22, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl09.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 23, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl08.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 24, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl07.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 25, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl06.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 26, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl05.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 27, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl04.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 28, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl03.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 29, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl02.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 30, 1)
                    frmModule.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl01.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 31, 1)

                Case = mod_Convert_FSPStringIntoInteger("FSP065_FrontLemoMultiplexer")
                    ' Only the digits at characters 7 and 9 are read. OUT2 takes the earlier digit
                    ' and OUT1 the later one, while characters 6 and 8 are skipped.
                    frmModule.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 7, 1)
                    frmModule.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 9, 1)


                Case = mod_Convert_FSPStringIntoInteger("FSP070_Controller_InputSourceSelectionMultiplexer")
                    ' The digit at character 7 holds four inversion flags, bits 0 to 3, for set
                    ' value 1, actual value 1, set value 2 and actual value 2. The selection
                    ' indexes at characters 8 to 11 run in the opposite order, from actual value 2
                    ' down to set value 1.
                    frmModule.MuxControlSetValue1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    frmModule.MuxControlActualValue1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    frmModule.MuxControlSetValue2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    frmModule.MuxControlActualValue2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)

                    frmModule.MuxControlActualValue2.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 8, 1)
                    frmModule.MuxControlSetValue2.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 9, 1)
                    frmModule.MuxControlActualValue1.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 10, 1)
                    frmModule.MuxControlSetValue1.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 11, 1)

                Case = mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue")
                    ' The live value is stored first and chk_ExpandControl_DoWork runs afterwards,
                    ' so it runs with the new value already in place. The same store-then-call
                    ' order is used for every live-view Case below.
                    frmModule.MuxControlSetValue1.pdValueToBeShownInLiveView = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.MuxControlSetValue1.chk_ExpandControl_DoWork()
                Case = mod_Convert_FSPStringIntoInteger("FSP072_Controller1_ActualValue")
                    frmModule.MuxControlActualValue1.pdValueToBeShownInLiveView = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.MuxControlActualValue1.chk_ExpandControl_DoWork()
                Case = mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits")
                    ' The maximum limit is the 24-bit field at character 6 and the minimum is the
                    ' one at character 12. The other limit, threshold and comparator Cases below
                    ' use the same pair layout.
                    frmModule.PiControllerControl1.pdUoMaxValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.PiControllerControl1.pdUoMinValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                Case = mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings")
                    ' Only bit 0 of the digit at character 7 is read, as the slow-I flag. The
                    ' digit at character 6 is not read in this Case.
                    frmModule.PiControllerControl1.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    Dim dValueI As Double: dValueI = 100000.0 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 2 ^ 20)
                    If dValueI < 0 Then dValueI = 0
                    frmModule.PiControllerControl1.pdIValue = dValueI
                    ' P2 at characters 16 to 23 and P1 at characters 24 to 31 go through CUInt, so
                    ' they are unsigned and never negative. &H00080000 = 524288 gives 524288 /
                    ' 2^20 = 0.5.
                    frmModule.PiControllerControl1.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / 2 ^ 20
                    frmModule.PiControllerControl1.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / 2 ^ 20
                Case = mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits")
                    frmModule.PiControllerControl1.pdIPartDisableComparatorOffThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.PiControllerControl1.pdIPartDisableComparatorOnThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                Case = mod_Convert_FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation")
                    frmModule.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                Case = mod_Convert_FSPStringIntoInteger("FSP077_Controller1_PI_Output")
                    frmModule.PiControllerControl1.pdPI_Out_P_Value = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.PiControllerControl1.pdPI_Out_I_Value = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmModule.PiControllerControl1.pdPI_Out_PI_Value = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmModule.PiControllerControl1.chk_ExpandControl_DoWork()
                Case = mod_Convert_FSPStringIntoInteger("FSP078_Controller1_P2_Part_ComparatorLimit")
                    frmModule.PiControllerControl1.pdP2PartComparatorOffThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.PiControllerControl1.pdP2PartComparatorOnThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                Case = mod_Convert_FSPStringIntoInteger("FSP079_SlopeLimiterValues_C1")
                    frmModule.SlopeLimiterControl_C1.pdValueToBeShownInLiveView = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.SlopeLimiterControl_C1.chk_ExpandControl_DoWork()


                Case = mod_Convert_FSPStringIntoInteger("FSP080_SlopeLimiter_C2")
                    ' Slope limiter C2 uses exactly the same field and flag layout as C1, so any
                    ' change to one Case has to be mirrored in the other.
                    frmModule.SlopeLimiterControl_C2.pdThreshold_D = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 8, 4) & "0000")))
                    frmModule.SlopeLimiterControl_C2.pdThreshold_C = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 4) & "0000")))
                    frmModule.SlopeLimiterControl_C2.pdThreshold_B = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 16, 4) & "0000")))
                    frmModule.SlopeLimiterControl_C2.pdThreshold_A = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 20, 4) & "0000")))

                    Dim iSlopeLimiterFlags As Integer = CInt(CULng("&H" & Mid(sDataToBeDecoded, 6, 4)))
                    frmModule.SlopeLimiterControl_C2.pbchk_ExpertMode = _
                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    ' The expert-mode split, the field positions and the unit handling match the
                    ' C1 Case step for step.
                    If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2) = False Then

                        frmModule.SlopeLimiterControl_C2.pdRampRiseTime_D = 0
                        frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_D = 0
                        frmModule.SlopeLimiterControl_C2.pdRampRiseTime_C = 0
                        frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_C = 0
                        frmModule.SlopeLimiterControl_C2.pdRampRiseTime_B = 0
                        frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_B = 0
                        frmModule.SlopeLimiterControl_C2.pdRampRiseTime_A = _
                            CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        frmModule.SlopeLimiterControl_C2.pdRampRiseTime_E = frmModule.SlopeLimiterControl_C2.pdRampRiseTime_A
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) Then
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_A = 1
                        Else
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_A = 0
                        End If

                        frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_E = frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_A

                    Else
                        frmModule.SlopeLimiterControl_C2.pdRampRiseTime_E = _
                            CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 24, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3) Then
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_E = 1
                        Else
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_E = 0
                        End If

                        frmModule.SlopeLimiterControl_C2.pdRampRiseTime_D = _
                            CalcRampTimeParameters(CInt("&H0" & Mid(sDataToBeDecoded, 30, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2) Then
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_D = 1
                        Else
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_D = 0
                        End If

                        frmModule.SlopeLimiterControl_C2.pdRampRiseTime_C = _
                            CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 36, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1) Then
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_C = 1
                        Else
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_C = 0
                        End If

                        frmModule.SlopeLimiterControl_C2.pdRampRiseTime_B = _
                            CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 42, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0) = True Then
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_B = 1
                        Else
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_B = 0
                        End If


                        frmModule.SlopeLimiterControl_C2.pdRampRiseTime_A = _
                            CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) = True Then
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_A = 1
                        Else
                            frmModule.SlopeLimiterControl_C2.piRiseTimeUnit_A = 0
                        End If

                    End If


                    ' The output limits again sit at characters 54 and 60 and are written whatever
                    ' the expert mode.
                    frmModule.SlopeLimiterControl_C2.pdUoMaxValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")))
                    frmModule.SlopeLimiterControl_C2.pdUoMinValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")))

                Case = mod_Convert_FSPStringIntoInteger("FSP081_Controller2_SetValue")
                    frmModule.MuxControlSetValue2.pdValueToBeShownInLiveView = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.MuxControlSetValue2.chk_ExpandControl_DoWork()
                Case = mod_Convert_FSPStringIntoInteger("FSP082_Controller2_ActualValue")
                    frmModule.MuxControlActualValue2.pdValueToBeShownInLiveView = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.MuxControlActualValue2.chk_ExpandControl_DoWork()
                Case = mod_Convert_FSPStringIntoInteger("FSP083_Controller2_Limits")
                    frmModule.PiControllerControl2.pdUoMaxValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.PiControllerControl2.pdUoMinValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                Case = mod_Convert_FSPStringIntoInteger("FSP084_Controller2_PI_Settings")
                    frmModule.PiControllerControl2.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    ' Each Case body is its own block scope, so dValueI can be declared again here
                    ' without clashing with controller 1's variable. The fixed-point decoding and
                    ' the clamp to 0 are the same as for controller 1.
                    Dim dValueI As Double: dValueI = 100000.0 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 2 ^ 20)
                    If dValueI < 0 Then dValueI = 0
                    frmModule.PiControllerControl2.pdIValue = dValueI
                    frmModule.PiControllerControl2.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / 2 ^ 20
                    frmModule.PiControllerControl2.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / 2 ^ 20
                Case = mod_Convert_FSPStringIntoInteger("FSP085_Controller2_I_Part_ComparatorLimits")
                    frmModule.PiControllerControl2.pdIPartDisableComparatorOffThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.PiControllerControl2.pdIPartDisableComparatorOnThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case = mod_Convert_FSPStringIntoInteger("FSP086_Controller2_SetValueDeviation")
                    frmModule.DifferenceMultiplierControl2.pdValueToBeShownInLiveView = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.DifferenceMultiplierControl2.chk_ExpandControl_DoWork()
                Case = mod_Convert_FSPStringIntoInteger("FSP087_Controller2_PI_Output")
                    frmModule.PiControllerControl2.pdPI_Out_P_Value = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.PiControllerControl2.pdPI_Out_I_Value = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmModule.PiControllerControl2.pdPI_Out_PI_Value = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmModule.PiControllerControl2.chk_ExpandControl_DoWork()
                Case = mod_Convert_FSPStringIntoInteger("FSP088_Controller2_P2_Part_ComparatorLimit")
                    frmModule.PiControllerControl2.pdP2PartComparatorOffThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.PiControllerControl2.pdP2PartComparatorOnThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                Case = mod_Convert_FSPStringIntoInteger("FSP089_SlopeLimiterValues_C2")
                    frmModule.SlopeLimiterControl_C2.pdValueToBeShownInLiveView = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.SlopeLimiterControl_C2.chk_ExpandControl_DoWork()



                Case = mod_Convert_FSPStringIntoInteger("FSP090_AdderSourceSelectionMultiplexer")
                    ' The adder reads two inversion flags from bits 0 and 1 of the digit at
                    ' character 7, and two selection indexes from characters 8 and 9, summand 1
                    ' first.
                    frmModule.muxc_Adder1Summand1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    frmModule.muxc_Adder1Summand2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    frmModule.muxc_Adder1Summand1.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 8, 1)
                    frmModule.muxc_Adder1Summand2.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 9, 1)
                Case = mod_Convert_FSPStringIntoInteger("FSP091_AdderLimits")
                    frmModule.mmc_Adder.pdUoMaxValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.mmc_Adder.pdUoMinValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                Case = mod_Convert_FSPStringIntoInteger("FSP092_AdderSumOut")
                    ' The adder sum keeps its live value on the control, and the data-logger
                    ' channel "AdderSumOut" reads it from there.
                    frmModule.mmc_Adder.pdValueToBeShownInLiveView = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.mmc_Adder.chk_ExpandControl_DoWork()

                Case = mod_Convert_FSPStringIntoInteger("FSP095_ComparatorControl")
                    ' Four hex digits give a 16-bit control word, and each checked bit goes to one
                    ' control's flag. Bits 2, 4, 6 and 9, and 13 to 15, are not read. The word
                    ' reuses lFrameCounter.
                    lFrameCounter = CULng("&H" & Mid(sDataToBeDecoded, 6, 4))
                    frmModule.PiControllerControl2.pbStaticValueOutActive = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 12)
                    frmModule.PiControllerControl1.pbStaticValueOutActive = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 11)
                    frmModule.ERLControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 10)
                    frmModule.PiControllerControl2.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 8)
                    frmModule.PiControllerControl2.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 7)
                    frmModule.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 5)
                    frmModule.V5V6ComparatorControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 3)
                    frmModule.PiControllerControl1.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 1)
                    frmModule.PiControllerControl1.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lFrameCounter, 0)

                Case = mod_Convert_FSPStringIntoInteger("FSP097_SelValue2CompP2Comp")
                    ' Controller 2 takes its comparator input selection from the digit at
                    ' character 6 and controller 1 from character 7, each a value from 0 to 15.
                    frmModule.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = "&H" & Mid(sDataToBeDecoded, 6, 1)
                    frmModule.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = "&H" & Mid(sDataToBeDecoded, 7, 1)

                Case = mod_Convert_FSPStringIntoInteger("FSP100_V5_ComparatorLimits")
                    ' The off threshold is at character 6 and the on threshold at character 12,
                    ' both widened from 24 to 32 bits before conversion.
                    frmModule.V5V6ComparatorControl.pdComparatorOffThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.V5V6ComparatorControl.pdComparatorOnThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                Case = mod_Convert_FSPStringIntoInteger("FSP101_Degauss_ComparatorLimit")
                    frmModule.DegaussTreshholdComparatorControl.pdComparatorOffThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.DegaussTreshholdComparatorControl.pdComparatorOnThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                Case = mod_Convert_FSPStringIntoInteger("FSP102_PWM_FDrive_ComparatorLimits")
                    ' The FSP102 and FSP103 Cases split by controller: FSP102 writes controller
                    ' 1's static-output comparator and FSP103 writes controller 2's.
                    frmModule.PiControllerControl1.pdStaticValueOutComparatorOffThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.PiControllerControl1.pdStaticValueOutComparatorOnThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                Case = mod_Convert_FSPStringIntoInteger("FSP103_PWM_FDrive2_ComparatorLimits")
                    frmModule.PiControllerControl2.pdStaticValueOutComparatorOffThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.PiControllerControl2.pdStaticValueOutComparatorOnThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                Case = mod_Convert_FSPStringIntoInteger("FSP105_IGBT_AlternateSetValue")
                    ' A single 24-bit value at character 6 becomes the static-value control's
                    ' external value, with no live-view call afterwards.
                    frmModule.UStaticValueControl.pdExternalValue = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))

                Case = mod_Convert_FSPStringIntoInteger("FSP106_EnergyRecoverLimitation_CurrentDriveValue")
                    frmModule.ERLControl.pdComparatorOffThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmModule.ERLControl.pdComparatorOnThreshold = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))


                Case = mod_Convert_FSPStringIntoInteger("FSP110_DACxSourceSelectionMultiplexer")
                    ' The DAC inversion flags in bits 0 to 3 of the digit at character 7, and the
                    ' indexes at characters 8 to 11, both run from DAC4 down to DAC1.
                    frmModule.MuxControlDAC4.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    frmModule.MuxControlDAC3.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    frmModule.MuxControlDAC2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    frmModule.MuxControlDAC1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)
                    frmModule.MuxControlDAC4.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 8, 1)
                    frmModule.MuxControlDAC3.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 9, 1)
                    frmModule.MuxControlDAC2.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 10, 1)
                    frmModule.MuxControlDAC1.piMuxSelectedIndex = "&H" & Mid(sDataToBeDecoded, 11, 1)
                Case = mod_Convert_FSPStringIntoInteger("FSP111_DACGain_Offset")
                    ' Four gain/offset pairs follow one another from character 6, channel 4 first,
                    ' each field 6 hex digits. The gain is unsigned with 22 fraction bits, so
                    ' &H400000 = 4194304 shows 1.0000 and &H200000 shows 0.5000. The offset uses
                    ' the 24-bit widening and conversion. ToString uses the current culture's
                    ' decimal separator.
                    frmModule.tbo_DACGain_4.Text = (Val("&H" & Mid(sDataToBeDecoded, 6, 6)) / 2 ^ 22).ToString("0.0000")
                    frmModule.tbo_DACOffset_4.Text = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))).ToString("0.0000")
                    frmModule.tbo_DACGain_3.Text = (Val("&H" & Mid(sDataToBeDecoded, 18, 6)) / 2 ^ 22).ToString("0.0000")
                    frmModule.tbo_DACOffset_3.Text = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))).ToString("0.0000")
                    frmModule.tbo_DACGain_2.Text = (Val("&H" & Mid(sDataToBeDecoded, 30, 6)) / 2 ^ 22).ToString("0.0000")
                    frmModule.tbo_DACOffset_2.Text = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))).ToString("0.0000")
                    frmModule.tbo_DACGain_1.Text = (Val("&H" & Mid(sDataToBeDecoded, 42, 6)) / 2 ^ 22).ToString("0.0000")
                    frmModule.tbo_DACOffset_1.Text = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00"))).ToString("0.0000")

                Case = mod_Convert_FSPStringIntoInteger("FSP117_intScopeTriggerReadOut")
                    ' The whole reply, header included, is passed unchanged and the scope control
                    ' parses it itself. The two other scope Cases below work the same way.
                    frmModule.UserControl_MFUintScope.intScope_Decode_FSP117_Reply(sDataToBeDecoded)

                Case = mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits")
                    ' The status bits are shown only while the controller-configuration tab is
                    ' selected. On any other tab the inner Select matches nothing and the reply is
                    ' dropped.
                    Select Case frmModule.TabControl.SelectedTab.Name
                        Case frmModule.TabControllerConfiguration.Name
                            ' Bit 3 of the digit at character 10 chooses LimeGreen when set and
                            ' light coral when clear, and that one colour is applied to every lock
                            ' label listed below.
                            lFrameColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 10, 1)), 3), Color.LimeGreen, ProjectWideConstants.cColorLightCoral)
                            frmModule.lbl_ControllerLock01.BackColor = lFrameColor
                            frmModule.lbl_ControllerLock02.BackColor = lFrameColor
                            frmModule.lbl_ControllerLock03.BackColor = lFrameColor
                            frmModule.lbl_ControllerLock04.BackColor = lFrameColor
                            frmModule.lbl_ControllerLock05.BackColor = lFrameColor
                            frmModule.lbl_ControllerLock07.BackColor = lFrameColor
                            frmModule.lbl_ControllerLock08.BackColor = lFrameColor
                            frmModule.lbl_ControllerLock09.BackColor = lFrameColor
                            frmModule.lbl_ControllerLock10.BackColor = lFrameColor
                            frmModule.lbl_ControllerLock11.BackColor = lFrameColor
                            frmModule.lbl_ControllerConfiguration_ControllerLock.BackColor = lFrameColor
                            ' Bit 3 of the digit at character 8 drives the degauss comparator.
                            ' When set, it gives frame code 1, a green output label and the
                            ' left-active switch image; when clear, frame code 2, coral and the
                            ' right-active image.
                            bSetBit = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 8, 1)), 3)
                            If bSetBit = True Then
                                frmModule.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 1
                                frmModule.lbl_DegaussingComparatorOutput.BackColor = Color.LimeGreen
                                frmModule.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_LeftActive_29x25
                            Else
                                frmModule.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 2
                                frmModule.lbl_DegaussingComparatorOutput.BackColor = ProjectWideConstants.cColorLightCoral
                                frmModule.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_RightActive_29x25
                            End If
                            ' Bit 1 of the digit at character 9 sets the V5/V6 comparator frame
                            ' code: 1 when set, 2 when clear.
                            bSetBit = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 9, 1)), 1)
                            If bSetBit = True Then
                                frmModule.V5V6ComparatorControl.piControlFrameColorForLiveView = 1
                            Else
                                frmModule.V5V6ComparatorControl.piControlFrameColorForLiveView = 2
                            End If

                            ' Bit 2 of the digit at character 10 drives both slope-limiter frames
                            ' together, so they always show the same state.
                            bSetBit = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 10, 1)), 2)
                            If bSetBit = True Then
                                frmModule.SlopeLimiterControl_C1.piControlFrameColorForLiveView = 1
                                frmModule.SlopeLimiterControl_C2.piControlFrameColorForLiveView = 1
                            Else
                                frmModule.SlopeLimiterControl_C1.piControlFrameColorForLiveView = 2
                                frmModule.SlopeLimiterControl_C2.piControlFrameColorForLiveView = 2
                            End If

                    End Select

                Case = mod_Convert_FSPStringIntoInteger("FSP230_SW_intScopeHeaderReadOut")
                    frmModule.UserControl_MFUintScope.intScope_Decode_FSP230_Reply(sDataToBeDecoded)

                Case = mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS")
                    'here would be the MDS depacket.
                    'DO NOT INSERT NEW CODE HERE FOR THIS FSP, BECAUSE THIS CODE IS REDIRECTED WITHIN THE HIGH SPEED STREAM

                Case = mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream")
                    ' The high-speed stream reply is forwarded whole to the event module, which is
                    ' where the sub-packets mentioned in the empty Cases are handled.
                    mod_Events_ForwardReadFSPData(sDataToBeDecoded)

                Case = mod_Convert_FSPStringIntoInteger("FSP240_SW_RealTimeClock")
                    Dim sDay As Integer
                    Dim sMonth As Integer
                    Dim sYear As Integer
                    Dim sHour As Integer
                    Dim sMinute As Integer
                    Dim sSecond As Integer

                    ' The clock fields are decimal, not hex, because Val is called without "&H".
                    ' They are two-digit fields at characters 8 to 19: day, month, two-digit year,
                    ' hour, minute and second. Characters 6 and 7 are not read.
                    sDataFromZigBeeSplitted = sDataToBeDecoded
                    sDay = CInt(Val(Mid$(sDataFromZigBeeSplitted, 8, 2)))
                    sMonth = CInt(Val(Mid$(sDataFromZigBeeSplitted, 10, 2)))
                    ' The two-digit year is added to 2000, so its digits cover the years 2000 to
                    ' 2099.
                    sYear = CInt(2000 + Val(Mid$(sDataFromZigBeeSplitted, 12, 2)))
                    sHour = CInt(Val(Mid$(sDataFromZigBeeSplitted, 14, 2)))
                    sMinute = CInt(Val(Mid$(sDataFromZigBeeSplitted, 16, 2)))
                    sSecond = CInt(Val(Mid$(sDataFromZigBeeSplitted, 18, 2)))

                    ' The DateTime constructor throws ArgumentOutOfRangeException for an
                    ' impossible field such as month 0 or hour 24. There is no handler here, so
                    ' that exception reaches the caller and the remaining clock steps do not run.
                    frmModule.FriendClass_dateMFURealtimeClock = New DateTime(sYear, sMonth, sDay, sHour, sMinute, sSecond)
                    ' The data-logger form is notified only after the clock value is stored.
                    ' Nothing is passed as the sender, with empty event arguments.
                    mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Nothing, EventArgs.Empty)
                    ' The clock is shown as time first, then day.month.year without leading zeros
                    ' on day and month.
                    frmModule.MFULocalTime.Text = Format(frmModule.FriendClass_dateMFURealtimeClock, "HH:mm:ss d.M.yyyy")


                Case = mod_Convert_FSPStringIntoInteger("FSP245_SW_intScopeDataStreamReadOut")
                    frmModule.UserControl_MFUintScope.intScope_Decode_FSP245_Reply(sDataToBeDecoded)

                Case = mod_Convert_FSPStringIntoInteger("FSP248_SW_ReadExtRAMData")
                    'read data from external memory and write into global array
                    sDataToBeDecoded = Mid$(sDataToBeDecoded, 6, Len(sDataToBeDecoded) - 6)

                    ' Each pass takes eight hex digits off the front. A remainder shorter than
                    ' eight characters is left unread, so 20 remaining characters yield two words
                    ' and four characters are ignored.
                    Do While Len(sDataToBeDecoded) >= 8
                        sDataFromZigBeeSplitted = Left(sDataToBeDecoded, 8)
                        sDataToBeDecoded = Mid$(sDataToBeDecoded, 9, Len(sDataToBeDecoded) - 8)
                        ' Each word is parsed as a 32-bit pattern and converted, then stored at
                        ' the shared counter's index. The counter is incremented but never reset
                        ' in this method, so consecutive read replies append to the array instead
                        ' of overwriting it.
                        FriendGlobal_dMFUExtMemoryDataReadArray(FriendGlobal_lMFUExtMemoryDataReadCounter) = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataFromZigBeeSplitted, 1, 8))))
                        FriendGlobal_lMFUExtMemoryDataReadCounter = FriendGlobal_lMFUExtMemoryDataReadCounter + 1
                    Loop

                ' An FSP number that matches no Case is ignored, but the data-logger refresh still
                ' runs for the form.
                Case Else
            End Select
            'now go for the data logger

            For iCounter As Integer = 1 To 20
                ' A slot belongs to this form when it is in use and the form's Name contains the
                ' slot's stored string. This is a substring test, so one stored string can match
                ' several form names. And evaluates both operands, unlike AndAlso.
                If FriendGlobal_strctDataLogger(iCounter).bDLChannelInUse = True And frmModule.Name.Contains(FriendGlobal_strctDataLogger(iCounter).sDLChannelInUseByThisForm) Then
                    ' Channel names are compared exactly, including trailing spaces such as the
                    ' one in "ActualValue B ", so they have to match character for character.
                    Select Case FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName
                        Case = "+1,2V supply"
                            ' Values come from form fields last written by earlier replies, so a
                            ' slot logs the latest decoded value even when this reply carried a
                            ' different FSP.
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dModuleDigitalPowerPos1_2V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case = "+2,5V supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dModuleDigitalPowerPos2_5V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case = "+3,3V supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dModuleDigitalPowerPos3_3V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case = "+5,0V supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dModuleDigitalPowerPos5_0V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case = "+12,0V supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dModuleAnalogPowerPos12_0V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case = "-12,0V supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dModuleAnalogPowerNeg12_0V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case = "PAD1 supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dModulePowerPad1
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case = "PAD2 supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dModulePowerPad2
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"

                        ' Temperatures use the "00" format, so they are logged as whole degrees
                        ' with at least two digits.
                        Case = "Temperature environment"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dEnvirementTemperatureValue
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "00"
                        Case = "Temperature DCDC conv."
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dDCDCConverterTemperatureValue
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "00"
                        Case = "Temperature regulator"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.FriendClass_dRegulatorTemperatureValue
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "00"

                        Case = "ActualValue A"
                            ' The two actual-value channels read properties of the remote-control
                            ' user control and are formatted with four decimals.
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.UserControl_MFURemoteControl.pdPSUActualValueA
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "ActualValue B "
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.UserControl_MFURemoteControl.pdPSUActualValueB
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"

                        Case = "Controller1 SetValue"
                            ' Controller 1's channels copy the live-view and PI-output values that
                            ' its set-value, actual-value, deviation and PI-output Cases stored on
                            ' the controls.
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.MuxControlSetValue1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "Controller1 ActualValue "
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.MuxControlActualValue1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "Controller1 SetValueDeviation"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "Controller1 P_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.PiControllerControl1.pdPI_Out_P_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "Controller1 I_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.PiControllerControl1.pdPI_Out_I_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "Controller1 PI_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.PiControllerControl1.pdPI_Out_PI_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"

                        Case = "Controller2 SetValue"
                            ' Controller 2's channels mirror controller 1's, reading the second
                            ' set of controls.
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.MuxControlSetValue2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "Controller2 ActualValue"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.MuxControlActualValue2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "Controller2 SetValueDeviation"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "Controller2 P_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.PiControllerControl2.pdPI_Out_P_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "Controller2 I_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.PiControllerControl2.pdPI_Out_I_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "Controller2 PI_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.PiControllerControl2.pdPI_Out_PI_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case = "AdderSumOut"
                            ' The adder channel reads the live value stored by the adder-sum Case.
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = frmModule.mmc_Adder.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                    End Select
                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Converts a raw ramp count into a time that is inversely proportional to it: 100000000 /
    ''' Value × 2.09808349609375E-05. Value = 1000 gives 100000 × 2.09808349609375E-05 =
    ''' 2.09808349609375, or 2098.08349609375 with Scaling. The largest 6-digit count, 16777215,
    ''' gives about 0.000125. The callers set the matching unit to 1 exactly when Scaling is true.
    ''' </summary>
    Private _
    Function CalcRampTimeParameters(Value As Integer, Scaling As Boolean) As Double


        Dim dTempValue As Double
        dTempValue = 0
        ' A zero count returns 0 without dividing, so a cleared field shows a zero time instead of
        ' failing on a division by zero.
        If Value <> 0 Then
            dTempValue = 100000000 / Value * 2.09808349609375E-05

            ' Scaling multiplies by exactly 1000 and applies only to a non-zero count, so a zero
            ' count still returns 0.
            If Scaling = True Then dTempValue = dTempValue * 1000

        End If
        Return dTempValue
    End Function


End Module
End Namespace
