' Decodes hex-text replies from one module and shows the results in the matching frm_MFU_SE_7_1
' window, its user controls, or project-wide mod_Variables globals, choosing the decoding by FSP
' number. The entry sub first looks up the window from the USI and module numbers; then one Select
' Case branch cuts fixed-width hex fields out of the reply with Mid and turns them into numbers
' with Val, CInt, CULng or CUInt. Most 24-bit fields are scaled through
' mod_Convert_IntegerToDouble32BitScale, and the slope-limiter branches turn rise-time counts into
' times with CalcRampTimeParameters. After every reply, whatever its FSP, the sub copies the
' values stored on the form into any of 20 data-logger channels that belong to this window, so
' each logged value is whatever the most recent reply of its kind left behind.
Imports Microsoft.VisualBasic.ControlChars

Namespace Power_Config_Advanced
''' <summary>
''' Keeps no state of its own: everything decoded is written to the form, its user controls or the
''' shared globals in mod_Variables, and the private helper below is used only by the slope-limiter
''' branches.
''' </summary>
Module mod_USIDecoder_MFU_SE_7_1

    ''' <summary>
    ''' iUSINr and iModuleNr only locate the window, iFSPNr selects the decoding branch, and
    ''' sDataToBeDecoded is a string of hex characters. Mid is 1-based, and no decoding branch reads
    ''' before character 6. Fields read with Val turn missing or non-hex characters into 0 and never
    ''' throw. Fields read with CInt, CULng or CUInt throw an InvalidCastException on malformed
    ''' text, which aborts the whole call, including the data-logger update at the end.
    ''' </summary>
    Friend Sub MFU_SE_USIDecoder_7_1(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        'dieses Unterprogramm decodiert die empfangenen daten und zeigt sie auf der oberfläche ordnungsgemäß an.


        Dim sHex As String
        ' Used only by the FSP001 branch to hold its 24-bit status word; it starts at 0 but is
        ' always assigned before it is tested.
        Dim lHex As ULong = 0
        ' Scratch value for the I-part time constant in the FSP074 and FSP084 branches, kept
        ' separate so it can be clamped before it reaches the control.
        Dim dValue As Double
        ' Computed once in the FSP121 branch so every controller-lock label and the lock text
        ' label get exactly the same colour from a single bit test.
        Dim cControllerLockColor As Drawing.Color



        Dim frmMFU As frm_MFU_SE_7_1
        ' CType throws if mod_Functions_FormSelect returns a window of another type. A Nothing
        ' result passes through and is handled by the check below.
        frmMFU = CType(mod_Functions_FormSelect(iUSINr, iModuleNr), frm_MFU_SE_7_1)

        ' Without a window nothing is decoded, and the data-logger channels are not refreshed
        ' either, because the logger loop sits inside this If.
        If IsNothing(frmMFU) = False Then
            ' The Case expressions are not constants. VB evaluates them in order, calling
            ' mod_Convert_FSPStringIntoInteger for each one until a result equals iFSPNr. If two
            ' names converted to the same number, the earlier Case would win. A new reply type
            ' needs a Case whose name string is one that mod_Convert_FSPStringIntoInteger
            ' recognises.
            Select Case iFSPNr

                ' Matched on purpose and left empty: nothing is decoded for FSP000, but the
                ' data-logger loop after the Select still runs.
                Case mod_Convert_FSPStringIntoInteger("FSP000_ModulDescriptorStructure")
                    '⌂'red⌂FSP000_ModulDescriptorStructure⌂black⌂
                    ' unwichtiges FSP das ich erst mal nicht implementiere


                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    '⌂'red⌂FSP001_ModuleStatus⌂black⌂

                    lHex = CULng("&H" & Mid(sDataToBeDecoded, 6, 6))

                    ' Characters 6-11 give a 24-bit word, and bit 20 alone decides the lock text.
                    ' This branch sets only the label's text; its BackColor is set by the FSP121
                    ' branch, so the two can briefly disagree until both replies have arrived.
                    If mod_Functions_CheckIfSpecificBitIsSet(lHex, 20) = True Then
                        'soft enable

                        frmMFU.lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"

                    Else
                        'lock disable

                        frmMFU.lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                    End If

                    ' Bit 21 chooses remote or local. In each branch the two local set-value
                    ' labels and the remote one are shown in opposite states, so only one kind of
                    ' set-value label is ever visible.
                    If mod_Functions_CheckIfSpecificBitIsSet(lHex, 21) = True Then
                        'remote
                        frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightGreen
                        frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"


                        'enable Setvalue labels local
                        frmMFU.lbl_LocalSetValue_1.Visible = False
                        frmMFU.lbl_LocalSetValue_2.Visible = False

                        'disable setvalue label remote
                        frmMFU.lbl_RemoteSetValue.Visible = True

                    Else
                        'local
                        frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightCoral
                        frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Local operation"

                        frmMFU.lbl_LocalSetValue_1.Visible = True
                        frmMFU.lbl_LocalSetValue_2.Visible = True

                        frmMFU.lbl_RemoteSetValue.Visible = False
                    End If


                ' The result goes to a mod_Variables global instead of the form. Appending "00"
                ' moves the 24-bit field into the upper three bytes of a 32-bit word before
                ' scaling; for example "123456" becomes "&H12345600". Every read that appends "00"
                ' in this sub uses the same layout.
                Case mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                    '⌂'red⌂FSP020_ActualValue_A⌂black⌂
                    mod_Variables.FriendGlobal_dSystemActualValueA = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))


                ' Same layout as FSP020: one 24-bit field at characters 6-11, stored in the B
                ' global.
                Case mod_Convert_FSPStringIntoInteger("FSP021_ActualValue_B")
                    '⌂'red⌂FSP021_ActualValue_B⌂black⌂
                    mod_Variables.FriendGlobal_dSystemActualValueB = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))


                ' Set values A to D each arrive as one 24-bit field at characters 6-11 and are
                ' shown as text with Format "0.00", so a scaled value of 3.14159 appears as
                ' "3.14".
                Case mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A")
                    '⌂'red⌂FSP030_SetValue_A⌂black⌂
                    frmMFU.tbo_ControllerSetValueA.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")


                Case mod_Convert_FSPStringIntoInteger("FSP031_SetValue_B")
                    '⌂'red⌂FSP031_SetValue_B⌂black⌂
                    frmMFU.tbo_ControllerSetValueB.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")


                Case mod_Convert_FSPStringIntoInteger("FSP032_SetValue_C")
                    '⌂'red⌂FSP032_SetValue_C⌂black⌂
                    frmMFU.tbo_ControllerSetValueC.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")


                Case mod_Convert_FSPStringIntoInteger("FSP033_SetValue_D")
                    '⌂'red⌂FSP033_SetValue_D⌂black⌂
                    frmMFU.tbo_ControllerSetValueD.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")


                ' Eight 4-hex-digit fields fill characters 6-37 in this order: -12 V, PAD1, +12 V,
                ' PAD2, 5.0 V, 3.3 V, 2.5 V and 1.2 V. Each raw count is multiplied by
                ' 0.00030517578125: "1000" is 4096 and gives 1.25, and the two 12 V rails multiply
                ' that again by 11, giving 13.75. The results are kept in form fields and are read
                ' by the data-logger loop.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    '⌂'red⌂FSP050_SupplyMonitoring⌂black⌂

                    frmMFU.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.00030517578125 * 11 '12km, 1k gesamtspannungsteiler, somit 11fach
                    frmMFU.FriendClass_dModulePowerPad1 = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.00030517578125
                    frmMFU.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 11 '12km, 1k gesamtspannungsteiler, somit 11fach
                    frmMFU.FriendClass_dModulePowerPad2 = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.00030517578125
                    frmMFU.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                    frmMFU.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                    frmMFU.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                    frmMFU.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.00030517578125


                ' Characters 6-7 are skipped. The three one-byte fields at 8-9, 10-11 and 12-13
                ' are stored as raw numbers with no scaling, so "2A" becomes 42. Two hex digits
                ' through Val can never be negative here.
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    '⌂'red⌂FSP053_ModuleTemperatures⌂black⌂

                    frmMFU.FriendClass_dEnvirementTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                    frmMFU.FriendClass_dDCDCConverterTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    frmMFU.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))


                ' Layout of the FSP060 reply. Character 6 is a nibble of unit flags for ramps E,
                ' D, C and B (bits 3 to 0). Character 7 holds the lock flag (bit 0), the
                ' current-equal flag (bit 1), expert mode (bit 2) and the unit flag of ramp A (bit
                ' 3). Characters 8-23 carry thresholds D, C, B and A, characters 24-53 five ramp
                ' counts E, D, C, B and A, and characters 54-65 the two limits.
                Case mod_Convert_FSPStringIntoInteger("FSP060_SlopeLimiter_C1")
                    '⌂'red⌂FSP060_SlopeLimiter_C1⌂black⌂

                    frmMFU.SlopeLimiterControl_C1.pbCurrentEqualSignalInactive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    frmMFU.SlopeLimiterControl_C1.pbLockValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)

                    ' Each threshold is 4 hex digits with "0000" appended, which puts the 16-bit
                    ' field into the upper half of a 32-bit word: "1234" becomes "&H12340000".
                    ' Thresholds run D, C, B, A at characters 8, 12, 16 and 20.
                    frmMFU.SlopeLimiterControl_C1.pdThreshold_D = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 8, 4) & "0000")))
                    frmMFU.SlopeLimiterControl_C1.pdThreshold_C = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 4) & "0000")))
                    frmMFU.SlopeLimiterControl_C1.pdThreshold_B = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 16, 4) & "0000")))
                    frmMFU.SlopeLimiterControl_C1.pdThreshold_A = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 20, 4) & "0000")))

                    Dim CheckIfExpertModeIsActive As Integer = CInt(CULng("&H" & Mid(sDataToBeDecoded, 6, 4)))
                    ' The expert-mode flag shown on the control and the test that picks the ramp
                    ' branch below read the same bit, bit 2 of character 7, so the display and the
                    ' decoded ramps always agree.
                    frmMFU.SlopeLimiterControl_C1.pbchk_ExpertMode = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)

                    ' falnks reversed
                    If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2) = False Then
                        'check if only one default value should be used in expertmode
                        frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_D = 0
                        frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
                        frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_C = 0
                        frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
                        frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_B = 0
                        frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0

                        ' Without expert mode only ramp A is decoded, from characters 48-53, using
                        ' bit 3 of character 7 as its unit flag. D, C and B are forced to 0 with
                        ' unit 0. Example: a count of 1000 gives 2.09808349609375 with the flag
                        ' clear and about 2098.08 with it set.
                        frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        ' E is copied from A only after A has been computed, so outside expert
                        ' mode E always equals A. Reordering these two lines would copy a stale
                        ' value.
                        frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_E = frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_A
                        ' The unit index is taken from the same bit that was passed as Scaling, so
                        ' piRiseTimeUnit is 1 exactly when the time has been multiplied by 1000.
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) Then
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_A = 1
                        Else
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
                        End If
                        frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_E = frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_A

                    Else
                        'if more than one only value should be used
                        frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_E = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 24, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3))
                        ' In expert mode each of E, D, C and B has its own 6-digit count and its
                        ' own unit bit in character 6 (bit 3 for E, 2 for D, 1 for C, 0 for B).
                        ' Each unit index is set right after its time from the same bit, keeping
                        ' value and unit paired.
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3) Then
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_E = 1
                        Else
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_E = 0
                        End If


                        ' The extra "0" after "&H" does not change the parsed value. Unlike Val,
                        ' CInt throws if the six characters are not valid hex.
                        frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_D = CalcRampTimeParameters(CInt("&H0" & Mid(sDataToBeDecoded, 30, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2) Then
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_D = 1
                        Else
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
                        End If

                        frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_C = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 36, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1) Then
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_C = 1
                        Else
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
                        End If


                        frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_B = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 42, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0) Then
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_B = 1
                        Else
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0
                        End If
                        ' Ramp A is decoded the same way in both branches, from characters 48-53
                        ' with bit 3 of character 7, so only E, D, C and B depend on expert mode.
                        frmMFU.SlopeLimiterControl_C1.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) Then
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_A = 1
                        Else
                            frmMFU.SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
                        End If

                    End If

                    ' The output limits are decoded whatever the mode: the maximum from characters
                    ' 54-59 and the minimum from 60-65, so a complete reply needs at least 65
                    ' characters.
                    frmMFU.SlopeLimiterControl_C1.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")))
                    frmMFU.SlopeLimiterControl_C1.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")))


                ' The three multipliers arrive in reverse order: control 3 from characters 6-9,
                ' control 2 from 10-13 and control 1 from 14-17. They are raw integers, so "0004"
                ' gives 4.
                Case mod_Convert_FSPStringIntoInteger("FSP061_DifferenceCalculatorMultiplier")
                    '⌂'red⌂FSP061_DifferenceCalculatorMultiplier⌂black⌂
                    frmMFU.DifferenceMultiplierControl1.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 14, 4)))
                    frmMFU.DifferenceMultiplierControl2.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 10, 4)))
                    frmMFU.DifferenceMultiplierControl3.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 4)))


                ' Matched and deliberately left without decoding; only the data-logger loop runs
                ' afterwards.
                Case mod_Convert_FSPStringIntoInteger("FSP063_MSP")  '⌂'red⌂FSP063_MSP⌂black⌂
                    ' unwichtiges FSP das ich erst mal nicht implementiere


                Case mod_Convert_FSPStringIntoInteger("FSP064_USIxHS_Multiplexer")
                    '⌂'red⌂FSP064_USIxHS_Multiplexer⌂black⌂
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl6.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 6, 1))
                    ' One hex digit per selector, 26 in all across characters 6-31, each giving an
                    ' index from 0 to 15. Word selectors 6 to 1 take characters 6-11,
                    ' USI-to-system selectors 10 to 01 take 12-21, and data-to-USI selectors 10 to
                    ' 01 take 22-31. CInt throws on a non-hex digit.
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl5.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl10.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 12, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl09.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 13, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 14, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 15, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl06.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 16, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl05.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 17, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl04.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 18, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl03.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 19, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl02.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 20, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl01.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 21, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl10.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 22, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl09.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 23, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl08.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 24, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl07.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 25, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl06.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 26, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl05.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 27, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl04.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 28, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl03.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 29, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl02.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 30, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl01.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 31, 1))


                ' Only characters 7 and 9 are read: character 7 drives trigger output 2 and
                ' character 9 drives output 1. Characters 6 and 8 are skipped.
                Case mod_Convert_FSPStringIntoInteger("FSP065_FrontLemoMultiplexer")
                    '⌂'red⌂FSP065_FrontLemoMultiplexer⌂black⌂
                    frmMFU.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))
                    frmMFU.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))


                ' Character 7 holds the four inversion flags: bit 0 for set value 1, bit 1 for
                ' actual value 1, bit 2 for set value 2 and bit 3 for actual value 2. Characters
                ' 8-11 hold the selector indexes in the order actual 2, set 2, actual 1, set 1.
                Case mod_Convert_FSPStringIntoInteger("FSP070_Controller_InputSourceSelectionMultiplexer")
                    '⌂'red⌂FSP070_Controller_InputSourceSelectionMultiplexer⌂black⌂

                    frmMFU.MuxControlSetValue1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    frmMFU.MuxControlActualValue1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    frmMFU.MuxControlSetValue2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    frmMFU.MuxControlActualValue2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)

                    frmMFU.MuxControlActualValue2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    frmMFU.MuxControlSetValue2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))

                    frmMFU.MuxControlActualValue1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    frmMFU.MuxControlSetValue1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

                ' The live value is stored before chk_ExpandControl_DoWork is called, so that call
                ' works with the new value. Every live-view branch below keeps this order.
                Case mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue")
                    '⌂'red⌂FSP071_Controller1_SetValue⌂black⌂
                    frmMFU.MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    ' The value stored here is also what the data-logger channel "Controller1
                    ' SetValue" reads at the end of the sub.
                    frmMFU.MuxControlSetValue1.chk_ExpandControl_DoWork()


                Case mod_Convert_FSPStringIntoInteger("FSP072_Controller1_ActualValue")
                    '⌂'red⌂FSP072_Controller1_ActualValue⌂black⌂
                    frmMFU.MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.MuxControlActualValue1.chk_ExpandControl_DoWork()


                ' Maximum at characters 6-11 and minimum at 12-17, both 24-bit fields scaled like
                ' the rest.
                Case mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits")
                    '⌂'red⌂FSP073_Controller1_Limits⌂black⌂
                    frmMFU.PiControllerControl1.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl1.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))


                Case mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings")
                    '⌂'red⌂FSP074_Controller1_PI_Settings⌂black⌂
                    frmMFU.PiControllerControl1.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)


                    'time constant to checkbox and textbox
                    dValue = 100000 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / CDbl((2 ^ 20)))

                    If dValue < 0 Then
                        'rounding error
                        dValue = 0
                    End If

                    frmMFU.PiControllerControl1.pdIValue = dValue


                    frmMFU.PiControllerControl1.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / CDbl((2 ^ 20))


                    frmMFU.PiControllerControl1.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / CDbl((2 ^ 20))


                ' Off threshold at characters 6-11 and on threshold at 12-17. FSP078, FSP085,
                ' FSP088, FSP100 to FSP103 and FSP106 use the same two-field layout.
                Case mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits")
                    '⌂'red⌂FSP075_Controller1_I_Part_ComparatorLimits⌂black⌂
                    frmMFU.PiControllerControl1.pdIPartDisableComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl1.pdIPartDisableComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))


                ' The deviation goes to difference-multiplier control 1, whose multiplier comes
                ' from characters 14-17 of FSP061.
                Case mod_Convert_FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation")
                    '⌂'red⌂FSP076_Controller1_SetValueDeviation⌂black⌂
                    frmMFU.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()


                Case mod_Convert_FSPStringIntoInteger("FSP077_Controller1_PI_Output")
                    '⌂'red⌂FSP077_Controller1_PI_Output⌂black⌂
                    frmMFU.PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmMFU.PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmMFU.PiControllerControl1.chk_ExpandControl_DoWork()


                Case mod_Convert_FSPStringIntoInteger("FSP078_Controller1_P2_Part_ComparatorLimit")
                    '⌂'red⌂FSP078_Controller1_P2_Part_ComparatorLimit⌂black⌂
                    frmMFU.PiControllerControl1.pdP2PartComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl1.pdP2PartComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                ' Live value of slope limiter C1, at characters 6-11. Its configuration comes from
                ' FSP060.
                Case mod_Convert_FSPStringIntoInteger("FSP079_SlopeLimiterValues_C1")
                    '⌂'red⌂FSP079_SlopeLimiterValues_C1⌂black⌂
                    frmMFU.SlopeLimiterControl_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.SlopeLimiterControl_C1.chk_ExpandControl_DoWork()

                ' Same layout and decoding as FSP060, written to slope limiter C2. A change to
                ' either branch has to be repeated in the other to keep both limiters consistent.
                Case mod_Convert_FSPStringIntoInteger("FSP080_SlopeLimiter_C2")
                    '⌂'red⌂FSP080_SlopeLimiter_C2⌂black⌂

                    frmMFU.SlopeLimiterControl_C2.pbCurrentEqualSignalInactive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    frmMFU.SlopeLimiterControl_C2.pbLockValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)


                    frmMFU.SlopeLimiterControl_C2.pdThreshold_D = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 8, 4) & "0000")))
                    frmMFU.SlopeLimiterControl_C2.pdThreshold_C = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 4) & "0000")))
                    frmMFU.SlopeLimiterControl_C2.pdThreshold_B = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 16, 4) & "0000")))
                    frmMFU.SlopeLimiterControl_C2.pdThreshold_A = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 20, 4) & "0000")))


                    Dim CheckIfExpertModeIsActive As Integer = CInt(CULng("&H" & Mid(sDataToBeDecoded, 6, 4)))
                    ' Bit 2 of character 7 again drives both the shown expert flag and the branch
                    ' choice below, as in FSP060.
                    frmMFU.SlopeLimiterControl_C2.pbchk_ExpertMode = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)

                    ' falnks reversed
                    If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2) = False Then
                        'check if only one default value should be used in expertmode
                        frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_D = 0
                        frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_D = 0
                        frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_C = 0
                        frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_C = 0
                        frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_B = 0
                        frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_B = 0

                        ' Outside expert mode C2 likewise decodes only ramp A from characters
                        ' 48-53 and mirrors it into E.
                        frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_E = frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_A
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) Then
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_A = 1
                        Else
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_A = 0
                        End If
                        frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_E = frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_A

                    Else
                        'if more than one only value should be used
                        frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_E = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 24, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3) Then
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_E = 1
                        Else
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_E = 0
                        End If


                        ' Ramp D of C2 comes from characters 30-35 with unit bit 2 of character 6,
                        ' the same positions as for C1.
                        frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_D = CalcRampTimeParameters(CInt("&H0" & Mid(sDataToBeDecoded, 30, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2) Then
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_D = 1
                        Else
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_D = 0
                        End If

                        frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_C = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 36, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1) Then
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_C = 1
                        Else
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_C = 0
                        End If


                        frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_B = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 42, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0) Then
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_B = 1
                        Else
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_B = 0
                        End If
                        frmMFU.SlopeLimiterControl_C2.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) Then
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_A = 1
                        Else
                            frmMFU.SlopeLimiterControl_C2.piRiseTimeUnit_A = 0
                        End If

                    End If

                    ' C2 limits: maximum at characters 54-59, minimum at 60-65.
                    frmMFU.SlopeLimiterControl_C2.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")))
                    frmMFU.SlopeLimiterControl_C2.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")))


                ' Controller 2 replies FSP081 to FSP088 use exactly the offsets of controller 1's
                ' FSP071 to FSP078 and target the controller-2 controls.
                Case mod_Convert_FSPStringIntoInteger("FSP081_Controller2_SetValue")
                    '⌂'red⌂FSP081_Controller2_SetValue⌂black⌂
                    frmMFU.MuxControlSetValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.MuxControlSetValue2.chk_ExpandControl_DoWork()


                Case mod_Convert_FSPStringIntoInteger("FSP082_Controller2_ActualValue")
                    '⌂'red⌂FSP082_Controller2_ActualValue⌂black⌂
                    frmMFU.MuxControlActualValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.MuxControlActualValue2.chk_ExpandControl_DoWork()


                ' Maximum at characters 6-11 and minimum at 12-17, as in FSP073.
                Case mod_Convert_FSPStringIntoInteger("FSP083_Controller2_Limits")
                    '⌂'red⌂FSP083_Controller2_Limits⌂black⌂
                    frmMFU.PiControllerControl2.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl2.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))


                Case mod_Convert_FSPStringIntoInteger("FSP084_Controller2_PI_Settings")
                    '⌂'red⌂FSP084_Controller2_PI_Settings⌂black⌂
                    frmMFU.PiControllerControl2.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)


                    'time constant to checkbox and textbox
                    dValue = 100000 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / CDbl((2 ^ 20)))

                    ' Negative results are clamped to 0 exactly as in the controller 1 branch.
                    If dValue < 0 Then
                        dValue = 0
                    End If


                    frmMFU.PiControllerControl2.pdIValue = dValue


                    frmMFU.PiControllerControl2.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / CDbl((2 ^ 20))


                    frmMFU.PiControllerControl2.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / CDbl((2 ^ 20))


                Case mod_Convert_FSPStringIntoInteger("FSP085_Controller2_I_Part_ComparatorLimits")
                    '⌂'red⌂FSP085_Controller2_I_Part_ComparatorLimits⌂black⌂
                    frmMFU.PiControllerControl2.pdIPartDisableComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl2.pdIPartDisableComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))


                ' The deviation goes to difference-multiplier control 2, whose multiplier comes
                ' from characters 10-13 of FSP061.
                Case mod_Convert_FSPStringIntoInteger("FSP086_Controller2_SetValueDeviation")
                    '⌂'red⌂FSP086_Controller2_SetValueDeviation⌂black⌂
                    frmMFU.DifferenceMultiplierControl2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.DifferenceMultiplierControl2.chk_ExpandControl_DoWork()


                ' Three 24-bit outputs at characters 6, 12 and 18, refreshed once after all three
                ' are set.
                Case mod_Convert_FSPStringIntoInteger("FSP087_Controller2_PI_Output")
                    '⌂'red⌂FSP087_Controller2_PI_Output⌂black⌂
                    frmMFU.PiControllerControl2.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl2.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmMFU.PiControllerControl2.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmMFU.PiControllerControl2.chk_ExpandControl_DoWork()


                Case mod_Convert_FSPStringIntoInteger("FSP088_Controller2_P2_Part_ComparatorLimit")
                    '⌂'red⌂FSP088_Controller2_P2_Part_ComparatorLimit⌂black⌂
                    frmMFU.PiControllerControl2.pdP2PartComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl2.pdP2PartComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case mod_Convert_FSPStringIntoInteger("FSP089_SlopeLimiterValues_C2")
                    '⌂'red⌂FSP089_SlopeLimiterValues_C2⌂black⌂
                    frmMFU.SlopeLimiterControl_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.SlopeLimiterControl_C2.chk_ExpandControl_DoWork()


                ' Bits 0 and 1 of character 7 invert summands 1 and 2; characters 8 and 9 are
                ' their selector indexes.
                Case mod_Convert_FSPStringIntoInteger("FSP090_AdderSourceSelectionMultiplexer")
                    '⌂'red⌂FSP090_AdderSourceSelectionMultiplexer⌂black⌂
                    frmMFU.muxc_Adder1Summand1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    frmMFU.muxc_Adder1Summand2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    frmMFU.muxc_Adder1Summand1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    frmMFU.muxc_Adder1Summand2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))

                ' Adder output limits: maximum at characters 6-11, minimum at 12-17.
                Case mod_Convert_FSPStringIntoInteger("FSP091_AdderLimits")
                    '⌂'red⌂FSP091_AdderLimits⌂black⌂
                    frmMFU.mmc_Adder.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.mmc_Adder.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                ' The sum is stored as the adder's live value and is later read by the
                ' "AdderSumOut" logger channel.
                Case mod_Convert_FSPStringIntoInteger("FSP092_AdderSumOut")
                    '⌂'red⌂FSP092_AdderSumOut⌂black⌂
                    frmMFU.mmc_Adder.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.mmc_Adder.chk_ExpandControl_DoWork()


                ' Not repeated elsewhere: only bits 12, 11, 10, 8, 7, 5, 3, 1 and 0 of the
                ' register are read here; bits 2, 4, 6, 9 and 13-15 are ignored.
                Case mod_Convert_FSPStringIntoInteger("FSP095_ComparatorControl")
                    '⌂'red⌂FSP095_ComparatorControl⌂black⌂ ' Diese Liveview nur bei Shutdown änderungen anpassen. Knöpfe setzen per SV!
                    ' Achtung bits sind nach unten gewandert. Also 15 = 5
                    Dim lCtrlReg As ULong
                    ' The register is 4 hex digits at characters 6-9. CULng throws if any of them
                    ' is not hex.
                    lCtrlReg = CULng("&H" & Mid(sDataToBeDecoded, 6, 4))

                    ' Bits 12 and 11 set the static-output flags of controllers 2 and 1, and bit
                    ' 10 activates the ERL comparator, whose thresholds come from FSP106.
                    frmMFU.PiControllerControl2.pbStaticValueOutActive = mod_Functions_CheckIfSpecificBitIsSet(lCtrlReg, 12)
                    frmMFU.PiControllerControl1.pbStaticValueOutActive = mod_Functions_CheckIfSpecificBitIsSet(lCtrlReg, 11)
                    frmMFU.ERLControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lCtrlReg, 10)
                    ' For controller 2, bit 8 drives the P2 comparator and bit 7 the I-part
                    ' disable comparator; for controller 1, bits 1 and 0 do the same. Bits 5 and 3
                    ' activate the degauss and V5/V6 comparators.
                    frmMFU.PiControllerControl2.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lCtrlReg, 8)
                    frmMFU.PiControllerControl2.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lCtrlReg, 7)
                    frmMFU.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lCtrlReg, 5)
                    frmMFU.V5V6ComparatorControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lCtrlReg, 3)
                    frmMFU.PiControllerControl1.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lCtrlReg, 1)
                    frmMFU.PiControllerControl1.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lCtrlReg, 0)

                ' Character 6 sets controller 2's P2 comparator input and character 7 controller
                ' 1's, the reverse of their numbering.
                Case mod_Convert_FSPStringIntoInteger("FSP097_SelValue2CompP2Comp")
                    '⌂'red⌂FSP097_SelValue2CompP2Comp⌂black⌂
                    frmMFU.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 6, 1))
                    frmMFU.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))


                ' V5/V6 comparator thresholds, off at characters 6-11 and on at 12-17. The
                ' comparator's activation comes from bit 3 of FSP095.
                Case mod_Convert_FSPStringIntoInteger("FSP100_V5_ComparatorLimits")
                    '⌂'red⌂FSP100_V5_ComparatorLimits⌂black⌂
                    frmMFU.V5V6ComparatorControl.pdComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.V5V6ComparatorControl.pdComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))


                ' Degauss comparator thresholds, same layout. Activation comes from bit 5 of
                ' FSP095, and the live state from FSP121.
                Case mod_Convert_FSPStringIntoInteger("FSP101_Degauss_ComparatorLimit")
                    '⌂'red⌂FSP101_Degauss_ComparatorLimit⌂black⌂
                    frmMFU.DegaussTreshholdComparatorControl.pdComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.DegaussTreshholdComparatorControl.pdComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))


                ' FSP102 feeds controller 1's static-output comparator and FSP103 controller 2's,
                ' both laid out as off/on threshold pairs.
                Case mod_Convert_FSPStringIntoInteger("FSP102_PWM_FDrive_ComparatorLimits")
                    '⌂'red⌂FSP102_PWM_FDrive_ComparatorLimits⌂black⌂
                    frmMFU.PiControllerControl1.pdStaticValueOutComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl1.pdStaticValueOutComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))


                Case mod_Convert_FSPStringIntoInteger("FSP103_PWM_FDrive2_ComparatorLimits")
                    '⌂'red⌂FSP103_PWM_FDrive2_ComparatorLimits⌂black⌂
                    frmMFU.PiControllerControl2.pdStaticValueOutComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl2.pdStaticValueOutComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))


                ' A single 24-bit field at characters 6-11 becomes the external value of the
                ' static-value control.
                Case mod_Convert_FSPStringIntoInteger("FSP105_IGBT_AlternateSetValue")
                    '⌂'red⌂FSP105_IGBT_AlternateSetValue⌂black⌂
                    frmMFU.UStaticValueControl.pdExternalValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))


                ' ERL comparator thresholds, off at characters 6-11 and on at 12-17.
                Case mod_Convert_FSPStringIntoInteger("FSP106_EnergyRecoverLimitation_CurrentDriveValue")
                    '⌂'red⌂FSP106_EnergyRecoverLimitation_CurrentDriveValue⌂black⌂
                    frmMFU.ERLControl.pdComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.ERLControl.pdComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                ' The delay is a raw byte at characters 6-7 (for example "0A" gives 10), the
                ' threshold is a 24-bit field at 8-13, and bit 0 of character 14 switches the
                ' level detector on.
                Case mod_Convert_FSPStringIntoInteger("FSP108_LevelDetector_Configuartion")
                    '⌂'red⌂FSP108_LevelDetector_Configuartion⌂black⌂
                    frmMFU.LevelDetectorControl.pdtbo_DelayForLDOutput1_in_s = Val("&H" & Mid(sDataToBeDecoded, 6, 2))
                    frmMFU.LevelDetectorControl.pdtbo_LevelThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 8, 6) & "00")))
                    frmMFU.LevelDetectorControl.pbLevelDetectorActivated = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 14, 1)), 0)

                ' The deviation goes to difference-multiplier control 3, whose multiplier comes
                ' from characters 6-9 of FSP061.
                Case mod_Convert_FSPStringIntoInteger("FSP109_CurrentComparator_MultipliedDeviation")
                    '⌂'red⌂FSP109_CurrentComparator_MultipliedDeviation⌂black⌂
                    frmMFU.DifferenceMultiplierControl3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.DifferenceMultiplierControl3.chk_ExpandControl_DoWork()


                ' Bits 0 to 3 of character 7 invert DAC4, DAC3, DAC2 and DAC1 in that order, and
                ' characters 8-11 select their sources in the same DAC4-first order.
                Case mod_Convert_FSPStringIntoInteger("FSP110_DACxSourceSelectionMultiplexer")
                    '⌂'red⌂FSP110_DACxSourceSelectionMultiplexer⌂black⌂
                    frmMFU.MuxControlDAC4.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    frmMFU.MuxControlDAC3.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    frmMFU.MuxControlDAC2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    frmMFU.MuxControlDAC1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)

                    frmMFU.MuxControlDAC4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    frmMFU.MuxControlDAC3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    frmMFU.MuxControlDAC2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    frmMFU.MuxControlDAC1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))


                ' Four gain/offset pairs, 12 characters per pair starting at character 6, with
                ' DAC4 first. The gain is the raw 24-bit count divided by 4194304, so "400000"
                ' shows "1.0000" and "200000" shows "0.5000". ToString uses the current culture's
                ' decimal separator.
                Case mod_Convert_FSPStringIntoInteger("FSP111_DACGain_Offset")
                    '⌂'red⌂FSP111_DACGain_Offset⌂black⌂
                    frmMFU.tbo_DACGain_4.Text = (Val("&H" & Mid(sDataToBeDecoded, 6, 6)) / 4194304).ToString("0.0000")
                    frmMFU.tbo_DACOffset_4.Text = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))).ToString("0.0000")

                    frmMFU.tbo_DACGain_3.Text = (Val("&H" & Mid(sDataToBeDecoded, 18, 6)) / 4194304).ToString("0.0000")
                    frmMFU.tbo_DACOffset_3.Text = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))).ToString("0.0000")


                    frmMFU.tbo_DACGain_2.Text = (Val("&H" & Mid(sDataToBeDecoded, 30, 6)) / 4194304).ToString("0.0000")
                    frmMFU.tbo_DACOffset_2.Text = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))).ToString("0.0000")


                    frmMFU.tbo_DACGain_1.Text = (Val("&H" & Mid(sDataToBeDecoded, 42, 6)) / 4194304).ToString("0.0000")
                    frmMFU.tbo_DACOffset_1.Text = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00"))).ToString("0.0000")


                ' The whole reply is passed unchanged to the scope control, which does its own
                ' field extraction.
                Case mod_Convert_FSPStringIntoInteger("FSP117_intScopeTriggerReadOut")
                    '⌂'red⌂FSP117_intScopeTriggerReadOut⌂black⌂
                    frmMFU.UserControl_MFUintScope.intScope_Decode_FSP117_Reply(sDataToBeDecoded)


                ' The status bits come from the nibbles at characters 8, 9 and 10, but they are
                ' applied only while the controller-configuration tab is selected. On any other
                ' tab the reply is dropped and the labels keep their previous colours.
                Case mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits")
                    '⌂'red⌂FSP121_Controller_Status_Bits⌂black⌂ 0x-...65
                    ' Diese Liveview nur bei Shutdown änderungen anpassen. Lables oder Knöpfe?. Knöpfe setzen per SV.
                    Dim sTabName As String = frmMFU.TabControl.SelectedTab.Name

                    Select Case sTabName
                        Case frmMFU.TabControllerConfiguration.Name()
                            ' Bit 3 of character 10 chooses LimeGreen or light coral. The same
                            ' colour goes to every lock label listed below and to the lock text
                            ' label whose text comes from FSP001.
                            cControllerLockColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 10, 1)), 3), Drawing.Color.LimeGreen, ProjectWideConstants.cColorLightCoral)
                            frmMFU.lbl_ControllerLock01.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock02.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock03.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock04.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock05.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock07.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock08.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock09.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock10.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock11.BackColor = cControllerLockColor

                            frmMFU.lbl_ControllerConfiguration_ControllerLock.BackColor = cControllerLockColor


                            ' Bit 3 of character 8 drives the degauss state: frame colour 1 goes
                            ' with green and the left-active switch image, frame colour 2 with
                            ' coral and the right-active image.
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 8, 1)), 3) = True Then
                                frmMFU.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 1
                                frmMFU.lbl_DegaussingComparatorOutput.BackColor = Drawing.Color.LimeGreen
                                frmMFU.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_LeftActive_29x25
                            Else
                                frmMFU.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 2
                                frmMFU.lbl_DegaussingComparatorOutput.BackColor = ProjectWideConstants.cColorLightCoral
                                frmMFU.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_RightActive_29x25
                            End If


                            ' The level-detector output, bit 0 of character 9, is applied only
                            ' while the expert-mode checkbox is ticked. Otherwise those six
                            ' labels, the frame and the switch image keep their last state.
                            If frmMFU.chb_ControllerConfig_ExpertMode.Checked = True Then

                                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 9, 1)), 0) = True Then
                                    '' ACHTUNG different schalter Farben...

                                    frmMFU.LevelDetectorControl.piControlFrameColorForLiveView = 1
                                    frmMFU.lbl_CurrentLevelDetectorOutput_1.BackColor = Drawing.Color.LimeGreen
                                    frmMFU.lbl_CurrentLevelDetectorOutput_2.BackColor = Drawing.Color.LimeGreen
                                    frmMFU.lbl_CurrentLevelDetectorOutput_3.BackColor = Drawing.Color.LimeGreen
                                    frmMFU.lbl_CurrentLevelDetectorOutput_4.BackColor = Drawing.Color.LimeGreen
                                    frmMFU.lbl_CurrentLevelDetectorOutput_5.BackColor = Drawing.Color.LimeGreen
                                    frmMFU.lbl_CurrentLevelDetectorOutput_6.BackColor = Drawing.Color.LimeGreen
                                    frmMFU.lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_LeftActive_29x25
                                Else
                                    frmMFU.LevelDetectorControl.piControlFrameColorForLiveView = 2
                                    frmMFU.lbl_CurrentLevelDetectorOutput_1.BackColor = ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_CurrentLevelDetectorOutput_2.BackColor = ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_CurrentLevelDetectorOutput_3.BackColor = ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_CurrentLevelDetectorOutput_4.BackColor = ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_CurrentLevelDetectorOutput_5.BackColor = ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_CurrentLevelDetectorOutput_6.BackColor = ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25
                                End If

                            End If

                            ' Bit 1 of character 9 sets the V5/V6 comparator frame: 1 when set, 2
                            ' when clear.
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 9, 1)), 1) = True Then
                                frmMFU.V5V6ComparatorControl.piControlFrameColorForLiveView = 1
                            Else
                                frmMFU.V5V6ComparatorControl.piControlFrameColorForLiveView = 2
                            End If

                            ' Both slope limiters share one flag, bit 2 of character 10, so their
                            ' frames always show the same state.
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 10, 1)), 2) = True Then
                                frmMFU.SlopeLimiterControl_C1.piControlFrameColorForLiveView = 1
                                frmMFU.SlopeLimiterControl_C2.piControlFrameColorForLiveView = 1
                            Else
                                frmMFU.SlopeLimiterControl_C1.piControlFrameColorForLiveView = 2
                                frmMFU.SlopeLimiterControl_C2.piControlFrameColorForLiveView = 2
                            End If

                    End Select


                ' The whole header reply goes unchanged to the scope control.
                Case mod_Convert_FSPStringIntoInteger("FSP230_SW_intScopeHeaderReadOut")
                    '⌂'red⌂FSP230_SW_intScopeHeaderReadOut⌂black⌂
                    frmMFU.UserControl_MFUintScope.intScope_Decode_FSP230_Reply(sDataToBeDecoded)


                ' Matched and left without decoding; only the logger loop follows.
                Case mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS")
                    '⌂'red⌂FSP234_SW_MDS⌂black⌂
                    ' unwichtiges FSP das ich erst mal nicht implementiere


                Case mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream")
                    '⌂'red⌂FSP237_SW_HighSpeedStream⌂black⌂
                    mod_Events_ForwardReadFSPData(sDataToBeDecoded)


                ' The whole reply is handed unchanged to mod_Events_ForwardReadFSPData, with no
                ' decoding done here.
                Case mod_Convert_FSPStringIntoInteger("FSP240_SW_RealTimeClock")
                    '⌂'red⌂FSP240_SW_RealTimeClock⌂black⌂
                    sDataToBeDecoded = sDataToBeDecoded
                    ' The clock fields are read with Val without "&H", so each pair of characters
                    ' is read as a decimal number: "07" gives 7. Day, month, year, hour, minute
                    ' and second take characters 8-19, two each, and the two-digit year is added
                    ' to 2000. If any component is out of range, for example month 0, the DateTime
                    ' constructor throws ArgumentOutOfRangeException, and the logger event and the
                    ' time text are then skipped.
                    Dim bMFUDay As Integer = CInt(Val(Mid(sDataToBeDecoded, 8, 2)))
                    Dim bMFUMonth As Integer = CInt(Val(Mid(sDataToBeDecoded, 10, 2)))
                    Dim iMFUYear As Integer = CInt(2000 + Val(Mid(sDataToBeDecoded, 12, 2)))
                    Dim bMFUHour As Integer = CInt(Val(Mid(sDataToBeDecoded, 14, 2)))
                    Dim bMFUMinute As Integer = CInt(Val(Mid(sDataToBeDecoded, 16, 2)))
                    Dim bMFUSecond As Integer = CInt(Val(Mid(sDataToBeDecoded, 18, 2)))


                    ' *----------------------Realtimeclock Read Reply Format---------------------------------------------------
                    ' ASCII	    B	    B	    B	    B	    B	    B
                    '           bMFUDay bMFUmonth bMFUYear  bMFUhour bMFUminute bMFUsecond
                    ' F2 	    Data	    Data	    Data	    Data	    Data	    Data      
                    ' [Start]   [CMD]	Day	    Month   Year	    Stunde  Minuten  Sekunden 	
                    ' - 1Byte -	- 1Byte -   - 1Byte - - 1Byte - - 1Byte - - 1Byte -	- 1Byte - 
                    '*---------------------------------------------------------------------------------------------------------
                    ' Data-Range of RTC: 2000-01-01 TO 2099-12-31
                    '*---------------------------------------------------------------------------------------------------------
                    frmMFU.FriendClass_dateMFURealtimeClock = New DateTime(iMFUYear, bMFUMonth, bMFUDay, bMFUHour, bMFUMinute, bMFUSecond)

                    ' update ucDataLoggerMuxControl
                    mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Nothing, EventArgs.Empty)

                    ' update Realtimeclock textbox on FSPClassMFUControl
                    frmMFU.MFULocalTime.Text = Format(frmMFU.FriendClass_dateMFURealtimeClock, "HH:mm:ss d.M.yyyy")


                Case mod_Convert_FSPStringIntoInteger("FSP245_SW_intScopeDataStreamReadOut")
                    '⌂'red⌂FSP245_SW_intScopeDataStreamReadOut⌂black⌂
                    frmMFU.UserControl_MFUintScope.intScope_Decode_FSP245_Reply(sDataToBeDecoded)


                ' Mid with length Len-6 keeps characters 6 to Len-1, dropping the first five
                ' characters and the last one. A 30-character reply leaves 24 characters, which is
                ' three 8-digit words.
                Case mod_Convert_FSPStringIntoInteger("FSP248_SW_ReadExtRAMData")
                    '⌂'red⌂FSP248_SW_ReadExtRAMData⌂black⌂
                    sDataToBeDecoded = Mid(sDataToBeDecoded, 6, Len(sDataToBeDecoded) - 6) 'bearbeitete daten verkürzen um ausgewertters FSP und USINr/CMDL-byte


                    ' Each pass consumes exactly 8 characters. A remainder shorter than 8 is left
                    ' unprocessed, and an empty remainder stops the loop.
                    Do While Len(sDataToBeDecoded) >= 8 'solange clractDataString nicht leer


                        'Strings zerhakchen
                        sHex = Left(sDataToBeDecoded, 8) 'get first fsp part from datastring
                        ' When exactly 8 characters remain, Mid is called with length 0 and
                        ' returns an empty string, which ends the loop. Each word is stored as a
                        ' full 32-bit value with no "00" appended, at the position given by the
                        ' global counter. The counter is incremented after each store and is not
                        ' reset here, so successive replies keep filling the array from where the
                        ' previous one stopped.
                        sDataToBeDecoded = Mid(sDataToBeDecoded, 9, Len(sDataToBeDecoded) - 8) 'delete first fsp part from the actDataString

                        'Daumenwerte

                        mod_Variables.FriendGlobal_dMFUExtMemoryDataReadArray(CInt(mod_Variables.FriendGlobal_lMFUExtMemoryDataReadCounter)) = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sHex, 1, 8))))

                        'memoryzeiger erhöhen 
                        mod_Variables.FriendGlobal_lMFUExtMemoryDataReadCounter += 1
                    Loop


                ' Unknown FSP numbers are ignored, but the data-logger loop after the Select still
                ' runs.
                Case Else

            End Select


            ' hier werden die daten für den datalogger anderen gebracht. In frmDataLogger gibt es den bezug zur Modul
            ' Extradienst für den Datalogger.

            For ia As Integer = 1 To 20
                ' Runs after every reply, whichever branch ran, for logger slots 1 to 20. And
                ' evaluates both conditions. A slot belongs to this window when the form's Name
                ' contains the slot's stored form name; its value is then refreshed from the form,
                ' even if the reply just decoded had nothing to do with that channel.
                If FriendGlobal_strctDataLogger(ia).bDLChannelInUse = True And frmMFU.Name.Contains(FriendGlobal_strctDataLogger(ia).sDLChannelInUseByThisForm) Then
                    ' Channel names are compared as exact strings, including case and trailing
                    ' spaces. Several have a trailing space ("+2,5V Supply ", "-12,0V Supply ",
                    ' "ActualValue B ", "Controller1 ActualValue "), so whatever fills
                    ' sDLCurrentChannelName must use identical text, or the slot is left
                    ' untouched.
                    Select Case FriendGlobal_strctDataLogger(ia).sDLCurrentChannelName
                        ' The supply channels read the FSP050 results stored on the form, in volts
                        ' with two decimals.
                        Case "+1,2V Supply"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos1_2V
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.00"

                        Case "+2,5V Supply "

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos2_5V
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.00"

                        Case "+3,3V Supply"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos3_3V
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.00"

                        Case "+5,0V Supply"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos5_0V
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.00"

                        Case "+12,0V Supply"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleAnalogPowerPos12_0V
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.00"

                        Case "-12,0V Supply "

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleAnalogPowerNeg12_0V
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.00"

                        Case "PAD1 Supply"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dModulePowerPad1
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.00"

                        Case "PAD2 Supply"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dModulePowerPad2
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.00"

                        ' The temperature channels read the raw FSP053 byte values and format them
                        ' with "00", so 7 is shown as "07".
                        Case "Temperature Environment"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dEnvirementTemperatureValue
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "00"

                        Case "Temperature DCDC Conv."

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dDCDCConverterTemperatureValue
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "00"

                        Case "Temperature Regulator"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.FriendClass_dRegulatorTemperatureValue
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "00"

                        ' The actual-value channels read from the remote-control user control, not
                        ' from any field this sub writes, so their freshness depends on that
                        ' control.
                        Case "ActualValue A"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.UserControl_MFURemoteControl.pdPSUActualValueA
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "ActualValue B "

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.UserControl_MFURemoteControl.pdPSUActualValueB
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        ' The controller channels read the live-view and PI-output fields last set
                        ' by the FSP071 to FSP077 and FSP081 to FSP087 branches, shown with four
                        ' decimals.
                        Case "Controller1 SetValue"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.MuxControlSetValue1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller1 ActualValue "

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.MuxControlActualValue1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller1 SetValueDeviation"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller1 P_Output"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.PiControllerControl1.pdPI_Out_P_Value
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller1 I_Output"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.PiControllerControl1.pdPI_Out_I_Value
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller1 PI_Output"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.PiControllerControl1.pdPI_Out_PI_Value
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 SetValue"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.MuxControlSetValue2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 ActualValue"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.MuxControlActualValue2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 SetValueDeviation"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 P_Output"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.PiControllerControl2.pdPI_Out_P_Value
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 I_Output"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.PiControllerControl2.pdPI_Out_I_Value
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 PI_Output"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.PiControllerControl2.pdPI_Out_PI_Value
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                        ' The adder channel reads the live value stored by the FSP092 branch.
                        Case "AdderSumOut"

                            FriendGlobal_strctDataLogger(ia).dDLCurrentChannelValue = frmMFU.mmc_Adder.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(ia).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(ia).sDLChannelValueFormat = "0.0000"

                    End Select
                End If
            Next ia

        End If
    End Sub

    ''' <summary>
    ''' Turns a rise-time count into a time: 100000000 divided by Value, times
    ''' 0.0000209808349609375, then times 1000 when Scaling is set. Example: Value 1000 gives 100000
    ''' × 0.0000209808349609375 = 2.09808349609375, or about 2098.08 when scaled. Callers parse at
    ''' most six hex digits, so Value is never negative here.
    ''' </summary>
    Private Function CalcRampTimeParameters(ByVal Value As Integer, ByVal Scaling As Boolean) As Double
        Dim dRampTime As Double = 0
        ' A count of 0 returns 0 instead of letting the Double division produce Infinity.
        If Value <> 0 Then
            dRampTime = 100000000.0 / Value * 0.0000209808349609375
            ' Scaling is applied after the division, so a count of 0 still returns 0 whatever the
            ' flag.
            If Scaling Then dRampTime *= 1000
        End If
        Return dRampTime
    End Function
End Module


End Namespace
