' Decodes module replies into stored values, on-screen labels and custom controls on this
' power-configuration form. The handler drops any reply whose USI and module numbers differ from
' strctModulePosition. It then picks a branch by comparing e.iFSP with FSP numbers derived from
' their names, parses the hex payload in e.sData at fixed character offsets, and stores the
' results. Most branches update the screen only while the matching live-view checkbox is ticked,
' but they store the parsed values either way. Every accepted reply ends with DataLogger_Fill, and
' a few branches also write shared project-wide state.
Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives one module reply per call, with e.sData holding the payload as a hex string whose
    ''' layout depends on e.iFSP. A short or malformed payload makes Convert or Substring throw, and
    ''' nothing here catches that.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        ' Replies for any other USI or module position are ignored entirely, including the data
        ' logger refresh at the end.
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

            ' Each Case expression is evaluated in turn until one equals e.iFSP, so the
            ' name-to-number conversion runs for every earlier Case on each reply. VB Case
            ' branches do not fall through to the next one.
            Select Case e.iFSP
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' The whole payload is read as one unsigned hex number, so up to 16 hex digits
                    ' fit and longer text overflows.
                    Dim lStatusWord As ULong = Convert.ToUInt64(e.sData, 16)
                    ' The MPS label follows bit 23 of the status word: green with "MPS OK" when
                    ' the bit is set, coral with "MPS KO" when it is clear.
                    If chk_MPSLiveView.Checked = True Then
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 23) = True Then
                            lbl_MPS_StatusDisplayed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_MPS_StatusDisplayed.Text = "MPS OK"
                        Else
                            lbl_MPS_StatusDisplayed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_MPS_StatusDisplayed.Text = "MPS KO"
                        End If
                    End If
                    ' Bit 20 sets only the text of the controller lock label; its background
                    ' colour comes separately from bit 7 of the FSP121 reply.
                    If chk_ControllerLiveView.Checked = True Then
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 20) = True Then
                            lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"
                        Else
                            lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 21) = True Then 'Identify if the bit 21 is 1 = Remote control, 0 = Local Control
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"
                            ' Remote mode hides the three local set-value labels and shows the
                            ' remote one, and the Else branch does the reverse, so only one group
                            ' is visible at a time.
                            lbl_LocalSetValue_1.Visible = False
                            lbl_LocalSetValue_2.Visible = False
                            lbl_LocalSetValue_3.Visible = False
                            lbl_RemoteSetValue.Visible = True
                            ' The shared remote/local flag is written only while controller live
                            ' view is ticked, so with the checkbox cleared it keeps whatever value
                            ' it last had.
                            ProjectWideVariables.bMFU_Remote_nLocal_Control = True
                        Else
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Local operation"
                            lbl_LocalSetValue_1.Visible = True
                            lbl_LocalSetValue_2.Visible = True
                            lbl_LocalSetValue_3.Visible = True
                            lbl_RemoteSetValue.Visible = False
                            ProjectWideVariables.bMFU_Remote_nLocal_Control = False
                        End If
                    End If


                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Each 4-digit hex field is a signed 16-bit count, because Convert.ToInt16
                    ' reads 8000-FFFF as negative. The count is scaled by 0.00030517578125, which
                    ' is 10/32768 per count, and the two 12 V rails are also multiplied by 11.
                    ' Example: F209 is -3575 counts, which gives about -1.091, and times 11 gives
                    ' -12.00 V.
                    dModuleAnalogPowerNeg12_0V = Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125 * 11.0 'get bit0 to bit15
                    ' The pad channels use the same step without the factor 11; for example, 0CCD
                    ' is 3277 counts, which shows as 1.00V.
                    dModulePowerPad1 = Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125 'get bit16 to bit31
                    dModuleAnalogPowerPos12_0V = Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125 * 11.0 'get bit32 to bit47
                    dModulePowerPad2 = Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.00030517578125 'get bit48 to bit63

                    ' The four digital rails fill characters 16 to 31, so this payload must be at
                    ' least 32 characters long.
                    dModuleDigitalPowerPos5_0V = Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125 'get bit64 to bit79
                    dModuleDigitalPowerPos3_3V = Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125 'get bit80 to bit95
                    dModuleDigitalPowerPos2_5V = Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125 'get bit96 to bit111
                    dModuleDigitalPowerPos1_2V = Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125 'get bit112 to bit127
                    ' The fields above are stored even when environment live view is off; only the
                    ' labels wait for the checkbox. Each rail gets its colour from
                    ' mod_Functions_CheckValueSetColor, using that rail's own max and min
                    ' constants with coral and green passed in that order. The two pad labels get
                    ' text only.
                    If chk_EnvironmentLiveView.Checked = True Then
                        lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        ModulePowerPad1.Text = dModulePowerPad1.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        ModulePowerPad2.Text = dModulePowerPad2.ToString("0.00") & "V"

                        lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If

                ' The temperatures are single bytes at characters 2-3, 4-5 and 6-7, and the first
                ' two characters are skipped. Two hex digits parsed as Int16 give 0 to 255 and
                ' never a negative value; for example, 1E becomes 30 and shows as "30°C".
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    dEnvirementTemperatureValue = Convert.ToInt16(e.sData.Substring(2, 2), 16)
                    dDCDCConverterTemperatureValue = Convert.ToInt16(e.sData.Substring(4, 2), 16)
                    dRegulatorTemperatureValue = Convert.ToInt16(e.sData.Substring(6, 2), 16)

                    If chk_EnvironmentLiveView.Checked = True Then
                        ' The "00" format pads to at least two digits, so 5 shows as "05" and 120
                        ' shows as "120".
                        lbl_EnvironmentTemperatureValue.Text = dEnvirementTemperatureValue.ToString("00") & "°C"
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvirementTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvirementTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_DCDCConverterTemperatureValue.Text = dDCDCConverterTemperatureValue.ToString("00") & "°C"
                        lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDCDCConverterTemperatureValue, cdMaxDCDCConverterTemperatureValue, cdMinDCDCConverterTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_RegulatorTemperatureValue.Text = dRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dRegulatorTemperatureValue, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue")
                    ' The first six hex digits form a 24-bit value. Appending "00" shifts it into
                    ' the top of a 32-bit word, so its highest bit becomes the Int32 sign bit. For
                    ' example, FFFFFF becomes FFFFFF00, which is -256, before
                    ' mod_Convert_IntegerToDouble32BitScale converts it.
                    MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    ' The property is updated on every reply, but chk_ExpandControl_DoWork redraws
                    ' the control only while controller live view is ticked. The same pattern
                    ' repeats in the controller branches below.
                    If chk_ControllerLiveView.Checked = True Then
                        MuxControlSetValue1.chk_ExpandControl_DoWork()
                    End If
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP072_Controller1_ActualValue")
                    MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        MuxControlActualValue1.chk_ExpandControl_DoWork()
                    End If
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation")
                    ' The deviation is converted once and the result is shared between the
                    ' controller-1 difference control and the MPS delta selector.
                    Dim dTmp As Double = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    DifferenceMultiplierControl1.pdValueToBeShownInLiveView = dTmp
                    ' muxc_MPS_DeltaSel receives the deviation from both this branch and the
                    ' FSP086 branch, so it holds whichever of the two arrived last.
                    muxc_MPS_DeltaSel.pdValueToBeShownInLiveView = dTmp
                    If chk_ControllerLiveView.Checked = True Then
                        DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

                        ' This branch redraws the selector only when its index is 0; index 1 is
                        ' redrawn from the controller-2 deviation branch.
                        If muxc_MPS_DeltaSel.piMuxSelectedIndex = 0 Then
                            muxc_MPS_DeltaSel.chk_ExpandControl_DoWork()
                        End If
                    End If

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP077_Controller1_PI_Output")
                    PiControllerControl1.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl1.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    PiControllerControl1.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        PiControllerControl1.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP079_SlopeLimiterValues_C1")
                    SlopeLimiterControl_C1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
                    End If
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP081_Controller2_SetValue")
                    ' This branch repeats the controller-1 set-value handling, but for the second
                    ' controller's mux control.
                    MuxControlSetValue2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        MuxControlSetValue2.chk_ExpandControl_DoWork()
                    End If
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP082_Controller2_ActualValue")
                    MuxControlActualValue2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        MuxControlActualValue2.chk_ExpandControl_DoWork()
                    End If

                ' This branch mirrors the controller-1 deviation branch, but redraws the shared
                ' selector only when its index is 1.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP086_Controller2_SetValueDeviation")
                    Dim dTmp As Double = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    DifferenceMultiplierControl2.pdValueToBeShownInLiveView = dTmp
                    muxc_MPS_DeltaSel.pdValueToBeShownInLiveView = dTmp
                    If chk_ControllerLiveView.Checked = True Then
                        DifferenceMultiplierControl2.chk_ExpandControl_DoWork()

                        If muxc_MPS_DeltaSel.piMuxSelectedIndex = 1 Then
                            muxc_MPS_DeltaSel.chk_ExpandControl_DoWork()
                        End If
                    End If

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP087_Controller2_PI_Output")
                    ' Uses the same three-field layout as the controller-1 PI output, with offsets
                    ' 0, 6 and 12.
                    PiControllerControl2.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl2.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    PiControllerControl2.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        PiControllerControl2.chk_ExpandControl_DoWork()
                    End If
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP089_SlopeLimiterValues_C2")
                    SlopeLimiterControl_C2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP092_AdderSumOut")
                    ' The adder output uses the same 24-bit-to-32-bit widening as the controller
                    ' values.
                    mmc_Adder1_2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        mmc_Adder1_2.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits")
                    ' Parsed the same way as the FSP001 status word, but here the individual bits
                    ' drive the controller configuration diagram.
                    Dim lStatusWord As ULong = Convert.ToUInt64(e.sData, 16)
                    ' The status bits are drawn only when the controller configuration tab is
                    ' selected and controller live view is ticked. On any other tab the reply is
                    ' parsed and then not used.
                    Select Case TabControl.SelectedTab.Name
                        Case TabControllerConfiguration.Name
                            If chk_ControllerLiveView.Checked = True Then
                                If mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 15) = True Then 'Identify if the bit 15 is 1 = Degauss on or 0 = Degauss off
                                    ' Frame colour code 1 goes with the green labels and code 2
                                    ' with the coral ones. The V5V6 comparator and both slope
                                    ' limiters below use the same codes.
                                    DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 1
                                    lbl_DegaussingComparatorOutput1.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput2.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput3.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput4.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput5.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput6.BackColor = Color.LimeGreen
                                    lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_LeftActive_29x25
                                    lbl_SwitchV5V6.Image = My.Resources.Switch_LR_LowerActive_25x29
                                Else
                                    DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 2
                                    lbl_DegaussingComparatorOutput1.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_DegaussingComparatorOutput2.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_DegaussingComparatorOutput3.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_DegaussingComparatorOutput4.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_DegaussingComparatorOutput5.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_DegaussingComparatorOutput6.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_RightActive_29x25
                                    lbl_SwitchV5V6.Image = My.Resources.Switch_LR_UpperActive_25x29
                                End If
                                ' The comparator control is redrawn after its frame colour is set,
                                ' whichever branch ran.
                                DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()

                                If mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 14) = True Then 'Identify if the bit 14 is 1 = Switch on C1
                                    lbl_SwitchFiringSignalC1_1.BackColor = Color.LimeGreen
                                    lbl_SwitchFiringSignalC1_2.BackColor = Color.LimeGreen
                                Else
                                    lbl_SwitchFiringSignalC1_1.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_SwitchFiringSignalC1_2.BackColor = ProjectWideConstants.cColorLightCoral
                                End If
                                If mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 13) = True Then 'Identify if the bit 13 is 1 = Switch on C2
                                    lbl_SwitchFiringSignalC2_1.BackColor = Color.LimeGreen
                                Else
                                    lbl_SwitchFiringSignalC2_1.BackColor = ProjectWideConstants.cColorLightCoral
                                End If
                                ' The combined firing signal is green when the switch selected by
                                ' bit 15 is on. With bit 15 clear it follows bit 14 (C1), and with
                                ' bit 15 set it follows bit 13 (C2). Example: bits 15 and 14 set
                                ' with bit 13 clear gives coral.
                                If (mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 14) = True And mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 15) = False) Or (mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 13) = True And mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 15) = True) Then
                                    lbl_SwitchFiringSignalCx.BackColor = Color.LimeGreen
                                    lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_LowerActive_25x29
                                Else
                                    lbl_SwitchFiringSignalCx.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_UpperActive_25x29
                                End If

                                ' Bit 9 drives the V5V6 comparator frame code and its two output
                                ' labels, using the same green/coral pairing as the degauss
                                ' comparator.
                                If mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 9) = True Then
                                    V5V6ComparatorControl.piControlFrameColorForLiveView = 1
                                    lbl_V5V6ComparatorOutput1.BackColor = Color.LimeGreen
                                    lbl_V5V6ComparatorOutput2.BackColor = Color.LimeGreen
                                Else
                                    V5V6ComparatorControl.piControlFrameColorForLiveView = 2
                                    lbl_V5V6ComparatorOutput1.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_V5V6ComparatorOutput2.BackColor = ProjectWideConstants.cColorLightCoral
                                End If
                                V5V6ComparatorControl.chk_ExpandControl_DoWork()

                                ' Bit 7 picks one colour for all eleven numbered lock labels and
                                ' for the controller configuration lock label, whose text comes
                                ' from FSP001 bit 20.
                                Dim outputColor As System.Drawing.Color = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 7), Color.LimeGreen, ProjectWideConstants.cColorLightCoral)
                                lbl_ControllerLock01.BackColor = outputColor
                                lbl_ControllerLock02.BackColor = outputColor
                                lbl_ControllerLock03.BackColor = outputColor
                                lbl_ControllerLock04.BackColor = outputColor
                                lbl_ControllerLock05.BackColor = outputColor
                                lbl_ControllerLock06.BackColor = outputColor
                                lbl_ControllerLock07.BackColor = outputColor
                                lbl_ControllerLock08.BackColor = outputColor
                                lbl_ControllerLock09.BackColor = outputColor
                                lbl_ControllerLock10.BackColor = outputColor
                                lbl_ControllerLock11.BackColor = outputColor
                                lbl_ControllerConfiguration_ControllerLock.BackColor = outputColor

                                If mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 6) = True Then 'Identify if the bit 6.is 1 =  Slope limiter active C1
                                    SlopeLimiterControl_C1.piControlFrameColorForLiveView = 1
                                Else
                                    SlopeLimiterControl_C1.piControlFrameColorForLiveView = 2
                                End If
                                ' Each slope limiter is redrawn right after its frame colour is
                                ' set, so the new colour appears at once.
                                SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
                                If mod_Functions_CheckIfSpecificBitIsSet(lStatusWord, 4) = True Then 'Identify if the bit 4 is 1 = Slope limiter active C2
                                    SlopeLimiterControl_C2.piControlFrameColorForLiveView = 1
                                Else
                                    SlopeLimiterControl_C2.piControlFrameColorForLiveView = 2
                                End If
                                SlopeLimiterControl_C2.chk_ExpandControl_DoWork()

                            End If
                    End Select


                ' The FSP234 and FSP237 replies match a Case with no statements, so they change
                ' nothing here except through the final data logger refresh.
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS")
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream")
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP240_SW_RealTimeClock")
                    ' The clock fields are two characters each, starting at character 2, in the
                    ' order day, month, two-digit year, hour, minute and second. They are parsed
                    ' as decimal rather than hex, so "12" means twelve and a letter A-F would
                    ' throw.
                    Dim iDay As Integer = Convert.ToInt32(e.sData.Substring(2, 2))
                    Dim iMonth As Integer = Convert.ToInt32(e.sData.Substring(4, 2))
                    ' The two-digit year is offset by 2000, so 00 to 99 map to the years 2000 to
                    ' 2099.
                    Dim iYear As Integer = Convert.ToInt32(e.sData.Substring(6, 2)) + 2000
                    Dim iHour As Integer = Convert.ToInt32(e.sData.Substring(8, 2))
                    Dim iMinute As Integer = Convert.ToInt32(e.sData.Substring(10, 2))
                    Dim iSecond As Integer = Convert.ToInt32(e.sData.Substring(12, 2))
                    ' New Date throws if any field is out of range, such as month 13, hour 24 or
                    ' day 31 in a 30-day month.
                    dateMFURealtimeClock = New Date(iYear, iMonth, iDay, iHour, iMinute, iSecond)
                    ' The data logger form is notified after the clock value is stored and before
                    ' the local time label is updated.
                    mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Me, System.EventArgs.Empty)
                    MFULocalTime.Text = dateMFURealtimeClock.ToString("dd.MM.yyyy - HH:mm:ss ")
                Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP248_SW_ReadExtRAMData")
                    Dim sData As String = e.sData
                    Dim sDataSub As String
                    ' The payload is consumed in 8-hex-digit chunks, and any remainder shorter
                    ' than 8 characters is dropped. For example, 20 characters yield two values
                    ' and four unused characters.
                    Do Until sData.Length < 8
                        sDataSub = sData.Substring(0, 8)
                        sData = sData.Substring(8)
                        ' Each chunk is parsed as a signed 32-bit value (80000000 and above are
                        ' negative) and written at the index held by the shared read counter. The
                        ' counter then advances, so successive replies append to the same array,
                        ' which must already be large enough for that index.
                        FriendGlobal_dMFUExtMemoryDataReadArray(Convert.ToInt32(FriendGlobal_lMFUExtMemoryDataReadCounter)) = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(sDataSub, 16))
                        FriendGlobal_lMFUExtMemoryDataReadCounter += 1
                    Loop

            End Select
            ' Runs for every reply that passes the module check, including FSP numbers that no
            ' Case matches.
            DataLogger_Fill()
        End If

    End Sub



End Class
End Namespace
