Option Explicit On
Option Strict On

Imports NationalInstruments.NI4882

Namespace Power_Config_Advanced
''' <summary>
''' Decodes hex-character replies from one module type and puts each field into that module's form.
''' A Select Case on the FSP number picks a fixed layout of 1-based character positions. Each field
''' goes to a form control, a form field, a user-control property or a global variable. After every
''' reply, whichever FSP it carries, up to 20 data-logger slots owned by this form copy values out
''' of those same form fields and properties. A supply or temperature channel therefore shows
''' whatever the last FSP050 or FSP053 reply stored, even when the current reply is about something
''' else. The private ramp helper turns the raw ramp fields of the slope-limiter reply into rise
''' times. The callers store the same unit bit they pass to it.
''' </summary>
Module mod_USIDecoder_MFU_7_2

#Region "Variables"
    Private Property sTemp_FSP237_SW_HighSpeedStreamString As String

#End Region 'Variables

    ''' <summary>
    ''' Decodes one reply for the form that belongs to iUSINr and iModuleNr, choosing the field
    ''' layout by FSP number. It then refreshes the data-logger channels owned by that form. Value
    ''' fields start at character 6 (1-based Mid) and are hex unless noted.
    ''' </summary>
    Friend Sub MFUUSIDecoder_7_2(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        '************************************************************************************************************************
        'For details on module, see the underlying FSPs.txt
        '************************************************************************************************************************

#Region "Variables"
        ' Holds one 8-character word cut from an FSP248 reply. It has meaning only inside that
        ' branch's loop and is overwritten on each pass.
        Dim sSubString As String
        ' These six clock parts are filled only by the FSP240 branch and are combined there into
        ' one Date. In every other branch they stay 0 and are never read.
        Dim nStdCal_TM_Min As Integer
        Dim nStdCal_TM_Hour As Integer
        Dim nStdCal_TM_Year As Integer
        Dim nStdCal_TM_Mon As Integer
        Dim nStdCal_TM_Mday As Integer
        Dim nStdCal_TM_Sec As Integer
        ' Holds the FSP001 status word. CULng keeps the 24-bit field unsigned, and it is then
        ' handed to the bit test twice.
        Dim ulTemp01 As ULong
        ' Set only by FSP249. It comes from two hex digits, so its range is 0 to 255 before it is
        ' used as a combo index.
        Dim iLocalSetvalueScalingFactor As Integer
        ' The data-logger loop starts at 1, so slot 0 of the channel array is never touched here
        ' and the array must reach index 20.
        Dim lDataLoggerLoopCounter As Integer
#End Region 'Variables
        ' CType throws InvalidCastException if the selected form is of another type. Nothing
        ' passes through and is handled below.
        Dim frmMFU As frm_MFU_7_2 = CType(mod_Functions.mod_Functions_FormSelect(iUSINr, iModuleNr), frm_MFU_7_2)

        ' With no form, nothing is decoded and the data-logger channels are not refreshed.
        If IsNothing(frmMFU) = False Then
            ' The Case expressions are evaluated in order until one matches, so a later FSP costs
            ' more name lookups. If two names resolved to the same number, only the first Case
            ' would run.
            Select Case iFSPNr
#Region "Address Size Data"
                ' FSP000 decodes nothing. The call still goes on to the data-logger refresh after
                ' the Select, which is also what happens for an FSP number that matches no Case.
                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP000_ModulDescriptorStructure"))

                    'Do nothing

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus"))

                    ' The six hex digits give a 24-bit status word. Only bits 20 and 21 are read
                    ' from it.
                    ulTemp01 = CULng("&H" & Mid(sDataToBeDecoded, 6, 6))
                    ' Bit 20 picks only the Text of the lock label. Its BackColor is set by the
                    ' FSP121 branch, so text and colour can come from different replies.
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp01, 20) = True Then
                        frmMFU.lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"
                    Else
                        frmMFU.lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                    End If
                    ' Remote operation shows the remote set-value label and hides the two local
                    ' ones. Local operation does the reverse, so exactly one group is visible.
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp01, 21) = True Then
                        frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                        frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"
                        ' Both local set-value labels are always hidden or shown together in this
                        ' method.
                        frmMFU.lbl_LocalSetValue_1.Visible = False
                        frmMFU.lbl_LocalSetValue_2.Visible = False
                        frmMFU.lbl_RemoteSetValue.Visible = True
                    Else
                        frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                        frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Local operation"
                        frmMFU.lbl_LocalSetValue_1.Visible = True
                        frmMFU.lbl_LocalSetValue_2.Visible = True
                        frmMFU.lbl_RemoteSetValue.Visible = False
                    End If

                ' The actual values go only to global variables. No form control is touched here.
                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A"))

                    ' Appending "00" multiplies the 24-bit field by 256. This moves it into the
                    ' upper three bytes of a 32-bit value, so the field's top bit lands in bit 31.
                    ' Example: "400000" becomes &H40000000. Every 6-digit value field below uses
                    ' the same padding.
                    mod_Variables.FriendGlobal_dSystemActualValueA = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))

                ' Same 6-digit padding and conversion as FSP020, for the B value. Nothing in this
                ' method reads either global back.
                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP021_ActualValue_B"))

                    ' A non-hex or missing field does not throw here, because Val stops at the
                    ' first character it cannot read. The CInt and CULng reads elsewhere throw
                    ' InvalidCastException instead.
                    mod_Variables.FriendGlobal_dSystemActualValueB = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))

                ' FSP030 to FSP033 share one layout and differ only in the target text box. Only
                ' the formatted text is kept, so reading a box back gives the value rounded to two
                ' decimals.
                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A"))

                    ' The set values are shown with two decimals.
                    frmMFU.tbo_ControllerSetValueA.Text = Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP031_SetValue_B"))

                    ' Same layout as FSP030, for set value B.
                    frmMFU.tbo_ControllerSetValueB.Text = Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP032_SetValue_C"))

                    ' Same layout as FSP030, for set value C.
                    frmMFU.tbo_ControllerSetValueC.Text = Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP033_SetValue_D"))

                    ' Same layout as FSP030, for set value D.
                    frmMFU.tbo_ControllerSetValueD.Text = Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring"))

                    ' Each supply is a 4-digit hex ADC count scaled by 1.25 / 4096 V per count.
                    ' The two 12 V rails are also multiplied by 11. Example: a count of 3575 gives
                    ' 1.091 V, and times 11 that is about 12.0 V. From position 6 the fields are
                    ' -12 V, PAD1, +12 V, PAD2, 5.0 V, 3.3 V, 2.5 V and 1.2 V, each 4 characters
                    ' long.
                    frmMFU.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * (1.25 / 2 ^ 12) * CDbl(11)
                    ' PAD1 gets no factor of 11, so the stored volts equal count × 1.25 / 4096.
                    ' Example: &H0CCC (3276) gives about 0.9998 V.
                    frmMFU.FriendClass_dModulePowerPad1 = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * (1.25 / 2 ^ 12)
                    ' +12 V uses the same ×11 factor as −12 V. Both are logged later with those
                    ' factors already applied.
                    frmMFU.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * (1.25 / 2 ^ 12) * CDbl(11)
                    ' PAD2 is scaled like PAD1, from the 4 digits at 18 to 21.
                    frmMFU.FriendClass_dModulePowerPad2 = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * (1.25 / 2 ^ 12)
                    ' The digital rails from here to position 37 have no extra factor. Example:
                    ' &H0800 (2048) gives 0.625 V.
                    frmMFU.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * (1.25 / 2 ^ 12)
                    frmMFU.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * (1.25 / 2 ^ 12)
                    frmMFU.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * (1.25 / 2 ^ 12)
                    ' The 1.2 V field ends at position 37, the last character this reply uses. Val
                    ' reads a shorter reply as a smaller value instead of throwing.
                    frmMFU.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * (1.25 / 2 ^ 12)

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures"))

                    ' Each temperature is one raw byte, at positions 8, 10 and 12, stored without
                    ' scaling. Positions 6 and 7 are skipped.
                    frmMFU.FriendClass_dEnvirementTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                    ' Example: "19" at position 10 stores 25. Two hex digits can only give 0 to
                    ' 255, so no negative temperature can be stored from this reply.
                    frmMFU.FriendClass_dDCDCConverterTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    ' The regulator byte at 12 and 13 is the last field read for FSP053.
                    frmMFU.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP060_SlopeLimiter"))

                    ' The nibble at position 7 holds bit 0 lock, bit 1 current-equal inactive, bit
                    ' 2 expert mode and bit 3 the unit of ramp A.
                    frmMFU.SlopeLimiterControl.pbCurrentEqualSignalInactive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    ' Bit 0 of the same nibble is stored as the lock value after bit 1, but both
                    ' come from one character, so their order does not matter.
                    frmMFU.SlopeLimiterControl.pbLockValue = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    ' The threshold fields are 4 hex digits padded with "0000", so their 16 bits
                    ' fill the upper half of the 32-bit value. Example: "1234" becomes &H12340000.
                    ' They appear in the reply in the order D, C, B, A.
                    frmMFU.SlopeLimiterControl.pdThreshold_D = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 8, 4) & "0000")))
                    ' C, B and A follow D in 4-character steps at 12, 16 and 20. The last
                    ' threshold ends at position 23, just before the expert-mode ramp E at 24.
                    frmMFU.SlopeLimiterControl.pdThreshold_C = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 4) & "0000")))
                    ' Example: "8000" at 16 becomes &H80000000 before the shared conversion.
                    frmMFU.SlopeLimiterControl.pdThreshold_B = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 16, 4) & "0000")))
                    ' A's threshold is decoded in both ramp layouts, since it sits before the
                    ' branch.
                    frmMFU.SlopeLimiterControl.pdThreshold_A = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 20, 4) & "0000")))

                    Dim ulHelp As Integer = CInt(CULng("&H" & Mid(sDataToBeDecoded, 6, 4)))

                    ' The expert-mode flag is stored from bit 2 before the If below tests that
                    ' same bit. The check box state and the layout chosen for this reply therefore
                    ' always agree.
                    frmMFU.SlopeLimiterControl.pbchk_ExpertMode = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)

                    ' Bit 2 of the nibble at position 7 selects the layout. When it is clear, only
                    ' ramp A is read (positions 48 to 53). E then copies A, and B to D are forced
                    ' to 0 together with their units.
                    If (mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2) = False) Then
                        ' B, C and D are zeroed together with their units. No ramp values left
                        ' from an earlier expert-mode reply stay in the control.
                        frmMFU.SlopeLimiterControl.pdRampRiseTime_D = 0
                        frmMFU.SlopeLimiterControl.piRiseTimeUnit_D = 0
                        frmMFU.SlopeLimiterControl.pdRampRiseTime_C = 0
                        frmMFU.SlopeLimiterControl.piRiseTimeUnit_C = 0
                        frmMFU.SlopeLimiterControl.pdRampRiseTime_B = 0
                        frmMFU.SlopeLimiterControl.piRiseTimeUnit_B = 0

                        ' Ramp A is the six digits at 48 to 53, the same field expert mode uses.
                        ' CInt on "&H..." parses the hex. Example: "000419" is 1049, which the
                        ' helper turns into about 2.00, or about 2000 with the unit bit set.
                        frmMFU.SlopeLimiterControl.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))

                        ' E is copied after A is computed, so in this layout E always shows the
                        ' same rise time as A.
                        frmMFU.SlopeLimiterControl.pdRampRiseTime_E = frmMFU.SlopeLimiterControl.pdRampRiseTime_A


                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) = True Then
                            ' Unit 1 pairs with the ×1000 result, since this is the same bit
                            ' passed to the helper above.
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_A = 1
                        Else
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_A = 0
                        End If
                        ' E's unit is copied from A's after A's unit is set, matching the time
                        ' copy above.
                        frmMFU.SlopeLimiterControl.piRiseTimeUnit_E = frmMFU.SlopeLimiterControl.piRiseTimeUnit_A

                    Else
                        ' In expert mode each ramp is six hex digits: E at 24, D at 30, C at 36, B
                        ' at 42 and A at 48. The unit bits for E, D, C and B are bits 3, 2, 1 and
                        ' 0 of the nibble at position 6. A's unit is bit 3 of the nibble at
                        ' position 7 in both layouts.
                        frmMFU.SlopeLimiterControl.pdRampRiseTime_E = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 24, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3))

                        ' E's unit is bit 3 at position 6, the same bit just passed to the helper.
                        ' piRiseTimeUnit_E is therefore 1 exactly when the time was multiplied by
                        ' 1000.
                        If (mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3) = True) Then
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_E = 1
                        Else
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_E = 0
                        End If


                        ' The extra leading zero in "&H0" leaves the value unchanged.
                        frmMFU.SlopeLimiterControl.pdRampRiseTime_D = CalcRampTimeParameters(CInt("&H0" & Mid(sDataToBeDecoded, 30, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2))


                        ' D's unit comes from bit 2 of the position-6 nibble, matching the Scaling
                        ' argument of the call above.
                        If (mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2) = True) Then
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_D = 1
                        Else
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_D = 0
                        End If
                        ' C reads digits 36 to 41 with unit bit 1. Example: "0020C4" (8388) gives
                        ' about 0.25, or about 250 with the bit set.
                        frmMFU.SlopeLimiterControl.pdRampRiseTime_C = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 36, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1))


                        ' Retesting the same bit keeps piRiseTimeUnit_C in step with the Scaling
                        ' argument just used.
                        If (mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1) = True) Then
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_C = 1
                        Else
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_C = 0
                        End If
                        ' B reads digits 42 to 47 with unit bit 0 of the position-6 nibble, so all
                        ' four unit bits of that nibble are used across E, D, C and B.
                        frmMFU.SlopeLimiterControl.pdRampRiseTime_B = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 42, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0))


                        ' CInt(True) is -1 in Visual Basic, so the negation gives 1 and this test
                        ' is true exactly when the bit is set.
                        If (-CInt(mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0)) <> 0) Then
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_B = 1
                        Else
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_B = 0
                        End If
                        ' A is decoded exactly as in the non-expert branch, from 48 to 53 with bit
                        ' 3 at position 7. A's time and unit do not depend on the expert-mode bit.
                        frmMFU.SlopeLimiterControl.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))

                        If (-CInt(mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)) <> 0) Then
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_A = 1
                        Else
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_A = 0
                        End If
                    End If
                    ' These limits are read after both branches, so positions 54 to 65 are decoded
                    ' in either layout.
                    frmMFU.SlopeLimiterControl.pdUoMaxValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")))
                    ' UoMin ends at position 65, the furthest character any FSP060 field uses.
                    frmMFU.SlopeLimiterControl.pdUoMinValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP061_DifferenceCalculatorMultiplier"))

                    ' The multiplier fields run in reverse order: control 3 at position 6, control
                    ' 2 at 10 and control 1 at 14, four hex digits each.
                    frmMFU.DifferenceMultiplierControl1.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 14, 4)))
                    ' Control 2 sits between the other two, at positions 10 to 13.
                    frmMFU.DifferenceMultiplierControl2.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 10, 4)))
                    ' Control 3 is the first field of the payload.
                    frmMFU.DifferenceMultiplierControl3.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 4)))

                ' FSP063 is accepted without decoding, and the reply only leads to the data-logger
                ' refresh below.
                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP063_MSP"))

                    'Bidirectional communication.

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP064_USIxHS_Multiplexer"))

                    '53Bit code
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl6.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 6, 1))
                    ' The word-selector muxes run from 6 at position 6 down to 1 at position 11.
                    ' Each index is one hex digit, so it ranges from 0 to 15.
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl5.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))
                    ' Position 8 is mux 4. The number falls by one for each position to the right.
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

                    ' The system muxes run from 10 down to 1 at positions 12 to 21.
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl10.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 12, 1))
                    ' Each position further right selects the next lower system mux.
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl09.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 13, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 14, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 15, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl06.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 16, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl05.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 17, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl04.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 18, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl03.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 19, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl02.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 20, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl01.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 21, 1))

                    ' The data muxes run from 10 down to 1 at positions 22 to 31, which are the
                    ' last characters this reply uses.
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl10.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 22, 1))
                    ' Position 23 is data mux 9. The index still drops by one per character.
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl09.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 23, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl08.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 24, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl07.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 25, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl06.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 26, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl05.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 27, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl04.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 28, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl03.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 29, 1))
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl02.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 30, 1))
                    ' The muxes are set left to right. A non-hex character at some position makes
                    ' CInt throw there, so the muxes before it keep their new values and those
                    ' after it keep their old ones.
                    frmMFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl01.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 31, 1))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP065_FrontLemoMultiplexer"))

                    ' Only the nibbles at positions 7 and 9 are read. Positions 6 and 8 are
                    ' skipped.
                    frmMFU.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))
                    ' OUT1 follows OUT2, the reverse of their numbering.
                    frmMFU.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP070_Controller_InputSourceSelectionMultiplexer"))

                    ' Bits 0 to 3 of the nibble at position 7 are the invert flags. The mux
                    ' indexes follow in a different order, from ActualValue2 at 8 to SetValue1 at
                    ' 11.
                    frmMFU.MuxControlSetValue1.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    ' Bit 1 inverts ActualValue1, bit 2 SetValue2 and bit 3 ActualValue2,
                    ' continuing the pattern of bit 0 for SetValue1.
                    frmMFU.MuxControlActualValue1.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    frmMFU.MuxControlSetValue2.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    frmMFU.MuxControlActualValue2.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)

                    ' Position 8 pairs with invert bit 3 and position 11 with bit 0. The index
                    ' order runs opposite to the bit order.
                    frmMFU.MuxControlActualValue2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    frmMFU.MuxControlSetValue2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    frmMFU.MuxControlActualValue1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    ' SetValue1's index is the last field of this reply, at position 11.
                    frmMFU.MuxControlSetValue1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue"))

                    ' The value is set first and chk_ExpandControl_DoWork is called after it.
                    ' FSP071, 072, 076, 077, 079, 081, 082, 086, 087, 092 and 109 all keep this
                    ' value-then-call order.
                    frmMFU.MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.MuxControlSetValue1.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP072_Controller1_ActualValue"))

                    ' Same layout as FSP071, for controller 1's actual value.
                    frmMFU.MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.MuxControlActualValue1.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits"))

                    ' Max comes at 6 and min at 12, six digits each. FSP083 and FSP091 use the
                    ' same max-then-min layout.
                    frmMFU.PiControllerControl1.pdUoMaxValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    ' Min is read right after max from the next 6-digit field.
                    frmMFU.PiControllerControl1.pdUoMinValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings"))

                    ' Only bit 0 of the nibble at position 7 is read here. Position 6 is skipped.
                    frmMFU.PiControllerControl1.pbIControllerSlowActive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)

                    ' The field at 8 to 15 is eight hex digits with 20 fraction bits, scaled by
                    ' 100000. Example: "00100000" is 2^20, which gives 1.0 and then 100000.
                    ' "00008000" gives 0.03125 and then 3125.
                    Dim dTempValue As Double = 100000 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 2 ^ 20) 'KP

                    ' A negative result is raised to 0 before the property is set, so pdIValue
                    ' never gets a negative number from this reply.
                    If (dTempValue < 0) Then
                        dTempValue = 0
                    End If
                    frmMFU.PiControllerControl1.pdIValue = dTempValue
                    ' P2 uses the same 20 fraction bits, but with no factor of 100000 and no
                    ' clamp. CUInt reads the 8 digits unsigned, so "00080000" gives 0.5. A non-hex
                    ' field throws InvalidCastException.
                    frmMFU.PiControllerControl1.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / 2 ^ 20
                    ' P1 is the last field, at 24 to 31, decoded like P2.
                    frmMFU.PiControllerControl1.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / 2 ^ 20

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits"))

                    ' Off threshold at 6, on threshold at 12. FSP075, 078, 085, 088, 100, 101,
                    ' 102, 103 and 106 all use this off-then-on order.
                    frmMFU.PiControllerControl1.pdIPartDisableComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl1.pdIPartDisableComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation"))

                    ' Controller 1's deviation goes to difference-multiplier control 1, whose
                    ' multiplier setting comes from FSP061.
                    frmMFU.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP077_Controller1_PI_Output"))

                    frmMFU.PiControllerControl1.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl1.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmMFU.PiControllerControl1.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmMFU.PiControllerControl1.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP078_Controller1_P2_Part_ComparatorLimit"))

                    ' The P2 comparator limits share the off-then-on layout of FSP075.
                    frmMFU.PiControllerControl1.pdP2PartComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl1.pdP2PartComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP079_SlopeLimiterValues"))

                    ' The slope limiter's live value is set here, separately from its
                    ' configuration in FSP060.
                    frmMFU.SlopeLimiterControl.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.SlopeLimiterControl.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP081_Controller2_SetValue"))

                    ' Same layout as FSP071, for controller 2.
                    frmMFU.MuxControlSetValue2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.MuxControlSetValue2.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP082_Controller2_ActualValue"))

                    ' Same layout as FSP072, for controller 2.
                    frmMFU.MuxControlActualValue2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.MuxControlActualValue2.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP083_Controller2_Limits"))

                    ' Same max-then-min layout as FSP073, for controller 2.
                    frmMFU.PiControllerControl2.pdUoMaxValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl2.pdUoMinValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP084_Controller2_PI_Settings"))

                    ' Only bit 0 of the nibble at position 7 is read, as for controller 1.
                    frmMFU.PiControllerControl2.pbIControllerSlowActive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    ' This uses the same field layout and the same clamp at zero as Controller 1.
                    Dim dTempValue As Double = 100000 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 2 ^ 20) 'KP

                    If (dTempValue < 0) Then
                        dTempValue = 0
                    End If
                    frmMFU.PiControllerControl2.pdIValue = dTempValue
                    ' Same 20-bit fraction, no clamp, as controller 1's P2.
                    frmMFU.PiControllerControl2.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / 2 ^ 20
                    frmMFU.PiControllerControl2.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / 2 ^ 20

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP085_Controller2_I_Part_ComparatorLimits"))

                    ' Controller 2's I-part limits, off then on, as in FSP075.
                    frmMFU.PiControllerControl2.pdIPartDisableComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl2.pdIPartDisableComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP086_Controller2_SetValueDeviation"))

                    ' Controller 2's deviation goes to difference-multiplier control 2.
                    frmMFU.DifferenceMultiplierControl2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.DifferenceMultiplierControl2.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP087_Controller2_PI_Output"))

                    ' The outputs are at 6, 12 and 18, as in FSP077, with one DoWork call after
                    ' all three.
                    frmMFU.PiControllerControl2.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl2.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    frmMFU.PiControllerControl2.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    frmMFU.PiControllerControl2.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP088_Controller2_P2_Part_ComparatorLimit"))

                    ' Controller 2's P2 limits, off then on, as in FSP078.
                    frmMFU.PiControllerControl2.pdP2PartComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl2.pdP2PartComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP090_AdderSourceSelectionMultiplexer"))

                    ' Bits 0 and 1 at position 7 invert summands 1 and 2. Their indexes follow at
                    ' positions 8 and 9.
                    frmMFU.muxc_Adder1Summand1.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    frmMFU.muxc_Adder1Summand2.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    ' Both summand indexes are single hex digits, 0 to 15.
                    frmMFU.muxc_Adder1Summand1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    frmMFU.muxc_Adder1Summand2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP091_AdderLimits"))

                    ' The adder limits use the same max-then-min layout as the controller limits.
                    frmMFU.mmc_Adder.pdUoMaxValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.mmc_Adder.pdUoMinValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP092_AdderSumOut"))

                    ' The adder sum is logged later through the AdderSumOut channel.
                    frmMFU.mmc_Adder.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.mmc_Adder.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP095_ComparatorControl"))

                    ' This is a 16-bit flag word. Bits 2, 4, 6, 9 and 13 to 15 are not read here.
                    Dim ulTemp As ULong = CULng("&H" & Mid(sDataToBeDecoded, 6, 4))
                    ' The bits are tested from 12 down to 0. Example: "1801" sets bits 12, 11 and
                    ' 0, so both static-value outputs and controller 1's I-part comparator become
                    ' active, and every other flag read here becomes false.
                    frmMFU.PiControllerControl2.pbStaticValueOutActive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 12)
                    frmMFU.PiControllerControl1.pbStaticValueOutActive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 11)
                    ' Bit 10 switches the ERL comparator, whose limits come from FSP106.
                    frmMFU.ERLControl.pbchk_ComparatorActivated = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 10)
                    frmMFU.PiControllerControl2.pbP2PartComparatorActive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 8)
                    frmMFU.PiControllerControl2.pbIPartDisableComparatorActive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 7)
                    ' Bit 5 switches the degauss comparator. The FSP121 branch sets the colour of
                    ' that comparator's frame.
                    frmMFU.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 5)
                    frmMFU.V5V6ComparatorControl.pbchk_ComparatorActivated = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 3)
                    frmMFU.PiControllerControl1.pbP2PartComparatorActive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 1)
                    frmMFU.PiControllerControl1.pbIPartDisableComparatorActive = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 0)

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP097_SelValue2CompP2Comp"))

                    ' Controller 2 comes first, at position 6, and controller 1 second.
                    frmMFU.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 6, 1))
                    ' Controller 1's selector follows at position 7. Each index is one hex digit.
                    frmMFU.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP100_V5_ComparatorLimits"))

                    frmMFU.V5V6ComparatorControl.pdComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    ' The V5/V6 comparator is switched on by bit 3 of FSP095, and its frame colour
                    ' comes from FSP121.
                    frmMFU.V5V6ComparatorControl.pdComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP101_Degauss_ComparatorLimit"))

                    ' The degauss comparator's off and on limits, in the usual order.
                    frmMFU.DegaussTreshholdComparatorControl.pdComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.DegaussTreshholdComparatorControl.pdComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP102_PWM_FDrive_ComparatorLimits"))
                    ' These limits belong to controller 1's static-value output, which FSP095 bit
                    ' 11 activates.
                    frmMFU.PiControllerControl1.pdStaticValueOutComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl1.pdStaticValueOutComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP103_PWM_FDrive2_ComparatorLimits"))
                    ' Controller 2's static-value output limits. FSP095 bit 12 activates that
                    ' output.
                    frmMFU.PiControllerControl2.pdStaticValueOutComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.PiControllerControl2.pdStaticValueOutComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP105_IGBT_AlternateSetValue"))

                    ' Only the external value is set. No DoWork call follows, unlike the live-view
                    ' branches.
                    frmMFU.UStaticValueControl.pdExternalValue = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP106_EnergyRecoverLimitation_CurrentDriveValue"))

                    ' The ERL limits go to the same comparator properties as the other comparator
                    ' controls.
                    frmMFU.ERLControl.pdComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.ERLControl.pdComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP108_LevelDetector_Configuartion"))

                    ' The delay is one raw byte at position 6, the threshold is six digits at 8,
                    ' and the enable flag is bit 0 of the nibble at 14.
                    frmMFU.LevelDetectorControl.pdtbo_DelayForLDOutput1_in_s = Val("&H" & Mid(sDataToBeDecoded, 6, 2)) 'Byte2, 'ms
                    ' The threshold starts at 8 because the delay byte uses only positions 6 and
                    ' 7. The enable nibble at 14 follows the threshold's last digit at 13.
                    frmMFU.LevelDetectorControl.pdtbo_LevelThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 8, 6) & "00"))) 'Byte3, 10^(-10)
                    ' Only bit 0 of the nibble at 14 enables the level detector. The FSP121 branch
                    ' separately sets the colour of its frame.
                    frmMFU.LevelDetectorControl.pbLevelDetectorActivated = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 14, 1)), 0) 'Byte 4

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP109_CurrentComparator_MultipliedDeviation"))

                    ' The multiplied deviation goes to difference-multiplier control 3, whose
                    ' multiplier is the field at position 6 of FSP061.
                    frmMFU.DifferenceMultiplierControl3.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    frmMFU.DifferenceMultiplierControl3.chk_ExpandControl_DoWork()

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP110_DACxSourceSelectionMultiplexer"))

                    ' The invert bits 0 to 3 go to DAC4 down to DAC1, and the indexes at 8 to 11
                    ' also start with DAC4.
                    frmMFU.MuxControlDAC4.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    ' Bit 1 inverts DAC3 and bit 2 inverts DAC2.
                    frmMFU.MuxControlDAC3.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    frmMFU.MuxControlDAC2.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    frmMFU.MuxControlDAC1.pbInvertedOutput = mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)

                    frmMFU.MuxControlDAC4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    frmMFU.MuxControlDAC3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    frmMFU.MuxControlDAC2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    ' DAC1's index is the last field, at position 11.
                    frmMFU.MuxControlDAC1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP111_DACGain_Offset"))

                    ' The gains are 24-bit values with 22 fraction bits. Example: &H400000 shows
                    ' as 1.0000 and &H200000 as 0.5000. Each DAC has a gain and offset pair of 12
                    ' characters, running from DAC4 at position 6 to DAC1 at 42.
                    frmMFU.tbo_DACGain_4.Text = (Val("&H" & Mid(sDataToBeDecoded, 6, 6)) / 2 ^ 22).ToString("0.0000")
                    ' Offsets use the same 6-digit padding as the other value fields, while gains
                    ' are divided directly with no padding. Both show four decimals.
                    frmMFU.tbo_DACOffset_4.Text = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))).ToString("0.0000")
                    frmMFU.tbo_DACGain_3.Text = (Val("&H" & Mid(sDataToBeDecoded, 18, 6)) / 2 ^ 22).ToString("0.0000")
                    ' DAC3's offset follows its gain at 24.
                    frmMFU.tbo_DACOffset_3.Text = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))).ToString("0.0000")
                    frmMFU.tbo_DACGain_2.Text = (Val("&H" & Mid(sDataToBeDecoded, 30, 6)) / 2 ^ 22).ToString("0.0000")
                    frmMFU.tbo_DACOffset_2.Text = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))).ToString("0.0000")
                    frmMFU.tbo_DACGain_1.Text = (Val("&H" & Mid(sDataToBeDecoded, 42, 6)) / 2 ^ 22).ToString("0.0000")
                    ' DAC1's offset at 48 to 53 is the last field of this reply.
                    frmMFU.tbo_DACOffset_1.Text = mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00"))).ToString("0.0000")

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP117_intScopeTriggerReadOut"))

                    ' FSP117, FSP230 and FSP245 pass the whole reply, header included, to the
                    ' scope user control. Nothing is decoded here.
                    frmMFU.UserControl_MFUintScope.intScope_Decode_FSP117_Reply(sDataToBeDecoded)

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits"))

                    ' The status colours update only while the controller configuration tab is
                    ' selected. On any other tab this reply changes nothing.
                    Select Case frmMFU.TabControl.SelectedTab.Name

                        Case frmMFU.TabControllerConfiguration.Name

                            ' Bit 3 of the nibble at position 10 sets one shared colour for all
                            ' the controller lock labels.
                            Dim cControllerLockColor As Color = mod_Functions.mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 10, 1)), 3), Color.LimeGreen, mod_Constants.ProjectWideConstants.cColorLightCoral)

                            ' All the lock labels get the one Color value, so they always look
                            ' alike after one reply.
                            frmMFU.lbl_ControllerLock01.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock02.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock03.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock04.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock05.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock07.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerLock08.BackColor = cControllerLockColor
                            frmMFU.lbl_ControllerConfiguration_ControllerLock.BackColor = cControllerLockColor

                            ' Frame colour 1 goes with green (bit set) and 2 with coral (bit
                            ' clear). The level detector, V5/V6 comparator and slope limiter
                            ' frames use the same codes.
                            If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 8, 1)), 3) = True Then
                                ' The degauss frame follows bit 3 of the nibble at position 8, the
                                ' only bit of that nibble read here.
                                frmMFU.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 1
                                frmMFU.lbl_DegaussingComparatorOutput.BackColor = Color.LimeGreen
                            Else
                                frmMFU.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 2
                                frmMFU.lbl_DegaussingComparatorOutput.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            End If
                            ' The level-detector bit (bit 0 at position 9) is shown only in expert
                            ' mode. Otherwise its frame and labels keep their last colours.
                            If frmMFU.chb_ControllerConfig_ExpertMode.Checked = True Then
                                ' Six level-detector labels and the frame are always set to one
                                ' colour pair together.
                                If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 9, 1)), 0) = True Then
                                    frmMFU.LevelDetectorControl.piControlFrameColorForLiveView = 1
                                    frmMFU.lbl_CurrentLevelDetectorOutput_1.BackColor = Color.LimeGreen
                                    frmMFU.lbl_CurrentLevelDetectorOutput_2.BackColor = Color.LimeGreen
                                    frmMFU.lbl_CurrentLevelDetectorOutput_3.BackColor = Color.LimeGreen
                                    frmMFU.lbl_CurrentLevelDetectorOutput_4.BackColor = Color.LimeGreen
                                    frmMFU.lbl_CurrentLevelDetectorOutput_5.BackColor = Color.LimeGreen
                                    frmMFU.lbl_CurrentLevelDetectorOutput_6.BackColor = Color.LimeGreen
                                Else
                                    frmMFU.LevelDetectorControl.piControlFrameColorForLiveView = 2
                                    frmMFU.lbl_CurrentLevelDetectorOutput_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_CurrentLevelDetectorOutput_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_CurrentLevelDetectorOutput_3.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_CurrentLevelDetectorOutput_4.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_CurrentLevelDetectorOutput_5.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                    frmMFU.lbl_CurrentLevelDetectorOutput_6.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                End If
                            End If
                            ' The V5/V6 frame follows bit 1 at position 9 and is updated whether
                            ' expert mode is on or not, unlike bit 0 of the same nibble.
                            If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 9, 1)), 1) = True Then
                                frmMFU.V5V6ComparatorControl.piControlFrameColorForLiveView = 1
                            Else
                                frmMFU.V5V6ComparatorControl.piControlFrameColorForLiveView = 2
                            End If
                            ' The slope-limiter frame follows bit 2 of the nibble at 10. Bit 3 of
                            ' that nibble sets the lock colour.
                            If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 10, 1)), 2) = True Then
                                frmMFU.SlopeLimiterControl.piControlFrameColorForLiveView = 1
                            Else
                                frmMFU.SlopeLimiterControl.piControlFrameColorForLiveView = 2
                            End If
                    End Select

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP230_SW_intScopeHeaderReadOut"))

                    ' The header reply goes whole to the scope control, as for FSP117.
                    frmMFU.UserControl_MFUintScope.intScope_Decode_FSP230_Reply(sDataToBeDecoded)

                ' FSP234 is accepted without decoding, like FSP063.
                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS"))

                    'Bidirectional communication.

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream"))


                    ' The reply is forwarded as received, with nothing stripped.
                    mod_Events.mod_Events_ForwardReadFSPData(sDataToBeDecoded)

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP240_SW_RealTimeClock"))

                    sDataToBeDecoded = sDataToBeDecoded
                    ' The clock fields are decimal digit pairs, not hex: day at 8, month at 10 and
                    ' a two-digit year at 12 (plus 2000), then hour, minute and second. Val turns
                    ' non-digits into 0.
                    nStdCal_TM_Mday = CInt(Val(Mid(sDataToBeDecoded, 8, 2)))
                    ' The clock fields are read with Val, so non-digit characters do not throw.
                    ' They reach the Date constructor as 0 instead.
                    nStdCal_TM_Mon = CInt(Val(Mid(sDataToBeDecoded, 10, 2)))
                    ' Two decimal digits added to 2000 limit the year to 2000 through 2099.
                    nStdCal_TM_Year = CInt(2000 + Val(Mid(sDataToBeDecoded, 12, 2)))
                    ' An hour above 23 or a minute or second above 59 also makes the Date
                    ' constructor below throw.
                    nStdCal_TM_Hour = CInt(Val(Mid(sDataToBeDecoded, 14, 2)))
                    nStdCal_TM_Min = CInt(Val(Mid(sDataToBeDecoded, 16, 2)))
                    nStdCal_TM_Sec = CInt(Val(Mid(sDataToBeDecoded, 18, 2)))
                    ' The Date constructor throws ArgumentOutOfRangeException for an impossible
                    ' date. A zero day or month in the reply therefore aborts the rest of this
                    ' call, including the data-logger fill.
                    frmMFU.FriendClass_dateMFURealtimeClock = New Date(nStdCal_TM_Year, nStdCal_TM_Mon, nStdCal_TM_Mday, nStdCal_TM_Hour, nStdCal_TM_Min, nStdCal_TM_Sec)
                    ' The data logger is notified before the clock label is updated.
                    mod_Events.mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Nothing, EventArgs.Empty)
                    ' HH gives a 24-hour clock, while d and M drop leading zeros, so day and month
                    ' show with one or two digits.
                    frmMFU.MFULocalTime.Text = Format(frmMFU.FriendClass_dateMFURealtimeClock, "HH:mm:ss d.M.yyyy")

                Case (mod_Convert.mod_Convert_FSPStringIntoInteger("FSP245_SW_intScopeDataStreamReadOut"))

                    ' The data-stream reply is forwarded whole, like the other scope replies.
                    frmMFU.UserControl_MFUintScope.intScope_Decode_FSP245_Reply(sDataToBeDecoded)

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP248_SW_ReadExtRAMData")

                    ' This drops the first five characters and the last one. Example: a
                    ' 30-character reply leaves 24 characters, which is three 8-digit words. A
                    ' reply shorter than six characters makes the length negative, and Mid throws.
                    sDataToBeDecoded = Mid(sDataToBeDecoded, 6, Len(sDataToBeDecoded) - 6)

                    ' Any tail shorter than 8 characters is discarded.
                    Do Until Len(sDataToBeDecoded) < 8

                        ' No "00" is appended to these words, so the full 8-digit word reaches the
                        ' conversion, unlike the 6-digit fields.
                        sSubString = Left(sDataToBeDecoded, 8)
                        ' When exactly 8 characters remain, Mid returns an empty string and the
                        ' loop ends.
                        sDataToBeDecoded = Mid(sDataToBeDecoded, 9, Len(sDataToBeDecoded) - 8)

                        ' Each word is stored at the global counter. This code only advances the
                        ' counter and never resets it. The assignment throws once the counter
                        ' passes the array's upper bound.
                        mod_Variables.FriendGlobal_dMFUExtMemoryDataReadArray(CInt(mod_Variables.FriendGlobal_lMFUExtMemoryDataReadCounter)) = mod_Convert.mod_Convert_IntegerToDouble32BitScale( _
                            CInt(Val("&H" & Mid(sSubString, 1, 8))))
                        ' The counter is raised after each store, so it points at the next free
                        ' slot. Words from a later FSP248 reply continue where the previous reply
                        ' stopped.
                        mod_Variables.FriendGlobal_lMFUExtMemoryDataReadCounter += 1

                    Loop

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP249_Local_Setvalue_Scaling_Factor")

                    ' Two hex digits give 0 to 255 before the value is used as a combo index.
                    iLocalSetvalueScalingFactor = CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 2)))
                    ' The two hex digits are used directly as the combo index. A value outside the
                    ' item list makes SelectedIndex throw ArgumentOutOfRangeException.
                    frmMFU.UserControl_MFUConfigurationDiagnosis.cbo_LocalSetvalueScalingFactor.SelectedIndex = iLocalSetvalueScalingFactor

            End Select
#End Region 'Address Size Data

            'Fill the DataLoggerData Array.
            '*********************************************
            For lDataLoggerLoopCounter = 1 To 20
                ' This loop runs after every reply, whatever its FSP, so a channel receives the
                ' last stored value even if this reply did not change it. And evaluates both
                ' operands, so the form-name test also runs for unused channels.
                If mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).bDLChannelInUse = True And frmMFU.Name.Contains(mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelInUseByThisForm) = True Then

                    ' Channel names must match exactly. A name not listed here leaves that
                    ' channel's value, unit and format unchanged.
                    Select Case mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLCurrentChannelName

                        ' Each Case writes value, unit and format together. The supply channels
                        ' read the form fields from the last FSP050 reply, so they keep older
                        ' values until another such reply arrives.
                        Case "+1,2V supply"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos1_2V
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.00"
                        Case "+2,5V supply"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos2_5V
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.00"
                        Case "+3,3V supply"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos3_3V
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.00"
                        Case "+5,0V supply"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos5_0V
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.00"
                        ' Both 12 V channels log the values after the factor of 11 applied in
                        ' FSP050.
                        Case "+12,0V supply"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleAnalogPowerPos12_0V
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.00"
                        Case "-12,0V supply"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleAnalogPowerNeg12_0V
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.00"
                        ' PAD1 and PAD2 are logged in volts with two decimals, like the rails.
                        Case "PAD1 supply"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dModulePowerPad1
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.00"
                        Case "PAD2 supply"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dModulePowerPad2
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.00"
                        ' The temperatures are logged as raw byte values with the format "00".
                        Case "Temperature environment"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dEnvirementTemperatureValue
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "°C"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "00"
                        ' The DC/DC temperature is logged as the raw byte from position 10 of
                        ' FSP053.
                        Case "Temperature DCDC conv."
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dDCDCConverterTemperatureValue
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "°C"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "00"
                        Case "Temperature regulator"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.FriendClass_dRegulatorTemperatureValue
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "°C"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "00"
                        ' ActualValue A and B come from the remote-control user control, not from
                        ' the globals set by FSP020 and FSP021.
                        Case "ActualValue A"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.UserControl_MFURemoteControl.pdPSUActualValueA
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        ' This Case name ends with a space, so a channel named without it falls
                        ' through and keeps its old value, unit and format.
                        Case "ActualValue B "
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.UserControl_MFURemoteControl.pdPSUActualValueB
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"

                        ' The controller channels read the live-view properties set by the FSP071
                        ' to FSP087 replies and log them with four decimals.
                        Case "Controller1 SetValue"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.MuxControlSetValue1.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        ' This name also ends with a space and must match it exactly.
                        Case "Controller1 ActualValue "
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.MuxControlActualValue1.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 SetValueDeviation"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 P_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.PiControllerControl1.pdPI_Out_P_Value
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 I_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.PiControllerControl1.pdPI_Out_I_Value
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 PI_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.PiControllerControl1.pdPI_Out_PI_Value
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 SetValue"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.MuxControlSetValue2.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        ' Unlike the controller 1 case, this name has no trailing space.
                        Case "Controller2 ActualValue"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.MuxControlActualValue2.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 SetValueDeviation"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 P_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.PiControllerControl2.pdPI_Out_P_Value
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 I_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.PiControllerControl2.pdPI_Out_I_Value
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 PI_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.PiControllerControl2.pdPI_Out_PI_Value
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                        ' AdderSumOut reads the live value set by FSP092.
                        Case "AdderSumOut"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).dDLCurrentChannelValue = frmMFU.mmc_Adder.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(lDataLoggerLoopCounter).sDLChannelValueFormat = "0.0000"
                    End Select
                End If
            Next lDataLoggerLoopCounter

        End If

    End Sub

    ''' <summary>
    ''' Converts a raw ramp field to a rise time: 10^8 / Value * 22 / 2^20, which is about 2098.08 /
    ''' Value. Example: Value 2098 (&amp;H000832) gives about 1.00, or about 1000 when Scaling is
    ''' set. A larger raw value gives a shorter time.
    ''' </summary>
    Private Function CalcRampTimeParameters(ByVal Value As Integer, ByVal Scaling As Boolean) As Double

        ' Starts at 0, which is the result whenever the If below is skipped.
        Dim dRiseTimeFactor As Double = 0

        ' A raw value of 0 returns 0. Without this check the Double division would give infinity,
        ' not an exception.
        If Value <> 0 Then
            ' Division is in Double: 10^8 / Value first, then times 22 / 2^20. The callers pass at
            ' most six hex digits, so Value is 0 to 16777215 and the result is never negative. The
            ' smallest nonzero result, for &HFFFFFF, is about 0.000125.
            dRiseTimeFactor = 10 ^ 8 / Value * (22 / 2 ^ 20)
            ' Scaling is a unit bit from the reply. The callers store that same bit as
            ' RiseTimeUnit 1, so unit 1 always goes with the x1000 result.
            If Scaling = True Then
                ' The factor applies after the division, so for the same raw field a Scaling
                ' result is exactly 1000 times the plain one.
                dRiseTimeFactor *= 1000
            End If
        End If

        ' For Value 0 this returns 0 whatever Scaling is, so a zero field and a true rise time of
        ' 0 look the same to the caller.
        Return dRiseTimeFactor
    End Function

End Module
End Namespace
