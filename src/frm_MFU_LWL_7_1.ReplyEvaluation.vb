' Handles data-read events from one device module, decodes each reply's hex payload by its FSP
' code, and shows it on this form. The handler keeps only events whose USI and module numbers
' match strctModulePosition. It then branches on e.iFSP and writes decoded values to shared fields
' and child controls. Labels and controls are redrawn only while the matching live-view checkbox
' is ticked. After any handled event, the logger table is refilled.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports ZedGraph
Imports NationalInstruments.NI4882
Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_Variables.ProjectWideVariables

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form

#Region "Methods"
#Region "VISA COM IO"
#Region "Support Host Commands"
#Region "FSPxxx Read Back Data"
    ''' <summary>
    ''' Events from any module may arrive here, so it filters first and then dispatches. Each Case
    ''' calls mod_Convert_FSPStringIntoInteger, and the Cases are tested top to bottom until one
    ''' matches. A malformed e.sData, such as non-hex text or a payload shorter than a Substring
    ''' needs, throws out of the handler. In that case DataLogger_Fill is not reached.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As Power_Config_Advanced.MyUSIDataEventArgs)
        ' And evaluates both comparisons. An event for another USI or module skips everything,
        ' including the DataLogger_Fill call at the end.
        If (e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr) Then
            Select Case e.iFSP
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' Parses the whole payload as base-16 into a UInt64. More than 16 hex digits
                    ' overflows, and non-hex text raises a FormatException.
                    Dim lCode As UInt64 = Convert.ToUInt64(e.sData, 16)

                    ' The MPS label reflects bit 23 only while MPS live view is on. With the box
                    ' unticked, the label keeps its last state.
                    If chk_MPSLiveView.Checked = True Then
                        If mod_Functions_CheckIfSpecificBitIsSet(lCode, 23) = True Then
                            lbl_MPS_StatusDisplayed.BackColor = cColorLightGreen
                            lbl_MPS_StatusDisplayed.Text = "MPS OK"
                        Else
                            lbl_MPS_StatusDisplayed.BackColor = cColorLightCoral
                            lbl_MPS_StatusDisplayed.Text = "MPS KO"
                        End If


                    End If

                    ' The lock and remote/local state, including the shared
                    ' bMFU_Remote_nLocal_Control flag, is updated only while controller live view
                    ' is ticked. Unticking it freezes the flag at its last value.
                    If chk_ControllerLiveView.Checked = True Then
                        If mod_Functions_CheckIfSpecificBitIsSet(lCode, 20) = True Then
                            lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"
                        Else : lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                        End If

                        ' Bit 21 chooses which set-value labels are shown. Set means remote: the
                        ' three local labels are hidden and the remote one shown. Clear means the
                        ' reverse.
                        If mod_Functions_CheckIfSpecificBitIsSet(lCode, 21) = True Then
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = cColorLightGreen
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"
                            lbl_LocalSetValue_1.Visible = False ' Disable the display of the set-values in the MFC2030_DataTransfer tab
                            lbl_LocalSetValue_2.Visible = False
                            lbl_LocalSetValue_3.Visible = False
                            lbl_RemoteSetValue.Visible = True
                            ' Shared flag read elsewhere. It mirrors bit 21 from the latest FSP001
                            ' reply received while the box was ticked.
                            bMFU_Remote_nLocal_Control = True

                        Else
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = cColorLightCoral
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Local operation"
                            lbl_LocalSetValue_1.Visible = True ' Enable the display of the set-values in the MFC2030_DataTransfer tab
                            lbl_LocalSetValue_2.Visible = True
                            lbl_LocalSetValue_3.Visible = True
                            lbl_RemoteSetValue.Visible = False
                            bMFU_Remote_nLocal_Control = False
                        End If

                    End If


                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Eight 4-hex-digit fields are laid out back to back. Convert.ToInt16 with
                    ' base 16 treats each as signed 16-bit. Example: "0CCD" = 3277 gives 3277 ×
                    ' 0.00030517578125 ≈ 1.0001, and the extra × 11 gives ≈ 11.00 V. A negative
                    ' field such as "F333" = −3277 gives ≈ −11.00 V. The payload needs at least 32
                    ' characters.
                    dModuleAnalogPowerNeg12_0V = Convert.ToInt16((e.sData.Substring(0, 4)), 16) * 0.00030517578125 * 11 'Ganzen Integerte in Volt umrechnen und herunterteilen auf ADC-Pins
                    dModulePowerPad1 = Convert.ToInt16((e.sData.Substring(4, 4)), 16) * 0.00030517578125 'Ganzen Integerte in Volt umrechnen und herunterteilen auf ADC-Pins
                    dModuleAnalogPowerPos12_0V = Convert.ToInt16((e.sData.Substring(8, 4)), 16) * 0.00030517578125 * 11 'Ganzen Integerte in Volt umrechnen und herunterteilen auf ADC-Pins
                    dModulePowerPad2 = Convert.ToInt16((e.sData.Substring(12, 4)), 16) * 0.00030517578125 'Ganzen Integerte in Volt umrechnen und herunterteilen auf ADC-Pins
                    dModuleDigitalPowerPos5_0V = Convert.ToInt16((e.sData.Substring(16, 4)), 16) * 0.00030517578125 'Ganzen Integerte in Volt umrechnen und herunterteilen auf ADC-Pins
                    dModuleDigitalPowerPos3_3V = Convert.ToInt16((e.sData.Substring(20, 4)), 16) * 0.00030517578125 'Ganzen Integerte in Volt umrechnen und herunterteilen auf ADC-Pins
                    dModuleDigitalPowerPos2_5V = Convert.ToInt16((e.sData.Substring(24, 4)), 16) * 0.00030517578125 'Ganzen Integerte in Volt umrechnen und herunterteilen auf ADC-Pins
                    dModuleDigitalPowerPos1_2V = Convert.ToInt16((e.sData.Substring(28, 4)), 16) * 0.00030517578125 'Ganzen Integerte in Volt umrechnen und herunterteilen auf ADC-Pins

                    ' The fields above are always refreshed. The labels are rewritten only while
                    ' environment live view is on.
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' Supply Values
                        lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, cColorLightCoral, cColorLightGreen)
                        ModulePowerPad1.Text = dModulePowerPad1.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, cColorLightCoral, cColorLightGreen)
                        ModulePowerPad2.Text = dModulePowerPad2.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, cColorLightCoral, cColorLightGreen)
                        lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, cColorLightCoral, cColorLightGreen)
                        lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, cColorLightCoral, cColorLightGreen)
                        lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, cColorLightCoral, cColorLightGreen)

                    End If


                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    ' Characters 0–1 are skipped. Each temperature is one hex byte, so values run
                    ' 0–255 and are never negative. Example: "19" gives 25, shown as "25°C".
                    dEnvirementTemperatureValue = Convert.ToInt16((e.sData.Substring(2, 2)), 16)
                    dDCDCConverterTemperatureValue = Convert.ToInt16((e.sData.Substring(4, 2)), 16)
                    dRegulatorTemperatureValue = Convert.ToInt16((e.sData.Substring(6, 2)), 16)

                    If chk_EnvironmentLiveView.Checked = True Then
                        ' The "00" format pads single digits, so 7 shows as "07°C".
                        lbl_EnvironmentTemperatureValue.Text = dEnvirementTemperatureValue.ToString("00") & "°C"
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvirementTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvirementTemperatureValue, cColorLightCoral, cColorLightGreen)
                        lbl_DCDCConverterTemperatureValue.Text = dDCDCConverterTemperatureValue.ToString("00") & "°C"
                        lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDCDCConverterTemperatureValue, cdMaxDCDCConverterTemperatureValue, cdMinDCDCConverterTemperatureValue, cColorLightCoral, cColorLightGreen)
                        lbl_RegulatorTemperatureValue.Text = dRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dRegulatorTemperatureValue, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, cColorLightCoral, cColorLightGreen)
                    End If


                Case mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue")
                    ' Takes the first 6 hex digits as a 24-bit value and appends "00", placing it
                    ' in the top 24 bits of a 32-bit integer. The 24-bit sign bit thus becomes the
                    ' Int32 sign bit. Example: "800000" becomes "80000000", which is
                    ' Int32.MinValue, while "400000" gives 0x40000000. The stored value is always
                    ' updated. The control redraws only under controller live view.
                    MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        MuxControlSetValue1.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP072_Controller1_ActualValue")
                    MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        MuxControlActualValue1.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation")
                    ' The same 24-to-32-bit decode is used. The result goes both to controller 1's
                    ' deviation control and to the shared header control muxc_MPS_DeltaSel.
                    Dim DifferenceMultiPlierControlSetValueC1 As Double = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    DifferenceMultiplierControl1.pdValueToBeShownInLiveView = DifferenceMultiPlierControlSetValueC1
                    ' Send the value to the header views
                    muxc_MPS_DeltaSel.pdValueToBeShownInLiveView = DifferenceMultiPlierControlSetValueC1
                    If chk_ControllerLiveView.Checked = True Then
                        DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                        ' muxc_MPS_DeltaSel receives deviations from both controllers. It is
                        ' redrawn only when its selected index is 0, meaning controller 1. Its
                        ' stored value is whichever deviation arrived last.
                        If muxc_MPS_DeltaSel.piMuxSelectedIndex = 0 Then
                            muxc_MPS_DeltaSel.chk_ExpandControl_DoWork()
                        End If
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP077_Controller1_PI_Output")
                    PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        PiControllerControl1.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP079_SlopeLimiterValues_C1")
                    SlopeLimiterControl_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP081_Controller2_SetValue")
                    MuxControlSetValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        MuxControlSetValue2.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP082_Controller2_ActualValue")
                    MuxControlActualValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        MuxControlActualValue2.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP086_Controller2_SetValueDeviation")
                    Dim DifferenceMultiPlierControlSetValueC2 As Double = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    DifferenceMultiplierControl2.pdValueToBeShownInLiveView = DifferenceMultiPlierControlSetValueC2
                    ' Send the value to the header views
                    muxc_MPS_DeltaSel.pdValueToBeShownInLiveView = DifferenceMultiPlierControlSetValueC2
                    If chk_ControllerLiveView.Checked = True Then
                        DifferenceMultiplierControl2.chk_ExpandControl_DoWork()
                        If muxc_MPS_DeltaSel.piMuxSelectedIndex = 1 Then
                            muxc_MPS_DeltaSel.chk_ExpandControl_DoWork()
                        End If
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP087_Controller2_PI_Output")
                    PiControllerControl2.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl2.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    PiControllerControl2.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        PiControllerControl2.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP089_SlopeLimiterValues_C2")
                    SlopeLimiterControl_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP092_AdderSumOut")
                    ' The adder output uses the same 24-bit decode and live-view gate as the
                    ' controller values.
                    mmc_Adder.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        mmc_Adder.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits")
                    ' The status word is parsed as in FSP001. Its bits drive the colours and
                    ' switch images of the controller configuration diagram.
                    Dim liCode As UInt64 = Convert.ToUInt64(e.sData, 16)

                    ' Nothing is updated unless the controller configuration tab is the one
                    ' showing. Otherwise the whole status word is ignored.
                    Select Case TabControl.SelectedTab.Name
                        Case TabControllerConfiguration.Name
                            If chk_ControllerLiveView.Checked = True Then
                                ' Degauss Treshhold
                                If mod_Functions_CheckIfSpecificBitIsSet(liCode, 15) = True Then
                                    ' Bit 15 set marks the comparator frame with colour code 1 and
                                    ' paints its outputs green. It also swaps three switch images
                                    ' to their alternate position. When the bit is clear, code 2
                                    ' and coral are used.
                                    DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 1
                                    lbl_DegaussingComparatorOutput1.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput2.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput3.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput4.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput5.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput6.BackColor = Color.LimeGreen
                                    lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_LeftActive_29x25
                                    lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_LeftActive_29x25
                                    lbl_SwitchV5V6.Image = My.Resources.Switch_LR_LowerActive_25x29
                                Else
                                    DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 2
                                    lbl_DegaussingComparatorOutput1.BackColor = cColorLightCoral
                                    lbl_DegaussingComparatorOutput2.BackColor = cColorLightCoral
                                    lbl_DegaussingComparatorOutput3.BackColor = cColorLightCoral
                                    lbl_DegaussingComparatorOutput4.BackColor = cColorLightCoral
                                    lbl_DegaussingComparatorOutput5.BackColor = cColorLightCoral
                                    lbl_DegaussingComparatorOutput6.BackColor = cColorLightCoral
                                    lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_RightActive_29x25
                                    lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_RightActive_29x25
                                    lbl_SwitchV5V6.Image = My.Resources.Switch_LR_UpperActive_25x29
                                End If
                                ' The frame colour code must be set before
                                ' chk_ExpandControl_DoWork so the redraw uses it. The same order
                                ' is kept for the V5V6 and slope-limiter controls.
                                DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()

                                ' Transistor switch
                                If mod_Functions_CheckIfSpecificBitIsSet(liCode, 14) = True Then
                                    lbl_SwitchFiringSignalC1_1.BackColor = Color.LimeGreen
                                    lbl_SwitchFiringSignalC1_2.BackColor = Color.LimeGreen
                                Else
                                    lbl_SwitchFiringSignalC1_1.BackColor = cColorLightCoral
                                    lbl_SwitchFiringSignalC1_2.BackColor = cColorLightCoral
                                End If

                                If mod_Functions_CheckIfSpecificBitIsSet(liCode, 13) = True Then
                                    lbl_SwitchFiringSignalC2_1.BackColor = Color.LimeGreen
                                Else
                                    lbl_SwitchFiringSignalC2_1.BackColor = cColorLightCoral
                                End If

                                ' The combined firing signal is active when bit 15 picks the
                                ' source: with bit 15 clear, bit 14 counts, and with bit 15 set,
                                ' bit 13 counts. Example: bits 15 = 1, 14 = 1, 13 = 0 gives coral.
                                ' Bits 15 = 0, 14 = 1 gives green.
                                If (mod_Functions_CheckIfSpecificBitIsSet(liCode, 14) = True And mod_Functions_CheckIfSpecificBitIsSet(liCode, 15) = False) Or _
                                    (mod_Functions_CheckIfSpecificBitIsSet(liCode, 13) = True And mod_Functions_CheckIfSpecificBitIsSet(liCode, 15) = True) Then

                                    lbl_SwitchFiringSignalCx.BackColor = Color.LimeGreen
                                    lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_LowerActive_25x29
                                Else
                                    lbl_SwitchFiringSignalCx.BackColor = cColorLightCoral
                                    lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_UpperActive_25x29
                                End If

                                ' Bit 9 sets the V5V6 comparator frame colour code and its two
                                ' output labels.
                                If (mod_Functions_CheckIfSpecificBitIsSet(liCode, 9) = True) Then
                                    V5V6ComparatorControl.piControlFrameColorForLiveView = 1
                                    lbl_V5V6ComparatorOutput1.BackColor = Color.LimeGreen
                                    lbl_V5V6ComparatorOutput2.BackColor = Color.LimeGreen
                                Else
                                    V5V6ComparatorControl.piControlFrameColorForLiveView = 2
                                    lbl_V5V6ComparatorOutput1.BackColor = cColorLightCoral
                                    lbl_V5V6ComparatorOutput2.BackColor = cColorLightCoral
                                End If
                                V5V6ComparatorControl.chk_ExpandControl_DoWork()

                                ' Controller LockOut output

                                Dim lcoController_Lock As Color = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(liCode, 7), Color.LimeGreen, cColorLightCoral)
                                ' The colour chosen from bit 7 is applied to every lock label,
                                ' including the lock label on the controller configuration page.
                                ' That label's text is set separately from FSP001 bit 20.
                                lbl_ControllerLock01.BackColor = lcoController_Lock
                                lbl_ControllerLock02.BackColor = lcoController_Lock
                                lbl_ControllerLock03.BackColor = lcoController_Lock
                                lbl_ControllerLock04.BackColor = lcoController_Lock
                                lbl_ControllerLock05.BackColor = lcoController_Lock
                                lbl_ControllerLock06.BackColor = lcoController_Lock
                                lbl_ControllerLock07.BackColor = lcoController_Lock
                                lbl_ControllerLock08.BackColor = lcoController_Lock
                                lbl_ControllerLock09.BackColor = lcoController_Lock
                                lbl_ControllerLock10.BackColor = lcoController_Lock
                                lbl_ControllerLock11.BackColor = lcoController_Lock
                                lbl_ControllerConfiguration_ControllerLock.BackColor = lcoController_Lock

                                ' Signalslope limiter
                                If mod_Functions_CheckIfSpecificBitIsSet(liCode, 6) = True Then
                                    SlopeLimiterControl_C1.piControlFrameColorForLiveView = 1
                                Else
                                    SlopeLimiterControl_C1.piControlFrameColorForLiveView = 2
                                End If
                                SlopeLimiterControl_C1.chk_ExpandControl_DoWork()

                                If mod_Functions_CheckIfSpecificBitIsSet(liCode, 4) = True Then
                                    SlopeLimiterControl_C2.piControlFrameColorForLiveView = 1
                                Else
                                    SlopeLimiterControl_C2.piControlFrameColorForLiveView = 2
                                End If
                                SlopeLimiterControl_C2.chk_ExpandControl_DoWork()


                            End If
                    End Select


                    'MPS functionality
                Case mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS")


                Case mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream")


                Case mod_Convert_FSPStringIntoInteger("FSP240_SW_RealTimeClock")
                    ' Characters 0–1 are skipped. The six 2-character fields from offset 2 onward
                    ' are parsed in base 10, not hex, so a field like "1A" throws a
                    ' FormatException. The payload needs at least 14 characters.
                    Dim lMFUMinute = Convert.ToInt32(e.sData.Substring(0 + 2, 2))
                    Dim lMFUHour = Convert.ToInt32(e.sData.Substring(2 + 2, 2))
                    Dim lMFUDay = Convert.ToInt32(e.sData.Substring(4 + 2, 2)) + 2000
                    Dim lMFUMonth = Convert.ToInt32(e.sData.Substring(6 + 2, 2))
                    Dim lMFUSeconds = Convert.ToInt32(e.sData.Substring(8 + 2, 2))
                    Dim lMFUYear = Convert.ToInt32(e.sData.Substring(10 + 2, 2))

                    ' The six parsed integers go to the six-argument Date constructor. A value out
                    ' of range for its parameter position throws ArgumentOutOfRangeException
                    ' before the clock field is stored.
                    dateMFURealtimeClock = New Date(lMFUDay, lMFUHour, lMFUMinute, lMFUMonth, lMFUSeconds, lMFUYear)

                    ' This is raised only after dateMFURealtimeClock has been replaced. The logger
                    ' form is notified on every FSP240 reply, with this form as sender.
                    mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Me, EventArgs.Empty)

                    ' The format uses a 24-hour clock with a trailing space, for example
                    ' "05.03.2021 - 14:07:09 ".
                    MFULocalTime.Text = dateMFURealtimeClock.ToString("dd.MM.yyyy - HH:mm:ss ")

                Case mod_Convert_FSPStringIntoInteger("FSP248_SW_ReadExtRAMData")
                    Dim lsReceivedString As String = e.sData
                    ' Consumes the payload in 8-hex-digit chunks. Example: a 20-character string
                    ' stores two values, and its last 4 characters are dropped. A string shorter
                    ' than 8 stores nothing.
                    Do Until lsReceivedString.Length < 8
                        ' Each full 32-bit word is scaled without the 24-bit widening used above.
                        ' It is written at the shared read counter's position. The counter keeps
                        ' growing across replies, so the array must be large enough for every word
                        ' read since the counter was last reset.
                        FriendGlobal_dMFUExtMemoryDataReadArray(Convert.ToInt32(FriendGlobal_lMFUExtMemoryDataReadCounter)) = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(lsReceivedString.Substring(0, 8), 16))
                        lsReceivedString = lsReceivedString.Substring(8)
                        FriendGlobal_lMFUExtMemoryDataReadCounter += 1
                    Loop


            End Select
            ' This runs for every event of this module, including codes no Case matched. It runs
            ' after the shared values have been updated.
            DataLogger_Fill()
        End If
    End Sub
#End Region ' FSPxxx Read Back Data
#End Region ' Support Host Commands
#End Region ' VISA COM IO
#End Region ' Methods

End Class
End Namespace
