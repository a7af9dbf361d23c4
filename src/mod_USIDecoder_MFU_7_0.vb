' Decodes hex-encoded parameter replies for one module and writes the decoded values into the
' matching frm_MFU_7_0 form, a few globals and the shared data-logger channel table.
' MFUUSIDecoder_7_0 first finds the form for the given USI and module numbers. It then branches on
' the FSP number and reads fixed-position fields from the reply string, scaling them directly or
' through mod_Convert_IntegerToDouble32BitScale. Several live-value branches store a value and
' then call the target control's chk_ExpandControl_DoWork. After every branch, every in-use logger
' slot owned by the form is refreshed from the form's current fields, so logged values reflect all
' earlier replies and not only this one.
Namespace Power_Config_Advanced
    Module mod_USIDecoder_MFU_7_0
        ''' <summary>
        ''' Mid$ positions are 1-based, and nearly every branch starts its payload at character 6,
        ''' so the first five characters are never read as data. Fields are hexadecimal except in
        ''' the real-time clock branch, which reads decimal digit pairs. When the string is too
        ''' short, Mid$ returns a shorter or empty piece rather than throwing, so field length is
        ''' never checked before conversion.
        ''' </summary>
        Friend Sub MFUUSIDecoder_7_0(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
            ' Holds one 8-character word at a time inside the external-RAM read loop.
            Dim sData As String

            ' The six date and time parts are filled only by the real-time clock branch and then
            ' passed to the DateTime constructor.
            Dim Year As Integer
            Dim Month As Integer
            Dim Day As Integer
            Dim Hour As Integer
            Dim Minute As Integer
            Dim sec As Integer
            ' Receives the 24-bit status field of the ModuleStatus branch so that single bits can
            ' be tested.
            Dim ulTemp As UInt64 = 0

            Dim frmMFU As frm_MFU_7_0
            Dim coloractivatedeactivated As System.Drawing.Color

            ' Resolves the form instance for this USI and module pair; every form field and
            ' control written below belongs to that instance.
            frmMFU = mod_Functions_FormSelect(iUSINr, iModuleNr)

            ' When no form is found, nothing is decoded and the data-logger refresh at the end is
            ' skipped as well.
            If Not IsNothing(frmMFU) Then

                ' Each Case expression converts an FSP name to its number, and VB evaluates these
                ' expressions in order until one equals iFSPNr. Branches lower down therefore run
                ' more conversions first. An FSP number that matches no Case, or that matches one
                ' of the empty Cases, decodes nothing and continues to the data-logger refresh.
                Select Case iFSPNr

                    ' ----------------------------------------- ModulDescriptorStructure -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP000_ModulDescriptorStructure")


                        ' ----------------------------------------- ModuleStatus -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                        ' Six hex characters (24 bits) starting at character 6 are converted
                        ' implicitly from the "&H" string into the UInt64. Bit 20 of that value
                        ' picks the lock text and bit 21 picks remote or local display.
                        ulTemp = "&H" & Mid$(sDataToBeDecoded, 6, 6)
                        If mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 20) Then
                            frmMFU.lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"
                        Else
                            frmMFU.lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                        End If

                        ' Remote operation shows the remote set-value label and hides both local
                        ' ones, and local operation does the reverse, so only one mode's labels
                        ' are visible at a time.
                        If mod_Functions_CheckIfSpecificBitIsSet(ulTemp, 21) Then
                            frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightGreen
                            frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"
                            frmMFU.lbl_LocalSetValue_1.Visible = False
                            frmMFU.lbl_LocalSetValue_2.Visible = False
                            frmMFU.lbl_RemoteSetValue.Visible = True
                        Else
                            frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightCoral
                            frmMFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Local operation"
                            frmMFU.lbl_LocalSetValue_1.Visible = True
                            frmMFU.lbl_LocalSetValue_2.Visible = True
                            frmMFU.lbl_RemoteSetValue.Visible = False
                        End If


                        ' ----------------------------------------- ActualValue_A -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                        ' Appending "00" places the 24-bit field in the top three bytes of a
                        ' 32-bit word before scaling, so field "123456" becomes &H12345600. The
                        ' result goes to a global, not to the form.
                        FriendGlobal_dSystemActualValueA = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))

                        ' ----------------------------------------- ActualValue_B -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP021_ActualValue_B")
                        ' Same 24-bit encoding as ActualValue_A, written to its own global.
                        FriendGlobal_dSystemActualValueB = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))

                        ' ----------------------------------------- ControllerSetValue_A -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A")
                        ' Same 24-bit-into-32-bit placement; the scaled value is shown with two
                        ' decimals. FSP030 to FSP033 each fill exactly one of the four set-value
                        ' boxes.
                        frmMFU.tbo_ControllerSetValueA.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00")), "0.00")

                        ' ----------------------------------------- ControllerSetValue_B -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP031_SetValue_B")
                        frmMFU.tbo_ControllerSetValueB.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00")), "0.00")

                        ' ----------------------------------------- ControllerSetValue_C -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP032_SetValue_C")
                        frmMFU.tbo_ControllerSetValueC.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00")), "0.00")

                        ' ----------------------------------------- ControllerSetValue_D -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP033_SetValue_D")
                        frmMFU.tbo_ControllerSetValueD.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00")), "0.00")

                        ' ----------------------------------------- SupplyMonitoring -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                        ' Eight 4-hex-digit fields follow each other from character 6 to 37, each
                        ' multiplied by 0.00030517578125, which is 10/32768. The fields at
                        ' characters 6 and 14 are multiplied by 11 as well. Example: raw "8000" is
                        ' 32768, times 0.00030517578125 gives 10.0, and on the field at character
                        ' 6 times 11 gives 110.0.
                        frmMFU.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.00030517578125 * 11
                        frmMFU.FriendClass_dModulePowerPad1 = Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.00030517578125
                        frmMFU.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 11
                        frmMFU.FriendClass_dModulePowerPad2 = Val("&H" & Mid$(sDataToBeDecoded, 18, 4)) * 0.00030517578125
                        frmMFU.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid$(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                        frmMFU.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid$(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                        frmMFU.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid$(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                        frmMFU.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid$(sDataToBeDecoded, 34, 4)) * 0.00030517578125

                        ' ----------------------------------------- ModuleTemperatures -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                        ' Each temperature is one raw byte (two hex digits, 0 to 255) at
                        ' characters 8, 10 and 12, stored without scaling. Characters 6 and 7 are
                        ' not read, and the data logger later formats these values with "00".
                        frmMFU.FriendClass_dEnvirementTemperatureValue = Val("&H" & Mid$(sDataToBeDecoded, 8, 2))
                        frmMFU.FriendClass_dDCDCConverterTemperatureValue = Val("&H" & Mid$(sDataToBeDecoded, 10, 2))
                        frmMFU.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid$(sDataToBeDecoded, 12, 2))

                        ' ----------------------------------------- SlopeLimiter -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP060_SlopeLimiter")
                        ' Character 7 is a flag nibble: bit 0 is the lock value, bit 1 is
                        ' current-equal-signal inactive, bit 2 is expert mode and bit 3 is the
                        ' rise-time unit of ramp A. Character 6 holds the unit flags of ramps E,
                        ' D, C and B in bits 3 down to 0.
                        frmMFU.SlopeLimiterControl.pbCurrentEqualSignalInactive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 1)
                        frmMFU.SlopeLimiterControl.pbLockValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 0)

                        ' The thresholds are 16-bit fields at characters 8, 12, 16 and 20, stored
                        ' in order D, C, B, A. Appending "0000" moves each field into the upper
                        ' half of a 32-bit word, so "1234" becomes &H12340000 before scaling.
                        frmMFU.SlopeLimiterControl.pdThreshold_D = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 8, 4) & "0000"))
                        frmMFU.SlopeLimiterControl.pdThreshold_C = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 4) & "0000"))
                        frmMFU.SlopeLimiterControl.pdThreshold_B = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 16, 4) & "0000"))
                        frmMFU.SlopeLimiterControl.pdThreshold_A = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 20, 4) & "0000"))

                        Dim iTaktFrequenz As Integer = CULng("&H" & Mid$(sDataToBeDecoded, 6, 4))


                        ' Expert mode busy
                        frmMFU.SlopeLimiterControl.pbchk_ExpertMode = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 2)

                        ' Check if Expert Mode is active, if not then do this
                        If Not mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 2) Then

                            ' Outside expert mode, only ramp A is decoded. D, C and B are cleared
                            ' to a time of 0 and unit 0, and E later mirrors A's time and unit.
                            frmMFU.SlopeLimiterControl.pdRampRiseTime_D = 0
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_D = 0
                            frmMFU.SlopeLimiterControl.pdRampRiseTime_C = 0
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_C = 0
                            frmMFU.SlopeLimiterControl.pdRampRiseTime_B = 0
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_B = 0


                            ' Ramp A's raw 24-bit value is at characters 48 to 53. Bit 3 of
                            ' character 7 both multiplies the time by 1000 inside
                            ' CalcRampTimeParameters and selects unit index 1.
                            frmMFU.SlopeLimiterControl.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid$(sDataToBeDecoded, 48, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 3))
                            frmMFU.SlopeLimiterControl.pdRampRiseTime_E = frmMFU.SlopeLimiterControl.pdRampRiseTime_A

                            ' The unit index is read from the same flag that controlled the
                            ' scaling, so time and unit stay consistent: flag set means value
                            ' times 1000 and unit 1, flag clear means unscaled and unit 0.
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 3) = True Then
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_A = 1

                            Else
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_A = 0

                            End If

                            ' E copies A's unit only after A's unit is final, so this line must
                            ' stay below the If above.
                            frmMFU.SlopeLimiterControl.piRiseTimeUnit_E = frmMFU.SlopeLimiterControl.piRiseTimeUnit_A

                        Else


                            ' In expert mode each ramp has its own 6-hex-digit field: E at
                            ' character 24, D at 30, C at 36, B at 42 and A at 48. Each field is
                            ' paired with one unit bit, taken from character 6 bits 3 to 0 for E
                            ' to B and from character 7 bit 3 for A.
                            frmMFU.SlopeLimiterControl.pdRampRiseTime_E = CalcRampTimeParameters(CInt("&H" & Mid$(sDataToBeDecoded, 24, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 6, 1)), 3))
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 6, 1)), 3) = True Then
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_E = 1
                            Else
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_E = 0
                            End If


                            ' The extra leading "0" in this prefix does not change the parsed
                            ' value; the field is still the six characters from position 30.
                            frmMFU.SlopeLimiterControl.pdRampRiseTime_D = CalcRampTimeParameters(CInt("&H0" & Mid$(sDataToBeDecoded, 30, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 6, 1)), 2))
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 6, 1)), 2) = True Then
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_D = 1
                            Else
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_D = 0
                            End If

                            ' Ramp C uses bit 1 of character 6 for both its scaling and its unit
                            ' index.
                            frmMFU.SlopeLimiterControl.pdRampRiseTime_C = CalcRampTimeParameters(CInt("&H" & Mid$(sDataToBeDecoded, 36, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 6, 1)), 1))
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 6, 1)), 1) = True Then
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_C = 1
                            Else
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_C = 0
                            End If

                            ' Ramp B uses bit 0 of character 6, the lowest of the four unit flags.
                            frmMFU.SlopeLimiterControl.pdRampRiseTime_B = CalcRampTimeParameters(CInt("&H" & Mid$(sDataToBeDecoded, 42, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 6, 1)), 0))
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 6, 1)), 0) = True Then
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_B = 1
                            Else
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_B = 0
                            End If

                            ' Ramp A is decoded the same way in both modes; only the sources of E,
                            ' D, C and B differ between the branches.
                            frmMFU.SlopeLimiterControl.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid$(sDataToBeDecoded, 48, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 3))
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 3) = True Then
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_A = 1
                            Else
                                frmMFU.SlopeLimiterControl.piRiseTimeUnit_A = 0
                            End If

                        End If

                        ' Both modes decode the output limits, which follow the ramp fields as two
                        ' 24-bit values at characters 54 and 60 and use the "00" padding.
                        frmMFU.SlopeLimiterControl.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 54, 6) & "00"))
                        frmMFU.SlopeLimiterControl.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 60, 6) & "00"))

                        ' ----------------------------------------- DifferenceCalculatorMultiplier -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP061_DifferenceCalculatorMultiplier")
                        ' The three 4-hex-digit multiplier selections are laid out in reverse
                        ' order: control 3 at character 6, control 2 at 10, control 1 at 14. Each
                        ' is stored as a raw number.
                        frmMFU.DifferenceMultiplierControl1.piMultiplierSelectedValue = Val("&H" & Mid$(sDataToBeDecoded, 14, 4))
                        frmMFU.DifferenceMultiplierControl2.piMultiplierSelectedValue = Val("&H" & Mid$(sDataToBeDecoded, 10, 4))
                        frmMFU.DifferenceMultiplierControl3.piMultiplierSelectedValue = Val("&H" & Mid$(sDataToBeDecoded, 6, 4))

                        ' ----------------------------------------- MSP -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP063_MSP")
                        ' =========================================================

                        ' ----------------------------------------- USIxHSMultiplexer -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP064_USIxHS_Multiplexer")
                        ' =========================================================

                        ' ----------------------------------------- FrontLemoMultiplexer -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP065_FrontLemoMultiplexer")
                        ' =========================================================

                        ' ----------------------------------------- Controller001_InputSourceSelectionMultiplexer -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP070_Controller_InputSourceSelectionMultiplexer")
                        ' Bits 0 to 3 of character 7 set the four invert flags. Each of characters
                        ' 8 to 11 holds one selected multiplexer index from 0 to 15, in reverse
                        ' order from actual value 2 to set value 1.
                        frmMFU.MuxControlSetValue1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 0)
                        frmMFU.MuxControlActualValue1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 1)
                        frmMFU.MuxControlSetValue2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 2)
                        frmMFU.MuxControlActualValue2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 3)

                        frmMFU.MuxControlActualValue2.piMuxSelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 8, 1))
                        frmMFU.MuxControlSetValue2.piMuxSelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 9, 1))
                        frmMFU.MuxControlActualValue1.piMuxSelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 10, 1))
                        frmMFU.MuxControlSetValue1.piMuxSelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 11, 1))

                        ' ----------------------------------------- Controller001_SetValue -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue")
                        ' The live value is stored before chk_ExpandControl_DoWork is called, so
                        ' that call works with the new value. The data-logger refresh at the end
                        ' reads this same property.
                        frmMFU.MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.MuxControlSetValue1.chk_ExpandControl_DoWork()

                        ' ----------------------------------------- Controller001_ActualValue -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP072_Controller1_ActualValue")
                        ' Same pattern as the set value: store the live value, then let the
                        ' control do its work.
                        frmMFU.MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.MuxControlActualValue1.chk_ExpandControl_DoWork()

                        ' ----------------------------------------- Controller001_Limits -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits")
                        ' Upper limit at character 6 and lower limit at 12, each a 24-bit field
                        ' shifted into the top of a 32-bit word before scaling.
                        frmMFU.PiControllerControl1.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.PiControllerControl1.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- Controller001_PI_Settings -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings")
                        ' Only bit 0 of the character 7 nibble is used here; it switches the slow
                        ' I-controller flag.
                        frmMFU.PiControllerControl1.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 0)
                        Dim dTemp As Double

                        dTemp = (100000 * (Val("&H" & Mid$(sDataToBeDecoded, 8, 8)) / 1048576))

                        ' Limit value to be 0..100000 -> 0...10V
                        If (dTemp < 0) Then dTemp = 0
                        frmMFU.PiControllerControl1.pdIValue = dTemp

                        ' P2 (characters 16 to 23) and P1 (characters 24 to 31) use the same
                        ' 20-fractional-bit format without the 100000 factor, so raw "00200000"
                        ' gives 2.0.
                        frmMFU.PiControllerControl1.pdP2Value = CUInt("&H" & Mid$(sDataToBeDecoded, 16, 8)) / 1048576
                        frmMFU.PiControllerControl1.pdP1Value = CUInt("&H" & Mid$(sDataToBeDecoded, 24, 8)) / 1048576

                        ' ----------------------------------------- Controller001_I_Part_ComparatorLimits -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits")
                        ' Off threshold at character 6 and on threshold at 12, using the same
                        ' 24-bit encoding as the limits.
                        frmMFU.PiControllerControl1.pdIPartDisableComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.PiControllerControl1.pdIPartDisableComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- Controller001_SetValueDeviation -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation")
                        ' Deviation of controller 1 goes to the first difference multiplier, which
                        ' is refreshed right after the value is stored.
                        frmMFU.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

                        ' ----------------------------------------- Controller001_PI_Output -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP077_Controller1_PI_Output")
                        frmMFU.PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))
                        frmMFU.PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 18, 6) & "00"))

                        frmMFU.PiControllerControl1.chk_ExpandControl_DoWork()


                        ' ----------------------------------------- Controller001_P2_Part_ComparatorLimit -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP078_Controller1_P2_Part_ComparatorLimit")
                        ' P2 comparator thresholds in the usual order: off at character 6, on at
                        ' character 12.
                        frmMFU.PiControllerControl1.pdP2PartComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.PiControllerControl1.pdP2PartComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- SlopeLimiterValues -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP079_SlopeLimiterValues")
                        ' Live output of the slope limiter, stored before the control's DoWork
                        ' runs.
                        frmMFU.SlopeLimiterControl.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.SlopeLimiterControl.chk_ExpandControl_DoWork()

                        ' ----------------------------------------- Controller002_SetValue -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP081_Controller2_SetValue")
                        ' Controller 2 branches mirror the controller 1 ones field for field, but
                        ' write to the second set of controls.
                        frmMFU.MuxControlSetValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.MuxControlSetValue2.chk_ExpandControl_DoWork()

                        ' ----------------------------------------- Controller002_ActualValue -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP082_Controller2_ActualValue")
                        frmMFU.MuxControlActualValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.MuxControlActualValue2.chk_ExpandControl_DoWork()

                        ' ----------------------------------------- Controller002_Limits -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP083_Controller2_Limits")
                        ' Same limit layout as controller 1: upper at character 6, lower at 12.
                        frmMFU.PiControllerControl2.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.PiControllerControl2.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- Controller002_PI_Settings -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP084_Controller2_PI_Settings")
                        ' Same layout as controller 1's PI settings: slow flag in character 7 bit
                        ' 0, then I, P2 and P1 as 8-hex-digit fields at characters 8, 16 and 24.
                        frmMFU.PiControllerControl2.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 0)
                        Dim dTemp2 As Double

                        'Calculating I Value through given Data
                        dTemp2 = (100000 * (Val("&H" & Mid$(sDataToBeDecoded, 8, 8)) / 1048576))

                        ' Limit value to be 0..100000 -> 0...10V
                        If dTemp2 < 0 Then
                            dTemp2 = 0
                        End If

                        frmMFU.PiControllerControl2.pdIValue = dTemp2
                        frmMFU.PiControllerControl2.pdP2Value = CUInt("&H" & Mid$(sDataToBeDecoded, 16, 8)) / 1048576
                        frmMFU.PiControllerControl2.pdP1Value = CUInt("&H" & Mid$(sDataToBeDecoded, 24, 8)) / 1048576

                        ' ----------------------------------------- Controller002_I_Part_ComparatorLimits -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP085_Controller2_I_Part_ComparatorLimits")
                        ' I-part disable thresholds for controller 2, with off before on.
                        frmMFU.PiControllerControl2.pdIPartDisableComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.PiControllerControl2.pdIPartDisableComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- Controller002_SetValueDeviation -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP086_Controller2_SetValueDeviation")
                        ' The second difference multiplier shows controller 2's deviation.
                        frmMFU.DifferenceMultiplierControl2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.DifferenceMultiplierControl2.chk_ExpandControl_DoWork()

                        ' ----------------------------------------- Controller002_PI_Output -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP087_Controller2_PI_Output")
                        frmMFU.PiControllerControl2.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.PiControllerControl2.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))
                        frmMFU.PiControllerControl2.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 18, 6) & "00"))

                        frmMFU.PiControllerControl2.chk_ExpandControl_DoWork()


                        ' ----------------------------------------- Controller002_P2_Part_ComparatorLimit -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP088_Controller2_P2_Part_ComparatorLimit")
                        frmMFU.PiControllerControl2.pdP2PartComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.PiControllerControl2.pdP2PartComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))


                        ' ----------------------------------------- AdderSourceSelectionMultiplexer -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP090_AdderSourceSelectionMultiplexer")
                        ' Only bits 0 and 1 of character 7 and the single hex digits at characters
                        ' 8 and 9 are used, one pair for each of the two adder inputs.
                        frmMFU.muxc_Adder1Summand1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 0)
                        frmMFU.muxc_Adder1Summand2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 1)
                        frmMFU.muxc_Adder1Summand1.piMuxSelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 8, 1))
                        frmMFU.muxc_Adder1Summand2.piMuxSelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 9, 1))

                        ' ----------------------------------------- AdderLimits -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP091_AdderLimits")
                        ' The adder's output limits use the same 24-bit encoding as the controller
                        ' limits.
                        frmMFU.mmc_Adder.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.mmc_Adder.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- AdderSumOut -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP092_AdderSumOut")
                        ' Adder sum output, stored before the adder control's DoWork runs.
                        frmMFU.mmc_Adder.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.mmc_Adder.chk_ExpandControl_DoWork()

                        ' ----------------------------------------- ComparatorControlBytes -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP095_ComparatorControl")
                        ' A 16-bit control word is read from characters 6 to 9. Each bit tested
                        ' below switches one comparator or static-output flag, and bits 2, 4, 6, 9
                        ' and 13 to 15 are not read here.
                        Dim lTemp As UInt64 = "&H" & Mid$(sDataToBeDecoded, 6, 4)

                        frmMFU.PiControllerControl2.pbStaticValueOutActive = mod_Functions_CheckIfSpecificBitIsSet(lTemp, 12)
                        frmMFU.PiControllerControl1.pbStaticValueOutActive = mod_Functions_CheckIfSpecificBitIsSet(lTemp, 11)
                        frmMFU.ERLControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lTemp, 10)
                        frmMFU.PiControllerControl2.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lTemp, 8)
                        frmMFU.PiControllerControl2.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lTemp, 7)
                        frmMFU.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lTemp, 5)
                        frmMFU.V5V6ComparatorControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lTemp, 3)
                        frmMFU.PiControllerControl1.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lTemp, 1)
                        frmMFU.PiControllerControl1.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lTemp, 0)


                        ' ----------------------------------------- SelValue2CompP2Comp -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP097_SelValue2CompP2Comp")
                        ' Character 6 selects controller 2's P2 comparator input and character 7
                        ' selects controller 1's, each as one hex digit from 0 to 15.
                        frmMFU.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 6, 1))
                        frmMFU.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 7, 1))

                        ' ----------------------------------------- V5_ComparatorLimits -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP100_V5_ComparatorLimits")
                        ' Off threshold at character 6 and on threshold at 12, like the other
                        ' comparator-limit replies.
                        frmMFU.V5V6ComparatorControl.pdComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.V5V6ComparatorControl.pdComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- Degauss_ComparatorLimit -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP101_Degauss_ComparatorLimit")
                        ' The degauss comparator uses the same two-threshold layout.
                        frmMFU.DegaussTreshholdComparatorControl.pdComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.DegaussTreshholdComparatorControl.pdComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- PWM_FDrive_ComparatorLimits -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP102_PWM_FDrive_ComparatorLimits")
                        ' The static-value-out thresholds of controller 1 come from PWM_FDrive;
                        ' the next reply fills those of controller 2.
                        frmMFU.PiControllerControl1.pdStaticValueOutComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.PiControllerControl1.pdStaticValueOutComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- PWM_FDrive2_ComparatorLimits -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP103_PWM_FDrive2_ComparatorLimits")
                        frmMFU.PiControllerControl2.pdStaticValueOutComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.PiControllerControl2.pdStaticValueOutComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- IGBT_AlternateSetValue -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP105_IGBT_AlternateSetValue")
                        ' A single 24-bit value is passed to the static-value control as its
                        ' external value.
                        frmMFU.UStaticValueControl.pdExternalValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))

                        ' ----------------------------------------- EnergyRecoverLimitation_CurrentDriveValue -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP106_EnergyRecoverLimitation_CurrentDriveValue")
                        ' These thresholds belong to the ERL control, whose enable bit comes from
                        ' bit 10 of the ComparatorControl word.
                        frmMFU.ERLControl.pdComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.ERLControl.pdComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))

                        ' ----------------------------------------- LevelDetector_Configuartion -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP108_LevelDetector_Configuartion")
                        ' The delay is one raw byte (0 to 255) at characters 6 and 7, stored
                        ' without scaling. The threshold is the usual 24-bit field at character 8,
                        ' and bit 0 of character 14 turns the detector on.
                        frmMFU.LevelDetectorControl.pdtbo_DelayForLDOutput1_in_s = Val("&H" & Mid$(sDataToBeDecoded, 6, 2))
                        frmMFU.LevelDetectorControl.pdtbo_LevelThreshold = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 8, 6) & "00"))
                        frmMFU.LevelDetectorControl.pbLevelDetectorActivated = mod_Functions_CheckIfSpecificBitIsSet((CULng("&H" & Mid$(sDataToBeDecoded, 14, 1))), 0)

                        ' ----------------------------------------- CurrentComparator_MultipliedDeviation -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP109_CurrentComparator_MultipliedDeviation")
                        ' Deviation for the third difference multiplier, stored before its DoWork
                        ' call.
                        frmMFU.DifferenceMultiplierControl3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                        frmMFU.DifferenceMultiplierControl3.chk_ExpandControl_DoWork()

                        ' ----------------------------------------- DACxSourceSelectionMultiplexer -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP110_DACxSourceSelectionMultiplexer")
                        ' Bits 0 to 3 of character 7 invert DAC4 down to DAC1. Characters 8 to 11
                        ' hold their selected indices in the same DAC4-first order.
                        frmMFU.MuxControlDAC4.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 0)
                        frmMFU.MuxControlDAC3.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 1)
                        frmMFU.MuxControlDAC2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 2)
                        frmMFU.MuxControlDAC1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 7, 1)), 3)
                        frmMFU.MuxControlDAC4.piMuxSelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 8, 1))
                        frmMFU.MuxControlDAC3.piMuxSelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 9, 1))
                        frmMFU.MuxControlDAC2.piMuxSelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 10, 1))
                        frmMFU.MuxControlDAC1.piMuxSelectedIndex = CInt("&H" & Mid$(sDataToBeDecoded, 11, 1))


                        ' ----------------------------------------- DACGain_Offset -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP111_DACGain_Offset")
                        ' The gain is a 24-bit field divided by 2^22, so "400000" (4194304) shows
                        ' as 1.0000 and "800000" as 2.0000. The offset next to it is scaled like
                        ' the other 24-bit values. Gain and offset pairs run from DAC4 to DAC1 in
                        ' 12-character steps.
                        frmMFU.tbo_DACGain_4.Text = (Val("&H" & Mid$(sDataToBeDecoded, 6, 6)) / (2 ^ 22)).ToString("0.0000")
                        frmMFU.tbo_DACOffset_4.Text = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))).ToString("0.0000")


                        frmMFU.tbo_DACGain_3.Text = (Val("&H" & Mid$(sDataToBeDecoded, 18, 6)) / (2 ^ 22)).ToString("0.0000")
                        frmMFU.tbo_DACOffset_3.Text = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 24, 6) & "00"))).ToString("0.0000")

                        frmMFU.tbo_DACGain_2.Text = (Val("&H" & Mid$(sDataToBeDecoded, 30, 6)) / (2 ^ 22)).ToString("0.0000")
                        frmMFU.tbo_DACOffset_2.Text = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 36, 6) & "00"))).ToString("0.0000")

                        frmMFU.tbo_DACGain_1.Text = (Val("&H" & Mid$(sDataToBeDecoded, 42, 6)) / (2 ^ 22)).ToString("0.0000")
                        frmMFU.tbo_DACOffset_1.Text = (mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 48, 6) & "00"))).ToString("0.0000")

                        ' ----------------------------------------- intScopeTriggerReadOut 20LengthTime -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP117_intScopeTriggerReadOut")


                        ' ----------------------------------------- Controller_Status_Bits -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits")

                        'TabpagesBusyLockedConfiguration
                        Select Case frmMFU.TabControl.SelectedTab.Name

                            ' Status colours are updated only while the controller configuration
                            ' tab is selected. On any other tab this reply changes nothing on the
                            ' form.
                            Case frmMFU.TabControllerConfiguration.Name
                                ' Bit 3 of character 10 picks one colour for all controller-lock
                                ' labels: LimeGreen when set, the light coral constant when clear.
                                coloractivatedeactivated = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 10, 1)), 3), Color.LimeGreen, ProjectWideConstants.cColorLightCoral)
                                frmMFU.lbl_ControllerLock01.BackColor = coloractivatedeactivated
                                frmMFU.lbl_ControllerLock02.BackColor = coloractivatedeactivated
                                frmMFU.lbl_ControllerLock03.BackColor = coloractivatedeactivated
                                frmMFU.lbl_ControllerLock04.BackColor = coloractivatedeactivated
                                frmMFU.lbl_ControllerLock05.BackColor = coloractivatedeactivated
                                frmMFU.lbl_ControllerLock07.BackColor = coloractivatedeactivated
                                frmMFU.lbl_ControllerLock08.BackColor = coloractivatedeactivated
                                frmMFU.lbl_ControllerConfiguration_ControllerLock.BackColor = coloractivatedeactivated

                                'This bit controlls Slopelimiter, DegAUssComparator and ControllerLock2Comparator
                                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 8, 1)), 3) Then
                                    ' Frame colour code 1 goes with the green output label and
                                    ' code 2 with the coral one. The other controls below use the
                                    ' same 1 and 2 convention.
                                    frmMFU.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 1
                                    frmMFU.lbl_DegaussingComparatorOutput.BackColor = Color.LimeGreen

                                Else
                                    frmMFU.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 2
                                    frmMFU.lbl_DegaussingComparatorOutput.BackColor = ProjectWideConstants.cColorLightCoral

                                End If

                                ' Level detector status is redrawn only when the expert-mode check
                                ' box is ticked; otherwise its frame and labels keep their
                                ' previous colours.
                                If frmMFU.chb_ControllerConfig_ExpertMode.Checked Then

                                    ' Bit 0 of character 9 drives the level detector frame and all
                                    ' six of its output labels together.
                                    If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 9, 1)), 0) Then
                                        frmMFU.LevelDetectorControl.piControlFrameColorForLiveView = 1
                                        frmMFU.lbl_CurrentLevelDetectorOutput_1.BackColor = Color.LimeGreen
                                        frmMFU.lbl_CurrentLevelDetectorOutput_2.BackColor = Color.LimeGreen
                                        frmMFU.lbl_CurrentLevelDetectorOutput_3.BackColor = Color.LimeGreen
                                        frmMFU.lbl_CurrentLevelDetectorOutput_4.BackColor = Color.LimeGreen
                                        frmMFU.lbl_CurrentLevelDetectorOutput_5.BackColor = Color.LimeGreen
                                        frmMFU.lbl_CurrentLevelDetectorOutput_6.BackColor = Color.LimeGreen
                                    Else
                                        frmMFU.LevelDetectorControl.piControlFrameColorForLiveView = 2
                                        frmMFU.lbl_CurrentLevelDetectorOutput_1.BackColor = ProjectWideConstants.cColorLightCoral
                                        frmMFU.lbl_CurrentLevelDetectorOutput_2.BackColor = ProjectWideConstants.cColorLightCoral
                                        frmMFU.lbl_CurrentLevelDetectorOutput_3.BackColor = ProjectWideConstants.cColorLightCoral
                                        frmMFU.lbl_CurrentLevelDetectorOutput_4.BackColor = ProjectWideConstants.cColorLightCoral
                                        frmMFU.lbl_CurrentLevelDetectorOutput_5.BackColor = ProjectWideConstants.cColorLightCoral
                                        frmMFU.lbl_CurrentLevelDetectorOutput_6.BackColor = ProjectWideConstants.cColorLightCoral
                                    End If
                                End If

                                ' Bit 1 of character 9 sets the V5/V6 comparator frame colour,
                                ' whatever the expert-mode setting.
                                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 9, 1)), 1) Then
                                    frmMFU.V5V6ComparatorControl.piControlFrameColorForLiveView = 1

                                Else
                                    frmMFU.V5V6ComparatorControl.piControlFrameColorForLiveView = 2

                                End If

                                ' Bit 2 of character 10 sets the slope limiter frame colour.
                                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid$(sDataToBeDecoded, 10, 1)), 2) Then
                                    frmMFU.SlopeLimiterControl.piControlFrameColorForLiveView = 1

                                Else
                                    frmMFU.SlopeLimiterControl.piControlFrameColorForLiveView = 2

                                End If


                        End Select

                        ' ----------------------------------------- SW_intScopeHeaderReadOut -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP230_SW_intScopeHeaderReadOut")
                        ' =========================================================

                        ' ----------------------------------------- SW_MDS -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS")
                        ' =========================================================

                        ' ----------------------------------------- SW_HighSpeedStream -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream")
                        ' =========================================================
                        mod_Events_ForwardReadFSPData(sDataToBeDecoded)

                        ' ----------------------------------------- SW_RealTimeClock -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP240_SW_RealTimeClock")

                        ' ==============================================================================

                        sDataToBeDecoded = sDataToBeDecoded
                        ' The clock fields are decimal digit pairs, not hex: day at character 8,
                        ' month at 10, a two-digit year at 12 that is added to 2000, then hour,
                        ' minute and second at 14, 16 and 18.
                        Day = Val(Mid$(sDataToBeDecoded, 8, 2))
                        Month = Val(Mid$(sDataToBeDecoded, 10, 2))
                        Year = 2000 + Val(Mid$(sDataToBeDecoded, 12, 2))
                        Hour = Val(Mid$(sDataToBeDecoded, 14, 2))
                        Minute = Val(Mid$(sDataToBeDecoded, 16, 2))
                        sec = Val(Mid$(sDataToBeDecoded, 18, 2))

                        ' The DateTime constructor throws ArgumentOutOfRangeException when any
                        ' part is out of range, such as a month of 00. A malformed reply therefore
                        ' stops before the event and the label update.
                        frmMFU.FriendClass_dateMFURealtimeClock = New DateTime(Year, Month, Day, Hour, Minute, sec)
                        ' The data-logger event is raised with no sender and empty arguments, and
                        ' only after the form's clock field holds the new value.
                        mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Nothing, EventArgs.Empty)


                        ' The pattern shows 24-hour time first, then day and month without leading
                        ' zeros and a four-digit year.
                        frmMFU.MFULocalTime.Text = Format(frmMFU.FriendClass_dateMFURealtimeClock, "HH:mm:ss d.M.yyyy")

                        ' ----------------------------------------- SW_intScopeDataStreamReadOut -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP245_SW_intScopeDataStreamReadOut")

                        ' ----------------------------------------- SW_ReadExtRAMData -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP248_SW_ReadExtRAMData")
                        ' ==============================================================================

                        sDataToBeDecoded = Mid$(sDataToBeDecoded, 6, Len(sDataToBeDecoded) - 6)

                        ' The line above keeps characters 6 through the second-to-last one. That
                        ' remainder is then consumed eight hex characters at a time, and any tail
                        ' shorter than eight characters is left unread.
                        While Len(sDataToBeDecoded) >= (8)
                            sData = Left(sDataToBeDecoded, 8)
                            sDataToBeDecoded = Mid$(sDataToBeDecoded, 8 + 1, Len(sDataToBeDecoded) - 8)

                            ' Each word is parsed as a full 32-bit value, without the "00" padding
                            ' used for 24-bit fields, then scaled and stored at the shared global
                            ' counter. This loop only ever increments that counter, so each reply
                            ' appends after the entries stored by earlier ones.
                            FriendGlobal_dMFUExtMemoryDataReadArray(FriendGlobal_lMFUExtMemoryDataReadCounter) = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sData, 1, 8)))
                            FriendGlobal_lMFUExtMemoryDataReadCounter = FriendGlobal_lMFUExtMemoryDataReadCounter + 1
                        End While

                        ' ----------------------------------------- Local_Setvalue_Scaling_Factor -----------------------------------------
                    Case mod_Convert_FSPStringIntoInteger("FSP249_Local_Setvalue_Scaling_Factor")

                End Select

                ' This runs after every decode, whatever the FSP number. For each logger slot from
                ' 1 to 20 that is in use and whose owning-form string occurs in this form's name,
                ' the slot's value, unit and format are copied from the form's current fields.
                For i As Integer = 1 To 20
                    If FriendGlobal_strctDataLogger(i).bDLChannelInUse = True And frmMFU.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then
                        ' Channel names are matched exactly, including the trailing spaces in
                        ' "ActualValue B " and "Controller1 ActualValue ". A name that matches no
                        ' case leaves the slot's value, unit and format unchanged.
                        Select Case FriendGlobal_strctDataLogger(i).sDLCurrentChannelName
                            Case "+1,2V supply"
                                ' The supply channels take the values decoded by SupplyMonitoring
                                ' and log them in volts with two decimals.
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos1_2V
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                            Case "+2,5V supply"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos2_5V
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"


                            Case "+3,3V supply"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos3_3V
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                            Case "+5,0V supply"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleDigitalPowerPos5_0V
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"


                            Case "+12,0V supply"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleAnalogPowerPos12_0V
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                            Case "-12,0V supply"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dModuleAnalogPowerNeg12_0V
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                            Case "PAD1 supply"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dModulePowerPad1
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                            Case "PAD2 supply"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dModulePowerPad2
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                            Case "Temperature environment"
                                ' Temperatures are logged with format "00", so a raw value of 7
                                ' appears as 07, and values of 100 or more keep all their digits.
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dEnvirementTemperatureValue
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                            Case "Temperature DCDC conv."
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dDCDCConverterTemperatureValue
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                            Case "Temperature regulator"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.FriendClass_dRegulatorTemperatureValue
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                            Case "ActualValue A"
                                ' ActualValue A and B are read from the remote-control user
                                ' control, not from the globals written by the FSP020 and FSP021
                                ' branches.
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.UserControl_MFURemoteControl.pdPSUActualValueA
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "ActualValue B "
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.UserControl_MFURemoteControl.pdPSUActualValueB
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller1 SetValue"
                                ' Controller channels log the live values stored by the matching
                                ' branches, in volts with four decimals.
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.MuxControlSetValue1.pdValueToBeShownInLiveView
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller1 ActualValue "
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.MuxControlActualValue1.pdValueToBeShownInLiveView
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller1 SetValueDeviation"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller1 P_Output"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.PiControllerControl1.pdPI_Out_P_Value
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller1 I_Output"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.PiControllerControl1.pdPI_Out_I_Value
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller1 PI_Output"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.PiControllerControl1.pdPI_Out_PI_Value
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller2 SetValue"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.MuxControlSetValue2.pdValueToBeShownInLiveView
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller2 ActualValue"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.MuxControlActualValue2.pdValueToBeShownInLiveView
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller2 SetValueDeviation"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller2 P_Output"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.PiControllerControl2.pdPI_Out_P_Value
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller2 I_Output"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.PiControllerControl2.pdPI_Out_I_Value
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "Controller2 PI_Output"
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.PiControllerControl2.pdPI_Out_PI_Value
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                            Case "AdderSumOut"
                                ' The adder sum is the value last stored by the AdderSumOut
                                ' branch.
                                FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = frmMFU.mmc_Adder.pdValueToBeShownInLiveView
                                FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                                FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                        End Select
                    End If
                Next i
            End If

        End Sub


        ''' <summary>
        ''' Converts a raw ramp field to a rise time: 10^8 divided by Value, times
        ''' 0.0000209808349609375, and times another 1000 when Scaling is set. Example: Value 1000
        ''' gives 100000 × 0.0000209808349609375 = 2.09808349609375, or 2098.08349609375 with
        ''' Scaling.
        ''' </summary>
        Private Function CalcRampTimeParameters(ByVal Value As Integer, ByVal Scaling As Boolean) As Double
            Dim dTemp As Double

            dTemp = 0

            ' Callers pass a 6-hex-digit field (0 to 16777215), so zero is the only value that
            ' needs a guard. A zero field returns 0 instead of dividing by zero.
            If Not 0 = Value Then
                dTemp = (10 ^ 8) / Value * 0.0000209808349609375
                If Scaling Then dTemp = dTemp * 1000
            End If

            Return dTemp

        End Function
    End Module
End Namespace
