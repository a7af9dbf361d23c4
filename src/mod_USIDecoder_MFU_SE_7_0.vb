' Decodes one reply frame from an MFU_SE module and writes the decoded values into the matching
' open frm_MFU_SE_7_0 form, its user controls and a few program-wide globals. The caller passes
' three things: the USI and module numbers, which are used only to find the form; an FSP number,
' which selects the field layout; and the frame text, whose fields are cut out with Mid from
' character 6 onward and read mostly as hex. After the FSP-specific branch, the same call
' refreshes every in-use data logger slot owned by this form from the values now held on the form.
' CalcRampTimeParameters turns raw slope limiter counts into rise times for the FSP060 branch. If
' no form is found, the call does nothing at all.
Option Explicit On


Namespace Power_Config_Advanced
''' <summary>
''' Holds the decoder and its ramp-time helper. Per-window state lives on the form instance returned
''' by mod_Functions_FormSelect and on its controls. Actual values A and B, the external memory read
''' array with its counter, and the data logger table are written without the form prefix, so they
''' are not kept per window.
''' </summary>
Module mod_USIDecoder_MFU_SE_7_0
    '=================================================================================================
    'Description:   SW USIDecoder for MFU_SE.7.0
    '
    '
    'Inputs:        iUSINr      -Integer-   Unique USI Number for the MFU_SE or the intScope board
    '               iModuleNr   -Integer-   Module number
    '               iFSPNr      -Integer-   FSP number of the data to be decoded
    '               sDataToBeDecoded -string-    String data to be decoded
    '               
    'Returns:       None        This function does not return a value
    '
    '==================================================================================================
    Friend Sub MFU_SE_USIDecoder_7_0(ByVal iUSINr As Int32, _
                                ByVal iModuleNr As integer, _
                                ByVal iFSPNr As Integer, _
                                ByVal sDataToBeDecoded As String)

        'Declarations
        Dim prog_sw_sec As Integer = 0
        ' The six prog_sw_* values are filled only by the FSP240 branch, from two-digit decimal
        ' fields, and are combined there into one Date. They start at zero on every call and keep
        ' nothing between frames.
        Dim prog_sw_min As Integer = 0
        Dim prog_sw_hour As Integer = 0
        Dim prog_sw_day As Integer = 0
        Dim prog_sw_month As Integer = 0
        Dim prog_sw_year As Integer = 0
        ' sParaValue has two uses: FSP240 copies the whole frame into it, while FSP248 uses it as
        ' a shrinking buffer of memory words not yet read.
        Dim sParaValue As String
        Dim dTempKey As Double
        ' Although named for FSP001, this variable is also used by the FSP095 branch for its
        ' 16-bit comparator control word. Each branch overwrites it before testing bits, so no
        ' value carries over between branches.
        Dim ulFSP001_ChannelA_Status As ULong = &H0
        Dim clStatusBitWordColor As System.Drawing.Color
        Dim sTempString As String
        Dim iTemp As Integer
        Dim iTempLimit As Integer

        Dim MFU_SE As frm_MFU_SE_7_0
        ' DirectCast accepts Nothing or a frm_MFU_SE_7_0 (or a derived form). Any other object
        ' type raises InvalidCastException here, before the Nothing check below is reached.
        MFU_SE = DirectCast(mod_Functions.mod_Functions_FormSelect(iUSINr, iModuleNr), frm_MFU_SE_7_0)


        'First try to select the Form associated with the lUSINr
        If (IsNothing(MFU_SE) = False) Then

            ' VB evaluates each Case expression in order until one equals iFSPNr, so
            ' mod_Convert_FSPStringIntoInteger runs once for every Case tried on every frame. An
            ' FSP number that matches no name decodes nothing, but the data logger refresh after
            ' End Select still runs. If two names converted to the same number, only the first of
            ' those branches would ever run.
            Select Case (iFSPNr)

                ' Matching this case still ends the search early; the frame itself has no effect.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP000_ModulDescriptorStructure")
                    'FSP000_ModulDescriptor(lFSPNr)
                    'Ignore for the moment


                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    'FSP001_ChannelStatusWord(lFSPNr)
                    ulFSP001_ChannelA_Status = CULng("&H" & Mid(sDataToBeDecoded, 6, 6))

                    ' The status word is the six hex digits at characters 6 to 11, read as an
                    ' unsigned value from 0 to &HFFFFFF. A field of 100000 has index 20 set, so
                    ' the label reads enabled. The background colour of this label is set
                    ' separately by the FSP121 branch, so its text and its colour come from two
                    ' different frames.
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 20)) Then
                        MFU_SE.lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"
                    Else
                        MFU_SE.lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                    End If
                    ' Index 21 set (e.g. field 200000) selects remote operation: the status label
                    ' turns light green and only the remote set-value label is visible. Otherwise
                    ' the two local set-value labels are shown instead. Both arms set all three
                    ' labels' visibility, so no state from an earlier frame is left behind.
                    If (mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 21)) Then
                        MFU_SE.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                        MFU_SE.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"
                        MFU_SE.lbl_LocalSetValue_1.Visible = False
                        MFU_SE.lbl_LocalSetValue_2.Visible = False
                        MFU_SE.lbl_RemoteSetValue.Visible = True
                    Else
                        MFU_SE.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                        MFU_SE.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Local operation"
                        MFU_SE.lbl_LocalSetValue_1.Visible = True
                        MFU_SE.lbl_LocalSetValue_2.Visible = True
                        MFU_SE.lbl_RemoteSetValue.Visible = False
                    End If


                ' The six hex digits at characters 6 to 11 get 00 appended, which places the
                ' 24-bit field in the top three bytes of a 32-bit word. For example, field 400000
                ' becomes &H40000000 before mod_Convert_IntegerToDouble32BitScale scales it. The
                ' result goes to a variable outside the form, not through MFU_SE.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                    'FSP020_ActualValue_A(lFSPNr)
                    FriendGlobal_dSystemActualValueA = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))

                ' This uses the same field and padding as FSP020, written to the B variable. The
                ' data logger's ActualValue channels below do not read these two variables.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP021_ActualValue_B")
                    'FSP021_ActualValue_B(lFSPNr)
                    FriendGlobal_dSystemActualValueB = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))

                ' The four set-value branches share one pattern: six hex digits are padded to 32
                ' bits, scaled by the helper, and shown with two decimals, so a scaled 3.14159
                ' appears as 3.14. Only the text box is written, so anything typed into it is
                ' replaced by the next such frame.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A")
                    'FSP030_SetValue_A(lFSPNr)
                    MFU_SE.tbo_ControllerSetValueA.Text = Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP031_SetValue_B")
                    'FSP031_SetValue_B(lFSPNr)
                    MFU_SE.tbo_ControllerSetValueB.Text = Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP032_SetValue_C")
                    'FSP032_SetValue_C(lFSPNr)
                    MFU_SE.tbo_ControllerSetValueC.Text = Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP033_SetValue_D")
                    'FSP033_SetValue_D(lFSPNr)
                    MFU_SE.tbo_ControllerSetValueD.Text = Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")

                ' FSP050 carries eight 4-hex-digit counts back to back at characters 6, 10, 14 and
                ' so on up to 34. Each count is scaled by 5/2^14, about 0.000305 per step, and the
                ' two 12 V rails are multiplied by 11 as well. For example, count 0E00 = 3584
                ' gives 3584 × 5 / 16384 = 1.09375, and times 11 gives 12.03. The results are only
                ' stored on the form here; the data logger loop below passes them on.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    'FSP050_SupplyMonitoring(lFSPNr)                
                    MFU_SE.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * (5.0 / 2 ^ 14) * 11
                    ' The pad channels use the plain 5/2^14 scale with no factor of 11. Their
                    ' fields alternate with the 12 V fields, at characters 10 and 18.
                    MFU_SE.FriendClass_dModulePowerPad1 = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * (5.0 / 2 ^ 14)
                    MFU_SE.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * (5.0 / 2 ^ 14) * 11
                    MFU_SE.FriendClass_dModulePowerPad2 = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * (5.0 / 2 ^ 14)
                    ' The four digital rails take the last four fields, at characters 22, 26, 30
                    ' and 34, with the plain scale. For example, count 2A3D = 10813 gives 10813 ×
                    ' 5 / 16384 ≈ 3.30. The frame must reach character 37 for the last field to be
                    ' complete.
                    MFU_SE.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * (5.0 / 2 ^ 14)
                    MFU_SE.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * (5.0 / 2 ^ 14)
                    MFU_SE.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * (5.0 / 2 ^ 14)
                    MFU_SE.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * (5.0 / 2 ^ 14)

                ' Three one-byte temperatures sit at characters 8, 10 and 12; characters 6 and 7
                ' are skipped. Each byte is stored unscaled, so 1E is recorded as 30, and the
                ' logger later formats these values with "00".
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    MFU_SE.FriendClass_dEnvirementTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                    MFU_SE.FriendClass_dDCDCConverterTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    MFU_SE.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))

                ' FSP060 is the slope limiter setup. Character 7 is a flag nibble: bit 0 lock
                ' value, bit 1 current-equal signal inactive, bit 2 expert mode, bit 3 unit of
                ' ramp A. Character 6 holds the units of ramps E, D, C and B in bits 3 to 0.
                ' Thresholds take four 4-digit fields starting at character 8, ramp counts take
                ' characters 24 to 53, and the output limits take characters 54 to 65.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP060_SlopeLimiter_C1")
                    'FSP060_SlopeLimiter_C1(lFSPNr)
                    'Config_SlopeLimiter_C1*
                    MFU_SE.SlopeLimiterControl_C1.pbCurrentEqualSignalInactive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    ' A single hex character parses to 0 through 15, so only bit indexes 0 to 3 of
                    ' it can ever test as set.
                    MFU_SE.SlopeLimiterControl_C1.pbLockValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    ' Thresholds are 16-bit fields padded with 0000, which puts them in the top
                    ' two bytes before scaling. Field 4000 becomes &H40000000, the same word that
                    ' a 24-bit field of 400000 produces elsewhere. They are assigned D, C, B, A
                    ' from left to right, the reverse of their letters.
                    MFU_SE.SlopeLimiterControl_C1.pdThreshold_D = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 8, 4) & "0000")))
                    MFU_SE.SlopeLimiterControl_C1.pdThreshold_C = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 4) & "0000")))
                    MFU_SE.SlopeLimiterControl_C1.pdThreshold_B = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 16, 4) & "0000")))
                    MFU_SE.SlopeLimiterControl_C1.pdThreshold_A = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 20, 4) & "0000")))

                    iTemp = CInt(CULng("&H" & Mid(sDataToBeDecoded, 6, 4)))

                    'RTC Parameters
                    'PBC
                    MFU_SE.SlopeLimiterControl_C1.pbchk_ExpertMode = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)

                    'RTC Value
                    If Not (mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid(sDataToBeDecoded, 7, 1)), 2)) Then
                        ' Without expert mode, only ramp A is read from the frame. D, C and B are
                        ' zeroed with unit 0, and E is copied from A, so characters 24 to 47 are
                        ' ignored on this path.
                        MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_D = 0.0
                        MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
                        MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_C = 0.0
                        MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
                        MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_B = 0.0
                        MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0

                        ' Ramp A's count is the six hex digits at characters 48 to 53. Bit 3 of
                        ' character 7 chooses both the ×1000 scaling inside CalcRampTimeParameters
                        ' and the unit index set just below, so the value and its unit always
                        ' agree.
                        MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" + Mid(sDataToBeDecoded, 48, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))

                        ' E must be assigned after A; if it were copied earlier, it would take A's
                        ' value from the previous frame.
                        MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_E = MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_A
                        'RTC - Scaling
                        '---------------------------------------------------------------------------
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid(sDataToBeDecoded, 7, 1)), 3) Then 'value in seconds
                            ' Unit index 1 goes with the bit set and 0 with it clear; every ramp
                            ' uses this same 1/0 convention.
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_A = 1
                        Else                                'value in miliseconds
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
                        End If
                        ' Like the value, E's unit is copied only after A's unit is known.
                        MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_E = MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_A

                    Else
                        'RTC E
                        'RTC E Value
                        MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_E = CalcRampTimeParameters(CInt("&H" + Mid(sDataToBeDecoded, 24, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3))
                        ' In expert mode, ramps E, D, C and B each have their own 6-digit count,
                        ' at characters 24, 30, 36 and 42. Each takes its unit bit from character
                        ' 6, bit 3 for E down to bit 0 for B. Each bit is tested twice: once for
                        ' the scaling passed into the helper and once for the unit index.
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3) Then
                            'RTC E Unit
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_E = 1
                        Else
                            'RTC E Unit
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_E = 0
                        End If

                        'RTC D
                        'RTC D Value
                        MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_D = CalcRampTimeParameters(CInt("&H0" + Mid(sDataToBeDecoded, 30, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2))
                        ' The extra leading 0 in "&H0" only adds a zero digit, so the parsed value
                        ' is unchanged; a count of 000834 still gives 2100.
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2) Then
                            'RTC D Unit
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_D = 1
                        Else
                            'RTC D Unit
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
                        End If

                        'RTC C
                        'RTC C Value
                        MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_C = CalcRampTimeParameters(CInt("&H" + Mid(sDataToBeDecoded, 36, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1))
                        ' C follows the same pattern, with its count at characters 36 to 41 and
                        ' its unit from bit 1 of character 6.
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1) Then
                            'RTC C Unit
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_C = 1
                        Else
                            'RTC C Unit
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
                        End If

                        'RTC B
                        'RTC B Value
                        MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_B = CalcRampTimeParameters(CInt("&H" + Mid(sDataToBeDecoded, 42, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0))
                        ' Unary minus on a Boolean gives 1 or 0, because True is -1 in VB
                        ' arithmetic. That number converts back to True or False, so this test
                        ' behaves the same as the plain tests used for E, D and C.
                        If -(mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0)) Then
                            'RTC B Unit
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_B = 1
                        Else
                            'RTC B Unit
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0
                        End If

                        'RTC A
                        'RTC A Value
                        MFU_SE.SlopeLimiterControl_C1.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" + Mid(sDataToBeDecoded, 48, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        ' A is decoded identically on both paths, from characters 48 to 53 and bit
                        ' 3 of character 7.
                        If -(mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)) Then
                            'RTC A Unit
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_A = 1
                        Else
                            'RTC A Unit
                            MFU_SE.SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
                        End If
                    End If

                    'UoMaxValue
                    MFU_SE.SlopeLimiterControl_C1.pdUoMaxValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")))
                    'UoMinValue
                    MFU_SE.SlopeLimiterControl_C1.pdUoMinValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")))

                ' Three 4-hex-digit multiplier selections are stored in reverse order: characters
                ' 14 to 17 feed control 1, 10 to 13 feed control 2, and 6 to 9 feed control 3. The
                ' raw integer goes to the property unscaled, so 0010 becomes 16.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP061_DifferenceCalculatorMultiplier")
                    'FSP061_DifferenceCalculatorMultiplier(lFSPNr)
                    'MultiplierFactor1
                    MFU_SE.DifferenceMultiplierControl1.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 14, 4)))
                    'MultiplierFactor2
                    MFU_SE.DifferenceMultiplierControl2.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 10, 4)))
                    'MultiplierFactor3
                    MFU_SE.DifferenceMultiplierControl3.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 4)))

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP063_MSP")
                    'FSP063_MSP(lFSPNr)
                    'Ignore for the moment

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP064_USIxHS_Multiplexer")
                    'FSP064_USIxHS_Multiplexer(lFSPNr)
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl6.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 6, 1))
                    ' FSP064 is 26 single hex characters, from character 6 to 31, each one a mux
                    ' index from 0 to 15. The six word-selector muxes come first, numbered
                    ' downward from 6 at character 6 to 1 at character 11.
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl5.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))
                    ' The ten USI-to-system muxes follow at characters 12 to 21, again numbered
                    ' downward from 10 to 01.
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl10.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 12, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl09.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 13, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 14, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 15, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl06.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 16, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl05.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 17, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl04.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 18, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl03.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 19, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl02.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 20, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl01.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 21, 1))
                    ' The ten data-to-USI muxes take characters 22 to 31, also numbered from 10
                    ' down to 01.
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl10.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 22, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl09.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 23, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl08.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 24, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl07.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 25, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl06.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 26, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl05.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 27, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl04.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 28, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl03.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 29, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl02.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 30, 1))
                    MFU_SE.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl01.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 31, 1))

                ' Only characters 7 and 9 are read, for trigger outputs 2 and 1; characters 6 and
                ' 8 are not used.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP065_FrontLemoMultiplexer")
                    'FSP065_FrontLemoMultiplexer(lFSPNr)
                    MFU_SE.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))
                    MFU_SE.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))

                ' Character 7 holds four inversion flags: bit 0 for set value 1, bit 1 for actual
                ' value 1, bit 2 for set value 2 and bit 3 for actual value 2. Characters 8 to 11
                ' hold the four mux indexes.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP070_Controller_InputSourceSelectionMultiplexer")
                    'FSP070_Controller_InputSourceSelectionMultiplexer(lFSPNr)
                    'Inverted values
                    MFU_SE.MuxControlSetValue1.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    MFU_SE.MuxControlActualValue1.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    MFU_SE.MuxControlSetValue2.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    MFU_SE.MuxControlActualValue2.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)
                    'Select index of the multipliers
                    MFU_SE.MuxControlActualValue2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    ' The index order for characters 8 to 11 is actual 2, set 2, actual 1, set 1,
                    ' which differs from the order of the inversion bits. For example, 3210 at
                    ' characters 8 to 11 gives actual value 2 index 3 and set value 1 index 0.
                    MFU_SE.MuxControlSetValue2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    MFU_SE.MuxControlActualValue1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    MFU_SE.MuxControlSetValue1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

                ' Each live-view branch stores one scaled 24-bit value on a control and then calls
                ' that control's chk_ExpandControl_DoWork, so the call runs with the new number
                ' already stored. These stored values are also what the data logger loop copies.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue")
                    'FSP071_Controller1_SetValue(lFSPNr)
                    MFU_SE.MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.MuxControlSetValue1.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP072_Controller1_ActualValue")
                    'FSP072_Controller1_ActualValue(lFSPNr)
                    MFU_SE.MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.MuxControlActualValue1.chk_ExpandControl_DoWork()

                ' Limit frames carry the maximum at characters 6 to 11 and the minimum at 12 to
                ' 17. Both are padded to 32 bits and scaled like the other 24-bit fields.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits")
                    'FSP073_Controller1_Limits(lFSPNr)
                    MFU_SE.PiControllerControl1.pdUoMaxValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.PiControllerControl1.pdUoMinValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings")
                    'FSP074_Controller1_PI_Settings(lFSPNr)
                    MFU_SE.PiControllerControl1.pbIControllerSlowActive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    dTempKey = (100000.0 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 2 ^ 20))
                    ' Truncate
                    If (dTempKey < 0.0) Then
                        dTempKey = 0.0
                    End If
                    MFU_SE.PiControllerControl1.pdIValue = dTempKey
                    ' P2 and P1 are read as unsigned integers with CUInt and divided by 2^20,
                    ' which leaves 20 fractional bits. For example, 00180000 = 1572864 gives 1.5.
                    MFU_SE.PiControllerControl1.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / 2 ^ 20
                    MFU_SE.PiControllerControl1.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / 2 ^ 20

                ' Comparator limit frames use the same two-field layout as the limit frames: the
                ' off threshold at characters 6 to 11 and the on threshold at 12 to 17.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits")
                    'FSP075_Controller1_I_Part_ComparatorLimits(lFSPNr)
                    MFU_SE.PiControllerControl1.pdIPartDisableComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.PiControllerControl1.pdIPartDisableComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation")
                    'FSP076_Controller1_SetValueDeviation(lFSPNr)
                    MFU_SE.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP077_Controller1_PI_Output")
                    'FSP077_Controller1_PI_Output(lFSPNr)
                    MFU_SE.PiControllerControl1.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.PiControllerControl1.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    MFU_SE.PiControllerControl1.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    MFU_SE.PiControllerControl1.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP078_Controller1_P2_Part_ComparatorLimit")
                    'FSP078_Controller1_P2_Part_ComparatorLimit(lFSPNr)
                    MFU_SE.PiControllerControl1.pdP2PartComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.PiControllerControl1.pdP2PartComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                ' The slope limiter's live output goes to the same control that FSP060 configures,
                ' so that one control holds both its settings and its current value.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP079_SlopeLimiterValues_C1")
                    'FSP079_SlopeLimiterValues_C1(lFSPNr)
                    MFU_SE.SlopeLimiterControl_C1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.SlopeLimiterControl_C1.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP081_Controller2_SetValue")
                    'FSP081_Controller2_SetValue(lFSPNr)
                    MFU_SE.MuxControlSetValue2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.MuxControlSetValue2.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP082_Controller2_ActualValue")
                    'FSP082_Controller2_ActualValue(lFSPNr)
                    MFU_SE.MuxControlActualValue2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.MuxControlActualValue2.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP083_Controller2_Limits")
                    'FSP083_Controller2_Limits(lFSPNr)
                    MFU_SE.PiControllerControl2.pdUoMaxValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.PiControllerControl2.pdUoMinValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP084_Controller2_PI_Settings")
                    'FSP084_Controller2_PI_Settings(lFSPNr)
                    MFU_SE.PiControllerControl2.pbIControllerSlowActive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    dTempKey = (100000.0 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 2 ^ 20))
                    ' Truncate
                    If (dTempKey < 0.0) Then
                        dTempKey = 0.0
                    End If
                    MFU_SE.PiControllerControl2.pdIValue = dTempKey
                    MFU_SE.PiControllerControl2.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / 2 ^ 20
                    MFU_SE.PiControllerControl2.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / 2 ^ 20

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP085_Controller2_I_Part_ComparatorLimits")
                    'FSP085_Controller2_I_Part_ComparatorLimits(lFSPNr)
                    MFU_SE.PiControllerControl2.pdIPartDisableComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.PiControllerControl2.pdIPartDisableComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP086_Controller2_SetValueDeviation")
                    'FSP086_Controller2_SetValueDeviation(lFSPNr)
                    MFU_SE.DifferenceMultiplierControl2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.DifferenceMultiplierControl2.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP087_Controller2_PI_Output")
                    'FSP087_Controller2_PI_Output(lFSPNr)
                    MFU_SE.PiControllerControl2.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.PiControllerControl2.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    MFU_SE.PiControllerControl2.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    MFU_SE.PiControllerControl2.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP088_Controller2_P2_Part_ComparatorLimit")
                    'FSP088_Controller2_P2_Part_ComparatorLimit(lFSPNr)
                    MFU_SE.PiControllerControl2.pdP2PartComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.PiControllerControl2.pdP2PartComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP090_AdderSourceSelectionMultiplexer")
                    'FSP090_AdderSourceSelectionMultiplexer(lFSPNr)
                    'Inverted values
                    MFU_SE.muxc_Adder1Summand1.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    MFU_SE.muxc_Adder1Summand2.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    'Select index of the multipliers
                    MFU_SE.muxc_Adder1Summand1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    MFU_SE.muxc_Adder1Summand2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP091_AdderLimits")
                    'FSP091_AdderLimits(lFSPNr)
                    MFU_SE.mmc_Adder.pdUoMaxValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.mmc_Adder.pdUoMinValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP092_AdderSumOut")
                    'FSP092_AdderSumOut(lFSPNr)
                    MFU_SE.mmc_Adder.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.mmc_Adder.chk_ExpandControl_DoWork()

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP095_ComparatorControl")
                    'FSP095_ComparatorControl(lFSPNr)
                    ulFSP001_ChannelA_Status = CULng("&H" & Mid(sDataToBeDecoded, 6, 4))
                    MFU_SE.PiControllerControl2.pbStaticValueOutActive = mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 12)
                    MFU_SE.PiControllerControl1.pbStaticValueOutActive = mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 11)
                    MFU_SE.ERLControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 10)
                    MFU_SE.PiControllerControl2.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 8)
                    MFU_SE.PiControllerControl2.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 7)
                    MFU_SE.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 5)
                    MFU_SE.V5V6ComparatorControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 3)
                    MFU_SE.PiControllerControl1.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 1)
                    MFU_SE.PiControllerControl1.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(ulFSP001_ChannelA_Status, 0)

                ' Character 6 selects controller 2's P2 comparator input and character 7 selects
                ' controller 1's, each as a single index from 0 to 15.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP097_SelValue2CompP2Comp")
                    'FSP097_SelValue2CompP2Comp(lFSPNr)
                    MFU_SE.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 6, 1))
                    MFU_SE.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))

                ' Both V5 limits go to the V5V6 comparator control: the off threshold from
                ' characters 6 to 11 and the on threshold from 12 to 17.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP100_V5_ComparatorLimits")
                    'FSP100_V5_ComparatorLimits(lFSPNr)
                    MFU_SE.V5V6ComparatorControl.pdComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.V5V6ComparatorControl.pdComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP101_Degauss_ComparatorLimit")
                    'FSP101_Degauss_ComparatorLimit(lFSPNr)
                    MFU_SE.DegaussTreshholdComparatorControl.pdComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.DegaussTreshholdComparatorControl.pdComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                'IT060_USI_5372
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP102_PWM_FDrive_ComparatorLimits")
                    'FSP102_PWM_FDrive_ComparatorLimits(lFSPNr)
                    MFU_SE.PiControllerControl1.pdStaticValueOutComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.PiControllerControl1.pdStaticValueOutComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                ' Like FSP102 does for controller 1, FSP103 fills controller 2's static-value-out
                ' comparator thresholds, off at characters 6 to 11 and on at 12 to 17.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP103_PWM_FDrive2_ComparatorLimits")
                    'FSP103_PWM_FDrive2_ComparatorLimits(lFSPNr)
                    MFU_SE.PiControllerControl2.pdStaticValueOutComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.PiControllerControl2.pdStaticValueOutComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                ' One 24-bit value becomes the static value control's external value; unlike the
                ' live-view branches, no refresh call follows.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP105_IGBT_AlternateSetValue")
                    'FSP105_IGBT_AlternateSetValue(lFSPNr)
                    MFU_SE.UStaticValueControl.pdExternalValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))


                ' Both fields land on ERLControl as its off and on comparator thresholds. That
                ' comparator's activation flag arrives separately, as bit 10 of FSP095.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP106_EnergyRecoverLimitation_CurrentDriveValue")
                    'FSP106_EnergyRecoverLimitation_CurrentDriveValue(lFSPNr)
                    MFU_SE.ERLControl.pdComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.ERLControl.pdComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                ' The output delay is a raw byte at characters 6 and 7, stored unscaled, so 0A
                ' gives 10. The threshold is a 24-bit field at characters 8 to 13, and the
                ' activation flag is bit 0 of character 14.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP108_LevelDetector_Configuartion")
                    'FSP108_LevelDetector_Configuartion(lFSPNr)
                    MFU_SE.LevelDetectorControl.pdtbo_DelayForLDOutput1_in_s = Val("&H" & Mid(sDataToBeDecoded, 6, 2))
                    MFU_SE.LevelDetectorControl.pdtbo_LevelThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 8, 6) & "00")))
                    MFU_SE.LevelDetectorControl.pbLevelDetectorActivated = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 14, 1)), 0)

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP109_CurrentComparator_MultipliedDeviation")
                    'FSP109_CurrentComparator_MultipliedDeviation(lFSPNr)
                    MFU_SE.DifferenceMultiplierControl3.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    MFU_SE.DifferenceMultiplierControl3.chk_ExpandControl_DoWork()

                ' This has the same layout as FSP070, but for the four DAC muxes. Inversion bits 0
                ' to 3 of character 7 go to DAC 4 down to DAC 1, and the indexes at characters 8
                ' to 11 follow the same DAC 4 to DAC 1 order.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP110_DACxSourceSelectionMultiplexer")
                    'FSP110_DACxSourceSelectionMultiplexer(lFSPNr)
                    'Inverted values
                    MFU_SE.MuxControlDAC4.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    MFU_SE.MuxControlDAC3.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    MFU_SE.MuxControlDAC2.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    MFU_SE.MuxControlDAC1.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)
                    'Select index of the multipliers
                    MFU_SE.MuxControlDAC4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    MFU_SE.MuxControlDAC3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    MFU_SE.MuxControlDAC2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    MFU_SE.MuxControlDAC1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))


                ' Four gain/offset pairs of 6-hex-digit fields follow, DAC 4 first: DAC 4 at
                ' characters 6 and 12, DAC 3 at 18 and 24, DAC 2 at 30 and 36, DAC 1 at 42 and 48.
                ' Gains are the plain count divided by 2^22, so 400000 (4194304) shows as 1.0000
                ' and 600000 as 1.5000.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP111_DACGain_Offset")
                    'FSP111_DACGain_Offset(lFSPNr)
                    MFU_SE.tbo_DACGain_4.Text = (Val("&H" & Mid(sDataToBeDecoded, 6, 6)) / 2 ^ 22).ToString("0.0000")
                    ' Offsets go through the padded 32-bit helper like the other 24-bit fields,
                    ' while gains use the plain count. Both are shown with four decimals.
                    MFU_SE.tbo_DACOffset_4.Text = (mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))).ToString("0.0000")
                    MFU_SE.tbo_DACGain_3.Text = (Val("&H" & Mid(sDataToBeDecoded, 18, 6)) / 2 ^ 22).ToString("0.0000")
                    MFU_SE.tbo_DACOffset_3.Text = (mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))).ToString("0.0000")
                    MFU_SE.tbo_DACGain_2.Text = (Val("&H" & Mid(sDataToBeDecoded, 30, 6)) / 2 ^ 22).ToString("0.0000")
                    MFU_SE.tbo_DACOffset_2.Text = (mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")))).ToString("0.0000")
                    MFU_SE.tbo_DACGain_1.Text = (Val("&H" & Mid(sDataToBeDecoded, 42, 6)) / 2 ^ 22).ToString("0.0000")
                    MFU_SE.tbo_DACOffset_1.Text = (mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00")))).ToString("0.0000")

                ' The intScope frames FSP117, FSP230 and FSP245 are passed whole, including their
                ' first five characters, to the intScope user control, which parses them itself.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP117_intScopeTriggerReadOut")
                    MFU_SE.UserControl_MFUintScope.intScope_Decode_FSP117_Reply(sDataToBeDecoded)

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits")
                    ' Status bits are applied only while the controller configuration tab is
                    ' selected, compared by tab Name. On any other tab the frame changes nothing,
                    ' and the indicators keep their last state.
                    Select Case MFU_SE.TabControl.SelectedTab.Name
                        Case MFU_SE.TabControllerConfiguration.Name
                            ' Bit 3 of character 10 colours the controller lock labels 01 to 05,
                            ' 07 and 08 and the configuration lock label together: LimeGreen when
                            ' set, light coral when clear.
                            clStatusBitWordColor = mod_Functions.mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng(("&H" & Mid(sDataToBeDecoded, 10, 1))), 3), System.Drawing.Color.LimeGreen, mod_Constants.ProjectWideConstants.cColorLightCoral)
                            MFU_SE.lbl_ControllerLock01.BackColor = clStatusBitWordColor
                            MFU_SE.lbl_ControllerLock02.BackColor = clStatusBitWordColor
                            MFU_SE.lbl_ControllerLock03.BackColor = clStatusBitWordColor
                            MFU_SE.lbl_ControllerLock04.BackColor = clStatusBitWordColor
                            MFU_SE.lbl_ControllerLock05.BackColor = clStatusBitWordColor
                            MFU_SE.lbl_ControllerLock07.BackColor = clStatusBitWordColor
                            MFU_SE.lbl_ControllerLock08.BackColor = clStatusBitWordColor
                            MFU_SE.lbl_ControllerConfiguration_ControllerLock.BackColor = clStatusBitWordColor

                            'Statusbit PWM_FDRIVE (DegaussTreshholdComparatorControl) 
                            If (mod_Functions_CheckIfSpecificBitIsSet(CULng(("&H" & Mid(sDataToBeDecoded, 8, 1))), 3)) Then
                                ' Bit 3 of character 8 drives the degauss comparator. When set, it
                                ' gives frame colour 1, a green output label and the left-active
                                ' switch image; when clear, frame colour 2, light coral and the
                                ' right-active image. Frame colours 1 and 2 mean the same for
                                ' every indicator in this branch.
                                MFU_SE.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 1
                                MFU_SE.lbl_DegaussingComparatorOutput.BackColor = System.Drawing.Color.LimeGreen
                                MFU_SE.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Resources.Switch_DU_LeftActive_29x25
                            Else
                                MFU_SE.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 2
                                MFU_SE.lbl_DegaussingComparatorOutput.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                MFU_SE.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Resources.Switch_DU_RightActive_29x25
                            End If

                            'Statusbit of the Level Detector - just active with Expert Mode
                            If (MFU_SE.chb_ControllerConfig_ExpertMode.Checked) Then
                                ' The level detector indicator is updated only while the expert
                                ' mode check box is ticked; otherwise its labels, frame colour and
                                ' switch image keep their last values. Bit 0 of character 9 is the
                                ' detector output.
                                If (mod_Functions_CheckIfSpecificBitIsSet(CULng(("&H" & Mid(sDataToBeDecoded, 9, 1))), 0)) Then
                                    MFU_SE.LevelDetectorControl.piControlFrameColorForLiveView = 1
                                    MFU_SE.lbl_CurrentLevelDetectorOutput_1.BackColor = System.Drawing.Color.LimeGreen
                                    MFU_SE.lbl_CurrentLevelDetectorOutput_2.BackColor = System.Drawing.Color.LimeGreen
                                    MFU_SE.lbl_CurrentLevelDetectorOutput_3.BackColor = System.Drawing.Color.LimeGreen
                                    MFU_SE.lbl_CurrentLevelDetectorOutput_4.BackColor = System.Drawing.Color.LimeGreen
                                    MFU_SE.lbl_SwitchAdderSummand2.Image = My.Resources.Resources.Switch_DU_LeftActive_29x25
                                Else
                                    MFU_SE.LevelDetectorControl.piControlFrameColorForLiveView = 2
                                    MFU_SE.lbl_CurrentLevelDetectorOutput_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    MFU_SE.lbl_CurrentLevelDetectorOutput_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    MFU_SE.lbl_CurrentLevelDetectorOutput_3.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    MFU_SE.lbl_CurrentLevelDetectorOutput_4.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    MFU_SE.lbl_SwitchAdderSummand2.Image = My.Resources.Resources.Switch_DU_RightActive_29x25
                                End If
                            End If

                            'StatusBit of the Comparator of V5V6Controllers (V5V6ComparatorControl)
                            If (mod_Functions_CheckIfSpecificBitIsSet(CULng(("&H" & Mid(sDataToBeDecoded, 9, 1))), 1)) Then
                                ' Bit 1 of character 9 sets only the V5V6 comparator's frame
                                ' colour; no labels change.
                                MFU_SE.V5V6ComparatorControl.piControlFrameColorForLiveView = 1
                            Else
                                MFU_SE.V5V6ComparatorControl.piControlFrameColorForLiveView = 2
                            End If

                            'StatusBit of P2-Comparator (SlopeLimiterControl_C1)
                            If (mod_Functions_CheckIfSpecificBitIsSet(CULng(("&H" & Mid(sDataToBeDecoded, 10, 1))), 2)) Then
                                ' Bit 2 of character 10 sets the slope limiter's frame colour; it
                                ' is read from the same character as the lock bit above.
                                MFU_SE.SlopeLimiterControl_C1.piControlFrameColorForLiveView = 1
                            Else
                                MFU_SE.SlopeLimiterControl_C1.piControlFrameColorForLiveView = 2
                            End If

                    End Select


                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP230_SW_intScopeHeaderReadOut")
                    MFU_SE.UserControl_MFUintScope.intScope_Decode_FSP230_Reply(sDataToBeDecoded)

                ' FSP234 is matched so that it does nothing. FSP237, which follows, is not decoded
                ' here; its whole frame is forwarded through mod_Events_ForwardReadFSPData.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS")
                    'Do nothing

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream")
                    'FSP237_SW_HighSpeedStream(lFSPNr)
                    mod_Events_ForwardReadFSPData(sDataToBeDecoded)

                ' The clock frame is read as decimal, not hex. Two-digit fields sit at characters
                ' 8 (day), 10 (month), 12 (year), 14 (hour), 16 (minute) and 18 (second);
                ' characters 6 and 7 are unused.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP240_SW_RealTimeClock")
                    'FSP240_SW_RealTimeClock(lFSPNr)
                    sParaValue = sDataToBeDecoded
                    prog_sw_day = CInt(Val(Mid(sParaValue, 8, 2)))
                    prog_sw_month = CInt(Val(Mid(sParaValue, 10, 2)))
                    ' Only two year digits arrive, so 2000 is added: a field from 00 to 99 maps to
                    ' a year from 2000 to 2099.
                    prog_sw_year = CInt(2000 + Val(Mid(sParaValue, 12, 2)))
                    prog_sw_hour = CInt(Val(Mid(sParaValue, 14, 2)))
                    prog_sw_min = CInt(Val(Mid(sParaValue, 16, 2)))
                    prog_sw_sec = CInt(Val(Mid(sParaValue, 18, 2)))
                    ' New Date throws ArgumentOutOfRangeException for impossible fields, such as
                    ' month 0 or hour 24. A malformed clock frame therefore ends the call here,
                    ' before the data logger form is notified and the time label is updated.
                    MFU_SE.FriendClass_dateMFURealtimeClock = New Date(prog_sw_year, prog_sw_month, prog_sw_day, prog_sw_hour, prog_sw_min, prog_sw_sec)

                    'AV007long_4843 (Datalogger Addon)-12-03-2012 Start
                    mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Nothing, System.EventArgs.Empty)
                    'AV007long_4843 (Datalogger Addon)-12-03-2012 End
                    MFU_SE.MFULocalTime.Text = Format(MFU_SE.FriendClass_dateMFURealtimeClock, "HH:mm:ss d.M.yyyy")


                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP245_SW_intScopeDataStreamReadOut")
                    MFU_SE.UserControl_MFUintScope.intScope_Decode_FSP245_Reply(sDataToBeDecoded)

                ' The payload runs from character 6 through the second-to-last character (Len − 6
                ' characters), so the frame's final character is never read.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP248_SW_ReadExtRAMData")
                    'FSP248_SW_ReadExtRAMData(lFSPNr)
                    sParaValue = Mid(sDataToBeDecoded, 6, Len(sDataToBeDecoded) - 6)
                    ' Each pass takes eight hex digits as one memory word, and a trailing group
                    ' shorter than eight is ignored. For example, a 17-character payload yields
                    ' two words and drops one character.
                    Do Until (Len(sParaValue) < 8)
                        'extract one ExtRAM-Enty
                        sTempString = Left(sParaValue, 8)
                        ' When exactly eight characters remain, the length passed here is 0. Mid
                        ' then returns an empty string, which ends the loop.
                        sParaValue = Mid(sParaValue, 9, Len(sParaValue) - 8)

                        'Add the parameters to the specific parameter list array
                        FriendGlobal_dMFUExtMemoryDataReadArray(FriendGlobal_lMFUExtMemoryDataReadCounter) = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sTempString, 1, 8))))
                        ' Words are stored at the global counter, which this code only increases.
                        ' Successive FSP248 frames therefore keep appending in order from where
                        ' the previous one stopped.
                        FriendGlobal_lMFUExtMemoryDataReadCounter = FriendGlobal_lMFUExtMemoryDataReadCounter + 1
                    Loop

            End Select

            ' After every decoded frame, whatever its FSP number, logger slots 1 to 20 are
            ' scanned. Each in-use slot owned by this form gets its channel's current value, a
            ' unit and a format string. Values this frame did not touch are copied again
            ' unchanged, so each slot holds the last value decoded for its channel.
            For iTempLimit = 1 To 20
                ' And evaluates both operands, so the Contains test runs even for unused slots.
                ' Ownership is a substring test on this form's Name, so an owner string contained
                ' in several form names matches each of those forms.
                If ((FriendGlobal_strctDataLogger(iTempLimit).bDLChannelInUse = True) And (MFU_SE.Name).Contains(FriendGlobal_strctDataLogger(iTempLimit).sDLChannelInUseByThisForm)) Then
                    ' Channel names must match exactly, including case and spaces; some, such as
                    ' "ActualValue B " and "Controller1 ActualValue ", end in a space. A slot
                    ' whose name matches no Case keeps its previous value, unit and format.
                    Select Case FriendGlobal_strctDataLogger(iTempLimit).sDLCurrentChannelName
                        ' Supply channels copy the FSP050 results in volts with two decimals.
                        Case "+1,2V supply"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dModuleDigitalPowerPos1_2V
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.00"
                        Case "+2,5V supply"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dModuleDigitalPowerPos2_5V
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.00"
                        Case "+3,3V supply"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dModuleDigitalPowerPos3_3V
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.00"
                        Case "+5,0V supply"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dModuleDigitalPowerPos5_0V
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.00"
                        Case "+12,0V supply"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dModuleAnalogPowerPos12_0V
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.00"
                        Case "-12,0V supply"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dModuleAnalogPowerNeg12_0V
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.00"
                        Case "PAD1 supply"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dModulePowerPad1
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.00"
                        Case "PAD2 supply"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dModulePowerPad2
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.00"
                        ' Temperature channels copy the raw FSP053 bytes with unit °C and a
                        ' two-digit integer format.
                        Case "Temperature environment"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dEnvirementTemperatureValue
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "00"
                        Case "Temperature DCDC conv."
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dDCDCConverterTemperatureValue
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "00"
                        Case "Temperature regulator"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.FriendClass_dRegulatorTemperatureValue
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "00"
                        ' The actual values come from the remote-control user control's
                        ' properties, not from the variables filled by FSP020 and FSP021, and are
                        ' shown with four decimals.
                        Case "ActualValue A"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.UserControl_MFURemoteControl.pdPSUActualValueA
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "ActualValue B "
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.UserControl_MFURemoteControl.pdPSUActualValueB
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        ' Controller, deviation and adder channels copy the live-view and PI
                        ' output values stored by the FSP071 to FSP092 branches.
                        Case "Controller1 SetValue"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.MuxControlSetValue1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 ActualValue "
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.MuxControlActualValue1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 SetValueDeviation"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 P_Output"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.PiControllerControl1.pdPI_Out_P_Value
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 I_Output"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.PiControllerControl1.pdPI_Out_I_Value
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 PI_Output"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.PiControllerControl1.pdPI_Out_PI_Value
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 SetValue"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.MuxControlSetValue2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 ActualValue"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.MuxControlActualValue2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 SetValueDeviation"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 P_Output"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.PiControllerControl2.pdPI_Out_P_Value
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 I_Output"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.PiControllerControl2.pdPI_Out_I_Value
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 PI_Output"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.PiControllerControl2.pdPI_Out_PI_Value
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                        Case "AdderSumOut"
                            FriendGlobal_strctDataLogger(iTempLimit).dDLCurrentChannelValue = MFU_SE.mmc_Adder.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iTempLimit).sDLChannelValueFormat = "0.0000"
                    End Select
                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Converts a raw ramp count into a rise time: 100000000 / Value × 2.09808349609375E-05, which
    ''' is 2098.08349609375 / Value, times 1000 when Scaling is True. For Value 2100 (hex 000834)
    ''' the result is about 0.99909, or about 999.09 with scaling. Larger counts give shorter times.
    ''' </summary>
    Private Function CalcRampTimeParameters(ByVal Value As Integer, ByVal Scaling As Boolean) As Double
        ' A count of 0 skips the division and returns 0.0, so a zero field shows as a rise time of
        ' 0.
        Dim dCalcResult As Double = 0.0
        'Check if the value gained from the device is equal zero
        If (Value = 0) Then
        Else
            dCalcResult = (100000000.0 / Value) * 2.09808349609375E-05
            ' The ×1000 applies whenever the caller's unit bit is set; the matching unit index is
            ' set by the caller, not here.
            If Scaling = True Then ' Scale s in ms
                dCalcResult = dCalcResult * 1000.0
            End If
        End If
        Return dCalcResult
    End Function

End Module
End Namespace
