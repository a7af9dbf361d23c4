Imports NationalInstruments.NI4882
Imports System.ComponentModel.Design
Imports System.Text

Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Enables each comparator's labels and threshold boxes only while its enable checkbox is
    ''' ticked. Controls are looked up by name in tab_DigitalComp's own collection, so they must be
    ''' direct children named with suffixes 1 to 4. A renamed or moved control returns Nothing and
    ''' throws here.
    ''' </summary>
    Private Sub ComparatorEnableDisable_n()
        Dim iIndex As Int32

        ' Runs once per comparator, 1 to 4, so the control names end in 1, 2, 3 or 4. A fifth
        ' comparator would need a higher bound plus all six controls and a checkbox with suffix 5
        ' directly in tab_DigitalComp.
        For iIndex = 1 To 4 Step 1
            ' The Int32 index is turned into text by &, so for iIndex = 2 this looks up
            ' "lbl_Comparator2" and "chk_ComparatorEnable2". The checkbox is looked up again on
            ' each of the six lines. The enabled state only follows the checkbox at the moment
            ' this method runs, so it has to run again after every change to a checkbox.
            CType(tab_DigitalComp.Controls("lbl_Comparator" & iIndex), System.Windows.Forms.Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iIndex), System.Windows.Forms.CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorName" & iIndex), System.Windows.Forms.Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iIndex), System.Windows.Forms.CheckBox).Checked
            ' Disabling a threshold box only stops the user from editing it.
            ' WriteFSP065_ComparatorSettingsIntoModuleRAM still reads its Text, so an unticked
            ' comparator still sends whatever value the box holds.
            CType(tab_DigitalComp.Controls("tbo_ComparatorPosThresholdSetValue" & iIndex), System.Windows.Forms.TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iIndex), System.Windows.Forms.CheckBox).Checked
            CType(tab_DigitalComp.Controls("tbo_ComparatorNegThresholdSetValue" & iIndex), System.Windows.Forms.TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iIndex), System.Windows.Forms.CheckBox).Checked
            ' The two "V" labels beside the threshold boxes are greyed out together with their
            ' boxes.
            CType(tab_DigitalComp.Controls("lbl_ComparatorPosThresholdSetValueV" & iIndex), System.Windows.Forms.Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iIndex), System.Windows.Forms.CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorNegThresholdSetValueV" & iIndex), System.Windows.Forms.Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iIndex), System.Windows.Forms.CheckBox).Checked
        Next iIndex
    End Sub

    ''' <summary>
    ''' Writes only on click. Editing a box or ticking a checkbox does not send anything by itself.
    ''' </summary>
    Private Sub btn_WriteComparatorSettingsIntoModuleRAM_Click() Handles btn_WriteComparatorSettingsIntoModuleRAM.Click
        ' The handler takes no parameters. VB's relaxed delegate conversion lets a Handles clause
        ' attach a method that omits the sender and EventArgs arguments.
        WriteFSP065_ComparatorSettingsIntoModuleRAM()
    End Sub

    ''' <summary>
    ''' Builds one FSP065 payload for all four comparators in the order 4, 3, 2, 1. Each comparator
    ''' is a 2-digit enable byte (bit 0 = checkbox), then the negative threshold, then the positive
    ''' threshold. The module reads the string by position, so this order and these widths must not
    ''' change. All eight thresholds use the same conversion parameters.
    ''' </summary>
    Private Sub WriteFSP065_ComparatorSettingsIntoModuleRAM()
        ' The frame is addressed with strctModulePosition's USI and module numbers, the same pair
        ' EvaluateResponseOfReadFSPxx_Event uses to filter replies, so writes go to the module
        ' this form displays. All twelve fields are concatenated first and sent in a single call
        ' with "WR" and the name "FSP065_CompThrs". Each box's text passes through
        ' mod_Convert_StringToDouble before conversion, and every threshold is included whether or
        ' not its comparator is enabled. The enable field is formatted at width 2 by
        ' mod_Convert_LongToHexString.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_CompThrs",
                                                     mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_GenerateBitValue(0, chk_ComparatorEnable4.Checked), 2) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue4.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue4.Text), 4, 11, -11, 32, 5.122274161577754E-09) &
                                                     mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_GenerateBitValue(0, chk_ComparatorEnable3.Checked), 2) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue3.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue3.Text), 4, 11, -11, 32, 5.122274161577754E-09) &
                                                     mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_GenerateBitValue(0, chk_ComparatorEnable2.Checked), 2) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue2.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue2.Text), 4, 11, -11, 32, 5.122274161577754E-09) &
                                                     mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_GenerateBitValue(0, chk_ComparatorEnable1.Checked), 2) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue1.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue1.Text), 4, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this runs only after AddHandler attaches it to an event that
    ''' raises MyUSIDataEventArgs. It sets control properties directly without Invoke, so that event
    ''' must be raised on the thread that owns the form. The Select has no Case Else, so frames
    ''' whose iFSP matches none of the Case values are dropped without any message.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        ' Frames from every module reach this handler, so anything not addressed to this module's
        ' USI and module number is ignored.
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then
            ' The Case values are computed by a call each time, in order, and the first match
            ' wins, so each FSP name may appear only once.
            Select Case e.iFSP
                ' Each FSP name is turned into an integer by mod_Convert_FSPStringIntoInteger and
                ' compared with e.iFSP. The string here must convert to the same number the module
                ' puts in iFSP, or the branch never runs.
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' With environment live view off, the status frame is not parsed at all, and
                    ' every status label keeps the text and colour it last had.
                    If chk_EnvironmentLiveView.Checked Then
                        ' The whole data string is parsed as one hex number. More than 16 hex
                        ' digits would overflow UInt64 and throw.
                        Dim UI64_ModuleStatus As UInt64 = System.Convert.ToUInt64(e.sData, 16)
                        '*** Colored lables according to the Module status ***
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleStatus, 22) = True Then
                            ' Each tested bit drives one label: a set bit gives light green and
                            ' the first text, a clear bit gives light coral and the second. Taking
                            ' bit 0 as the least significant, data "400000" is 0x400000 = 2^22.
                            ' That sets only bit 22, so "Main PC Off" shows in green and every
                            ' other label in this branch turns coral.
                            lbl_MainPC_Status.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_MainPC_Status.Text = "Main PC Off"
                        Else
                            lbl_MainPC_Status.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_MainPC_Status.Text = "Main PC On or Rst"
                        End If
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleStatus, 21) = True Then
                            lbl_ZFC_Tripline.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ZFC_Tripline.Text = "ZFC_Tripline OK"
                        Else
                            lbl_ZFC_Tripline.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ZFC_Tripline.Text = "ZFC_Tripline KO"
                        End If
                        ' Only bits 1, 5 to 10 and 20 to 22 are shown. Bits 0, 2 to 4, 11 to 19
                        ' and anything above 22 change no label here.
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleStatus, 20) = True Then
                            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ControllerEnable.Text = "Controller Enabled"
                        Else
                            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ControllerEnable.Text = "Controller Disabled"
                        End If
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleStatus, 10) = True Then
                            lbl_OutputEnable.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_OutputEnable.Text = "OutputEnable High"
                        Else
                            lbl_OutputEnable.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_OutputEnable.Text = "OutputEnable Low"
                        End If
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleStatus, 9) = True Then
                            lbl_ThyristorFiringSignal.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ThyristorFiringSignal.Text = "ThyristorFiringSignal High"
                        Else
                            lbl_ThyristorFiringSignal.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ThyristorFiringSignal.Text = "ThyristorFiringSignal Low"
                        End If
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleStatus, 8) = True Then
                            lbl_ZFCCmdGenIn_2.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ZFCCmdGenIn_2.Text = "Cmd Gen Input 2 High"
                        Else
                            lbl_ZFCCmdGenIn_2.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ZFCCmdGenIn_2.Text = "Cmd Gen Input 2 Low"
                        End If
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleStatus, 7) = True Then
                            lbl_ZFCCmdGenIn_1.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ZFCCmdGenIn_1.Text = "Cmd Gen Input 1 High"
                        Else
                            lbl_ZFCCmdGenIn_1.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ZFCCmdGenIn_1.Text = "Cmd Gen Input 1 Low"
                        End If
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleStatus, 6) = True Then
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI HS"
                        Else
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI not HS"
                        End If
                        ' Bit 5 only says whether any interlock is set. The per-interlock detail
                        ' comes from the FSP090 branch further down, not from this frame.
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleStatus, 5) = True Then
                            lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Interlocks.Text = "No Interlock"
                        Else
                            lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Interlocks.Text = "Interlock/s"
                        End If
                        ' Bit 1 alone decides the checksum label.
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleStatus, 1) = True Then
                            lbl_ParamCheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ParamCheckSum.Text = "Param ChekSum OK"
                        Else
                            lbl_ParamCheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ParamCheckSum.Text = "Param ChekSum KO"
                        End If
                    End If
                ' Interlock frames of this type are matched and dropped. Without this Case they
                ' would simply fall through, but keeping it documents that they are expected.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                ' Unlike the live-view branches, the serial number is updated on every FSP009
                ' reply. Example: data "0000ABCD1234" shows "ABCD1234". Anything after the twelfth
                ' character is ignored.
                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    ' Skips the first four characters and shows the next eight. A reply shorter
                    ' than 12 characters throws.
                    lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)

                ' Decoded exactly like FSP063 into the same variable and label, so whichever of
                ' the two frames arrives last is what is shown.
                Case mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                    ' Example: if mod_Convert_HexStringToIntegerADV returns 1,000,000 for the
                    ' first six characters, dMainADCValue is 1,000,000 × 5.1222741603851318E-9,
                    ' about 0.005122 V.
                    If chk_EnvironmentLiveView.Checked Then
                        '*** Main ADC value ***
                        dMainADCValue = mod_Convert.mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * 5.1222741603851318E-9
                        ' dMainADCValue is not declared in this method, so it keeps the last value
                        ' decoded while live view was on.
                        Call mod_Functions.mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If
                ' FSP050 carries eight 4-digit words at offsets 0 to 28, so the data must be at
                ' least 32 characters long or Substring throws. Convert.ToInt16 with base 16 reads
                ' "8000" to "FFFF" as negative numbers. So "FFFF" gives -1 × 0.00030517578125,
                ' about -0.000305 V, and on the ±15 V rails that result is then multiplied by 11.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' The eight supply fields are written only inside this check, so with live
                    ' view off they keep the last reading taken while it was on.
                    If chk_EnvironmentLiveView.Checked Then
                        '*** Power Supplies Values in V
                        dModuleAnalogPowerPos2_75V = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000305175781250)
                        ' The ±15 V rails are multiplied by 11 after scaling. Example: 0x1000 =
                        ' 4096 gives 1.25 V, and × 11 gives 13.75 V.
                        dModuleAnalogPowerNeg15_0V = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000305175781250) * 11
                        dModuleAnalogPowerPos15_0V = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000305175781250) * 11
                        ' The remaining five supplies use the scale factor alone, without the ×
                        ' 11.
                        dModuleAnalogPowerPos5_0V = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000305175781250)
                        dModuleDigitalPowerPos5_0V = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.000305175781250)
                        dModuleDigitalPowerPos3_3V = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.000305175781250)
                        dModuleDigitalPowerPos2_5V = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.000305175781250)
                        dModuleDigitalPowerPos1_2V = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.000305175781250)

                        lbl_ModuleAnalogPowerPos2_75V_Value.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                        ' Text and colour are set separately for each rail. Every call passes the
                        ' rail's Max constant before its Min constant, and coral before green, so
                        ' keep that argument order when adding a rail.
                        lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerNeg15_0V_Value.Text = dModuleAnalogPowerNeg15_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg15_0V, cdMaxModuleAnalogPowerNeg15_0V, cdMinModuleAnalogPowerNeg15_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos15_0V_Value.Text = dModuleAnalogPowerPos15_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos15_0V, cdMaxModuleAnalogPowerPos15_0V, cdMinModuleAnalogPowerPos15_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos5_0V_Value.Text = dModuleAnalogPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos5_0V, cdMaxModuleAnalogPowerPos5_0V, cdMinModuleAnalogPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos5_0V_Value.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos3_3V_Value.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos2_5V_Value.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos1_2V_Value.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If
                ' Unlike FSP052, the two threshold fields are decoded on every FSP051 frame, and
                ' only the label update depends on live view. The negative threshold comes first
                ' in the data, at offset 0, and the positive one at offset 4. Example: "0400" is
                ' 1024, and 1024 × 0.000335693359375 = 0.34375 V.
                Case mod_Convert_FSPStringIntoInteger("FSP051_FieldActValueCompThrs")
                    '*** Analog Output Interlock Threshold Values Direct ***
                    dThresholdAnIntlkNegDirect = System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                    dThresholdAnIntlkPosDirect = System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                    If chk_EnvironmentLiveView.Checked Then
                        ' The positive label is filled first here, the reverse of the order in the
                        ' data.
                        Call mod_Functions.mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdPositive, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions.mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdNegative, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If
                ' FSP052 has the same layout and scale as FSP051, negative at 0 and positive at 4.
                ' Here, though, decoding sits inside the live-view check, so these two fields go
                ' stale while live view is off.
                Case mod_Convert_FSPStringIntoInteger("FSP052_FieldActValueCompInputs")
                    If chk_EnvironmentLiveView.Checked Then
                        '*** Analog Output Interlock Input Value Direct***
                        dInputAnIntlkNegDirect = System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                        dInputAnIntlkPosDirect = System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                        Call mod_Functions.mod_Functions_FormatAndColorLabel(lbl_ComparatorInputPositive, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions.mod_Functions_FormatAndColorLabel(lbl_ComparatorInputNegative, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If
                ' The three temperatures sit at offsets 2, 4 and 6, so the data must be at least 8
                ' characters long.
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    If chk_EnvironmentLiveView.Checked Then
                        ' Each temperature is one hex byte, read as 0 to 255 with no sign. The
                        ' first byte of the data (characters 0–1) is skipped.
                        dEnvironmentTemperatureValue = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(2, 2), 16))
                        dDigitalRegulatorTemperatureValue = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(4, 2), 16))
                        dAnalogRegulatorTemperatureValue = Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(6, 2), 16))
                        ' Format "00" pads to at least two digits, so 7 is shown as "07°C" and 123
                        ' as "123°C".
                        lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") & "°C"
                        ' The same limits, 55 and 10, apply to all three temperatures.
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_DigitalRegulatorTemperatureValue.Text = dDigitalRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_DigitalRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDigitalRegulatorTemperatureValue, cdMaxDigitalRegulatorTemperatureValue, cdMinDigitalRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        lbl_AnalogRegulatorTemperatureValue.Text = dAnalogRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_AnalogRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dAnalogRegulatorTemperatureValue, cdMaxAnalogRegulatorTemperatureValue, cdMinAnalogRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP063_MainADC_AverageValue")
                    If chk_EnvironmentLiveView.Checked Then
                        '*** Main ADC value ***
                        dMainADCValue = mod_Convert.mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * 5.1222741603851318E-9
                        Call mod_Functions.mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If
                ' FSP064 is decoded only for display. The four values are locals and are gone
                ' after the handler returns, and the data must be at least 16 characters long.
                Case mod_Convert_FSPStringIntoInteger("FSP064_GenericADC_Values")
                    Dim d_TC_Value As Double
                    Dim d_TN_Value As Double
                    Dim d_UA_Value As Double
                    Dim d_UB_Value As Double
                    If chk_EnvironmentLiveView.Checked Then
                        ' Four 4-digit words at offsets 0, 4, 8 and 12 use the same scale as the
                        ' comparator readings. Example: "FFFF" gives -0.000336 V.
                        d_TC_Value = System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                        d_TN_Value = System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                        d_UA_Value = System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375)
                        d_UB_Value = System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375)
                        ' Each variable goes to a label with a different name: TC to
                        ' lbl_FieldAct_Value_ADC_16b, TN to lbl_I_Load_Value_ADC_16b, UA to
                        ' lbl_ExtADCVal_Value_ADC_16b and UB to lbl_U_ZW_Value_ADC_16b. These
                        ' labels get text only, with no colour check.
                        lbl_FieldAct_Value_ADC_16b.Text = d_TC_Value.ToString("0.000") & "V"
                        lbl_I_Load_Value_ADC_16b.Text = d_TN_Value.ToString("0.000") & "V"
                        lbl_ExtADCVal_Value_ADC_16b.Text = d_UA_Value.ToString("0.000") & "V"
                        lbl_U_ZW_Value_ADC_16b.Text = d_UB_Value.ToString("0.000") & "V"
                    End If

                ' This branch is gated by chk_ControllerLiveView, not by the environment checkbox.
                ' Nine 6-digit words sit at offsets 0, 6 … 48, so the data must be at least 54
                ' characters long. In data order they go to AdderControl, mxc_Adder2, mxc_Adder1,
                ' the three PI outputs, DifferenceMultiplierControl, mxc_lActualValue and
                ' mxc_SetValue.
                Case mod_Convert_FSPStringIntoInteger("FSP079_PI_Controller_Values")
                    If chk_ControllerLiveView.Checked Then
                        ' Appending "00" places the 24-bit value in the top of an Int32, so its
                        ' top bit becomes the Int32 sign bit. Example: "FFFFFF" becomes "FFFFFF00"
                        ' = -256, and "7FFFFF" becomes 0x7FFFFF00. Each value must be stored
                        ' before chk_ExpandControl_DoWork is called.
                        AdderControl.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                        ' Each control is refreshed right after its own word is decoded. If a
                        ' later Substring throws on short data, the controls before it have
                        ' already taken their new values and the rest keep their old ones.
                        AdderControl.chk_ExpandControl_DoWork()

                        ' The second word goes to mxc_Adder2 and the third to mxc_Adder1, so the
                        ' controls' numbering runs opposite to the data order.
                        mxc_Adder2.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                        mxc_Adder2.chk_ExpandControl_DoWork()

                        mxc_Adder1.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                        mxc_Adder1.chk_ExpandControl_DoWork()

                        ' All three PI outputs are set before the single DoWork call below.
                        PiControllerControl.pdPI_Out_PI_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                        PiControllerControl.pdPI_Out_I_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))
                        PiControllerControl.pdPI_Out_P_Value = mod_Convert.mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))
                        PiControllerControl.chk_ExpandControl_DoWork()

                        DifferenceMultiplierControl.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(36, 6) & "00", 16))
                        DifferenceMultiplierControl.chk_ExpandControl_DoWork()

                        mxc_lActualValue.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(42, 6) & "00", 16))
                        mxc_lActualValue.chk_ExpandControl_DoWork()

                        mxc_SetValue.pdValueToBeShownInLiveView = mod_Convert.mod_Convert_IntegerToDouble32BitScale(System.Convert.ToInt32(e.sData.Substring(48, 6) & "00", 16))
                        mxc_SetValue.chk_ExpandControl_DoWork()
                    End If

                ' Unlike most branches here, this one ignores both live-view checkboxes, so the
                ' interlock list is updated on every FSP090 frame. The data must be at least 12
                ' characters long.
                Case mod_Convert_FSPStringIntoInteger("FSP090_ZFCModuleInterlocks")
                    ' The data holds two 6-digit hex words, active first and then pending. That
                    ' gives 24 bits each, which is why the loop runs from 0 to 23.
                    Dim UI64_ModuleInterlockActive_29_0 As UInt64 = System.Convert.ToUInt64(e.sData.Substring(0, 6), 16)
                    Dim UI64_ModuleInterlockPending_29_0 As UInt64 = System.Convert.ToUInt64(e.sData.Substring(6, 6), 16)
                    ' Example, taking bit 0 as the least significant: active "000001" and pending
                    ' "000003" mark entry 0 as pending and active, entry 1 as pending only, and
                    ' every other entry as neither. Each word is parsed from six hex digits, so
                    ' bits 24 and up are always zero. If ciNumberOfModuleInterlocks were larger
                    ' than 24, the extra entries would find no bits set.
                    For iIndex As Int32 = 0 To ciNumberOfModuleInterlocks - 1 Step 1
                        ' Bit iIndex of the pending word and bit iIndex of the active word go to
                        ' list entry iIndex, pending first.
                        Call InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(iIndex, mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleInterlockPending_29_0, iIndex), mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(UI64_ModuleInterlockActive_29_0, iIndex))
                    Next iIndex
                    ' Redraws once after all 24 entries are written rather than once per entry.
                    ' This frame updates the list whether or not live view is on.
                    Call InterlocklistControl.RefreshInterlockList()
            End Select
        End If
    End Sub

End Class
End Namespace
