' Decodes hexadecimal reply strings coming back from one module and spreads the values over the
' matching form, its user controls and a few project globals, without sending anything back.
' MFUUSIDecoder_7_1 first looks up the form for the USI and module numbers. It then picks one
' branch by the FSP number and slices fixed character positions out of the reply with Mid, turning
' them into bit flags, raw counts or scaled values. After that branch, or when no branch matches,
' it copies values already stored on the form into each active data-logger channel owned by that
' form, so the logger sees the latest decoded numbers. CalcRampTimeParameters turns a raw ramp
' count into a rise time for the slope-limiter branch.
Namespace Power_Config_Advanced
''' <summary>
''' The module keeps no fields of its own, so every value the decoder changes lives on the form, its
''' controls or project-wide globals.
''' </summary>
Module mod_USIDecoder_MFU_7_1

#Region "*********** General Information ***********"


#End Region
#Region "*********** General Constants and Enumerations  ***********"


#End Region
#Region "*********** General Variables and Types ***********"


#End Region
#Region "*********** General Functions and Subs ***********"
    ''' <summary>
    ''' sDataToBeDecoded is the full reply text. iUSINr and iModuleNr only select the form, and
    ''' iFSPNr only selects the branch. Every offset below is a 1-based Mid position into the reply,
    ''' and no branch reads characters 1 to 5, so payload fields start at position 6 or later. A
    ''' reply shorter than a branch expects makes Mid return a short or empty string, and that
    ''' string then goes into Val, CInt or CULng.
    ''' </summary>
    Friend Sub MFUUSIDecoder_7_1(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        ' This routine will decode only data that is coming back from a module and forwards the data to all objects
        ' but does not generate any reply or send command back to the module

        'Declarations
        Dim form As frm_MFU_7_1
        ' Index into the data-logger channel table, which the loop at the end walks from entry 1
        ' to 20.
        Dim lDecodingCounter As Integer
        Dim sSpecificDataOnly As String

        ' Holds the parsed FSP001 status field so that both bit tests in that branch read the same
        ' value.
        Dim lDecoder_MuxControlStatus1 As New UInt64

        ' FormSelect gives the form instance for this USI and module. When it gives Nothing, the
        ' whole routine is skipped, including the data-logger update.
        form = FormSelect(iUSINr, iModuleNr)


        If Not IsNothing(form) Then

            Dim iSelect As Integer = iFSPNr
            ' Each Case calls FSPStringIntoInteger on its name and compares the result with
            ' iFSPNr. The first equal case runs and the later ones are not evaluated. An FSP
            ' number with no matching case changes nothing here but still reaches the data-logger
            ' loop below.
            Select Case iSelect

#Region "Module"
                ' Accepted with an empty body, so this reply only leads to the data-logger refresh
                ' at the end.
                Case FSPStringIntoInteger("FSP000_ModulDescriptorStructure")

#End Region

#Region "Controller Control"
                ' The status reply updates lock text and the remote/local indication; the lock
                ' label's color is set separately by FSP121.
                Case FSPStringIntoInteger("FSP001_ModuleStatus")

                    'if i read the status i want to have actual data, not the anything else
                    lDecoder_MuxControlStatus1 = CULng("&H" & Mid(sDataToBeDecoded, 6, 6))

                    ' Six hex digits from position 6 give a 24-bit value. Bit 20 picks the lock
                    ' text and bit 21 below picks remote or local display, using the bit numbering
                    ' of CheckIfSpecificBitIsSet.
                    If CheckIfSpecificBitIsSet(lDecoder_MuxControlStatus1, 20) = True Then
                        form.lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"
                    Else
                        form.lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                    End If

                    ' In remote mode only the remote set-value label is visible. In local mode
                    ' both local labels are shown and the remote one is hidden, so after each
                    ' status reply exactly one of the two groups is visible.
                    If CheckIfSpecificBitIsSet(lDecoder_MuxControlStatus1, 21) = True Then
                        'bit is set
                        form.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightGreen
                        form.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"
                        form.lbl_LocalSetValue_1.Visible = False
                        form.lbl_LocalSetValue_2.Visible = False
                        form.lbl_RemoteSetValue.Visible = True
                    Else
                        'not set
                        form.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightCoral
                        form.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Local operation"
                        form.lbl_LocalSetValue_1.Visible = True
                        form.lbl_LocalSetValue_2.Visible = True
                        form.lbl_RemoteSetValue.Visible = False
                    End If

                ' Actual values A and B go to project globals rather than to the form, so other
                ' code picks them up from there.
                Case FSPStringIntoInteger("FSP020_ActualValue_A")

                    ' Appending "00" to the six hex digits puts the field into the upper 24 bits
                    ' of a 32-bit raw value; for example, field 123456 is parsed as 0x12345600
                    ' before IntegerToDouble32BitScale converts it.
                    FriendGlobal_dSystemActualValueA = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))

                Case FSPStringIntoInteger("FSP021_ActualValue_B")

                    ' Same layout and scaling as FSP020, stored in the B global.
                    FriendGlobal_dSystemActualValueB = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))

                Case FSPStringIntoInteger("FSP030_SetValue_A")

                    ' All four set values use the same 24-bit-plus-"00" scaling as the actual
                    ' values and are shown with two decimals in their text boxes.
                    form.tbo_ControllerSetValueA.Text = Format(IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")), "0.00")

                Case FSPStringIntoInteger("FSP031_SetValue_B")

                    form.tbo_ControllerSetValueB.Text = Format(IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")), "0.00")

                Case FSPStringIntoInteger("FSP032_SetValue_C")

                    form.tbo_ControllerSetValueC.Text = Format(IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")), "0.00")

                Case FSPStringIntoInteger("FSP033_SetValue_D")

                    form.tbo_ControllerSetValueD.Text = Format(IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")), "0.00")

#End Region

#Region "Module Monitoring"
                ' Eight supply readings arrive in one reply and are kept on the form for the data
                ' logger.
                Case FSPStringIntoInteger("FSP050_SupplyMonitoring")

                    ' Eight 4-digit hex fields sit at positions 6, 10, 14 and so on up to 34. Each
                    ' is multiplied by 0.00030517578125, and the two 12 V rails are multiplied by
                    ' a further 11. For example, field 2000 hex is 8192, which gives 2.5, or 27.5
                    ' on a 12 V rail.
                    form.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.00030517578125 * 11
                    form.FriendClass_dModulePowerPad1 = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.00030517578125

                    form.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 11
                    form.FriendClass_dModulePowerPad2 = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.00030517578125

                    form.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                    form.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                    form.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                    form.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.00030517578125

                ' Temperatures are stored on the form for the logger loop, which formats them with
                ' "00".
                Case FSPStringIntoInteger("FSP053_ModuleTemperatures")

#Region "FSP Code for new functions"

                    ' Characters 6 and 7 are skipped. Three 2-digit hex fields from position 8 are
                    ' stored unscaled, so field 1E becomes 30.
                    form.FriendClass_dEnvirementTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                    form.FriendClass_dDCDCConverterTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    form.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))

#End Region

#End Region

#Region "Slope Limiter"

                ' One long reply carries the slope limiter's flags, thresholds, ramp counts and
                ' output limits. Its ramp layout depends on the expert-mode bit.
                Case FSPStringIntoInteger("FSP060_SlopeLimiter")


                    ' The single hex digit at position 7 holds the flags. Bit 0 is the lock, bit 1
                    ' the current-equal signal, bit 2 expert mode and bit 3 the time unit of ramp
                    ' A.
                    form.SlopeLimiterControl.pbCurrentEqualSignalInactive = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    form.SlopeLimiterControl.pbLockValue = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)

                    ' Four 4-digit fields at 8, 12, 16 and 20 are padded with "0000", which puts
                    ' each 16-bit field into the upper half of a 32-bit raw value before scaling.
                    ' The fields run from D down to A.
                    form.SlopeLimiterControl.pdThreshold_D = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 8, 4) & "0000"))
                    form.SlopeLimiterControl.pdThreshold_C = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 4) & "0000"))
                    form.SlopeLimiterControl.pdThreshold_B = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 16, 4) & "0000"))
                    form.SlopeLimiterControl.pdThreshold_A = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 20, 4) & "0000"))

                    Dim testlD As Int32 = CULng("&H" & Mid(sDataToBeDecoded, 6, 4))
                    ' The same bit 2 of position 7 also decides below which ramp layout is
                    ' decoded.
                    form.SlopeLimiterControl.pbchk_ExpertMode = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)


                    'for the old expert mode
                    If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2) = False Then

                        ' Without expert mode there is only one ramp time. D, C and B are cleared
                        ' to time 0 and unit 0, A is read from positions 48 to 53, and E copies
                        ' both A's time and A's unit.
                        form.SlopeLimiterControl.pdRampRiseTime_D = 0
                        form.SlopeLimiterControl.piRiseTimeUnit_D = 0
                        form.SlopeLimiterControl.pdRampRiseTime_C = 0
                        form.SlopeLimiterControl.piRiseTimeUnit_C = 0
                        form.SlopeLimiterControl.pdRampRiseTime_B = 0
                        form.SlopeLimiterControl.piRiseTimeUnit_B = 0

                        ' CalcRampTimeParameters gets the 6-digit count and the unit flag, so the
                        ' stored time is already in the unit that piRiseTimeUnit_A records as 0 or
                        ' 1.
                        form.SlopeLimiterControl.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        form.SlopeLimiterControl.pdRampRiseTime_E = form.SlopeLimiterControl.pdRampRiseTime_A
                        If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) = True Then
                            form.SlopeLimiterControl.piRiseTimeUnit_A = 1
                        Else
                            form.SlopeLimiterControl.piRiseTimeUnit_A = 0
                        End If
                        form.SlopeLimiterControl.piRiseTimeUnit_E = form.SlopeLimiterControl.piRiseTimeUnit_A

                    Else
                        ' In expert mode, E, D, C and B each have their own 6-digit count at 24,
                        ' 30, 36 and 42. Their unit flags are in the digit at position 6, bits 3
                        ' down to 0 in that order. A keeps its count at 48 and its unit in bit 3
                        ' of position 7 in both layouts.
                        form.SlopeLimiterControl.pdRampRiseTime_E = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 24, 6)), CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3))
                        If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3) = True Then
                            form.SlopeLimiterControl.piRiseTimeUnit_E = 1
                        Else
                            form.SlopeLimiterControl.piRiseTimeUnit_E = 0
                        End If

                        ' The extra 0 in the hex prefix does not change the parsed value.
                        form.SlopeLimiterControl.pdRampRiseTime_D = CalcRampTimeParameters(CInt("&H0" & Mid(sDataToBeDecoded, 30, 6)), CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2))
                        If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2) = True Then
                            form.SlopeLimiterControl.piRiseTimeUnit_D = 1
                        Else
                            form.SlopeLimiterControl.piRiseTimeUnit_D = 0
                        End If

                        form.SlopeLimiterControl.pdRampRiseTime_C = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 36, 6)), CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1))
                        If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1) = True Then
                            form.SlopeLimiterControl.piRiseTimeUnit_C = 1
                        Else
                            form.SlopeLimiterControl.piRiseTimeUnit_C = 0
                        End If

                        form.SlopeLimiterControl.pdRampRiseTime_B = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 42, 6)), CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0))
                        If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0) = True Then
                            form.SlopeLimiterControl.piRiseTimeUnit_B = 1
                        Else
                            form.SlopeLimiterControl.piRiseTimeUnit_B = 0
                        End If

                        form.SlopeLimiterControl.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) = True Then
                            form.SlopeLimiterControl.piRiseTimeUnit_A = 1
                        Else
                            form.SlopeLimiterControl.piRiseTimeUnit_A = 0
                        End If

                    End If

                    ' The output limits at 54 and 60 are decoded the same way in both layouts, so
                    ' the reply needs at least 65 characters for every slope-limiter field to be
                    ' present.
                    form.SlopeLimiterControl.pdUoMaxValue = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00"))
                    form.SlopeLimiterControl.pdUoMinValue = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00"))

                ' Only the multiplier selection is decoded here; the live deviation values come
                ' from FSP076, FSP086 and FSP109.
                Case FSPStringIntoInteger("FSP061_DifferenceCalculatorMultiplier")

                    ' The three 4-digit fields are assigned in reverse: position 14 goes to
                    ' control 1, position 10 to control 2 and position 6 to control 3. The values
                    ' are raw counts with no scaling.
                    form.DifferenceMultiplierControl1.piMultiplierSelectedValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4))
                    form.DifferenceMultiplierControl2.piMultiplierSelectedValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4))
                    form.DifferenceMultiplierControl3.piMultiplierSelectedValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4))

#End Region

#Region "MSP, USI, SystemControl"

                ' Accepted with an empty body.
                Case FSPStringIntoInteger("FSP063_MSP")

                Case FSPStringIntoInteger("FSP064_USIxHS_Multiplexer")


                    ' Each of the 26 single hex digits from position 6 to 31 is one multiplexer
                    ' index from 0 to 15. They come in three groups: six word selectors, then ten
                    ' USI-to-system and ten data-to-USI multiplexers. Within each group the
                    ' highest-numbered control comes first.
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl6.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 6, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl5.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

                    form.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl10.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 12, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl09.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 13, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 14, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 15, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl06.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 16, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl05.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 17, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl04.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 18, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl03.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 19, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl02.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 20, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl01.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 21, 1))

                    form.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl10.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 22, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl09.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 23, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl08.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 24, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl07.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 25, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl06.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 26, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl05.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 27, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl04.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 28, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl03.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 29, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl02.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 30, 1))
                    form.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl01.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 31, 1))

                ' Configures the two front trigger-output multiplexers on the diagnosis control.
                Case FSPStringIntoInteger("FSP065_FrontLemoMultiplexer")

                    ' Only positions 7 and 9 are read; 6 and 8 are not used. Output 2 comes before
                    ' output 1 in the reply.
                    form.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))
                    form.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))

#End Region
#Region "*** MFU New Controller ***"

                ' Source selection for both controllers: invert flags first, then indices.
                Case FSPStringIntoInteger("FSP070_Controller_InputSourceSelectionMultiplexer")

                    ' Position 7 holds four invert flags: bit 0 for set value 1, bit 1 for actual
                    ' value 1, bit 2 for set value 2 and bit 3 for actual value 2. Positions 8 to
                    ' 11 then hold the four source indices in the reverse order.
                    form.MuxControlSetValue1.pbInvertedOutput = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    form.MuxControlActualValue1.pbInvertedOutput = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    form.MuxControlSetValue2.pbInvertedOutput = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    form.MuxControlActualValue2.pbInvertedOutput = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)

                    form.MuxControlActualValue2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    form.MuxControlSetValue2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    form.MuxControlActualValue1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    form.MuxControlSetValue1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

                ' Live set value of controller 1 for the mux control's live view and the logger.
                Case FSPStringIntoInteger("FSP071_Controller1_SetValue")

                    ' The value is stored before chk_ExpandControl_DoWork is called, so that call
                    ' runs with the new live value. Every live-view reply below keeps the same
                    ' order.
                    form.MuxControlSetValue1.pdValueToBeShownInLiveView = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.MuxControlSetValue1.chk_ExpandControl_DoWork()

                Case FSPStringIntoInteger("FSP072_Controller1_ActualValue")

                    form.MuxControlActualValue1.pdValueToBeShownInLiveView = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.MuxControlActualValue1.chk_ExpandControl_DoWork()

                ' Output limits of controller 1.
                Case FSPStringIntoInteger("FSP073_Controller1_Limits")

                    ' The upper limit comes from positions 6 to 11 and the lower limit from 12 to
                    ' 17, both with the 24-bit-plus-"00" scaling.
                    form.PiControllerControl1.pdUoMaxValue = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.PiControllerControl1.pdUoMinValue = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                Case FSPStringIntoInteger("FSP074_Controller1_PI_Settings")

                    form.PiControllerControl1.pbIControllerSlowActive = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    'the big change for the POSCON the devision should be divided by 2^20  the new i control is much more slow this is only simulation for POSCON
                    Dim TempValueI As Double = (100000 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 1048576))
                    If TempValueI < 0 Then TempValueI = 0

                    form.PiControllerControl1.pdIValue = TempValueI
                    ' P2 and P1 are eight-digit fields at 16 and 24, converted with CUInt and
                    ' divided by 1048576 (2^20). Raw 00100000 gives 1.0 and 00080000 gives 0.5.
                    ' CUInt yields an unsigned number, so these results are not below zero.
                    form.PiControllerControl1.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / 1048576
                    form.PiControllerControl1.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / 1048576

                ' Switch thresholds of controller 1's I-part disable comparator; its active flag
                ' comes from FSP095 bit 0.
                Case FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits")

                    ' The off threshold is at position 6 and the on threshold at 12, with the same
                    ' scaling as the limits.
                    form.PiControllerControl1.pdIPartDisableComparatorOffThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.PiControllerControl1.pdIPartDisableComparatorOnThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                Case FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation")

                    ' DifferenceMultiplierControl1 also receives its multiplier from FSP061, and
                    ' the logger channel "Controller1 SetValueDeviation" reads this value.
                    form.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

                Case FSPStringIntoInteger("FSP077_Controller1_PI_Output")

                    form.PiControllerControl1.pdPI_Out_P_Value = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.PiControllerControl1.pdPI_Out_I_Value = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))
                    form.PiControllerControl1.pdPI_Out_PI_Value = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00"))
                    form.PiControllerControl1.chk_ExpandControl_DoWork()

                Case FSPStringIntoInteger("FSP078_Controller1_P2_Part_ComparatorLimit")

                    ' Controller 1's P2-part comparator thresholds; its active flag is FSP095 bit
                    ' 1 and its input selection comes from FSP097.
                    form.PiControllerControl1.pdP2PartComparatorOffThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.PiControllerControl1.pdP2PartComparatorOnThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                Case FSPStringIntoInteger("FSP079_SlopeLimiterValues")

                    ' Live output of the slope limiter, whose settings come from FSP060.
                    form.SlopeLimiterControl.pdValueToBeShownInLiveView = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.SlopeLimiterControl.chk_ExpandControl_DoWork()

                'FSP080_Obsolete
                Case FSPStringIntoInteger("FSP081_Controller2_SetValue")

                    ' The controller 2 replies use the same layouts as their controller 1
                    ' counterparts ten FSP numbers lower; only the target controls differ.
                    form.MuxControlSetValue2.pdValueToBeShownInLiveView = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.MuxControlSetValue2.chk_ExpandControl_DoWork()

                Case FSPStringIntoInteger("FSP082_Controller2_ActualValue")

                    form.MuxControlActualValue2.pdValueToBeShownInLiveView = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.MuxControlActualValue2.chk_ExpandControl_DoWork()

                Case FSPStringIntoInteger("FSP083_Controller2_Limits")

                    form.PiControllerControl2.pdUoMaxValue = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.PiControllerControl2.pdUoMinValue = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                Case FSPStringIntoInteger("FSP084_Controller2_PI_Settings")

                    form.PiControllerControl2.pbIControllerSlowActive = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    Dim TempValueI As Double = (100000 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 1048576))
                    If TempValueI < 0 Then TempValueI = 0  'wenn die I-Anteil negativ? dann wie er quasi auf 0
                    form.PiControllerControl2.pdIValue = TempValueI

                    form.PiControllerControl2.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / 1048576
                    form.PiControllerControl2.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / 1048576


                ' I-part disable comparator of controller 2; its active flag is FSP095 bit 7.
                Case FSPStringIntoInteger("FSP085_Controller2_I_Part_ComparatorLimits")

                    form.PiControllerControl2.pdIPartDisableComparatorOffThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.PiControllerControl2.pdIPartDisableComparatorOnThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                Case FSPStringIntoInteger("FSP086_Controller2_SetValueDeviation")

                    form.DifferenceMultiplierControl2.pdValueToBeShownInLiveView = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.DifferenceMultiplierControl2.chk_ExpandControl_DoWork()

                Case FSPStringIntoInteger("FSP087_Controller2_PI_Output")

                    form.PiControllerControl2.pdPI_Out_P_Value = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.PiControllerControl2.pdPI_Out_I_Value = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))
                    form.PiControllerControl2.pdPI_Out_PI_Value = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00"))
                    form.PiControllerControl2.chk_ExpandControl_DoWork()

                ' P2-part comparator of controller 2; its active flag is FSP095 bit 8.
                Case FSPStringIntoInteger("FSP088_Controller2_P2_Part_ComparatorLimit")

                    form.PiControllerControl2.pdP2PartComparatorOffThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.PiControllerControl2.pdP2PartComparatorOnThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                ' The adder takes two selectable summands.
                Case FSPStringIntoInteger("FSP090_AdderSourceSelectionMultiplexer")

                    ' Bits 0 and 1 of position 7 invert summand 1 and summand 2. Positions 8 and 9
                    ' are their source indices.
                    form.muxc_Adder1Summand1.pbInvertedOutput = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    form.muxc_Adder1Summand2.pbInvertedOutput = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)

                    form.muxc_Adder1Summand1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    form.muxc_Adder1Summand2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))


                ' Limits of the adder output, same scaling as the controller limits.
                Case FSPStringIntoInteger("FSP091_AdderLimits")

                    form.mmc_Adder.pdUoMaxValue = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.mmc_Adder.pdUoMinValue = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                Case FSPStringIntoInteger("FSP092_AdderSumOut")

                    ' The adder sum is the value the "AdderSumOut" logger channel reads.
                    form.mmc_Adder.pdValueToBeShownInLiveView = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.mmc_Adder.chk_ExpandControl_DoWork()

                'FSP093_Obsolete

                Case FSPStringIntoInteger("FSP095_ComparatorControl")

                    ' Four hex digits give a 16-bit word. Only bits 0, 1, 3, 5, 7, 8, 10, 11 and
                    ' 12 are read, each switching one comparator or static-output flag; the other
                    ' bits are ignored here.
                    Dim lDecoder_CompKennung As UInt64 = CULng("&H" & Mid(sDataToBeDecoded, 6, 4))

                    form.PiControllerControl2.pbStaticValueOutActive = CheckIfSpecificBitIsSet(lDecoder_CompKennung, 12)
                    form.PiControllerControl1.pbStaticValueOutActive = CheckIfSpecificBitIsSet(lDecoder_CompKennung, 11)
                    form.ERLControl.pbchk_ComparatorActivated = CheckIfSpecificBitIsSet(lDecoder_CompKennung, 10)
                    form.PiControllerControl2.pbP2PartComparatorActive = CheckIfSpecificBitIsSet(lDecoder_CompKennung, 8)
                    form.PiControllerControl2.pbIPartDisableComparatorActive = CheckIfSpecificBitIsSet(lDecoder_CompKennung, 7)
                    form.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = CheckIfSpecificBitIsSet(lDecoder_CompKennung, 5)
                    form.V5V6ComparatorControl.pbchk_ComparatorActivated = CheckIfSpecificBitIsSet(lDecoder_CompKennung, 3)
                    form.PiControllerControl1.pbP2PartComparatorActive = CheckIfSpecificBitIsSet(lDecoder_CompKennung, 1)
                    form.PiControllerControl1.pbIPartDisableComparatorActive = CheckIfSpecificBitIsSet(lDecoder_CompKennung, 0)

                'FSP096_Obsolete

                Case FSPStringIntoInteger("FSP097_SelValue2CompP2Comp")

                    ' Position 6 belongs to controller 2 and position 7 to controller 1, one hex
                    ' digit each.
                    form.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 6, 1))
                    form.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))

                Case FSPStringIntoInteger("FSP100_V5_ComparatorLimits")

                    ' Thresholds of the V5/V6 comparator, whose active flag is FSP095 bit 3.
                    form.V5V6ComparatorControl.pdComparatorOffThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.V5V6ComparatorControl.pdComparatorOnThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                Case FSPStringIntoInteger("FSP101_Degauss_ComparatorLimit")

                    ' Thresholds of the degauss comparator, whose active flag is FSP095 bit 5; its
                    ' live state is shown by FSP121.
                    form.DegaussTreshholdComparatorControl.pdComparatorOffThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.DegaussTreshholdComparatorControl.pdComparatorOnThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                Case FSPStringIntoInteger("FSP102_PWM_FDrive_ComparatorLimits")

                    ' FSP102 and FSP103 fill the static-value-out thresholds of controller 1 and
                    ' controller 2. The matching active flags come from FSP095 bits 11 and 12.
                    form.PiControllerControl1.pdStaticValueOutComparatorOffThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.PiControllerControl1.pdStaticValueOutComparatorOnThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                Case FSPStringIntoInteger("FSP103_PWM_FDrive2_ComparatorLimits")

                    form.PiControllerControl2.pdStaticValueOutComparatorOffThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.PiControllerControl2.pdStaticValueOutComparatorOnThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))


                Case FSPStringIntoInteger("FSP105_IGBT_AlternateSetValue")

                    ' A single 6-digit field with the shared 24-bit-plus-"00" scaling.
                    form.UStaticValueControl.pdExternalValue = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))


                Case FSPStringIntoInteger("FSP106_EnergyRecoverLimitation_CurrentDriveValue")

                    ' ERL thresholds. The ERL comparator's active flag comes from FSP095 bit 10.
                    form.ERLControl.pdComparatorOffThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.ERLControl.pdComparatorOnThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                Case FSPStringIntoInteger("FSP108_LevelDetector_Configuartion")

                    ' The two hex digits at position 6 are the delay, stored unscaled. The
                    ' threshold follows at 8 to 13, and the enable flag is bit 0 of position 14.
                    form.LevelDetectorControl.pdtbo_DelayForLDOutput1_in_s = Val("&H" & Mid(sDataToBeDecoded, 6, 2))
                    form.LevelDetectorControl.pdtbo_LevelThreshold = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 8, 6) & "00"))
                    form.LevelDetectorControl.pbLevelDetectorActivated = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 14, 1)), 0)


                Case FSPStringIntoInteger("FSP109_CurrentComparator_MultipliedDeviation")

                    ' The third deviation control; its multiplier is the one FSP061 reads from
                    ' position 6.
                    form.DifferenceMultiplierControl3.pdValueToBeShownInLiveView = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    form.DifferenceMultiplierControl3.chk_ExpandControl_DoWork()

                Case FSPStringIntoInteger("FSP110_DACxSourceSelectionMultiplexer")

                    ' Bits 0 to 3 of position 7 invert DAC4 down to DAC1. Positions 8 to 11 give
                    ' their source indices in the same DAC4-first order.
                    form.MuxControlDAC4.pbInvertedOutput = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    form.MuxControlDAC3.pbInvertedOutput = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    form.MuxControlDAC2.pbInvertedOutput = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    form.MuxControlDAC1.pbInvertedOutput = CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)

                    form.MuxControlDAC4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    form.MuxControlDAC3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    form.MuxControlDAC2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    form.MuxControlDAC1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))


                Case FSPStringIntoInteger("FSP111_DACGain_Offset")

                    ' Four gain and offset pairs, DAC4 first, each field 6 digits long, run from
                    ' position 6 to 53. The gain is raw / 4194304 (2^22), so raw 400000 hex shows
                    ' 1.0000 and raw 200000 shows 0.5000. The offsets use the shared 24-bit
                    ' scaling. ToString uses the current culture's decimal separator.
                    form.tbo_DACGain_4.Text = (Val("&H" & Mid(sDataToBeDecoded, 6, 6)) / 4194304).ToString("0.0000")
                    form.tbo_DACOffset_4.Text = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")).ToString("0.0000")

                    form.tbo_DACGain_3.Text = (Val("&H" & Mid(sDataToBeDecoded, 18, 6)) / 4194304).ToString("0.0000")
                    form.tbo_DACOffset_3.Text = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")).ToString("0.0000")

                    form.tbo_DACGain_2.Text = (Val("&H" & Mid(sDataToBeDecoded, 30, 6)) / 4194304).ToString("0.0000")
                    form.tbo_DACOffset_2.Text = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")).ToString("0.0000")

                    form.tbo_DACGain_1.Text = (Val("&H" & Mid(sDataToBeDecoded, 42, 6)) / 4194304).ToString("0.0000")
                    form.tbo_DACOffset_1.Text = IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00")).ToString("0.0000")

                Case FSPStringIntoInteger("FSP117_intScopeTriggerReadOut")

                    ' The whole reply, including characters 1 to 5, is handed to the scope
                    ' control, which does its own slicing. FSP230 and FSP245 do the same with
                    ' their own decode methods.
                    form.UserControl_MFUintScope.intScope_Decode_FSP117_Reply(sDataToBeDecoded)

                Case FSPStringIntoInteger("FSP121_Controller_Status_Bits")
                    ' The color is set once from the status bit and then used for every lock label
                    ' in the branch below.
                    Dim cControllerLockColor As Color
                    '      7                               External Reset                       out of old Bit3
                    'lbl_ControllerLockSpecial01
                    ' 6                                     OverCurrent 4 Load 0                 out of old Bit3 
                    'lbl_ControllerLock01
                    ' 5                                     OverCurrent 4 Supply 1
                    'lbl_ControllerLock02
                    ' 4                                     Power Failure
                    'lbl_ControllerLockSpecial03
                    ' 3 ScopeTrig(Reserve)                  Degauss Control                     same like Bit5 in Comp 
                    'lbl_DegaussingComparatorOutput


                    '      7                               Expert Mode                          Bit0 old Bit4
                    'lbl_ControllerLock07         
                    ' 6                                     Load Current 0
                    'lbl_ControllerLock08
                    ' 5                                     Output Voltage  V5/V6
                    'lbl_ControllerLock09
                    ' 4                                     ERL Output
                    'lbl_ControllerLock10
                    ' 3 ScopeTrig(Reserve)                 C0                               Bit1 in Compware config. Word = C0 in plant Comp out
                    'lbl_ControllerLock11
                    ' 2 ScopeTrig(Reserve)                 C1 same like C2
                    'lbl_ControllerLock12
                    ' 1 ScopeTrig(Reserve)                 C2
                    'lbl_ControllerLock13
                    ' 0                                     C3
                    'lbl_ControllerLock14

                    Select Case form.TabControl.SelectedTab.Name
                        ' Status bits are applied only while the controller configuration tab is
                        ' selected. On any other tab this reply leaves the form unchanged.
                        Case form.TabControllerConfiguration.Name
                            ' Bit 3 of the digit at position 10 picks one shared color, with
                            ' LimeGreen and light coral passed as the two choices. That color goes
                            ' to the listed lock labels and to the main lock label.
                            cControllerLockColor = ChooseColorDependantOnBooleanValue(CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 10, 1)), 3), Color.LimeGreen, ProjectWideConstants.cColorLightCoral)

                            form.lbl_ControllerLock01.BackColor = cControllerLockColor
                            form.lbl_ControllerLock02.BackColor = cControllerLockColor
                            form.lbl_ControllerLock03.BackColor = cControllerLockColor
                            form.lbl_ControllerLock04.BackColor = cControllerLockColor
                            form.lbl_ControllerLock05.BackColor = cControllerLockColor
                            form.lbl_ControllerLock07.BackColor = cControllerLockColor
                            form.lbl_ControllerLock08.BackColor = cControllerLockColor

                            form.lbl_ControllerConfiguration_ControllerLock.BackColor = cControllerLockColor

                            ' Bit 3 of position 8 drives the degauss comparator's frame and its
                            ' output label together, so both always show the same state.
                            If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 8, 1)), 3) = True Then
                                form.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = ProjectWideConstants.eFrameColor.cActiveGreen
                                form.lbl_DegaussingComparatorOutput.BackColor = Color.LimeGreen
                            Else
                                form.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = ProjectWideConstants.eFrameColor.cInactiveRed
                                form.lbl_DegaussingComparatorOutput.BackColor = ProjectWideConstants.cColorLightCoral
                            End If

                            ' The level-detector frame and its six labels are updated only while
                            ' the expert-mode box is checked; otherwise they keep whatever color
                            ' they last had.
                            If form.chb_ControllerConfig_ExpertMode.Checked = True Then

                                If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 9, 1)), 0) = True Then
                                    form.LevelDetectorControl.piControlFrameColorForLiveView = ProjectWideConstants.eFrameColor.cActiveGreen
                                    form.lbl_CurrentLevelDetectorOutput_1.BackColor = Color.LimeGreen
                                    form.lbl_CurrentLevelDetectorOutput_2.BackColor = Color.LimeGreen
                                    form.lbl_CurrentLevelDetectorOutput_3.BackColor = Color.LimeGreen
                                    form.lbl_CurrentLevelDetectorOutput_4.BackColor = Color.LimeGreen
                                    form.lbl_CurrentLevelDetectorOutput_5.BackColor = Color.LimeGreen
                                    form.lbl_CurrentLevelDetectorOutput_6.BackColor = Color.LimeGreen
                                Else
                                    form.LevelDetectorControl.piControlFrameColorForLiveView = ProjectWideConstants.eFrameColor.cInactiveRed
                                    form.lbl_CurrentLevelDetectorOutput_1.BackColor = ProjectWideConstants.cColorLightCoral
                                    form.lbl_CurrentLevelDetectorOutput_2.BackColor = ProjectWideConstants.cColorLightCoral
                                    form.lbl_CurrentLevelDetectorOutput_3.BackColor = ProjectWideConstants.cColorLightCoral
                                    form.lbl_CurrentLevelDetectorOutput_4.BackColor = ProjectWideConstants.cColorLightCoral
                                    form.lbl_CurrentLevelDetectorOutput_5.BackColor = ProjectWideConstants.cColorLightCoral
                                    form.lbl_CurrentLevelDetectorOutput_6.BackColor = ProjectWideConstants.cColorLightCoral

                                End If
                            End If

                            ' Bit 1 of position 9 colors the V5/V6 comparator frame, and bit 2 of
                            ' position 10 below colors the slope-limiter frame. Both are updated
                            ' whether or not expert mode is on.
                            If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 9, 1)), 1) = True Then
                                form.V5V6ComparatorControl.piControlFrameColorForLiveView = ProjectWideConstants.eFrameColor.cActiveGreen
                            Else
                                form.V5V6ComparatorControl.piControlFrameColorForLiveView = ProjectWideConstants.eFrameColor.cInactiveRed
                            End If

                            If CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 10, 1)), 2) = True Then
                                form.SlopeLimiterControl.piControlFrameColorForLiveView = ProjectWideConstants.eFrameColor.cActiveGreen
                            Else
                                form.SlopeLimiterControl.piControlFrameColorForLiveView = ProjectWideConstants.eFrameColor.cInactiveRed
                            End If

                    End Select

                Case FSPStringIntoInteger("FSP230_SW_intScopeHeaderReadOut")

                    form.UserControl_MFUintScope.intScope_Decode_FSP230_Reply(sDataToBeDecoded)

                ' Accepted with an empty body.
                Case FSPStringIntoInteger("FSP234_SW_MDS")

                Case FSPStringIntoInteger("FSP237_SW_HighSpeedStream")

                    ' The reply is passed on unchanged to ForwardReadFSPData.
                    ForwardReadFSPData(sDataToBeDecoded)

                ' Reads the module's clock from the reply and shows it on the form.
                Case FSPStringIntoInteger("FSP240_SW_RealTimeClock")

                    'FSP240 sets the RTC of MFU with the given date and time.
                    sSpecificDataOnly = sDataToBeDecoded

                    ' The fields are read as decimal with Val, not as hex. From position 8 come
                    ' two digits each for day, month, year, hour, minute and second, and the year
                    ' is taken as 2000 plus its two digits.
                    Dim lDay As Integer = Val(Mid$(sSpecificDataOnly, 8, 2))
                    Dim lMonth As Integer = Val(Mid$(sSpecificDataOnly, 10, 2))
                    Dim lYear As Integer = 2000 + Val(Mid$(sSpecificDataOnly, 12, 2))
                    Dim lHour As Integer = Val(Mid$(sSpecificDataOnly, 14, 2))
                    Dim lMinute As Integer = Val(Mid$(sSpecificDataOnly, 16, 2))
                    Dim lSecond As Integer = Val(Mid$(sSpecificDataOnly, 18, 2))

                    ' New Date throws ArgumentOutOfRangeException if any field is out of range,
                    ' such as month 00 or hour 24. In that case neither the call nor the displayed
                    ' time below is reached.
                    form.FriendClass_dateMFURealtimeClock = New Date(lYear, lMonth, lDay, lHour, lMinute, lSecond)

                    ' Called with Nothing and EventArgs.Empty, and only after the new clock value
                    ' has been stored on the form.
                    Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Nothing, EventArgs.Empty)

                    'Show the Time on the Form
                    form.MFULocalTime.Text = Format(form.FriendClass_dateMFURealtimeClock, "HH:mm:ss d.M.yyyy")

                Case FSPStringIntoInteger("FSP245_SW_intScopeDataStreamReadOut")

                    form.UserControl_MFUintScope.intScope_Decode_FSP245_Reply(sDataToBeDecoded)

                ' Reads a block of 8-digit words into the shared external-memory buffer.
                Case FSPStringIntoInteger("FSP248_SW_ReadExtRAMData")
                    Dim sSpecifivWord As String
                    sSpecificDataOnly = sDataToBeDecoded
                    ' Drops characters 1 to 5 and also the last character. A reply of length L
                    ' leaves L - 6 characters; for example, 23 characters leave 17, which the loop
                    ' reads as two 8-digit words with one digit left over and ignored. A reply
                    ' shorter than 6 characters gives a negative length, which Mid rejects with an
                    ' exception.
                    sSpecificDataOnly = Mid$(sSpecificDataOnly, 6, Len(sSpecificDataOnly) - 6)
                    ' Each pass takes the first 8 characters and removes them; the loop stops once
                    ' fewer than 8 remain.
                    Do While Len(sSpecificDataOnly) >= 8
                        'read data out of shared memory.

                        sSpecifivWord = Left$(sSpecificDataOnly, 8)
                        'put new address into divider
                        sSpecificDataOnly = Mid$(sSpecificDataOnly, 9, Len(sSpecificDataOnly) - 8)
                        ' All 8 digits go to IntegerToDouble32BitScale without padding. Each
                        ' result is written at the shared global counter, which is then advanced
                        ' and is not reset here, so words from successive FSP248 replies land one
                        ' after another. The counter's starting value is set outside this routine.
                        FriendGlobal_dMFUExtMemoryDataReadArray(FriendGlobal_lMFUExtMemoryDataReadCounter) = IntegerToDouble32BitScale(Val("&H" & Mid$(sSpecifivWord, 1, 8)))

                        FriendGlobal_lMFUExtMemoryDataReadCounter = FriendGlobal_lMFUExtMemoryDataReadCounter + 1
                    Loop

                Case FSPStringIntoInteger("FSP249_Local_Setvalue_Scaling_Factor")

                    ' Two hex digits become the combo box index directly, giving a value from 0 to
                    ' 255. ComboBox rejects an index outside its list with an exception.
                    form.UserControl_MFUConfigurationDiagnosis.cbo_LocalSetvalueScalingFactor.SelectedIndex = Val("&H" & Mid(sDataToBeDecoded, 6, 2))

#End Region

            End Select

            ' Runs after every reply, handled or not. It copies values already held on the form,
            ' which may come from an earlier reply rather than this one.
            For lDecodingCounter = 1 To 20 Step 1

                ' An entry is filled only if it is in use and this form's Name contains the
                ' entry's owner text, so each form writes only its own channels.
                If FriendGlobal_strctDataLogger(lDecodingCounter).bDLChannelInUse And form.Name.Contains(FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelInUseByThisForm) Then

                    ' The channel name must match a Case exactly, including the trailing space in
                    ' "ActualValue B " and "Controller1 ActualValue ". An unmatched name leaves
                    ' the entry unchanged. Each match sets the value together with its unit and
                    ' format text.
                    Select Case FriendGlobal_strctDataLogger(lDecodingCounter).sDLCurrentChannelName

                        Case "+1,2V supply"

                            ' The supply channels read the values decoded by FSP050 and are shown
                            ' in volts with two decimals.
                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dModuleDigitalPowerPos1_2V
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.00"

                        Case "+2,5V supply"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dModuleDigitalPowerPos2_5V
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.00"

                        Case "+3,3V supply"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dModuleDigitalPowerPos3_3V
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.00"

                        Case "+5,0V supply"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dModuleDigitalPowerPos5_0V
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.00"

                        Case "+12,0V supply"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dModuleAnalogPowerPos12_0V
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.00"

                        Case "-12,0V supply"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dModuleAnalogPowerNeg12_0V
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.00"

                        Case "PAD1 supply"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dModulePowerPad1
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.00"

                        Case "PAD2 supply"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dModulePowerPad2
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.00"

                        Case "Temperature environment"

                            ' The temperatures come from FSP053 and are formatted with "00", so no
                            ' decimals are shown.
                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dEnvirementTemperatureValue
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "00"

                        Case "Temperature DCDC conv."

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dDCDCConverterTemperatureValue
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "00"

                        Case "Temperature regulator"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.FriendClass_dRegulatorTemperatureValue
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "00"


                        Case "ActualValue A"

                            ' Reads the remote-control user control, not the global that FSP020
                            ' writes.
                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.UserControl_MFURemoteControl.pdPSUActualValueA
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "ActualValue B "

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.UserControl_MFURemoteControl.pdPSUActualValueB
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        'these variables are needed for the datalogger inside the controller

                        Case "Controller1 SetValue"

                            ' The controller channels read the live-view and PI-output values set
                            ' by the FSP07x and FSP08x replies, with four decimals.
                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.MuxControlSetValue1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller1 ActualValue "

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.MuxControlActualValue1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller1 SetValueDeviation"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller1 P_Output"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.PiControllerControl1.pdPI_Out_P_Value
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller1 I_Output"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.PiControllerControl1.pdPI_Out_I_Value
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller1 PI_Output"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.PiControllerControl1.pdPI_Out_PI_Value
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 SetValue"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.MuxControlSetValue2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 ActualValue"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.MuxControlActualValue2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 SetValueDeviation"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 P_Output"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.PiControllerControl2.pdPI_Out_P_Value
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 I_Output"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.PiControllerControl2.pdPI_Out_I_Value
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 PI_Output"

                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.PiControllerControl2.pdPI_Out_PI_Value
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                        Case "AdderSumOut"

                            ' The adder output comes from FSP092.
                            FriendGlobal_strctDataLogger(lDecodingCounter).dDLCurrentChannelValue = form.mmc_Adder.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(lDecodingCounter).sDLChannelValueFormat = "0.0000"

                    End Select

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Converts a raw ramp count into a rise time: 1e8 / Value × 2.09808349609375E-5, then times
    ''' 1000 when Scaling is True. Value 1000 gives 2.09808349609375, or 2098.08349609375 when
    ''' scaled, and a larger count gives a shorter time. The callers pass at most six hex digits, so
    ''' Value lies between 0 and 16777215.
    ''' </summary>
    Private Function CalcRampTimeParameters(ByVal Value As Integer, ByVal Scaling As Boolean) As Double

        ' A count of 0 returns this 0.0, so the division below never runs with a zero divisor.
        CalcRampTimeParameters = 0.0
        'Allerdings gilt hier die Einschränkung, dah der Wechsel der einheit so lange hinausgezögert werden kann, bis Trise > 0,003!

        If Value <> 0 Then
            CalcRampTimeParameters = (100000000.0 / (Value)) * (2.09808349609375E-5)    'Position of the point MUST NOT change 
            ' The unit flag only scales the number here; the caller stores the same flag as the
            ' ramp's unit index, 0 or 1.
            If Scaling = True Then CalcRampTimeParameters = CalcRampTimeParameters * (1000.0)
        End If

    End Function

#End Region
#Region "*********** Global Functions and Subs ***********"

#End Region

End Module
End Namespace
