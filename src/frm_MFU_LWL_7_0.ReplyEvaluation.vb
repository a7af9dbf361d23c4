' Decodes hexadecimal reply strings from the module into live-view displays on this form. The FSP
' code in each event chooses how the string is decoded. EvaluateResponseOfReadFSPxx_Event first
' drops events addressed to another USI or module position. A Select Case on e.iFSP then picks a
' branch that slices e.sData at fixed character offsets, parses each slice, and stores the number
' in a form field or child control property. Most branches redraw labels or controls only while
' the matching live-view checkbox is ticked, and status words are tested bit by bit to set colors,
' texts, switch images and one project-wide remote flag. After any branch, including FSP codes
' with no case, DataLogger_Fill runs once for the accepted event.
Imports System.IO.Ports

Imports NationalInstruments
Imports NationalInstruments.NI4882


Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_LWL_7_0
    Inherits System.Windows.Forms.Form

    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


    ''' <summary>
    ''' Handles one reply event, where e.iFSP selects the layout of e.sData. A hex string that is
    ''' malformed or shorter than a slice raises from Convert or Substring inside this handler.
    ''' Labels already updated earlier in that branch keep their new state, and DataLogger_Fill is
    ''' skipped.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        'Evaluate the return values and color or assign if clicked
        '****************************************************************************************************
        '                                             Check Settings
        '****************************************************************************************************
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

            '****************************************************************************************************
            '                                             Fill Live Views
            '****************************************************************************************************
            Select Case e.iFSP
                ' Each Case expression converts an FSP name to its integer code at run time, and
                ' the cases are compared in order against e.iFSP until one matches.
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' The whole reply is one status word parsed as unsigned hex, so up to 16 hex
                    ' digits fit; a longer string overflows UInt64 and throws.
                    Dim ulStringConversion As UInt64 = Convert.ToUInt64(e.sData, 16)
                    '********** MPS Status **********
                    If chk_MPSLiveView.Checked = True Then
                        ' Bit 23 alone decides the MPS label: set gives green with "MPS OK", clear
                        ' gives coral with "MPS KO".
                        If mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 23) = True Then
                            lbl_MPS_StatusDisplayed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_MPS_StatusDisplayed.Text = "MPS OK"
                        Else
                            lbl_MPS_StatusDisplayed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_MPS_StatusDisplayed.Text = "MPS KO"
                        End If
                    End If
                    '********** Controller Lock Bit **********
                    If chk_ControllerLiveView.Checked = True Then
                        '--------- CpuWarningAndLock ---------
                        If mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 20) = True Then
                            ' Bit 20 only changes this label's text. Its background color is set
                            ' separately from bit 7 of the FSP121 status word, so text and color
                            ' can come from different replies.
                            lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"
                        Else
                            lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                        End If
                        '--------- RemoteLocal ---------
                        If mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 21) = True Then
                            ' Bit 21 switches between remote and local views. The three local
                            ' set-value labels and the remote set-value label are toggled as
                            ' opposite groups, so only one side is visible after either branch.
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"
                            lbl_LocalSetValue_1.Visible = False
                            lbl_LocalSetValue_2.Visible = False
                            lbl_LocalSetValue_3.Visible = False
                            lbl_RemoteSetValue.Visible = True
                            ' This project-wide flag is written only inside the controller
                            ' live-view check. While chk_ControllerLiveView is unticked it keeps
                            ' its last value, even if bit 21 changes.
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

                ' Eight signed 16-bit readings are packed as 4 hex digits each, so e.sData needs
                ' at least 32 characters. All eight fields are stored before the checkbox test, so
                ' they update even while the labels do not.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Convert.ToInt16 with base 16 reads 4 hex digits as two's complement, so
                    ' "8000" is -32768 and "FFFF" is -1. Worked: "0CCD" is 3277, and 3277 times
                    ' 0.00030517578125 is about 1.0001. The extra factor 11 then gives about
                    ' 11.001 V. Only this reading and the +12 V one carry that factor.
                    dModuleAnalogPowerNeg12_0V = Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125 * 11
                    dModulePowerPad1 = Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125
                    dModuleAnalogPowerPos12_0V = Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125 * 11
                    dModulePowerPad2 = Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos5_0V = Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos3_3V = Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos2_5V = Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125
                    dModuleDigitalPowerPos1_2V = Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125

                    '--------- Environment ---------
                    If chk_EnvironmentLiveView.Checked = True Then
                        '+++++++++++++++++++ Power +++++++++++++++++++
                        lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") & "V"
                        ' Each supply value is colored by mod_Functions_CheckValueSetColor. It
                        ' receives the value, its own maximum and minimum constants in that order,
                        ' then the coral and green colors.
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, _
                                                                                                   cdMaxModuleAnalogPowerNeg12_0V, _
                                                                                                   cdMinModuleAnalogPowerNeg12_0V, _
                                                                                                   ProjectWideConstants.cColorLightCoral, _
                                                                                                   ProjectWideConstants.cColorLightGreen)
                        ' The two pad readings are shown as text only and get no limit coloring.
                        ModulePowerPad1.Text = dModulePowerPad1.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, _
                                                                                                   cdMaxModuleAnalogPowerPos12_0V, _
                                                                                                   cdMinModuleAnalogPowerPos12_0V, _
                                                                                                   ProjectWideConstants.cColorLightCoral, _
                                                                                                   ProjectWideConstants.cColorLightGreen)
                        ModulePowerPad2.Text = dModulePowerPad2.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, _
                                                                                                   cdMaxModuleDigitalPowerPos5_0V, _
                                                                                                   cdMinModuleDigitalPowerPos5_0V, _
                                                                                                   ProjectWideConstants.cColorLightCoral, _
                                                                                                   ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, _
                                                                                                   cdMaxModuleDigitalPowerPos3_3V, _
                                                                                                   cdMinModuleDigitalPowerPos3_3V, _
                                                                                                   ProjectWideConstants.cColorLightCoral, _
                                                                                                   ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, _
                                                                                                   cdMaxModuleDigitalPowerPos2_5V, _
                                                                                                   cdMinModuleDigitalPowerPos2_5V, _
                                                                                                   ProjectWideConstants.cColorLightCoral, _
                                                                                                   ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, _
                                                                                                   cdMaxModuleDigitalPowerPos1_2V, _
                                                                                                   cdMinModuleDigitalPowerPos1_2V, _
                                                                                                   ProjectWideConstants.cColorLightCoral, _
                                                                                                   ProjectWideConstants.cColorLightGreen)
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    ' Each temperature is one byte of 2 hex digits at offsets 2, 4 and 6; the
                    ' first two characters are skipped. Parsed values fall between 0 and 255, so
                    ' no negative temperature can appear: "1E" becomes 30.
                    dEnvirementTemperatureValue = Convert.ToInt16(e.sData.Substring(2, 2), 16)
                    dDCDCConverterTemperatureValue = Convert.ToInt16(e.sData.Substring(4, 2), 16)
                    dRegulatorTemperatureValue = Convert.ToInt16(e.sData.Substring(6, 2), 16)
                    '--------- Environment ---------
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' Format "00" pads to two digits, so 7 shows as "07°C"; values of 100 or
                        ' more show all their digits.
                        lbl_EnvironmentTemperatureValue.Text = dEnvirementTemperatureValue.ToString("00") & "°C"
                        ' The temperature limits are passed in the same maximum-then-minimum order
                        ' as the supply checks.
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvirementTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvirementTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_DCDCConverterTemperatureValue.Text = dDCDCConverterTemperatureValue.ToString("00") & "°C"
                        lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDCDCConverterTemperatureValue, cdMaxDCDCConverterTemperatureValue, cdMinDCDCConverterTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_RegulatorTemperatureValue.Text = dRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dRegulatorTemperatureValue, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If

                ' This and the following controller cases share one encoding: the first 6 hex
                ' digits form a 24-bit field.
                Case mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue")
                    ' Appending "00" shifts the 24-bit field left by 8 bits into an Int32, so the
                    ' field's top bit becomes the sign. "000001" gives 256, "800000" becomes
                    ' "80000000", which is Int32.MinValue, and "FFFFFF" gives -256. That Int32 is
                    ' then handed to mod_Convert_IntegerToDouble32BitScale.
                    MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        ' The property is written whether or not the live view is ticked; only the
                        ' chk_ExpandControl_DoWork call depends on the checkbox.
                        MuxControlSetValue1.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP072_Controller1_ActualValue")
                    ' Same 24-bit decoding and checkbox rule as the set value above, applied to
                    ' the actual-value control.
                    MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        MuxControlActualValue1.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation")
                    ' Decoded once into a local, so the per-controller control and the shared
                    ' muxc_MPS_DeltaSel get the identical number.
                    Dim dTempValue As Double = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    DifferenceMultiplierControl1.pdValueToBeShownInLiveView = dTempValue
                    muxc_MPS_DeltaSel.pdValueToBeShownInLiveView = dTempValue
                    If chk_ControllerLiveView.Checked = True Then
                        DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                        ' muxc_MPS_DeltaSel receives the deviation of both controllers and holds
                        ' whichever arrived last. This branch redraws it only when its selected
                        ' index is 0, and the FSP086 branch only for index 1. Each redraw
                        ' therefore happens right after the selected controller's own value was
                        ' stored.
                        If muxc_MPS_DeltaSel.piMuxSelectedIndex = 0 Then muxc_MPS_DeltaSel.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP077_Controller1_PI_Output")
                    ' Three 24-bit fields sit back to back at offsets 0, 6 and 12, so e.sData
                    ' needs 18 characters. Each field goes through the same "00" shift and
                    ' conversion as the single values.
                    PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        PiControllerControl1.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP079_SlopeLimiterValues_C1")
                    ' The slope limiter output uses the same 24-bit decoding. Its frame color is
                    ' set separately in the FSP121 branch from a status bit.
                    SlopeLimiterControl_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
                    End If

                ' The controller 2 branches mirror the controller 1 branches case for case, using
                ' the FSP08x codes and the controls numbered 2.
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
                    Dim dTempValue As Double = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    DifferenceMultiplierControl2.pdValueToBeShownInLiveView = dTempValue
                    muxc_MPS_DeltaSel.pdValueToBeShownInLiveView = dTempValue
                    If chk_ControllerLiveView.Checked = True Then
                        DifferenceMultiplierControl2.chk_ExpandControl_DoWork()
                        ' Index 1 pairs the shared control with controller 2, matching index 0 for
                        ' controller 1 in the FSP076 branch.
                        If muxc_MPS_DeltaSel.piMuxSelectedIndex = 1 Then muxc_MPS_DeltaSel.chk_ExpandControl_DoWork()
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
                    ' The adder sum uses the same 24-bit decoding and the same controller
                    ' live-view rule.
                    mmc_Adder.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    If chk_ControllerLiveView.Checked = True Then
                        mmc_Adder.chk_ExpandControl_DoWork()
                    End If

                ' Parsed as unsigned hex like FSP001. Individual bits then drive the
                ' controller-diagram colors, frame values and switch images.
                Case mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits")
                    Dim ulStringConversion As UInt64 = Convert.ToUInt64(e.sData, 16)
                    ' Only one tab name has a case, so this status word changes nothing while any
                    ' other tab is selected. chk_ControllerLiveView must also be ticked.
                    Select Case TabControl.SelectedTab.Name
                        Case TabControllerConfiguration.Name
                            If chk_ControllerLiveView.Checked = True Then
                                '>>>>>>>>>>>>>>> DegaussThreshold <<<<<<<<<<<<<<<<
                                If mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 15) = True Then
                                    ' Bit 15 set gives frame value 1, clear gives 2, and
                                    ' chk_ExpandControl_DoWork follows this If in both cases. The
                                    ' same bit colors six comparator output labels and flips three
                                    ' switch images between their two variants, so those switches
                                    ' always change together.
                                    DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 1
                                    lbl_DegaussingComparatorOutput1.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput2.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput3.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput4.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput5.BackColor = Color.LimeGreen
                                    lbl_DegaussingComparatorOutput6.BackColor = Color.LimeGreen
                                    lbl_SwitchFireingSignalPreMux.Image = My.Resources.Resources.Switch_UD_LeftActive_29x25
                                    lbl_SwitchAdderSummand1Mux.Image = My.Resources.Resources.Switch_DU_LeftActive_29x25
                                    lbl_SwitchV5V6.Image = My.Resources.Resources.Switch_LR_LowerActive_25x29
                                Else
                                    DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 2
                                    lbl_DegaussingComparatorOutput1.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_DegaussingComparatorOutput2.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_DegaussingComparatorOutput3.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_DegaussingComparatorOutput4.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_DegaussingComparatorOutput5.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_DegaussingComparatorOutput6.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_SwitchFireingSignalPreMux.Image = My.Resources.Resources.Switch_UD_RightActive_29x25
                                    lbl_SwitchAdderSummand1Mux.Image = My.Resources.Resources.Switch_DU_RightActive_29x25
                                    lbl_SwitchV5V6.Image = My.Resources.Resources.Switch_LR_UpperActive_25x29
                                End If
                                DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
                                '>>>>>>>>>>>>>>> Firing C1.1 / C1.2 <<<<<<<<<<<<<<<<
                                If mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 14) = True Then
                                    ' Bit 14 colors both C1 firing labels together; bit 13 alone
                                    ' colors the single C2 firing label below.
                                    lbl_SwitchFiringSignalC1_1.BackColor = Color.LimeGreen
                                    lbl_SwitchFiringSignalC1_2.BackColor = Color.LimeGreen
                                Else
                                    lbl_SwitchFiringSignalC1_1.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_SwitchFiringSignalC1_2.BackColor = ProjectWideConstants.cColorLightCoral
                                End If
                                '>>>>>>>>>>>>>>> Firing C2 <<<<<<<<<<<<<<<<
                                If mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 13) = True Then
                                    lbl_SwitchFiringSignalC2_1.BackColor = Color.LimeGreen
                                Else
                                    lbl_SwitchFiringSignalC2_1.BackColor = ProjectWideConstants.cColorLightCoral
                                End If
                                '>>>>>>>>>>>>>>> Firing Cx <<<<<<<<<<<<<<<<
                                If (mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 14) = True And mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 15) = False) Or (mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 13) = True And mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 15) = True) Then
                                    ' Bit 15 acts as a selector here: with bit 15 clear the Cx
                                    ' label follows bit 14, and with bit 15 set it follows bit 13.
                                    ' Example: bits 15 and 14 set with bit 13 clear gives coral
                                    ' and the upper switch image, although the C1 labels above are
                                    ' green.
                                    lbl_SwitchFiringSignalCx.BackColor = Color.LimeGreen
                                    lbl_SwitchFiringSignal.Image = My.Resources.Resources.Switch_LR_LowerActive_25x29
                                Else
                                    lbl_SwitchFiringSignalCx.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_SwitchFiringSignal.Image = My.Resources.Resources.Switch_LR_UpperActive_25x29
                                End If
                                '>>>>>>>>>>>>>>> V5V6 <<<<<<<<<<<<<<<<
                                If mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 9) = True Then
                                    ' Bit 9 drives the V5V6 comparator frame value and both of its
                                    ' output labels. It uses the same values 1 and 2 as the
                                    ' degauss comparator.
                                    V5V6ComparatorControl.piControlFrameColorForLiveView = 1
                                    lbl_V5V6ComparatorOutput1.BackColor = Color.LimeGreen
                                    lbl_V5V6ComparatorOutput2.BackColor = Color.LimeGreen
                                Else
                                    V5V6ComparatorControl.piControlFrameColorForLiveView = 2
                                    lbl_V5V6ComparatorOutput1.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_V5V6ComparatorOutput2.BackColor = ProjectWideConstants.cColorLightCoral
                                End If
                                V5V6ComparatorControl.chk_ExpandControl_DoWork()


                                '>>>>>>>>>>>>>>> ControllerLock <<<<<<<<<<<<<<<<
                                Dim cColorTempColor As Color = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 7), Color.LimeGreen, ProjectWideConstants.cColorLightCoral)
                                ' One color is computed from bit 7 and copied to eleven lock
                                ' labels. It also goes to the controller-lock label, whose text
                                ' comes from FSP001, so all twelve always show the same color.
                                lbl_ControllerLock01.BackColor = cColorTempColor
                                lbl_ControllerLock02.BackColor = cColorTempColor
                                lbl_ControllerLock03.BackColor = cColorTempColor
                                lbl_ControllerLock04.BackColor = cColorTempColor
                                lbl_ControllerLock05.BackColor = cColorTempColor
                                lbl_ControllerLock06.BackColor = cColorTempColor
                                lbl_ControllerLock07.BackColor = cColorTempColor
                                lbl_ControllerLock08.BackColor = cColorTempColor
                                lbl_ControllerLock09.BackColor = cColorTempColor
                                lbl_ControllerLock10.BackColor = cColorTempColor
                                lbl_ControllerLock11.BackColor = cColorTempColor
                                lbl_ControllerConfiguration_ControllerLock.BackColor = cColorTempColor
                                '>>>>>>>>>>>>>>> Slope C1 <<<<<<<<<<<<<<<<
                                If mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 6) = True Then
                                    ' The slope limiter frames use bit 6 for C1 and bit 4 for C2;
                                    ' bit 5 is not read. Each control is redrawn right after its
                                    ' frame value is set.
                                    SlopeLimiterControl_C1.piControlFrameColorForLiveView = 1
                                Else
                                    SlopeLimiterControl_C1.piControlFrameColorForLiveView = 2
                                End If
                                SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
                                '>>>>>>>>>>>>>>> Slope C2 <<<<<<<<<<<<<<<<
                                If mod_Functions_CheckIfSpecificBitIsSet(ulStringConversion, 4) = True Then
                                    SlopeLimiterControl_C2.piControlFrameColorForLiveView = 1
                                Else
                                    SlopeLimiterControl_C2.piControlFrameColorForLiveView = 2
                                End If
                                SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
                            End If
                    End Select

                ' These two codes match a case with no statements, so they update nothing here.
                ' The event still reaches DataLogger_Fill below.
                Case mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS"), _
                     mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream")

                Case mod_Convert_FSPStringIntoInteger("FSP240_SW_RealTimeClock")
                    ' These fields are parsed as decimal, not hex, starting at offset 2, so
                    ' characters 0 and 1 are skipped. The order is day, month, two-digit year,
                    ' hour, minute, second.
                    Dim iDD As Integer = Convert.ToInt32(e.sData.Substring(2, 2))
                    Dim iMM As Integer = Convert.ToInt32(e.sData.Substring(4, 2))
                    ' The two-digit year is offset by 2000, so "00" to "99" covers 2000 to 2099.
                    Dim iYY As Integer = Convert.ToInt32(e.sData.Substring(6, 2)) + 2000
                    Dim iHH As Integer = Convert.ToInt32(e.sData.Substring(8, 2))
                    Dim iMI As Integer = Convert.ToInt32(e.sData.Substring(10, 2))
                    Dim iSS As Integer = Convert.ToInt32(e.sData.Substring(12, 2))
                    ' New Date throws ArgumentOutOfRangeException for an impossible combination,
                    ' such as month 13 or day 31 in a 30-day month. In that case neither the data
                    ' logger event nor the label update happens.
                    dateMFURealtimeClock = New Date(iYY, iMM, iDD, iHH, iMI, iSS)
                    'call datalogger and inform about new time 
                    mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Me, EventArgs.Empty)
                    ' The data logger event is raised before this label changes. The label shows
                    ' day.month.year with 24-hour time.
                    MFULocalTime.Text = dateMFURealtimeClock.ToString("dd.MM.yyyy - HH:mm:ss ")
                ' The reply carries a variable number of 32-bit words of 8 hex digits each, stored
                ' one after another into FriendGlobal_dMFUExtMemoryDataReadArray.
                Case mod_Convert_FSPStringIntoInteger("FSP248_SW_ReadExtRAMData")
                    Dim sRemainingData As String = e.sData
                    ' A trailing piece shorter than one word is dropped: a 20-character reply
                    ' yields two words and discards the last 4 characters.
                    While sRemainingData.Length >= 8
                        Dim WordInString As String = sRemainingData.Substring(0, 8)
                        sRemainingData = sRemainingData.Substring(8)
                        ' Unlike the 24-bit fields, each word is parsed as a full 8-digit Int32
                        ' with no "00" shift. The write position comes from
                        ' FriendGlobal_lMFUExtMemoryDataReadCounter, which this handler never
                        ' resets, so successive FSP248 replies append after earlier ones. An index
                        ' past the array's end throws IndexOutOfRangeException.
                        FriendGlobal_dMFUExtMemoryDataReadArray(CInt(FriendGlobal_lMFUExtMemoryDataReadCounter)) = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(WordInString, 16))

                        ' The counter advances once per stored word, so after this reply it points
                        ' at the next free slot.
                        FriendGlobal_lMFUExtMemoryDataReadCounter += 1
                    End While

            End Select

            ' Runs for every event that passed the position check, whatever its FSP code, after
            ' that branch has stored its values.
            DataLogger_Fill()
        End If

    End Sub

End Class
End Namespace
