Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants

Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_4
    Inherits System.Windows.Forms.Form

#Region "Communication_with_USM"

    ''' <summary>
    ''' This handler receives responses for every module, so only those matching this form's USI
    ''' number and module number are evaluated. Each FSP case has its own Try, so a malformed
    ''' response for one parameter does not stop the others from updating.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)
        ' And evaluates both comparisons every time. A response addressed to any other USI or
        ' module is dropped with no label change and no message box.
        If (e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr) Then
            ' Each Case label calls mod_Convert_FSPStringIntoInteger at run time. The FSP names
            ' must therefore match the spelling that function expects exactly, or that response is
            ' silently ignored.
            Select Case e.iFSP


                ' Select Case tries the Case labels from top to bottom and stops at the first
                ' match. A response for a late case such as FSP090 therefore triggers one
                ' conversion call for every label above it.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' This single Try covers the whole status update. A parse failure is reported
                    ' once, and no bit of the word is applied to any label.
                    Try
                        ' With live view unchecked, the response is discarded without parsing, so
                        ' a malformed status word raises no message either.
                        If (chk_EnvironmentLiveView.Checked) Then
                            ' UInt64 holds up to 16 hex digits. The highest bit tested below is
                            ' 22, so a six-digit word such as "400000" already reaches every bit
                            ' this case shows.
                            Dim u64BitFSP001_ModuleStatus As UInt64
                            ' Convert.ToUInt64 with base 16 throws on an empty string, non-hex
                            ' characters or more than 16 digits. The Catch below turns that into a
                            ' critical message box, and all labels of this case keep their
                            ' previous state.
                            u64BitFSP001_ModuleStatus = Convert.ToUInt64(e.sData, 16)

                            ' A set bit means the good state and shows green. Bits 0, 2 to 4 and
                            ' 12 to 19 are not shown on this form.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 22) = True Then
                                ' For example, "400000" is 2^22 and sets only this bit. This label
                                ' turns green, while the labels for bits 21 and 20 turn coral.
                                lbl_MainPC_Status.BackColor = cColorLightGreen
                                lbl_MainPC_Status.Text = "Main PC Off"
                            Else
                                lbl_MainPC_Status.BackColor = cColorLightCoral
                                lbl_MainPC_Status.Text = "Main PC On or Rst"
                            End If

                            ' Bit 21 on its own is "200000". With "600000", both this label and
                            ' the Main PC label turn green.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 21) = True Then
                                lbl_ZFC_Tripline.BackColor = cColorLightGreen
                                lbl_ZFC_Tripline.Text = "ZFC_Tripline OK"
                            Else
                                lbl_ZFC_Tripline.BackColor = cColorLightCoral
                                lbl_ZFC_Tripline.Text = "ZFC_Tripline KO"
                            End If

                            ' Bit 20 alone is "100000", so a word of "700000" turns all three of
                            ' the top labels green.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 20) = True Then
                                lbl_ControllerEnable.BackColor = cColorLightGreen
                                lbl_ControllerEnable.Text = "Controller Enabled"
                            Else
                                lbl_ControllerEnable.BackColor = cColorLightCoral
                                lbl_ControllerEnable.Text = "Controller Disabled"
                            End If


                            ' Bits 5 to 11 together are "FE0": 0xFE0 is 4064, binary 1111 1110
                            ' 0000. That word turns the seven labels from here down to the
                            ' interlock label green and leaves the top three coral.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 11) = True Then
                                lbl_ZFCCmdGenIn_3_ExtActVal.BackColor = cColorLightGreen
                                lbl_ZFCCmdGenIn_3_ExtActVal.Text = "CurrentMainPC High"
                            Else
                                lbl_ZFCCmdGenIn_3_ExtActVal.BackColor = cColorLightCoral
                                lbl_ZFCCmdGenIn_3_ExtActVal.Text = "CurrentMainPC Low"
                            End If

                            ' Bit 10 is 0x400. A status word of "400" turns only this label green
                            ' among bits 5 to 11.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 10) = True Then
                                lbl_OutputEnable.BackColor = cColorLightGreen
                                lbl_OutputEnable.Text = "OutputEnable High"
                            Else
                                lbl_OutputEnable.BackColor = cColorLightCoral
                                lbl_OutputEnable.Text = "OutputEnable Low"
                            End If

                            ' Bit 9 is 0x200. Each label is set from its own bit alone, so
                            ' neighbouring bits never affect it.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 9) = True Then
                                lbl_ThyristorFiringSignal.BackColor = cColorLightGreen
                                lbl_ThyristorFiringSignal.Text = "ThyristorFiringSignal High"
                            Else
                                lbl_ThyristorFiringSignal.BackColor = cColorLightCoral
                                lbl_ThyristorFiringSignal.Text = "ThyristorFiringSignal Low"
                            End If

                            ' Bit 8 is 0x100. A word of "300" sets this bit and bit 9, so this
                            ' label and the firing-signal label turn green.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 8) = True Then
                                lbl_ZFCCmdGenIn_2_ActVal.BackColor = cColorLightGreen
                                lbl_ZFCCmdGenIn_2_ActVal.Text = "ActValue comp out High"
                            Else
                                lbl_ZFCCmdGenIn_2_ActVal.BackColor = cColorLightCoral
                                lbl_ZFCCmdGenIn_2_ActVal.Text = "ActValue comp out Low"
                            End If

                            ' Bit 7 is 0x80.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 7) = True Then
                                lbl_ZFCCmdGenIn_1_SetVal.BackColor = cColorLightGreen
                                lbl_ZFCCmdGenIn_1_SetVal.Text = "SetValue comp out High"
                            Else
                                lbl_ZFCCmdGenIn_1_SetVal.BackColor = cColorLightCoral
                                lbl_ZFCCmdGenIn_1_SetVal.Text = "SetValue comp out Low"
                            End If

                            ' Bit 6 is 0x40. A word of "C0" turns this label and the set-value
                            ' label green.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 6) = True Then
                                lbl_USIInHighspeed.BackColor = cColorLightGreen
                                lbl_USIInHighspeed.Text = "USI HS"
                            Else
                                lbl_USIInHighspeed.BackColor = cColorLightCoral
                                lbl_USIInHighspeed.Text = "USI not HS"
                            End If

                            ' Bit 5 is 0x20. This label only tells whether any interlock is
                            ' active; the per-interlock entries are written by the FSP090 case.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 5) = True Then
                                lbl_Interlocks.BackColor = cColorLightGreen
                                lbl_Interlocks.Text = "No Interlock"
                            Else
                                lbl_Interlocks.BackColor = cColorLightCoral
                                lbl_Interlocks.Text = "Interlock/s"
                            End If

                            ' Bit 1 is 0x2. A word of "0" therefore turns every status label of
                            ' this case coral, this one included.
                            If mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP001_ModuleStatus, 1) = True Then
                                lbl_ParamCheckSum.BackColor = cColorLightGreen
                                lbl_ParamCheckSum.Text = "Param ChekSum OK"
                            Else
                                lbl_ParamCheckSum.BackColor = cColorLightCoral
                                lbl_ParamCheckSum.Text = "Param ChekSum KO"
                            End If


                            ' These two labels do not depend on the status word. They are
                            ' refreshed only when an FSP001 response arrives with live view on.
                            If chk_MainPC_IPM.Checked = True Then
                                ' The checkbox is read when the response is evaluated. A toggle
                                ' shows here only after the next FSP001 response arrives with live
                                ' view on.
                                lbl_ZFC_IPM_MainPC.BackColor = cColorLightGreen
                                lbl_ZFC_IPM_MainPC.Text = "IPM Main PC"
                            Else
                                lbl_ZFC_IPM_MainPC.BackColor = cColorBackGray
                                lbl_ZFC_IPM_MainPC.Text = "---"
                            End If

                            ' TimerXXXms_Tick sets bMultiLoadMainPC from the load-switch list on
                            ' each environment-tab poll, before it queues the reads. This label
                            ' therefore reflects the list as it was at that poll.
                            If bMultiLoadMainPC = True Then
                                lbl_ZFC_MultiLoadSwitch.BackColor = cColorLightGreen
                                lbl_ZFC_MultiLoadSwitch.Text = "Multi Load Main PC"
                            Else
                                lbl_ZFC_MultiLoadSwitch.BackColor = cColorBackGray
                                lbl_ZFC_MultiLoadSwitch.Text = "Single Load Main PC"
                            End If
                        End If
                    Catch ex As Exception
                        ' Each failing response raises its own message box. Polling carries on, so
                        ' a response that keeps failing keeps reporting.
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP001_ModuleStatus", ShowMessage.ShowMsgImage.Critical)
                    End Try

                ' FSP004 responses are matched here and dropped. Visual Basic does not fall
                ' through to the next Case, so they never reach the serial-number branch.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                ' Only the eight characters from index 4 are used. For a 12-character reply, the
                ' first four characters are dropped, and any characters after index 11 are
                ' ignored.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    Try
                        ' The serial number is characters 4 to 11 of the response and is shown
                        ' regardless of live view. A response shorter than 12 characters makes
                        ' Substring throw, and that is reported below.
                        lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)
                    Catch ex As Exception
                        ' On failure the label keeps its previous text.
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP009_ModuleSerialNumber", ShowMessage.ShowMsgImage.Critical)
                    End Try

                ' Characters 0 to 5 go to mod_Convert_HexStringToIntegerADV, and its result is
                ' multiplied by the same factor that FSP063 uses.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                    Try
                        If (chk_EnvironmentLiveView.Checked) Then
                            ' FSP020 and FSP063 write the same dMainADCValue and the same label
                            ' with the same scale. Whichever response arrives last is what is
                            ' shown.
                            dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * 5.122274160385132E-09
                            ' The label, the value, two colours, a format string and a unit are
                            ' passed on. The FSP051, FSP052 and FSP063 labels use the same call
                            ' shape.
                            mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, _
                                                          Color.Black, Color.Blue, "00.000000", "V")
                        End If
                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP020_ActualValue_A", ShowMessage.ShowMsgImage.Critical)
                    End Try

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    Try
                        ' With live view unchecked, the whole block is skipped, so neither the
                        ' stored rail voltages nor their labels change.
                        If chk_EnvironmentLiveView.Checked Then
                            ' Convert.ToInt16 on 4 hex digits reads a signed 16-bit value, so
                            ' digits above 7FFF come out negative. For example, "2000" is 8192 and
                            ' 8192 * 0.00030517578125 = 2.5 V, while "C000" is -16384, giving -5.0
                            ' V. Every field here is 4 characters wide at offsets 0 to 28, so the
                            ' response needs at least 32 characters.
                            dModuleAnalogPowerPos2_75V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125)
                            ' The two 15 V rails get an extra factor of 11 on top of the common
                            ' scale. For example, "1000" is 4096, 4096 * 0.00030517578125 = 1.25,
                            ' and 1.25 * 11 = 13.75 V.
                            dModuleAnalogPowerNeg15_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125) * 11.0
                            ' The positive 15 V rail uses the same extra factor of 11, so "1000"
                            ' again gives 13.75 V.
                            dModuleAnalogPowerPos15_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125) * 11.0
                            ' From here on, the rails use the common scale alone. "4000" is 16384,
                            ' and 16384 * 0.00030517578125 = 5.0 V.
                            dModuleAnalogPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.00030517578125)
                            dModuleDigitalPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125)
                            dModuleDigitalPowerPos3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125)
                            dModuleDigitalPowerPos2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125)
                            ' The last field occupies characters 28 to 31, so a 31-character
                            ' response makes this Substring throw.
                            dModuleDigitalPowerPos1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125)

                            ' All eight values are parsed before any label is written. A short or
                            ' malformed response leaves every label unchanged, although the fields
                            ' parsed before the failing one already hold their new values.
                            lbl_ModuleAnalogPowerPos2_75V_Value.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") + "V"
                            ' The limits come from cdMax and cdMin constants, and the colour is
                            ' recomputed on every response. ToString("0.00") uses the current
                            ' culture's decimal separator.
                            lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = _
                              mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, _
                                                               cdMaxModuleAnalogPowerPos2_75V, _
                                                               cdMinModuleAnalogPowerPos2_75V, _
                                                               cColorLightCoral, cColorLightGreen)

                            ' On a negative rail the raw word is negative. "EE8C" is -4468, times
                            ' 0.00030517578125 is about -1.3635, and times 11 is about -14.999,
                            ' shown as "-15.00V".
                            lbl_ModuleAnalogPowerNeg15_0V_Value.Text = dModuleAnalogPowerNeg15_0V.ToString("0.00") + "V"
                            lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = _
                              mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg15_0V, _
                                                               cdMaxModuleAnalogPowerNeg15_0V, _
                                                               cdMinModuleAnalogPowerNeg15_0V, _
                                                               cColorLightCoral, cColorLightGreen)

                            ' Each label is written text first and colour second. A throw inside
                            ' mod_Functions_CheckValueSetColor would leave that label with new
                            ' text and its old colour, and the labels after it untouched.
                            lbl_ModuleAnalogPowerPos15_0V_Value.Text = dModuleAnalogPowerPos15_0V.ToString("0.00") + "V"
                            lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = _
                              mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos15_0V, _
                                                               cdMaxModuleAnalogPowerPos15_0V, _
                                                               cdMinModuleAnalogPowerPos15_0V, _
                                                               cColorLightCoral, cColorLightGreen)

                            lbl_ModuleAnalogPowerPos5_0V_Value.Text = dModuleAnalogPowerPos5_0V.ToString("0.00") + "V"
                            lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = _
                                          mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos5_0V, _
                                                                           cdMaxModuleAnalogPowerPos5_0V, _
                                                                           cdMinModuleAnalogPowerPos5_0V, _
                                                                           cColorLightCoral, cColorLightGreen)

                            lbl_ModuleDigitalPowerPos5_0V_Value.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") + "V"
                            lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = _
                                          mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, _
                                                                           cdMaxModuleDigitalPowerPos5_0V, _
                                                                           cdMinModuleDigitalPowerPos5_0V, _
                                                                           cColorLightCoral, cColorLightGreen)

                            lbl_ModuleDigitalPowerPos3_3V_Value.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") + "V"
                            lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = _
                              mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, _
                                                               cdMaxModuleDigitalPowerPos3_3V, _
                                                               cdMinModuleDigitalPowerPos3_3V, _
                                                               cColorLightCoral, cColorLightGreen)

                            lbl_ModuleDigitalPowerPos2_5V_Value.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") + "V"
                            lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = _
                              mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, _
                                                               cdMaxModuleDigitalPowerPos2_5V, _
                                                               cdMinModuleDigitalPowerPos2_5V, _
                                                               cColorLightCoral, cColorLightGreen)

                            lbl_ModuleDigitalPowerPos1_2V_Value.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") + "V"
                            lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = _
                              mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, _
                                                               cdMaxModuleDigitalPowerPos1_2V, _
                                                               cdMinModuleDigitalPowerPos1_2V, _
                                                               cColorLightCoral, cColorLightGreen)
                        End If
                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP050_SupplyMonitoring", ShowMessage.ShowMsgImage.Critical)

                    End Try


                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP051_FieldActValueCompThrs")
                    Try


                        ' Both thresholds are parsed and stored even when live view is off; only
                        ' the label update is gated. The scale is 0.000335693359375 per count, so
                        ' "1000" is 4096 counts, which gives 1.375 V.
                        dThresholdAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                        ' The negative threshold sits at characters 0 to 3 and the positive one at
                        ' 4 to 7. "F000" is -4096 counts, giving -1.375 V.
                        dThresholdAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)

                        ' If either Substring above throws, this check is never reached and both
                        ' labels keep their old values.
                        If (chk_EnvironmentLiveView.Checked) Then
                            ' The positive label is written first, although the negative value was
                            ' parsed first. Both labels use the "0.00" format and the same
                            ' colours.
                            mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdPositive, dThresholdAnIntlkPosDirect, _
                                                  Color.Black, Color.Blue, "0.00", "V")
                            mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdNegative, dThresholdAnIntlkNegDirect, _
                             Color.Black, Color.Blue, "0.00", "V")

                        End If
                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP051_FieldActValueCompThrs", ShowMessage.ShowMsgImage.Critical)
                    End Try

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP052_FieldActValueCompInputs")
                    Try
                        If (chk_EnvironmentLiveView.Checked) Then
                            ' Unlike the thresholds, these inputs are parsed only inside the
                            ' live-view check. While it is unchecked, dInputAnIntlkNegDirect and
                            ' dInputAnIntlkPosDirect keep their last values.
                            dInputAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                            ' The layout and scale match the thresholds: the negative input is at
                            ' 0 to 3 and the positive at 4 to 7, so the response needs at least 8
                            ' characters.
                            dInputAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)

                            mod_Functions_FormatAndColorLabel(lbl_ComparatorInputPositive, dInputAnIntlkPosDirect, _
                                                           Color.Black, Color.Blue, "0.00", "V")
                            mod_Functions_FormatAndColorLabel(lbl_ComparatorInputNegative, dInputAnIntlkNegDirect, _
                           Color.Black, Color.Blue, "0.00", "V")
                        End If
                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP052_FieldActValueCompInputs", ShowMessage.ShowMsgImage.Critical)
                    End Try
                ' Only characters 2 to 7 are read, so the response needs at least 8 characters;
                ' anything after them is ignored.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    Try
                        If (chk_EnvironmentLiveView.Checked) Then
                            ' Each temperature is a single byte, 2 hex digits, at offsets 2, 4 and
                            ' 6; the first byte is skipped. Two digits parsed as Int16 are always
                            ' 0 to 255, so the byte value is shown directly as degrees, and "F6"
                            ' reads as 246.
                            dEnvironmentTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))             'entspricht LM75A aber neue Formel siehe in Dokument
                            ' The digital regulator byte is characters 4 and 5, so "32" reads as
                            ' 50.
                            dDigitalRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))       'entspricht LM3106 aber neue Formel siehe in Dokument
                            ' The analog regulator byte is characters 6 and 7, so "1E" reads as
                            ' 30.
                            dAnalogRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))

                            ' The "00" format pads to two digits, so 7 shows as "07°C", while 246
                            ' still shows all three digits.
                            lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") + "°C"
                            ' All three sensors share the same temperature limits.
                            lbl_EnvironmentTemperatureValue.BackColor = _
                              mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, _
                                                               cdMaxEnvironmentTemperatureValue, _
                                                               cdMinEnvironmentTemperatureValue, _
                                                               cColorLightCoral, cColorLightGreen)

                            lbl_DigitalRegulatorTemperatureValue.Text = dDigitalRegulatorTemperatureValue.ToString("00") + "°C"
                            lbl_DigitalRegulatorTemperatureValue.BackColor = _
                              mod_Functions_CheckValueSetColor(dDigitalRegulatorTemperatureValue, _
                                                               cdMaxDigitalRegulatorTemperatureValue, _
                                                               cdMinDigitalRegulatorTemperatureValue, _
                                                               cColorLightCoral, cColorLightGreen)

                            ' Each sensor's text and colour are set together before the next
                            ' sensor's. A failure partway leaves the later sensors at their
                            ' previous readings.
                            lbl_AnalogRegulatorTemperatureValue.Text = dAnalogRegulatorTemperatureValue.ToString("00") + "°C"
                            lbl_AnalogRegulatorTemperatureValue.BackColor = _
                              mod_Functions_CheckValueSetColor(dAnalogRegulatorTemperatureValue, _
                                                               cdMaxAnalogRegulatorTemperatureValue, _
                                                               cdMinAnalogRegulatorTemperatureValue, _
                                                               cColorLightCoral, cColorLightGreen)
                        End If
                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP053_OnBoardTemperatures", ShowMessage.ShowMsgImage.Critical)
                    End Try
                ' The scale and label match FSP020, so the two responses overwrite each other's
                ' display.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP063_MainADC_AverageValue")
                    ' This case is identical to FSP020 line for line. That is what keeps the shown
                    ' value consistent whichever of the two responses arrived last.
                    Try
                        If (chk_EnvironmentLiveView.Checked) Then
                            dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * 5.122274160385132E-09
                            mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, _
                                                          Color.Black, Color.Blue, "00.000000", "V")
                        End If
                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP063_MainADC_AverageValue", ShowMessage.ShowMsgImage.Critical)
                    End Try

                ' These are four signed 16-bit fields at offsets 0, 4, 8 and 12, using the same
                ' 0.000335693359375 V per count as the comparator values.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP064_GenericADC_Values")
                    Try
                        ' With live view unchecked, both the raw and the corrected labels keep
                        ' their last text.
                        If chk_EnvironmentLiveView.Checked Then


                            ' These are locals, not form fields. The four voltages exist only for
                            ' this response, and no other method can read them.
                            Dim dAnalogInputValueA As Double
                            Dim dAnalogInputValueB As Double
                            Dim dAnalogInputValueC As Double
                            Dim dAnalogInputValueD As Double

                            ' "1000" is 4096 counts and 1.375 V, shown raw as "1.375V". "F000" is
                            ' -4096 counts and gives -1.375 V.
                            dAnalogInputValueA = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                            dAnalogInputValueB = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                            dAnalogInputValueC = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375)
                            dAnalogInputValueD = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375)

                            ' The raw labels are written before the correction factors are read.
                            ' If reading a factor fails, the raw values still update.
                            lbl_AnalogInputValueA_raw.Text = dAnalogInputValueA.ToString("0.000") + "V"
                            lbl_AnalogInputValueB_raw.Text = dAnalogInputValueB.ToString("0.000") + "V"
                            lbl_AnalogInputValueC_raw.Text = dAnalogInputValueC.ToString("0.000") + "V"
                            lbl_AnalogInputValueD_raw.Text = dAnalogInputValueD.ToString("0.000") + "V"

                            Dim dCorrectionFactorInputA As Double
                            Dim dCorrectionFactorInputB As Double
                            Dim dCorrectionFactorInputC As Double
                            Dim dCorrectionFactorInputD As Double

                            ' The factors are read from the text boxes again on every response. An
                            ' edited factor takes effect at the next FSP064 reply without any
                            ' apply step.
                            dCorrectionFactorInputA = mod_Convert_StringToDouble(tbo_AnalogInputValueA_CorFac.Text)
                            dCorrectionFactorInputB = mod_Convert_StringToDouble(tbo_AnalogInputValueB_CorFac.Text)
                            dCorrectionFactorInputC = mod_Convert_StringToDouble(tbo_AnalogInputValueC_CorFac.Text)
                            dCorrectionFactorInputD = mod_Convert_StringToDouble(tbo_AnalogInputValueD_CorFac.Text)

                            ' The corrected value is the raw voltage times the factor typed by the
                            ' user. For example, 1.375 V with a factor of 2 shows as 2.750 V.
                            lbl_AnalogInputValueA_real.Text = (dAnalogInputValueA * dCorrectionFactorInputA).ToString("0.000") + "V"
                            ' For example, channel B with a raw 0.5 V and a factor of 3 shows
                            ' "1.500V". Each channel uses only its own factor.
                            lbl_AnalogInputValueB_real.Text = (dAnalogInputValueB * dCorrectionFactorInputB).ToString("0.000") + "V"
                            lbl_AnalogInputValueC_real.Text = (dAnalogInputValueC * dCorrectionFactorInputC).ToString("0.000") + "V"
                            lbl_AnalogInputValueD_real.Text = (dAnalogInputValueD * dCorrectionFactorInputD).ToString("0.000") + "V"
                        End If

                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP064_GenericADC_Values", ShowMessage.ShowMsgImage.Critical)
                    End Try


                ' This case is gated by chk_DigitalComparatorsLiveView, not by the environment
                ' checkbox. Each channel takes 10 characters: 2 skipped characters, a 4-digit
                ' negative threshold, then a 4-digit positive threshold. Channels are laid out 4,
                ' 3, 2, 1, so channel 4 starts at offset 2 and channel 1 at offset 32.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP065_Generic_ADCs_ComparatorThresholds")
                    Try
                        ' This case uses a different checkbox than the environment cases, so this
                        ' tab can update while the environment tab is frozen, and the other way
                        ' round.
                        If chk_DigitalComparatorsLiveView.Checked Then
                            Dim sThresholdValue As String

                            ' For example, "0C00" here is 3072 counts, and 3072 *
                            ' 0.000335693359375 = 1.03125. That is rounded to "1.03" for both the
                            ' label and the comparison.
                            sThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 4), 16) * 0.000335693359375).ToString("0.00")
                            lbl_ComparatorNegThresholdCurValue4.Text = sThresholdValue + "V"
                            lbl_ComparatorNegThresholdCurValue4.BackColor = _
                              mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdValue), _
                                                               Convert.ToDouble(tbo_ComparatorNegThresholdSetValue4.Text), _
                                                               Convert.ToDouble(tbo_ComparatorNegThresholdSetValue4.Text), _
                                                               cColorLightCoral, cColorLightGreen)

                            ' Characters 6 to 9 hold channel 4's positive threshold, which ends
                            ' channel 4's 10-character block at index 9.
                            sThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 4), 16) * 0.000335693359375).ToString("0.00")
                            lbl_ComparatorPosThresholdCurValue4.Text = sThresholdValue + "V"
                            lbl_ComparatorPosThresholdCurValue4.BackColor = _
                              mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdValue), _
                                                               Convert.ToDouble(tbo_ComparatorPosThresholdSetValue4.Text), _
                                                               Convert.ToDouble(tbo_ComparatorPosThresholdSetValue4.Text), _
                                                               cColorLightCoral, cColorLightGreen)

                            ' Channel 3 begins at index 10. Its skipped characters are 10 and 11,
                            ' so its negative threshold is read at 12.
                            sThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375).ToString("0.00")
                            lbl_ComparatorNegThresholdCurValue3.Text = sThresholdValue + "V"
                            lbl_ComparatorNegThresholdCurValue3.BackColor = _
                              mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdValue), _
                                                               Convert.ToDouble(tbo_ComparatorNegThresholdSetValue3.Text), _
                                                               Convert.ToDouble(tbo_ComparatorNegThresholdSetValue3.Text), _
                                                               cColorLightCoral, cColorLightGreen)

                            ' Channel 3's positive threshold is characters 16 to 19.
                            sThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.000335693359375).ToString("0.00")
                            lbl_ComparatorPosThresholdCurValue3.Text = sThresholdValue + "V"
                            lbl_ComparatorPosThresholdCurValue3.BackColor = _
                              mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdValue), _
                                                               Convert.ToDouble(tbo_ComparatorPosThresholdSetValue3.Text), _
                                                               Convert.ToDouble(tbo_ComparatorPosThresholdSetValue3.Text), _
                                                               cColorLightCoral, cColorLightGreen)

                            ' Channel 2 begins at 20, with its negative threshold at 22 and its
                            ' positive threshold at 26.
                            sThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(22, 4), 16) * 0.000335693359375).ToString("0.00")
                            lbl_ComparatorNegThresholdCurValue2.Text = sThresholdValue + "V"
                            lbl_ComparatorNegThresholdCurValue2.BackColor = _
                              mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdValue), _
                                                               Convert.ToDouble(tbo_ComparatorNegThresholdSetValue2.Text), _
                                                               Convert.ToDouble(tbo_ComparatorNegThresholdSetValue2.Text), _
                                                               cColorLightCoral, cColorLightGreen)

                            sThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(26, 4), 16) * 0.000335693359375).ToString("0.00")
                            lbl_ComparatorPosThresholdCurValue2.Text = sThresholdValue + "V"
                            lbl_ComparatorPosThresholdCurValue2.BackColor = _
                              mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdValue), _
                                                               Convert.ToDouble(tbo_ComparatorPosThresholdSetValue2.Text), _
                                                               Convert.ToDouble(tbo_ComparatorPosThresholdSetValue2.Text), _
                                                               cColorLightCoral, cColorLightGreen)

                            ' Channel 1 begins at 30, with its negative threshold at 32 and its
                            ' positive threshold at 36.
                            sThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(32, 4), 16) * 0.000335693359375).ToString("0.00")
                            lbl_ComparatorNegThresholdCurValue1.Text = sThresholdValue + "V"
                            lbl_ComparatorNegThresholdCurValue1.BackColor = _
                              mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdValue), _
                                                               Convert.ToDouble(tbo_ComparatorNegThresholdSetValue1.Text), _
                                                               Convert.ToDouble(tbo_ComparatorNegThresholdSetValue1.Text), _
                                                               cColorLightCoral, cColorLightGreen)

                            ' This last read needs characters 36 to 39, so the response must hold
                            ' at least 40 characters. A response of 36 to 39 characters updates
                            ' every label except this one.
                            sThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(36, 4), 16) * 0.000335693359375).ToString("0.00")
                            lbl_ComparatorPosThresholdCurValue1.Text = sThresholdValue + "V"
                            lbl_ComparatorPosThresholdCurValue1.BackColor = _
                              mod_Functions_CheckValueSetColor(Convert.ToDouble(sThresholdValue), _
                                                               Convert.ToDouble(tbo_ComparatorPosThresholdSetValue1.Text), _
                                                               Convert.ToDouble(tbo_ComparatorPosThresholdSetValue1.Text), _
                                                               cColorLightCoral, cColorLightGreen)
                        End If

                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP065_Generic_ADCs_ComparatorThresholds", ShowMessage.ShowMsgImage.Critical)

                    End Try
                ' Each field is 6 hex digits, 24 bits. Appending "00" before Convert.ToInt32
                ' shifts it into the top of a 32-bit signed word, so bit 23 becomes the Int32 sign
                ' bit. For example, "000001" gives 256 and "800000" gives Int32.MinValue. Fields
                ' sit at offsets 0 to 48 in steps of 6, so the response must hold at least 54
                ' characters.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP079_PI_Controller_Values")
                    Try

                        ' With live view unchecked, the whole block is skipped and the controls
                        ' keep their last values.
                        If chk_ControllerLiveView.Checked Then
                            ' Each control's value is assigned before its chk_ExpandControl_DoWork
                            ' call, so the redraw sees the new value. Keep that order when adding
                            ' stages.
                            AdderControl.pdValueToBeShownInLiveView = _
                            mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                            ' The fields map offset 0 to AdderControl, 6 to mxc_Adder2 and 12 to
                            ' mxc_Adder1, so the response order runs opposite to the numeric
                            ' suffixes.
                            AdderControl.chk_ExpandControl_DoWork()

                            ' "FFFFFF" becomes "FFFFFF00", which Convert.ToInt32 reads as -256. An
                            ' all-ones field therefore gives a small negative value, not a large
                            ' positive one.
                            mxc_Adder2.pdValueToBeShownInLiveView = _
                            mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                            mxc_Adder2.chk_ExpandControl_DoWork()

                            ' "7FFFFF" becomes 0x7FFFFF00, which is 2147483392, the largest value
                            ' any field can produce.
                            mxc_Adder1.pdValueToBeShownInLiveView = _
                            mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                            mxc_Adder1.chk_ExpandControl_DoWork()

                            ' The three PI outputs are all assigned first and then drawn with a
                            ' single DoWork call. Adding a PI value without setting it before that
                            ' call shows a stale number.
                            PiControllerControl.pdPI_Out_PI_Value = _
                            mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))

                            PiControllerControl.pdPI_Out_I_Value = _
                            mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))

                            PiControllerControl.pdPI_Out_P_Value = _
                            mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))
                            PiControllerControl.chk_ExpandControl_DoWork()

                            ' The difference multiplier reads offset 36.
                            DifferenceMultiplierControl.pdValueToBeShownInLiveView = _
                            mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(36, 6) & "00", 16))
                            DifferenceMultiplierControl.chk_ExpandControl_DoWork()

                            ' The actual value reads offset 42.
                            mxc_lActualValue.pdValueToBeShownInLiveView = _
                            mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(42, 6) & "00", 16))
                            mxc_lActualValue.chk_ExpandControl_DoWork()

                            ' The set value at offset 48 is the last field. A response of 48 to 53
                            ' characters throws here after every earlier control has already been
                            ' updated.
                            mxc_SetValue.pdValueToBeShownInLiveView = _
                            mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(48, 6) & "00", 16))
                            mxc_SetValue.chk_ExpandControl_DoWork()

                        End If
                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP065_Generic_ADCs_ComparatorThresholds", ShowMessage.ShowMsgImage.Critical)
                    End Try

                ' This case is not gated by any live-view checkbox, so the interlock list is
                ' refreshed on every response. The first 6 hex digits are the pending ("Now") word
                ' and the next 6 are the memorized word. Each word is 24 bits.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP090_ZFCModuleInterlocks")
                    Try
                        ' Both words are parsed before any list entry is written. A short or
                        ' malformed response therefore leaves the whole list unchanged.
                        Dim u64BitFSP090_ModuleInterlocks_Now As UInt64
                        Dim u64BitFSP090_ModuleInterlocks_Mem As UInt64
                        ' For example, "000021" sets bits 0 and 5, so interlocks 0 and 5 are
                        ' reported as pending.
                        u64BitFSP090_ModuleInterlocks_Now = Convert.ToUInt64(e.sData.Substring(0, 6), 16)
                        ' The memorized word is characters 6 to 11, and anything after character
                        ' 11 is ignored.
                        u64BitFSP090_ModuleInterlocks_Mem = Convert.ToUInt64(e.sData.Substring(6, 6), 16)

                        ' Each index receives both flags in one call, so an entry can be pending,
                        ' memorized, both or neither.
                        Dim iCounter As Integer
                        ' 0 To 23 covers exactly the 24 bits that 6 hex digits can carry. Widening
                        ' either field means widening this loop too.
                        For iCounter = 0 To ciNumberOfModuleInterlocks - 1
                            ' The argument order is index, then memorized bit, then pending bit.
                            ' Swapping the two words would show pending interlocks as memorized
                            ' and memorized ones as pending.
                            InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(iCounter, _
                                     Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP090_ModuleInterlocks_Mem, iCounter)), _
                                     Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u64BitFSP090_ModuleInterlocks_Now, iCounter)))
                        Next
                        ' The list is redrawn once, after all 24 entries are written, not once per
                        ' bit.
                        InterlocklistControl.RefreshInterlockList()
                    Catch ex As Exception
                        ' The refresh sits inside the Try after the loop. A throw from any list
                        ' write skips the refresh for that response.
                        ShowMessage.ShowMessage.ShowMsg(ex, "frm_ZFC_portA_7_4 - EvaluateResponseOfReadFSPxx_Event - FSP090_ZFCModuleInterlocks", ShowMessage.ShowMsgImage.Critical)
                    End Try
            End Select
        End If
    End Sub

#End Region

End Class
End Namespace
