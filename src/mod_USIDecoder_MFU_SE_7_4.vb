' Decodes one FSP reply string for the MFU select module and writes the decoded values into the
' matching open form, its user controls and a few shared globals, then refreshes the data logger
' channels that belong to that form. The caller passes the USI and module numbers, which locate
' the form, the FSP number, which picks one Case branch, and the raw reply text. Fields in the
' reply sit at fixed one-based character positions and are mostly hexadecimal. Most fixed-point
' fields are padded to 32 bits and passed through mod_Convert_IntegerToDouble32BitScale, while
' ramp counts go through the private CalcRampTimeParameters helper. Nothing is decoded when the
' form is not open; otherwise the data logger refresh runs after the Select, whichever branch was
' taken.
Namespace Power_Config_Advanced
''' <summary>
''' Holds only the decoder entry point and its ramp-time helper and declares no module-level fields,
''' so all state written lives in the form, its controls or the shared FriendGlobal_ variables.
''' </summary>
Module mod_USIDecoder_MFU_SE_7_4

#Region "MFU_SE | USIDecoder | decode string=========================================================================================================="

    ''' <summary>
    ''' iUSINr and iModuleNr are used only to find the form, and iFSPNr only to choose a branch.
    ''' sDataToBeDecoded is read with Mid$, so a reply shorter than a field gives a shorter or empty
    ''' substring instead of an error at Mid$ itself. Val turns such text into 0 or a smaller
    ''' number, while CInt, CULng and CUInt raise an exception on text that is not a valid hex
    ''' number.
    ''' </summary>
    Friend Sub MFU_SE_USIDecoder_7_4(iUSINr As Integer, iModuleNr As Integer, iFSPNr As Integer, _
                                     sDataToBeDecoded As String)
        ' Holds the 24-bit status word for FSP001; it stays 0 in every other branch and is read
        ' nowhere else.
        Dim lMFUExtMemoryDataPointer As ULong = 0
        'Check if the form is active/loaded. If not the user got data from a not loaded module, and this should be ingnored.ect.
        Dim frm_MFUSelectAFR_actual As frm_MFU_SE_7_4 = mod_Functions.mod_Functions_FormSelect(iUSINr, iModuleNr)
        ' Replies for a module whose form is not open are dropped here: no controls are touched,
        ' and the data logger loop is skipped as well because it sits inside this If.
        If IsNothing(frm_MFUSelectAFR_actual) = False Then
            ' Each Case calls mod_Convert_FSPStringIntoInteger with a fixed FSP name. VB evaluates
            ' these Case expressions top to bottom and runs only the first match, so each call
            ' converts names again until the match is found. Two names mapping to the same number
            ' would leave the later branch unreachable. An FSP number with no Case decodes nothing
            ' but still reaches the data logger refresh.
            Select Case iFSPNr
                ' FSP000 is matched and decodes nothing, so its reply only triggers the data
                ' logger refresh after the Select.
                Case mod_Convert_FSPStringIntoInteger("FSP000_ModulDescriptorStructure") 'FSP0: Modul Descriptor Structure

                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")    'FSP1
                    ' Characters 6 to 11 hold six hex digits, a 24-bit status word with bits 0 to
                    ' 23; only bits 20 and 21 are read below. Example: "300000" sets bits 20 and
                    ' 21, which gives "Controller enabled" and remote operation.
                    lMFUExtMemoryDataPointer = CULng("&H" & Mid$(sDataToBeDecoded, 6, 6))
                    'Bit0: not used
                    'Bit1: not used
                    'Bit2: not used
                    'Bit3: not used
                    'Bit4: not used
                    '############################################################################
                    'Bit5: Lokaler Offset Spernug wurde aktiviert -> Aktiviert, wenn bei LED HIGH
                    '############################################################################
                    'Bit6: Sofortiger Reboot nach Bit-Mustercode errkannt ELSE: immer mit LOW mitsenden!
                    'Bit7: Datenloss Sync-Reboot nach 20 Mio Abtastwerken ELSE: immer mit LOW mitsenden!
                    'Bit8: not used
                    'Bit9: not used
                    'Bit10: not used
                    'Bit11: not used
                    'Bit12: not used
                    'Bit13: not used
                    'Bit14: not used
                    'Bit15: not used
                    'Bit16: not used
                    'Bit17: not used
                    'Bit18: not used
                    'Bit19: not used
                    'Bit20: Controller Locked / Enabled ELSE: immer mit LOW mitsenden!
                    'Bit21: Locales Setzen von Set Werten über Local Shadow Register wurde freigegeben
                    'Bit22: not used
                    'Bit23: not used

                    'Check if controller was locked
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lMFUExtMemoryDataPointer, 20) = True Then
                        ' A set bit 20 maps to "Controller enabled" and a clear one to "Controller
                        ' locked". This branch sets only the label's text; the FSP121 branch later
                        ' recolours the BackColor of this same label.
                        frm_MFUSelectAFR_actual.lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"
                    Else
                        frm_MFUSelectAFR_actual.lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                    End If

                    'Check if Remote/Local is disabled or enabled
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(lMFUExtMemoryDataPointer, 21) = True Then
                        '#############################################################################
                        'Remote enabled, raw: ExtMemory.lMFU_DecodeModuleStatus.iLocalRemoteStatusBit
                        'iLocalRemoteStatusBit = 0, BackColor: LightGreen
                        '#############################################################################
                        frm_MFUSelectAFR_actual.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = _
                            ProjectWideConstants.cColorLightGreen
                        ' Remote mode hides both local set value labels and shows the remote one.
                        ' The Else branch does the exact opposite, so the three Visible flags are
                        ' set together on every FSP001 reply.
                        frm_MFUSelectAFR_actual.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"
                        'Visibility of the local set value labels:= False
                        frm_MFUSelectAFR_actual.lbl_LocalSetValue_1.Visible = False
                        frm_MFUSelectAFR_actual.lbl_LocalSetValue_2.Visible = False
                        'Visibility of the remote set value labels:= True
                        frm_MFUSelectAFR_actual.lbl_RemoteSetValue.Visible = True
                    Else
                        '#############################################################################
                        'Remote disabled, raw: ExtMemory.lMFU_DecodeModuleStatus.iLocalRemoteStatusBit
                        'iLocalRemoteStatusBit = 1, BackColor: LightCoral
                        '#############################################################################
                        frm_MFUSelectAFR_actual.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = _
                            ProjectWideConstants.cColorLightCoral
                        ' A clear bit 21 means local operation, shown on a light coral background.
                        frm_MFUSelectAFR_actual.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Local operation"
                        'Visibility of the local Set Value labels.
                        frm_MFUSelectAFR_actual.lbl_LocalSetValue_1.Visible = True
                        ' Local mode shows both local set value labels and hides the remote label.
                        ' Which group is visible depends only on bit 21 of the latest FSP001
                        ' reply.
                        frm_MFUSelectAFR_actual.lbl_LocalSetValue_2.Visible = True
                        'Visibility of the remote Set Value labels.
                        frm_MFUSelectAFR_actual.lbl_RemoteSetValue.Visible = False
                    End If
                ' Actual values A and B are written to shared globals rather than to the form. The
                ' six hex digits at characters 6 to 11 get "00" appended, which places the 24-bit
                ' field in the upper three bytes of a 32-bit number before the scale conversion;
                ' for example "123456" becomes &H12345600.
                Case mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")   'FSP20: Actual Value A
                    FriendGlobal_dSystemActualValueA = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                ' Actual value B uses the same field and padding as A: characters 6 to 11 plus
                ' "00".
                Case mod_Convert_FSPStringIntoInteger("FSP021_ActualValue_B")   'FSP21: Actual Value B
                    FriendGlobal_dSystemActualValueB = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                ' Set values A to D share one layout. The padded 24-bit field at characters 6 to
                ' 11 is scaled, and the matching text box receives it rounded to two decimals.
                Case mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A")      'FSP30: Set Value A
                    ' Format with "0.00" uses the current culture's decimal separator, so the text
                    ' differs between locales.
                    frm_MFUSelectAFR_actual.tbo_ControllerSetValueA.Text = _
                        Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00")), "0.00")
                Case mod_Convert_FSPStringIntoInteger("FSP031_SetValue_B")      'FSP31: Set Value B
                    frm_MFUSelectAFR_actual.tbo_ControllerSetValueB.Text = _
                        Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00")), "0.00")
                Case mod_Convert_FSPStringIntoInteger("FSP032_SetValue_C")      'FSP32: Set Value C
                    frm_MFUSelectAFR_actual.tbo_ControllerSetValueC.Text = _
                        Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00")), "0.00")
                Case mod_Convert_FSPStringIntoInteger("FSP033_SetValue_D")  'FSP33: Set Value D
                    frm_MFUSelectAFR_actual.tbo_ControllerSetValueD.Text = _
                        Format(mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00")), "0.00")
                ' Supply monitoring packs eight 16-bit readings of four hex digits each, starting
                ' at character 6 in steps of 4 (6, 10, 14, 18, 22, 26, 30, 34). Each reading is
                ' multiplied by 0.00030517578125 per count. Only the two analog 12 V rails are
                ' also multiplied by 11; the other six use the count scale alone.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")  'FSP50: Supply Monitoring
                    ' Worked example: "4000" is 16384 counts, 16384 × 0.00030517578125 = 5.0, and
                    ' multiplied by 11 this gives 55.0 for this rail. These form fields are later
                    ' copied into the data logger channels named after the supplies.
                    frm_MFUSelectAFR_actual.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" + Mid$(sDataToBeDecoded, 6, 4)) * 0.00030517578125 * 11
                    'Spannungsteiler: 20k Ohm // 220k Ohm ( 1:= 11)
                    frm_MFUSelectAFR_actual.FriendClass_dModulePowerPad1 = Val("&H" + Mid$(sDataToBeDecoded, 10, 4)) * 0.00030517578125
                    'Kein Teiler

                    frm_MFUSelectAFR_actual.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" + Mid$(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 11
                    'Spannungsteiler: 20k Ohm // 220k Ohm ( 1:= 11)
                    frm_MFUSelectAFR_actual.FriendClass_dModulePowerPad2 = Val("&H" + Mid$(sDataToBeDecoded, 18, 4)) * 0.00030517578125
                    'Kein Teiler

                    frm_MFUSelectAFR_actual.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" + Mid$(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                    'Kein Teiler
                    frm_MFUSelectAFR_actual.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" + Mid$(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                    'Kein Teiler
                    frm_MFUSelectAFR_actual.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" + Mid$(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                    'Kein Teiler
                    frm_MFUSelectAFR_actual.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" + Mid$(sDataToBeDecoded, 34, 4)) * 0.00030517578125
                    'Kein Teiler
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")  'FSP53: Module Temperatures
                    'Temperatur-Konverter ADC nach GD: vad_VirtualMFUTemperatureMeasure.utf
                    frm_MFUSelectAFR_actual.FriendClass_dEnvirementTemperatureValue = Val("&H" + Mid$(sDataToBeDecoded, 8, 2))
                    'kein Rechenvorgang notwendig
                    frm_MFUSelectAFR_actual.FriendClass_dDCDCConverterTemperatureValue = Val("&H" + Mid$(sDataToBeDecoded, 10, 2))
                    'kein Rechenvorgang notwendig
                    frm_MFUSelectAFR_actual.FriendClass_dRegulatorTemperatureValue = Val("&H" + Mid$(sDataToBeDecoded, 12, 2))
                    'kein Rechenvorgang notwendig
                Case mod_Convert_FSPStringIntoInteger("FSP060_SlopeLimiter_C1")  'FSP60: Slope Limiter C1
                    ' Threshold fields are only four hex digits: D at characters 8-11, C at 12-15,
                    ' B at 16-19 and A at 20-23. Appending "0000" puts each 16-bit field in the
                    ' upper half of a 32-bit value, so it uses the same scale conversion as the
                    ' 24-bit fields; for example "1234" becomes &H12340000.
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdThreshold_D = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 8, 4) + "0000"))
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdThreshold_C = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 4) + "0000"))
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdThreshold_B = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 16, 4) + "0000"))
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdThreshold_A = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 20, 4) + "0000"))

                    'Bit1: ExpertMode, Slope Limiter individual or relative values activation
                    '       1 -> individual valu GR, GN, GG, GB  (expert mode)
                    '       0 -> realtive values (normal)
                    'Bit0: slope limiter unit: 0 = ms, 1 = sec
                    '       for GR
                    'bit2: slope limiter unit: 0 = ms, 1 = sec
                    '       for GN
                    'bit3: slope limiter unit: 0 = ms, 1 = sec
                    '       for GG
                    'Bit4: ExpertMode, One unit for all channels
                    '          1 -> One Time unit
                    '          0 -> Each channels time unit GR, GN, GG, GB if expert mode active
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pbchk_ExpertMode = _
                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 2)

                    'Expert Mode = False: RampRiseTime E --> RiseTimeUnit E
                    If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 2) = False Then
                        ' This non-expert branch runs when bit 2 of the nibble at character 7 is
                        ' clear. Channels D, C and B are zeroed with unit 0, only channel A is
                        ' decoded from characters 48-53, and E is copied from A. The nibble at
                        ' character 6 is not read in this mode.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_D = 0
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0   '0= "ms", 1= "s"
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_C = 0
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0   '0= "ms", 1= "s"
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_B = 0
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0   '0= "ms", 1= "s"
                        ' The unit flag for A is bit 3 of the nibble at character 7. The same flag
                        ' is passed to CalcRampTimeParameters, which multiplies by 1000 when it is
                        ' set, and is stored below as piRiseTimeUnit_A.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_A = _
                            CalcRampTimeParameters(CInt("&H" + Mid$(sDataToBeDecoded, 48, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 3))
                        ' E copies A, so this assignment must come after A is computed; swapping
                        ' the two would copy the value left over from the previous reply.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_E = _
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_A
                        ' The stored unit for A repeats the bit test used for the scaling. A set
                        ' bit therefore gives unit 1 together with a rise time already multiplied
                        ' by 1000.
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 3) = True Then
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_A = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_A = CInt(0)   '0= "ms", 1= "s"
                        End If
                        ' The unit of E copies the unit of A, so this line has to stay after the
                        ' If that sets piRiseTimeUnit_A.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_E = _
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_A
                    Else
                        '#################################################################################################################################
                        'Expert Mode = True -> Teile eingeblendet, in diesem fall: Slope Limiter für das jeweilige Kanal (GR, GN, GG... einzelden)
                        '#################################################################################################################################

                        'Expert mode is active -> show split condition
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_E = _
                            CalcRampTimeParameters(CInt("&H" + Mid$(sDataToBeDecoded, 24, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 3))

                        'Split condition
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 3) = True Then
                            ' In expert mode the nibble at character 6 carries one unit bit per
                            ' channel: bit 3 for E, bit 2 for D, bit 1 for C and bit 0 for B. A
                            ' keeps using bit 3 of the nibble at character 7. Each unit bit is
                            ' read twice, once for the scaling and once for the stored unit, so
                            ' both reads must name the same bit.
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_E = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_E = CInt(0)   '0= "ms", 1= "s"
                        End If

#Region "Rampen- Steigungszeit einzelen in Array auf die jeweilige Variable zuordnen"
                        'Rampen- Steigungszeit einzelen in Array auf die
                        'jeweilige Variable zuordnen.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_D = _
                                                                    CalcRampTimeParameters(CInt("&H0" + Mid$(sDataToBeDecoded, 30, 6)), _
                                                                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 2))

                        ' The ramp fields follow each other in six-character steps: E 24-29, D
                        ' 30-35, C 36-41, B 42-47, A 48-53. The extra leading "0" in D's "&H0"
                        ' prefix does not change the hex value.
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 2) = True Then
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_D = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_D = CInt(0)   '0= "ms", 1= "s"
                        End If

                        ' C is read from characters 36-41, with unit bit 1 of the character-6
                        ' nibble.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_C = _
                                                                    CalcRampTimeParameters(CInt("&H" + Mid$(sDataToBeDecoded, 36, 6)), _
                                                                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 1))

                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 1) = True Then
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_C = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_C = CInt(0)   '0= "ms", 1= "s"
                        End If

                        ' B is read from characters 42-47, with unit bit 0 of the character-6
                        ' nibble.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_B = _
                                                                    CalcRampTimeParameters(CInt("&H" + Mid$(sDataToBeDecoded, 42, 6)), _
                                                                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 0))

                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 0) = True Then
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_B = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_B = CInt(0)   '0= "ms", 1= "s"
                        End If

                        ' A is decoded the same way in both modes, from characters 48-53 with bit
                        ' 3 of the character-7 nibble. In this branch E is not copied from it.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdRampRiseTime_A = _
                                                                    CalcRampTimeParameters(CInt("&H" + Mid$(sDataToBeDecoded, 48, 6)), _
                                                                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 3))

                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 3) = True Then
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_A = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piRiseTimeUnit_A = CInt(0)   '0= "ms", 1= "s"
                        End If

#End Region

                    End If
                    '#####################################################################################################################################################################
                    'Bit2: UoMax Limit 0 = disabled, 1 = enabled
                    '#####################################################################################################################################################################
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdUoMaxValue = _
                                mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 54, 6) + "00"))
                    ' The output limits are decoded in either mode: UoMax from characters 54-59
                    ' and UoMin from 60-65, each padded with "00". With a reply shorter than 65
                    ' characters, Mid$ returns a short or empty string and Val then gives a
                    ' smaller number or 0 instead of failing.
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdUoMinValue = _
                                mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 60, 6) + "00"))
                ' Only the multiplier selections are decoded. Characters 14-17 go to control 1 and
                ' characters 10-13 to control 2, so the later field belongs to the first control.
                Case mod_Convert_FSPStringIntoInteger("FSP061_DifferenceCalculatorMultiplier")  'FSP61: Difference Calculator Multiplier
                    'ControllerInputSelection
                    frm_MFUSelectAFR_actual.DifferenceMultiplierControl1.piMultiplierSelectedValue = _
                            Val("&H" + Mid$(sDataToBeDecoded, 14, 4))
                    ' Control 2 reads the earlier field, characters 10-13. Characters 6-9 are not
                    ' used by this branch.
                    frm_MFUSelectAFR_actual.DifferenceMultiplierControl2.piMultiplierSelectedValue = _
                            Val("&H" + Mid$(sDataToBeDecoded, 10, 4))
                ' FSP063 is matched and decodes nothing in this module; only the data logger
                ' refresh below runs for it.
                Case mod_Convert_FSPStringIntoInteger("FSP063_MSP")       'FSP63: MSP aktivieren
                    'Haupt-USB-Verarbeitung, siehe Form: Main
                Case mod_Convert_FSPStringIntoInteger("FSP064_USIxHS_Multiplexer")       'FSP64: USIx High Speed Multiplexer

                    ' Each of the 26 multiplexer controls takes one hex nibble, so every index is
                    ' 0 to 15. Characters 6-11 feed word selectors 6 down to 1, characters 12-21
                    ' feed USI-to-system muxes 10 down to 01, and characters 22-31 feed
                    ' data-to-USI muxes 10 down to 01. Within each group the highest-numbered
                    ' control reads the leftmost nibble. CInt throws if a nibble is missing or not
                    ' hex.
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl6.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 6, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl5.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 7, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 8, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 9, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl2.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 10, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl1.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 11, 1))

                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl10.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 12, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl09.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 13, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 14, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 15, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl06.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 16, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl05.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 17, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl04.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 18, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl03.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 19, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl02.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 20, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl01.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 21, 1))

                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl10.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 22, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl09.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 23, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl08.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 24, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl07.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 25, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl06.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 26, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl05.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 27, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl04.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 28, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl03.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 29, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl02.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 30, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl01.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 31, 1))
                ' Only the nibbles at characters 7 and 9 are used, and 6 and 8 are skipped. OUT2
                ' reads the earlier nibble and OUT1 the later one.
                Case mod_Convert_FSPStringIntoInteger("FSP065_FrontLemoMultiplexer")
                    frm_MFUSelectAFR_actual.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 7, 1))
                    frm_MFUSelectAFR_actual.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 9, 1))
                ' The nibble at character 7 holds four inversion flags: bit 0 SetValue1, bit 1
                ' ActualValue1, bit 2 SetValue2, bit 3 ActualValue2. Example: "5" at character 7
                ' (binary 0101) inverts SetValue1 and SetValue2 and clears the inversion of both
                ' actual values.
                Case mod_Convert_FSPStringIntoInteger("FSP070_Controller_InputSourceSelectionMultiplexer")
                    'Invert Bit4: IMux_SetValue1 signal is inverted if = 1
                    'Invert Bit5: IMux_ActualValue1 signal is inverted if = 1
                    'Invert Bit6: IMux_SetValue2 signal is inverted if = 1
                    'Invert Bit7: IMux_ActualValue2 signal is inverted if = 1

                    frm_MFUSelectAFR_actual.MuxControlSetValue1.pbInvertedOutput = _
                                mod_Functions.mod_Functions_CheckIfSpecificBitIsSet( _
                                                               CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 0)
                    frm_MFUSelectAFR_actual.MuxControlActualValue1.pbInvertedOutput = _
                                mod_Functions.mod_Functions_CheckIfSpecificBitIsSet( _
                                                               CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 1)
                    frm_MFUSelectAFR_actual.MuxControlSetValue2.pbInvertedOutput = _
                                mod_Functions.mod_Functions_CheckIfSpecificBitIsSet( _
                                                               CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 2)
                    frm_MFUSelectAFR_actual.MuxControlActualValue2.pbInvertedOutput = _
                                mod_Functions.mod_Functions_CheckIfSpecificBitIsSet( _
                                                               CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 3)

                    ' The index nibbles at characters 8 to 11 run ActualValue2, SetValue2,
                    ' ActualValue1, SetValue1, which is the reverse of the order of the inversion
                    ' bits above.
                    frm_MFUSelectAFR_actual.MuxControlActualValue2.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 8, 1))    'Actual Value 2
                    frm_MFUSelectAFR_actual.MuxControlSetValue2.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 9, 1))    'Set Value 2
                    frm_MFUSelectAFR_actual.MuxControlActualValue1.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 10, 1))    'Actual Value 1
                    frm_MFUSelectAFR_actual.MuxControlSetValue1.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 11, 1))    'Set Value 1

                ' This is the live value for controller 1's set value. The value is stored first
                ' and only then is chk_ExpandControl_DoWork called, so that method sees the value
                ' from this reply.
                Case mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue") 'FSP71: MUX_SetValue1
                    frm_MFUSelectAFR_actual.MuxControlSetValue1.pdValueToBeShownInLiveView = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.MuxControlSetValue1.chk_ExpandControl_DoWork()

                ' The same pattern applies to controller 1's actual value. The data logger channel
                ' "Controller1 ActualValue " later reads pdValueToBeShownInLiveView from this
                ' control.
                Case mod_Convert_FSPStringIntoInteger("FSP072_Controller1_ActualValue") 'FSP72: MUX_ActuelValue1
                    frm_MFUSelectAFR_actual.MuxControlActualValue1.pdValueToBeShownInLiveView = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.MuxControlActualValue1.chk_ExpandControl_DoWork()
                ' For the gate limits, the first padded 24-bit field (characters 6-11) is the
                ' maximum and the second (12-17) the minimum. The comparator-limit branches below
                ' use the same two-field layout, with the off threshold first and the on threshold
                ' second.
                Case mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits") 'FSP73: PI Controller 1 GATE limits
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdUoMaxValue = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    ' The minimum comes from characters 12-17, padded with "00" like the maximum.
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdUoMinValue = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                Case mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings") 'FSP74: PI Controller 1
                    frm_MFUSelectAFR_actual.PiControllerControl1.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 0)
                    Dim localiValue As Double = 100000 * (Val("&H" + Mid$(sDataToBeDecoded, 8, 8)) / 1048576)
                    If localiValue < 0 Then localiValue = 0
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdIValue = localiValue
                    ' P2 and P1 use CUInt, which reads the eight digits as unsigned, so no
                    ' negative case arises here. For example "00080000" is 524288, which gives
                    ' 0.5. A short or invalid field makes CUInt throw rather than return 0.
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdP2Value = CUInt("&H" + Mid$(sDataToBeDecoded, 16, 8)) / 1048576
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdP1Value = CUInt("&H" + Mid$(sDataToBeDecoded, 24, 8)) / 1048576
                ' The I-part disable comparator thresholds are read with the off threshold from
                ' characters 6-11 and the on threshold from 12-17.
                Case mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits") 'FSP75: PI Controller 1 I part comparator limits
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdIPartDisableComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdIPartDisableComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                ' The set value deviation goes to DifferenceMultiplierControl1, not to the PI
                ' control, and is followed by that control's chk_ExpandControl_DoWork call.
                Case mod_Convert_FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation") 'FSP76: PI Controller 1 set value deviation
                    frm_MFUSelectAFR_actual.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                Case mod_Convert_FSPStringIntoInteger("FSP077_Controller1_PI_Output") 'FSP77: PI Controller 1 Output signals
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdPI_Out_P_Value = _
                    mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdPI_Out_I_Value = _
                    mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdPI_Out_PI_Value = _
                    mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 18, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl1.chk_ExpandControl_DoWork()
                ' These are controller 1's P2 part comparator thresholds, with the off threshold
                ' first and the on threshold second.
                Case mod_Convert_FSPStringIntoInteger("FSP078_Controller1_P2_Part_ComparatorLimit") 'FSP78: PI - Controller 1
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdP2PartComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdP2PartComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                ' The live value of slope limiter C1 is stored before chk_ExpandControl_DoWork is
                ' called.
                Case mod_Convert_FSPStringIntoInteger("FSP079_SlopeLimiterValues_C1") 'FSP79: Slope Limiter C1 values
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.pdValueToBeShownInLiveView = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
                ' Slope limiter C2 uses the same field layout and mode logic as C1 in the FSP060
                ' branch. A layout change has to be made in both branches to keep them in step.
                Case mod_Convert_FSPStringIntoInteger("FSP080_SlopeLimiter_C2")  'FSP80: Slope Limiter C2
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdThreshold_D = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 8, 4) + "0000"))
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdThreshold_C = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 4) + "0000"))
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdThreshold_B = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 16, 4) + "0000"))
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdThreshold_A = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 20, 4) + "0000"))

                    'Bit1: ExpertMode, Slope Limiter individual or relative values activation
                    '       1 -> individual valu GR, GN, GG, GB  (expert mode)
                    '       0 -> realtive values (normal)
                    'Bit0: slope limiter unit: 0 = ms, 1 = sec
                    '       for GR
                    'bit2: slope limiter unit: 0 = ms, 1 = sec
                    '       for GN
                    'bit3: slope limiter unit: 0 = ms, 1 = sec
                    '       for GG
                    'Bit4: ExpertMode, One unit for all channels
                    '          1 -> One Time unit
                    '          0 -> Each channels time unit GR, GN, GG, GB if expert mode active
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pbchk_ExpertMode = _
                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 2)

                    'Expert Mode = False: RampRiseTime E --> RiseTimeUnit E
                    If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 2) = False Then
                        ' In non-expert mode for C2, D, C and B are cleared, A is decoded from
                        ' characters 48-53, and E mirrors A.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_D = 0
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_D = 0   '0= "ms", 1= "s"
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_C = 0
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_C = 0   '0= "ms", 1= "s"
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_B = 0
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_B = 0   '0= "ms", 1= "s"
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_A = _
                            CalcRampTimeParameters(CInt("&H" + Mid$(sDataToBeDecoded, 48, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 3))
                        ' As for C1, E copies A only after A has been decoded.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_E = _
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_A
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 3) = True Then
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_A = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_A = CInt(0)   '0= "ms", 1= "s"
                        End If
                        ' The unit of E copies the unit of A, so this line has to stay after the
                        ' If that sets piRiseTimeUnit_A.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_E = _
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_A
                    Else
                        '#################################################################################################################################
                        'Expert Mode = True -> Teile eingeblendet, in diesem fall: Slope Limiter für das jeweilige Kanal (GR, GN, GG... einzelden)
                        '#################################################################################################################################

                        'Expert mode is active -> show split condition
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_E = _
                            CalcRampTimeParameters(CInt("&H" + Mid$(sDataToBeDecoded, 24, 6)), _
                                                   mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 3))

                        'Split condition
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 3) = True Then
                            ' Expert mode for C2 uses the same bit assignment as C1: bits 3, 2, 1
                            ' and 0 of the character-6 nibble for E, D, C and B.
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_E = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_E = CInt(0)   '0= "ms", 1= "s"
                        End If

#Region "Rampen- Steigungszeit einzelen in Array auf die jeweilige Variable zuordnen"
                        'Rampen- Steigungszeit einzelen in Array auf die
                        'jeweilige Variable zuordnen.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_D = _
                                                                    CalcRampTimeParameters(CInt("&H0" + Mid$(sDataToBeDecoded, 30, 6)), _
                                                                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 2))

                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 2) = True Then
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_D = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_D = CInt(0)   '0= "ms", 1= "s"
                        End If

                        ' C for C2 is read from characters 36-41, with unit bit 1 of the
                        ' character-6 nibble.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_C = _
                                                                    CalcRampTimeParameters(CInt("&H" + Mid$(sDataToBeDecoded, 36, 6)), _
                                                                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 1))

                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 1) = True Then
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_C = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_C = CInt(0)   '0= "ms", 1= "s"
                        End If

                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_B = _
                                                                    CalcRampTimeParameters(CInt("&H" + Mid$(sDataToBeDecoded, 42, 6)), _
                                                                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 0))

                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 6, 1)), 0) = True Then
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_B = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_B = CInt(0)   '0= "ms", 1= "s"
                        End If

                        ' A for C2 is read from characters 48-53, with bit 3 of the character-7
                        ' nibble, just as in non-expert mode.
                        frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdRampRiseTime_A = _
                                                                    CalcRampTimeParameters(CInt("&H" + Mid$(sDataToBeDecoded, 48, 6)), _
                                                                        mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 3))

                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 3) = True Then
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_A = CInt(1)   '0= "ms", 1= "s"
                        Else
                            frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piRiseTimeUnit_A = CInt(0)   '0= "ms", 1= "s"
                        End If

#End Region

                    End If
                    '#####################################################################################################################################################################
                    'Bit2: UoMax Limit 0 = disabled, 1 = enabled
                    '#####################################################################################################################################################################
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdUoMaxValue = _
                                mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 54, 6) + "00"))
                    ' C2's UoMin comes from characters 60-65 and is decoded in both modes.
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdUoMinValue = _
                                mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 60, 6) + "00"))
                ' Controller 2 follows the controller 1 branches FSP071 to FSP079, with the same
                ' field positions, writing to the controls numbered 2.
                Case mod_Convert_FSPStringIntoInteger("FSP081_Controller2_SetValue") 'FSP81: MUX_SetValue2
                    frm_MFUSelectAFR_actual.MuxControlSetValue2.pdValueToBeShownInLiveView = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    ' The value is stored before chk_ExpandControl_DoWork, as for controller 1.
                    frm_MFUSelectAFR_actual.MuxControlSetValue2.chk_ExpandControl_DoWork()
                Case mod_Convert_FSPStringIntoInteger("FSP082_Controller2_ActualValue") 'FSP82: MUX_ActuelValue2
                    frm_MFUSelectAFR_actual.MuxControlActualValue2.pdValueToBeShownInLiveView = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.MuxControlActualValue2.chk_ExpandControl_DoWork()
                ' Controller 2's gate limits use the same layout: the maximum from characters 6-11
                ' and the minimum from 12-17.
                Case mod_Convert_FSPStringIntoInteger("FSP083_Controller2_Limits") 'FSP83: PI Controller 2 GATE limits
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdUoMaxValue = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdUoMinValue = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                ' This uses the same fixed-point PI layout as FSP074. localiValue can be declared
                ' again because each Case block is its own scope in VB.
                Case mod_Convert_FSPStringIntoInteger("FSP084_Controller2_PI_Settings") 'FSP84: PI Controller 2
                    frm_MFUSelectAFR_actual.PiControllerControl2.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 0)
                    ' Worked example: "00080000" gives 100000 × 524288 / 1048576 = 50000. A
                    ' negative Val result is clamped to 0 on the next line.
                    Dim localiValue As Double = 100000 * (Val("&H" + Mid$(sDataToBeDecoded, 8, 8)) / 1048576)
                    If localiValue < 0 Then localiValue = 0
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdIValue = localiValue
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdP2Value = CUInt("&H" + Mid$(sDataToBeDecoded, 16, 8)) / 1048576
                    ' P1 for controller 2 comes from characters 24-31, with the same 2^20 scaling
                    ' as P2.
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdP1Value = CUInt("&H" + Mid$(sDataToBeDecoded, 24, 8)) / 1048576

                Case mod_Convert_FSPStringIntoInteger("FSP085_Controller2_I_Part_ComparatorLimits") 'FSP85: PI Controller 2 I part comparator limits
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdIPartDisableComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdIPartDisableComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                Case mod_Convert_FSPStringIntoInteger("FSP086_Controller2_SetValueDeviation")  'FSP86: PI Controller 2 set value deviation
                    frm_MFUSelectAFR_actual.DifferenceMultiplierControl2.pdValueToBeShownInLiveView = _
                    mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    ' Controller 2's deviation goes to DifferenceMultiplierControl2, matching
                    ' FSP076 for controller 1.
                    frm_MFUSelectAFR_actual.DifferenceMultiplierControl2.chk_ExpandControl_DoWork()
                Case mod_Convert_FSPStringIntoInteger("FSP087_Controller2_PI_Output")  'FSP87: PI Controller 2 Output signals
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdPI_Out_P_Value = _
                    mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdPI_Out_I_Value = _
                    mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdPI_Out_PI_Value = _
                    mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 18, 6) + "00"))
                    ' chk_ExpandControl_DoWork runs only after all three outputs of controller 2
                    ' are stored.
                    frm_MFUSelectAFR_actual.PiControllerControl2.chk_ExpandControl_DoWork()
                Case mod_Convert_FSPStringIntoInteger("FSP088_Controller2_P2_Part_ComparatorLimit")  'FSP88: PI Controller 2 P2 Part Comparator Limit
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdP2PartComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdP2PartComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                Case mod_Convert_FSPStringIntoInteger("FSP089_SlopeLimiterValues_C2") 'FSP89: Slope Limiter C2 values
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.pdValueToBeShownInLiveView = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
                ' For the adder sources, bits 0 and 1 of the character-7 nibble invert summands 1
                ' and 2. The nibbles at characters 8 and 9 select their sources.
                Case mod_Convert_FSPStringIntoInteger("FSP090_AdderSourceSelectionMultiplexer") 'FSP90: Adder 1 Source Selection Multiplexer
                    'Invert Bit4: IInvertMuxValue1 --> Eingang vom Multiplexer invertieren : 0= nicht invertiert; 1= invertiert
                    'Invert Bit5: IInvertMuxValue1 --> Eingang vom Multiplexer invertieren : 0= nicht invertiert; 1= invertiert

                    frm_MFUSelectAFR_actual.muxc_Adder1Summand1.pbInvertedOutput = _
                                mod_Functions.mod_Functions_CheckIfSpecificBitIsSet( _
                                                               CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 0)
                    ' Summand 2's inversion comes from bit 1 of the same nibble.
                    frm_MFUSelectAFR_actual.muxc_Adder1Summand2.pbInvertedOutput = _
                                mod_Functions.mod_Functions_CheckIfSpecificBitIsSet( _
                                                               CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 1)

                    ' The source index nibbles are character 8 for summand 1 and character 9 for
                    ' summand 2.
                    frm_MFUSelectAFR_actual.muxc_Adder1Summand1.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 8, 1))
                    frm_MFUSelectAFR_actual.muxc_Adder1Summand2.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 9, 1))
                ' The adder output limits are read with the maximum from characters 6-11 and the
                ' minimum from 12-17.
                Case mod_Convert_FSPStringIntoInteger("FSP091_AdderLimits") 'FSP91: Adder 1 out
                    frm_MFUSelectAFR_actual.mmc_Adder.pdUoMaxValue = _
                                mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.mmc_Adder.pdUoMinValue = _
                                mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))

                ' The adder sum live value is stored before chk_ExpandControl_DoWork. The data
                ' logger channel "AdderSumOut" reads it back below.
                Case mod_Convert_FSPStringIntoInteger("FSP092_AdderSumOut") 'FSP92: Adder Summe Ausgang
                    frm_MFUSelectAFR_actual.mmc_Adder.pdValueToBeShownInLiveView = _
                        mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.mmc_Adder.chk_ExpandControl_DoWork()


                ' The comparator enable register is four hex digits (16 bits) at characters 6-9.
                ' Bits 12, 11, 10, 8, 7, 5, 3, 1 and 0 are read, and bits 2, 4, 6, 9 and 13-15 are
                ' ignored. Example: "1801" sets bits 12, 11 and 0. That enables the static value
                ' output of both PI controllers and controller 1's I-part disable comparator, and
                ' sets every other flag read here to False.
                Case mod_Convert_FSPStringIntoInteger("FSP095_ComparatorControl") 'FSP95: Comparator Enable
                    '#####################################################################################
                    'Allgemeine Info: dMinValue=1; dMaxValue=0 --> dAbsoluteMaximum := 1023; dAbsoluteMinimum := -1023
                    'PParts Comparator Limiters: dMinValue=1; dMaxValue=0
                    'dAbsoluteMaximum := 1023 (12bit)
                    'dAbsoluteMinimum := -1023 (12bit)
                    'piResoluionBit := 12
                    'ARV_Mapping
                    '#####################################################################################

                    Dim lMFULowSpeedControlRegisterByteOrd As ULong
                    ' CULng throws if these four characters are not valid hex, unlike the
                    ' Val-based fields elsewhere.
                    lMFULowSpeedControlRegisterByteOrd = CULng("&H" + Mid$(sDataToBeDecoded, 6, 4))

                    ' Bit 12: PI Controller 2 Output is = Static Value Bit
                    frm_MFUSelectAFR_actual.PiControllerControl2.pbStaticValueOutActive = mod_Functions_CheckIfSpecificBitIsSet(lMFULowSpeedControlRegisterByteOrd, 12)
                    ' Bit 11: PI Controller 1 Output is = Static Value Bit
                    frm_MFUSelectAFR_actual.PiControllerControl1.pbStaticValueOutActive = mod_Functions_CheckIfSpecificBitIsSet(lMFULowSpeedControlRegisterByteOrd, 11)
                    ' Bit 10: Energy Recover Limitation Comparator Bit
                    frm_MFUSelectAFR_actual.ERLControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lMFULowSpeedControlRegisterByteOrd, 10)
                    ' Bit 8: Compare I output value of PI 2 to specific threshold value for enable or disable P2 Part Comparator
                    frm_MFUSelectAFR_actual.PiControllerControl2.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lMFULowSpeedControlRegisterByteOrd, 8)
                    ' Bit 7: Compare P+I values of PI 2 to specific threshold value to enable or disbale PI Part
                    frm_MFUSelectAFR_actual.PiControllerControl2.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lMFULowSpeedControlRegisterByteOrd, 7)
                    ' Bit 5: Degauss Comparator Bit
                    frm_MFUSelectAFR_actual.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lMFULowSpeedControlRegisterByteOrd, 5)
                    ' Bit 3: V5V6 Comparator Bit
                    frm_MFUSelectAFR_actual.V5V6ComparatorControl.pbchk_ComparatorActivated = mod_Functions_CheckIfSpecificBitIsSet(lMFULowSpeedControlRegisterByteOrd, 3)
                    ' Bit 1: Compare I part of PI to specific threshold value for enable or disable P2 comparator.
                    frm_MFUSelectAFR_actual.PiControllerControl1.pbP2PartComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lMFULowSpeedControlRegisterByteOrd, 1)
                    ' Bit 0 drives controller 1's I-part disable comparator. Every flag in this
                    ' branch is assigned on each reply, so a cleared bit turns its option off.
                    frm_MFUSelectAFR_actual.PiControllerControl1.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(lMFULowSpeedControlRegisterByteOrd, 0)

                ' These are the input selections for the P2 enable comparators. The nibble at
                ' character 6 goes to controller 2 and the nibble at character 7 to controller 1.
                Case mod_Convert_FSPStringIntoInteger("FSP097_SelValue2CompP2Comp") 'FSP97: SetValue2 CompP2Comp
                    frm_MFUSelectAFR_actual.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = _
                        CInt("&H" + Mid$(sDataToBeDecoded, 6, 1))
                    frm_MFUSelectAFR_actual.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = _
                        CInt("&H" + Mid$(sDataToBeDecoded, 7, 1))

                ' The V5V6 comparator thresholds are read with off from characters 6-11 and on
                ' from 12-17.
                Case mod_Convert_FSPStringIntoInteger("FSP100_V5_ComparatorLimits") 'FSP100: V5V6  dThresholdMaxValue =: 0.0; dThresholdMinValue =: 1.0
                    frm_MFUSelectAFR_actual.V5V6ComparatorControl.pdComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.V5V6ComparatorControl.pdComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                ' The degauss comparator thresholds use the same off/on layout.
                Case mod_Convert_FSPStringIntoInteger("FSP101_Degauss_ComparatorLimit")  'FSP101: DegaussLimit DegaussThreshold dThresholdMaxValue =: 0.0; dThresholdMinValue =: 1.0
                    frm_MFUSelectAFR_actual.DegaussTreshholdComparatorControl.pdComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.DegaussTreshholdComparatorControl.pdComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                ' FSP102 and FSP103 feed the static value output comparator thresholds of PI
                ' controllers 1 and 2 respectively, with the same off/on layout.
                Case mod_Convert_FSPStringIntoInteger("FSP102_PWM_FDrive_ComparatorLimits") 'FSP102: PWMFDrive  dAbsoluteMaximum := 1023; dAbsoluteMinimum := -1023
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdStaticValueOutComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl1.pdStaticValueOutComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                Case mod_Convert_FSPStringIntoInteger("FSP103_PWM_FDrive2_ComparatorLimits") 'FSP103: PWMFDrive2  dAbsoluteMaximum := 1023; dAbsoluteMinimum := -1023
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdStaticValueOutComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.PiControllerControl2.pdStaticValueOutComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                ' Only one padded 24-bit field, characters 6-11, is read. It becomes the external
                ' value of the static value control.
                Case mod_Convert_FSPStringIntoInteger("FSP105_IGBT_AlternateSetValue") 'FSP105: IGBT Spannungsumschaltung SetValue für Low Voltage, für High Voltage: fester Wert d.h. ohne den IGBT.
                    frm_MFUSelectAFR_actual.UStaticValueControl.pdExternalValue = _
                                    mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                ' The energy recover limitation comparator thresholds are read off first, then on.
                Case mod_Convert_FSPStringIntoInteger("FSP106_EnergyRecoverLimitation_CurrentDriveValue") 'FSP106: Comparator Limits: -1023; 1022digit  is dThresholdMaximum := 1023; ; dThresholdMinimum := 0
                    frm_MFUSelectAFR_actual.ERLControl.pdComparatorOffThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 6, 6) + "00"))
                    frm_MFUSelectAFR_actual.ERLControl.pdComparatorOnThreshold = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))
                ' For DAC source selection, bits 0 to 3 of the character-7 nibble invert DAC4,
                ' DAC3, DAC2 and DAC1 in that order.
                Case mod_Convert_FSPStringIntoInteger("FSP110_DACxSourceSelectionMultiplexer")
                    'Invert Bit4: IInvertMux_DAC4 -->
                    'Invert Bit5: IInvertMux_DAC3 -->
                    'Invert Bit6: IInvertMux_DAC2 -->
                    'Invert Bit7: IInvertMux_DAC1 -->

                    frm_MFUSelectAFR_actual.MuxControlDAC4.pbInvertedOutput = _
                                mod_Functions.mod_Functions_CheckIfSpecificBitIsSet( _
                                                               CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 0)
                    frm_MFUSelectAFR_actual.MuxControlDAC3.pbInvertedOutput = _
                                mod_Functions.mod_Functions_CheckIfSpecificBitIsSet( _
                                                               CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 1)
                    frm_MFUSelectAFR_actual.MuxControlDAC2.pbInvertedOutput = _
                                mod_Functions.mod_Functions_CheckIfSpecificBitIsSet( _
                                                               CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 2)
                    frm_MFUSelectAFR_actual.MuxControlDAC1.pbInvertedOutput = _
                                mod_Functions.mod_Functions_CheckIfSpecificBitIsSet( _
                                                               CULng("&H" + Mid$(sDataToBeDecoded, 7, 1)), 3)

                    ' The index nibbles at characters 8-11 follow the same DAC4-to-DAC1 order as
                    ' the inversion bits.
                    frm_MFUSelectAFR_actual.MuxControlDAC4.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 8, 1))
                    frm_MFUSelectAFR_actual.MuxControlDAC3.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 9, 1))
                    frm_MFUSelectAFR_actual.MuxControlDAC2.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 10, 1))
                    frm_MFUSelectAFR_actual.MuxControlDAC1.piMuxSelectedIndex = CInt("&H" + Mid$(sDataToBeDecoded, 11, 1))
                ' Four gain/offset pairs come in 12-character blocks, DAC4 first. The gain is at
                ' characters 6-11 and the offset at 12-17, followed by 18/24, 30/36 and 42/48 for
                ' DAC3, DAC2 and DAC1. Gains are divided by 4194304 (2^22), so "400000" (4194304)
                ' shows as 1.0000.
                Case mod_Convert_FSPStringIntoInteger("FSP111_DACGain_Offset")
                    frm_MFUSelectAFR_actual.tbo_DACGain_4.Text = _
                        (Val("&H" + Mid$(sDataToBeDecoded, 6, 6)) / 4194304).ToString("0.0000")
                    ' Offsets pass through the padded 24-bit scale conversion, while gains are
                    ' divided directly. Both are shown with four decimals in the current culture's
                    ' format.
                    frm_MFUSelectAFR_actual.tbo_DACOffset_4.Text = _
                        (mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 12, 6) + "00"))).ToString("0.0000")

                    frm_MFUSelectAFR_actual.tbo_DACGain_3.Text = _
                        (Val("&H" + Mid$(sDataToBeDecoded, 18, 6)) / 4194304).ToString("0.0000")
                    frm_MFUSelectAFR_actual.tbo_DACOffset_3.Text = _
                        (mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 24, 6) + "00"))).ToString("0.0000")

                    frm_MFUSelectAFR_actual.tbo_DACGain_2.Text = _
                        (Val("&H" + Mid$(sDataToBeDecoded, 30, 6)) / 4194304).ToString("0.0000")
                    frm_MFUSelectAFR_actual.tbo_DACOffset_2.Text = _
                        (mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 36, 6) + "00"))).ToString("0.0000")

                    frm_MFUSelectAFR_actual.tbo_DACGain_1.Text = _
                        (Val("&H" + Mid$(sDataToBeDecoded, 42, 6)) / 4194304).ToString("0.0000")
                    frm_MFUSelectAFR_actual.tbo_DACOffset_1.Text = _
                        (mod_Convert.mod_Convert_IntegerToDouble32BitScale(Val("&H" + Mid$(sDataToBeDecoded, 48, 6) + "00"))).ToString("0.0000")
                ' The whole reply is passed unparsed to the scope user control's FSP117 decoder.
                Case mod_Convert_FSPStringIntoInteger("FSP117_intScopeTriggerReadOut")   'Daten kommen von der DLL!
                    frm_MFUSelectAFR_actual.UserControl_MFUintScope.intScope_Decode_FSP117_Reply(sDataToBeDecoded)
                ' Controller status bits are shown only while the controller configuration tab is
                ' selected. On any other tab nothing is assigned, so the status labels keep what
                ' they last showed.
                Case mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits")
                    ' The comparison uses the Name property of both tab pages, so it follows the
                    ' designer name of TabControllerConfiguration.
                    Select Case frm_MFUSelectAFR_actual.TabControl.SelectedTab.Name
                        Case frm_MFUSelectAFR_actual.TabControllerConfiguration.Name
                            '=======================================================================================
                            'Bit3: Locked -> LOW = locked
                            'Mit folgenden Objekten kann es überschrieben werden:  lbl_ControllerConfiguration_ControllerLock
                            '=======================================================================================
                            Dim colorValue As Color = _
                                mod_Functions.mod_Functions_ChooseColorDependantOnBooleanValue( _
                                    mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 10, 1)), 3), _
                                    Color.LimeGreen, _
                                    ProjectWideConstants.cColorLightCoral)
                            ' Bit 3 of the nibble at character 10 chooses one colour, lime green
                            ' when set and light coral when clear. That colour is then applied to
                            ' the numbered lock labels and to the controller lock label whose text
                            ' FSP001 sets.
                            frm_MFUSelectAFR_actual.lbl_ControllerLock01.BackColor = _
                                colorValue
                            frm_MFUSelectAFR_actual.lbl_ControllerLock02.BackColor = _
                                colorValue
                            frm_MFUSelectAFR_actual.lbl_ControllerLock03.BackColor = _
                                colorValue
                            frm_MFUSelectAFR_actual.lbl_ControllerLock04.BackColor = _
                                colorValue
                            frm_MFUSelectAFR_actual.lbl_ControllerLock05.BackColor = _
                                colorValue
                            frm_MFUSelectAFR_actual.lbl_ControllerLock07.BackColor = _
                                colorValue
                            frm_MFUSelectAFR_actual.lbl_ControllerLock08.BackColor = _
                                colorValue
                            frm_MFUSelectAFR_actual.lbl_ControllerLock09.BackColor = _
                                colorValue
                            frm_MFUSelectAFR_actual.lbl_ControllerLock10.BackColor = _
                                colorValue
                            frm_MFUSelectAFR_actual.lbl_ControllerLock11.BackColor = _
                                colorValue
                            ' The controller lock label gets the same colour as the numbered lock
                            ' labels above.
                            frm_MFUSelectAFR_actual.lbl_ControllerConfiguration_ControllerLock.BackColor = colorValue

                            ' Bit 3 of the nibble at character 8 is the degauss comparator output.
                            ' When set, it gives frame colour 1, a lime green label and the
                            ' left-active switch image. When clear, it gives frame colour 2, light
                            ' coral and the right-active image.
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 8, 1)), _
                                                                     3) = True Then
                                '=======================================================================================
                                'Bit3: Degauss comparator output
                                'Mit folgenden Objekten kann es überschrieben werden:  
                                '   - imo_DegaussingComparatorOutput
                                '=======================================================================================
                                frm_MFUSelectAFR_actual.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 1
                                frm_MFUSelectAFR_actual.lbl_DegaussingComparatorOutput.BackColor = Color.LimeGreen
                                'Bitmap für den digitalen Switch änderen.
                                frm_MFUSelectAFR_actual.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_LeftActive_29x25
                            Else
                                ' In this branch, frame colour code 1 stands for a set bit and 2
                                ' for a clear bit.
                                frm_MFUSelectAFR_actual.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 2
                                frm_MFUSelectAFR_actual.lbl_DegaussingComparatorOutput.BackColor = _
                                    ProjectWideConstants.cColorLightCoral
                                'Bitmap für den digitalen Switch änderen.
                                frm_MFUSelectAFR_actual.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_RightActive_29x25

                            End If
                            ' Bit 1 of the nibble at character 9 sets the V5V6 comparator frame
                            ' colour to 1 when set and to 2 when clear.
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 9, 1)), _
                                                                     1) = True Then
                                '=======================================================================================
                                'Bit1: V59-_Comparator_active
                                '=======================================================================================
                                frm_MFUSelectAFR_actual.V5V6ComparatorControl.piControlFrameColorForLiveView = 1
                            Else
                                frm_MFUSelectAFR_actual.V5V6ComparatorControl.piControlFrameColorForLiveView = 2
                            End If

                            ' Bit 2 of the nibble at character 10, the same nibble as the lock bit
                            ' above, drives both slope limiter frames together, so C1 and C2 show
                            ' the same state.
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" + Mid$(sDataToBeDecoded, 10, 1)), 2) = True Then
                                '=======================================================================================
                                'Bit2: SlopeLimiter_C1_active
                                'Bit2: SlopeLimiter_C2_active
                                '=======================================================================================
                                frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piControlFrameColorForLiveView = 1
                                frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piControlFrameColorForLiveView = 1
                            Else
                                frm_MFUSelectAFR_actual.SlopeLimiterControl_C1.piControlFrameColorForLiveView = 2
                                frm_MFUSelectAFR_actual.SlopeLimiterControl_C2.piControlFrameColorForLiveView = 2
                            End If

                    End Select
                ' Scope header replies go to the scope user control unparsed, as for FSP117.
                Case mod_Convert_FSPStringIntoInteger("FSP230_SW_intScopeHeaderReadOut")   'Daten kommen von der DLL!
                    frm_MFUSelectAFR_actual.UserControl_MFUintScope.intScope_Decode_FSP230_Reply(sDataToBeDecoded)
                ' FSP234 is matched and does nothing. VB Select Case does not fall through, so it
                ' does not share FSP237's forwarding.
                Case mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS")  'USB-FSP. (Für den Kanal: Command path) receive data: "FSP234_(HEX)" (Code for changing Perpheral Destination to the MFU_Select) User-Channel 0x70
                Case mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream") 'USB-FSP. (Für den BIN-Daten für einen User-Channel)  receive data: "FSP237_(Hex)" (Data respone) User-Channel 0x76
                    ' High speed stream data is forwarded whole through
                    ' mod_Events_ForwardReadFSPData, and no field is decoded here.
                    mod_Events_ForwardReadFSPData(sDataToBeDecoded)
                ' Unlike the other branches, the clock fields are two decimal digits read with
                ' Val, not hex. The day is at characters 8-9, the month at 10-11 and a two-digit
                ' year at 12-13 that gets 2000 added. The hour, minute and seconds follow at
                ' 14-15, 16-17 and 18-19.
                Case mod_Convert_FSPStringIntoInteger("FSP240_SW_RealTimeClock") 'USB-FSP (Für den Kanal 0x78) receive data: "FSP240_(HEX)" (Response of Terminal request) User-Channel 0x78
                    '================================================================================================================================================
                    'Der PSUAFR_IWire Controller schickt die Echtzeituhr zur Initialisierung von aussen (hier ist das die PSUAFR_Info)  zu, das ist die menge
                    'aller Module.
                    'Wenn man die Module separat, also jede Funktion einzeln initialisieren muss, dass muss dann das Kommando ext. erfolgen d.h. von der PSUAFR_Info.
                    '================================================================================================================================================
                    sDataToBeDecoded = sDataToBeDecoded
                    ' Val returns 0 for a missing or non-numeric field. DateTime's constructor
                    ' throws ArgumentOutOfRangeException for a day or month of 0 or any
                    ' out-of-range part, so a short or malformed clock reply raises an exception
                    ' here.
                    Dim iDay As Integer = Val(Mid(sDataToBeDecoded, 8, 2))
                    Dim iMonth As Integer = Val(Mid(sDataToBeDecoded, 10, 2))
                    ' A two-digit year covers only 2000 to 2099.
                    Dim iYear As Integer = 2000 + Val(Mid(sDataToBeDecoded, 12, 2))
                    Dim iHour As Integer = Val(Mid(sDataToBeDecoded, 14, 2))
                    Dim iMinute As Integer = Val(Mid(sDataToBeDecoded, 16, 2))
                    Dim iSeconds As Integer = Val(Mid(sDataToBeDecoded, 18, 2))

                    ' The time is stored on the form before the data logger event is raised and
                    ' before the label is formatted, so the label shows this stored value.
                    frm_MFUSelectAFR_actual.FriendClass_dateMFURealtimeClock = _
                        New DateTime(iYear, iMonth, iDay, iHour, iMinute, iSeconds)
                    'Update the lable as form is not always reloaded.
                    mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Nothing, EventArgs.Empty)

                    'Ausgabe der Zeit am Formular
                    frm_MFUSelectAFR_actual.MFULocalTime.Text = _
                        Format$(frm_MFUSelectAFR_actual.FriendClass_dateMFURealtimeClock, _
                               "HH:mm:ss d.M.yyyy")
                ' Scope data stream replies go to the scope user control unparsed.
                Case mod_Convert_FSPStringIntoInteger("FSP245_SW_intScopeDataStreamReadOut") 'USB-FSP. (Für den BIN-Daten für einen User-Channel)  receive data: "FSP245_(HEX)" (Data respone) User-Channel 0x76
                    frm_MFUSelectAFR_actual.UserControl_MFUintScope.intScope_Decode_FSP245_Reply(sDataToBeDecoded)
                ' For an external RAM read, the reply is cut down to its payload of 8-digit hex
                ' words. Each word is scaled and written into the shared read array at the shared
                ' counter.
                Case mod_Convert_FSPStringIntoInteger("FSP248_SW_ReadExtRAMData") 'USB-FSP. (Für den BIN-Daten für einen User-Channel)  receive data: "FSP248_(HEX)" (Data respone)
                    ' Mid$(s, 6, Len - 6) keeps Len - 6 characters from character 6, dropping the
                    ' first five characters and the last one. Example: a 30-character reply leaves
                    ' characters 6-29, 24 characters, which the loop turns into three words. A
                    ' 6-character reply gives an empty string, and a shorter one gives a negative
                    ' length, for which Mid$ throws ArgumentException.
                    sDataToBeDecoded = Mid$(sDataToBeDecoded, 6, Len(sDataToBeDecoded) - 6)
                    Dim sDataToBeDecoded_array As String
                    'Read MFU RAM data
                    Do While Len(sDataToBeDecoded) >= 8
                        ' Each pass takes the leftmost 8 characters as one word and removes them
                        ' from the string. A final remainder of fewer than 8 characters is
                        ' discarded.
                        sDataToBeDecoded_array = Left$(sDataToBeDecoded, 8)
                        sDataToBeDecoded = Mid$(sDataToBeDecoded, 9, Len(sDataToBeDecoded) - 8)
                        ' CInt converts Val's Double result to Integer before the scale
                        ' conversion; a value outside Integer range would make CInt throw
                        ' OverflowException.
                        FriendGlobal_dMFUExtMemoryDataReadArray(FriendGlobal_lMFUExtMemoryDataReadCounter) = _
                            mod_Convert.mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" + Mid$(sDataToBeDecoded_array, 1, 8))))
                        ' The counter is a shared global that is never reset here, so successive
                        ' FSP248 replies append after each other. Whatever starts a new read has
                        ' to reset it, and FriendGlobal_dMFUExtMemoryDataReadArray must be large
                        ' enough or the assignment throws IndexOutOfRangeException.
                        FriendGlobal_lMFUExtMemoryDataReadCounter = FriendGlobal_lMFUExtMemoryDataReadCounter + 1

                    Loop

            End Select

            '=============================================================================================================================
            'Data logger data preparing to transfer to the form data logger.
            'If channel is in use and channel name is the same like the module form name, we add an element to the array here.
            'Hier für alle Parameter des MUX der angesteuert wird- welcher für die Beschreibung im Datalogger angelegt wird,
            'die Abspeicherung der eigentlichen Werte vornehmen. Hinweis: die Abspeicherung der werte im DL-Array wird über
            'jeden Parameter separat jeweils jedes mal angestosen.
            '=============================================================================================================================
            For iColcount = 1 To 20 'Array: n channels
                ' This loop runs after every decoded reply and covers channels 1 to 20 of the
                ' shared data logger array. A channel is filled only if it is in use and the
                ' form's Name contains sDLChannelInUseByThisForm as a substring, so a short owner
                ' name can match several forms.
                If mod_Variables.FriendGlobal_strctDataLogger(iColcount).bDLChannelInUse And _
                   frm_MFUSelectAFR_actual.Name.Contains(FriendGlobal_strctDataLogger(iColcount).sDLChannelInUseByThisForm) Then

                    ' The channel name must match a Case exactly, including case and spaces;
                    ' "ActualValue B " and "Controller1 ActualValue " end with a space, while the
                    ' others do not. An unmatched name leaves the channel's value, unit and format
                    ' unchanged. A match copies the form's latest stored value, which need not
                    ' come from the current reply, since the loop runs whichever FSP was decoded.
                    Select Case mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLCurrentChannelName
                        Case "+1,2V supply"
                            ' Supply channels copy the FSP050 results in volts with two decimals.
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dModuleDigitalPowerPos1_2V
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.00"
                        Case "+2,5V supply"

                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dModuleDigitalPowerPos2_5V
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.00"
                        Case "+3,3V supply"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dModuleDigitalPowerPos3_3V
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.00"
                        Case "+5,0V supply"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dModuleDigitalPowerPos5_0V
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.00"
                        Case "+12,0V supply"
                            ' The two 12 V channels read the values that already include the
                            ' factor of 11.
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dModuleAnalogPowerPos12_0V
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.00"

                        Case "-12,0V supply"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dModuleAnalogPowerNeg12_0V
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.00"
                        Case "PAD1 supply"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dModulePowerPad1
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.00"
                        Case "PAD2 supply"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dModulePowerPad2
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.00"
                        ' Temperature channels copy the raw byte values decoded from FSP053 at
                        ' characters 8-9, 10-11 and 12-13, used without any conversion, with the
                        ' format "00".
                        Case "Temperature environment"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dEnvirementTemperatureValue
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "°C"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "00"
                        Case "Temperature DCDC conv."
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dDCDCConverterTemperatureValue
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "°C"

                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "00"
                        Case "Temperature regulator"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.FriendClass_dRegulatorTemperatureValue
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "°C"


                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "00"
                        ' ActualValue A and B are read from the remote control user control's
                        ' pdPSUActualValueA and pdPSUActualValueB, not from the globals that the
                        ' FSP020 and FSP021 branches write.
                        Case "ActualValue A"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.UserControl_MFURemoteControl.pdPSUActualValueA
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "ActualValue B "
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.UserControl_MFURemoteControl.pdPSUActualValueB
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        ' Controller channels read the live-view and output values stored by the
                        ' FSP071-FSP077 and FSP081-FSP087 branches, with four decimals.
                        Case "Controller1 SetValue"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.MuxControlSetValue1.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 ActualValue "
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.MuxControlActualValue1.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 SetValueDeviation"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 P_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.PiControllerControl1.pdPI_Out_P_Value
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 I_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.PiControllerControl1.pdPI_Out_I_Value
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 PI_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.PiControllerControl1.pdPI_Out_PI_Value
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 SetValue"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.MuxControlSetValue2.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"

                        Case "Controller2 ActualValue"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.MuxControlActualValue2.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 SetValueDeviation"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 P_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.PiControllerControl2.pdPI_Out_P_Value
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 I_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.PiControllerControl2.pdPI_Out_I_Value
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 PI_Output"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.PiControllerControl2.pdPI_Out_PI_Value
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"

                        ' The adder channel reads the live value stored by the FSP092 branch.
                        Case "AdderSumOut"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).dDLCurrentChannelValue = frm_MFUSelectAFR_actual.mmc_Adder.pdValueToBeShownInLiveView
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelUnit = "V"
                            mod_Variables.FriendGlobal_strctDataLogger(iColcount).sDLChannelValueFormat = "0.0000"
                    End Select
                End If
            Next iColcount  'loop for each channel

        End If 'If IsNothing(frm_MFUSelectAFR_actual) = False Then:  rest ausbabe, da das Formular MFUSelect nicht geöffnet ist.

    End Sub

#End Region

#Region "MFU_SE | CalcRampTimeParameters | Calculate the ramp's rise time."
    ''' <summary>
    ''' Turns a raw ramp count into a rise time: 100000000 / Value × 0.0000209808349609375,
    ''' multiplied by 1000 when Scaling is True. Example: Value 1000 gives 100000 ×
    ''' 0.0000209808349609375 = 2.09808349609375, or 2098.08349609375 with Scaling. A Value of 0
    ''' skips the calculation, and the function returns 0.0, the default of its Double result.
    ''' </summary>
    Private Function CalcRampTimeParameters(Value As Integer, Scaling As Boolean) As Double
        If Value <> 0 Then
            ' Value is widened to Double before the division, so nothing is truncated. Each caller
            ' here passes CInt of at most six hex digits, so Value lies in 0 to 16777215 and the
            ' result is never negative.
            CalcRampTimeParameters = 100000000.0 / Value * 0.0000209808349609375
            ' 1000D is a Decimal literal; multiplying it with the Double result gives a Double
            ' again.
            If Scaling = True Then
                'Hier wird also von Sekunden auf Milisekunden umgestellt.
                CalcRampTimeParameters = CalcRampTimeParameters * 1000D
            End If
        End If
    End Function
#End Region

End Module
End Namespace
