' Handles the digital comparator tab of this module form and decodes the replies the module sends
' back. Comparator settings go out through WriteFSP065_ComparatorSettingsIntoModuleRAM, which
' packs the enable flag and both thresholds of all four comparators into one hex payload and
' queues it with mod_Events_WriteIntoUSBSendBuffer. Replies come in through
' EvaluateResponseOfReadFSPxx_Event. It drops data meant for other USI/module positions, picks a
' branch by FSP number, parses fixed-width hex fields out of e.sData, and writes the results to
' labels, form-level fields and embedded live-view controls. Most branches update the screen only
' while the matching live-view checkbox is ticked.
Option Explicit On

Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Enables or greys out the labels and threshold boxes of comparator rows 1 to 4 so that each
    ''' row follows its own enable checkbox. Controls are found by name plus the row index. The
    ''' string indexer of tab_DigitalComp.Controls searches only its direct children. A renamed
    ''' control, or one moved into a nested container, makes the lookup return Nothing, and the
    ''' following member access then throws a NullReferenceException.
    ''' </summary>
    Private Sub ComparatorEnableDisable_n()
        For i = 1 To 4
            ' All six assignments in a row read the same chk_ComparatorEnable checkbox, so every
            ' control of one row always shares that checkbox's state.
            CType(tab_DigitalComp.Controls("lbl_Comparator" & i), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & i), CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorName" & i), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & i), CheckBox).Checked
            CType(tab_DigitalComp.Controls("tbo_ComparatorPosThresholdSetValue" & i), TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & i), CheckBox).Checked
            CType(tab_DigitalComp.Controls("tbo_ComparatorNegThresholdSetValue" & i), TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & i), CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorPosThresholdSetValueV" & i), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & i), CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorNegThresholdSetValueV" & i), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & i), CheckBox).Checked
        Next
    End Sub

    '*************PART 2 GUI EVENTS ***********************************************************************************
    '**********SUBPART 2.0 FSP065_Comparator Config */
    Private Sub btn_WriteComparatorSettingsIntoModuleRAM_Click() Handles btn_WriteComparatorSettingsIntoModuleRAM.Click
        ' Only forwards to the routine that builds and queues the comparator write. With Handles,
        ' VB lets the handler omit the sender and e parameters.
        WriteFSP065_ComparatorSettingsIntoModuleRAM()
    End Sub

    ''' <summary>
    ''' Builds one "WR" command for FSP065_CompThrs, addressed to this form's USI and module number.
    ''' The payload holds twelve fields in the order comparator 4, 3, 2, 1. For each comparator it
    ''' appends a two-character field from its enable checkbox (via mod_Functions_GenerateBitValue
    ''' with bit 0), then the negative threshold, then the positive threshold. Reordering the
    ''' concatenation changes the field layout of the payload.
    ''' </summary>
    Private Sub WriteFSP065_ComparatorSettingsIntoModuleRAM()
        ' Threshold text is parsed by mod_Convert_StringToDouble at the moment of sending, and
        ' each value is converted to hex with identical fixed arguments. A row whose checkbox is
        ' cleared still sends its thresholds; only its enable field differs.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_CompThrs", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable4.Checked), 2) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue4.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue4.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable3.Checked), 2) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue3.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue3.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable2.Checked), 2) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue2.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue2.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable1.Checked), 2) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue1.Text), 4, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue1.Text), 4, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    '**********PART 3 EVENTS ***********************************************************************************
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        'Exit if response is not something you need. We already have the event in the gui of the subscriber
        If Not (e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr) Then Exit Sub
        ' Each Case converts an FSP name to its number with mod_Convert_FSPStringIntoInteger. VB
        ' tests the cases from top to bottom and runs only the first match against e.iFSP, so two
        ' names mapping to one number would leave the later branch unreachable.
        Select Case e.iFSP
            Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                ' Status bits are decoded only while environment live view is on; otherwise the
                ' reply is ignored.
                If chk_EnvironmentLiveView.Checked = True Then
                    ' e.sData is parsed as unsigned hex into a ULong, so up to 16 hex characters
                    ' fit; non-hex text raises a FormatException.
                    Dim lResponse As ULong = Convert.ToUInt64(e.sData, 16)

                    ' Each block tests one bit with mod_Functions_CheckIfSpecificBitIsSet. If the
                    ' bit is set, the label turns green with the first text; if clear, coral with
                    ' the second. For bit 22, green goes with the text Main PC Off.
                    If mod_Functions_CheckIfSpecificBitIsSet(lResponse, 22) = True Then
                        lbl_MainPC_Status.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_MainPC_Status.Text = "Main PC Off"
                    Else : lbl_MainPC_Status.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_MainPC_Status.Text = "Main PC On or Rst"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lResponse, 21) = True Then
                        lbl_ZFC_Tripline.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ZFC_Tripline.Text = "ZFC_Tripline OK"
                    Else : lbl_ZFC_Tripline.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ZFC_Tripline.Text = "ZFC_Tripline KO"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lResponse, 20) = True Then
                        lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ControllerEnable.Text = "Controller Enabled"
                    Else : lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ControllerEnable.Text = "Controller Disabled"
                    End If

                    ' Bits 10, 9, 8 and 7 report signal levels, so a set bit reads High in green
                    ' and a clear bit reads Low in coral.
                    If mod_Functions_CheckIfSpecificBitIsSet(lResponse, 10) = True Then
                        lbl_OutputEnable.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_OutputEnable.Text = "OutputEnable High"
                    Else : lbl_OutputEnable.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_OutputEnable.Text = "OutputEnable Low"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lResponse, 9) = True Then
                        lbl_ThyristorFiringSignal.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ThyristorFiringSignal.Text = "ThyristorFiringSignal High"
                    Else : lbl_ThyristorFiringSignal.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ThyristorFiringSignal.Text = "ThyristorFiringSignal Low"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lResponse, 8) = True Then
                        lbl_ZFCCmdGenIn_2.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ZFCCmdGenIn_2.Text = "Cmd Gen Input 2 High"
                    Else : lbl_ZFCCmdGenIn_2.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ZFCCmdGenIn_2.Text = "Cmd Gen Input 2 Low"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lResponse, 7) = True Then
                        lbl_ZFCCmdGenIn_1.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ZFCCmdGenIn_1.Text = "Cmd Gen Input 1 High"
                    Else : lbl_ZFCCmdGenIn_1.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ZFCCmdGenIn_1.Text = "Cmd Gen Input 1 Low"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lResponse, 6) = True Then
                        lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_USIInHighspeed.Text = "USI HS"
                    Else : lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_USIInHighspeed.Text = "USI not HS"
                    End If

                    ' For bit 5 the set state means no interlock, so a cleared bit shows coral
                    ' with Interlock/s.
                    If mod_Functions_CheckIfSpecificBitIsSet(lResponse, 5) = True Then
                        lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_Interlocks.Text = "No Interlock"
                    Else : lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_Interlocks.Text = "Interlock/s"
                    End If

                    ' Of bits 0 to 22, only 22, 21, 20, 10, 9, 8, 7, 6, 5 and 1 are shown; bits 0,
                    ' 2 to 4 and 11 to 19 are never displayed.
                    If mod_Functions_CheckIfSpecificBitIsSet(lResponse, 1) = True Then
                        lbl_ParamCheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ParamCheckSum.Text = "Param ChekSum OK"
                    Else : lbl_ParamCheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ParamCheckSum.Text = "Param ChekSum KO"
                    End If
                End If

            ' FSP004 replies match this empty case and are consumed without any update; the
            ' interlock list is filled from FSP090 instead.
            Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
            Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                ' Takes the 8 characters starting at index 4, skipping the first four. A reply
                ' shorter than 12 characters makes Substring throw ArgumentOutOfRangeException.
                ' This update runs whether or not live view is on.
                lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)
            Case mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                If chk_EnvironmentLiveView.Checked = True Then
                    ' The first 6 hex characters go through mod_Convert_HexStringToIntegerADV and
                    ' are scaled to volts. dMainADCValue is a form field that the FSP063 branch
                    ' also writes with an identical decode, so whichever reply arrives last sets
                    ' the displayed value.
                    dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * 5.122274160385132E-09
                    mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                If chk_EnvironmentLiveView.Checked = True Then
                    ' Eight 4-character fields at offsets 0 to 28, so the reply needs at least 32
                    ' characters. Convert.ToInt16 reads each field as a signed 16-bit value, so
                    ' any field at or above 8000 hex is negative. Example: 4000 hex is 16384, and
                    ' 16384 times 0.00030517578125 gives 5.0 V.
                    dModuleAnalogPowerPos2_75V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125)
                    ' The two 15 V rails use the same scale and are then multiplied by 11. For
                    ' example, 1000 hex is 4096, giving 1.25 and then 13.75 V, while F000 hex is
                    ' -4096, giving -13.75 V.
                    dModuleAnalogPowerNeg15_0V = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(4, 4), 16)) * 0.00030517578125) * 11
                    dModuleAnalogPowerPos15_0V = Convert.ToDouble((Convert.ToInt16(e.sData.Substring(8, 4), 16)) * 0.00030517578125) * 11
                    dModuleAnalogPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125)
                    dModuleDigitalPowerPos1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125)
                    'v1.2.3492 ======================================================>

                    lbl_ModuleAnalogPowerPos2_75V_Value.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                    ' Each rail label shows its value to two decimals. Its back color comes from
                    ' mod_Functions_CheckValueSetColor, which compares the value with that rail's
                    ' cdMax and cdMin constants and is given coral and green in that order.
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

            Case mod_Convert_FSPStringIntoInteger("FSP051_FieldActValueCompThrs")
                ' The thresholds are stored in the form fields even with live view off, so these
                ' fields stay current whether or not the labels are refreshed. The negative
                ' threshold comes first in the reply, the positive second. Example: 4000 hex is
                ' 16384, and 16384 times 0.000335693359375 gives 5.5 V.
                dThresholdAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                dThresholdAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                If chk_EnvironmentLiveView.Checked = True Then
                    mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdPositive, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                    mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdNegative, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP052_FieldActValueCompInputs")
                If chk_EnvironmentLiveView.Checked = True Then
                    ' Uses the same two-field layout and scale as FSP051, negative input first,
                    ' but here both parsing and display happen only in live view.
                    dInputAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                    dInputAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                    mod_Functions_FormatAndColorLabel(lbl_ComparatorInputPositive, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                    mod_Functions_FormatAndColorLabel(lbl_ComparatorInputNegative, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                If chk_EnvironmentLiveView.Checked = True Then
                    ' Reads three 2-character bytes at offsets 2, 4 and 6; the first byte is
                    ' skipped. Two hex characters parsed as Int16 give 0 to 255, so these
                    ' temperatures are never negative. For example, 2D is 45, shown as 45°C.
                    dEnvironmentTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))
                    dDigitalRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))
                    dAnalogRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))
                    'v1.2.3492 ======================================================>

                    lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") & "°C"
                    ' Each temperature label is colored by comparing its value with that sensor's
                    ' cdMax and cdMin constants, the same way as the supply rails.
                    lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    lbl_DigitalRegulatorTemperatureValue.Text = dDigitalRegulatorTemperatureValue.ToString("00") & "°C"
                    lbl_DigitalRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDigitalRegulatorTemperatureValue, cdMaxDigitalRegulatorTemperatureValue, cdMinDigitalRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    lbl_AnalogRegulatorTemperatureValue.Text = dAnalogRegulatorTemperatureValue.ToString("00") & "°C"
                    lbl_AnalogRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dAnalogRegulatorTemperatureValue, cdMaxAnalogRegulatorTemperatureValue, cdMinAnalogRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP063_MainADC_AverageValue")
                If chk_EnvironmentLiveView.Checked = True Then
                    ' Identical decode to the FSP020 branch, writing the same field and label.
                    dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * 5.122274160385132E-09
                    mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP064_GenericADC_Values")
                If chk_EnvironmentLiveView.Checked = True Then
                    ' Four signed 16-bit fields at offsets 0, 4, 8 and 12, using the same scale as
                    ' FSP051; the letters A to D mark their order in the reply. These values are
                    ' kept only in locals and shown to three decimals without range coloring.
                    Dim dActValADC16b As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375) 'A
                    Dim dITestADC16b As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375) 'B
                    Dim dUIn_ADC16b As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375) 'C
                    Dim dUnetADC16b As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375) 'D
                    'v1.2.3492 ======================================================>

                    lbl_FieldAct_Value_ADC_16b.Text = dActValADC16b.ToString("0.000") & "V"
                    lbl_I_Load_Value_ADC_16b.Text = dITestADC16b.ToString("0.000") & "V"
                    lbl_ExtADCVal_Value_ADC_16b.Text = dUIn_ADC16b.ToString("0.000") & "V"
                    lbl_U_ZW_Value_ADC_16b.Text = dUnetADC16b.ToString("0.000") & "V"
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP079_PI_Controller_Values")
                ' Gated by the controller live-view checkbox rather than the environment one.
                If chk_ControllerLiveView.Checked = True Then
                    ' Nine 6-character fields follow one another, so the reply needs at least 54
                    ' characters. Appending 00 before Convert.ToInt32 moves the 24-bit value into
                    ' the top of a 32-bit integer, so its top bit becomes the Int32 sign. Example:
                    ' 800000 becomes 80000000, which is -2147483648.
                    ' mod_Convert_IntegerToDouble32BitScale then turns the result into a Double.
                    AdderControl.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    ' Each control is given its value before chk_ExpandControl_DoWork is called on
                    ' it. The PI controller receives three values before its single call.
                    AdderControl.chk_ExpandControl_DoWork()
                    mxc_Adder2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    mxc_Adder2.chk_ExpandControl_DoWork()
                    mxc_Adder1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                    mxc_Adder1.chk_ExpandControl_DoWork()
                    PiControllerControl.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                    PiControllerControl.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))
                    PiControllerControl.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))
                    PiControllerControl.chk_ExpandControl_DoWork()
                    DifferenceMultiplierControl.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(36, 6) & "00", 16))
                    DifferenceMultiplierControl.chk_ExpandControl_DoWork()
                    mxc_lActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(42, 6) & "00", 16))
                    mxc_lActualValue.chk_ExpandControl_DoWork()
                    mxc_SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(48, 6) & "00", 16))
                    mxc_SetValue.chk_ExpandControl_DoWork()
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP090_ZFCModuleInterlocks")
                ' The first 6 hex characters are the mask of interlocks pending or memorized, and
                ' the next 6 the mask of those pending; bit i of each mask belongs to interlock i.
                Dim ulIntlkPendngOrMemrzd As ULong = Convert.ToUInt64(e.sData.Substring(0, 6), 16) 'sData.Substring(0, 6)
                Dim ulIntlksPndng As ULong = Convert.ToUInt64(e.sData.Substring(6, 6), 16) 'sData.Substring(6, 6)

                For i As Integer = 0 To ciNumberOfModuleInterlocks - 1
                    ' Each row gets its index, then its pending state, then its
                    ' pending-or-memorized state. Bits at or above ciNumberOfModuleInterlocks are
                    ' ignored, and with 6 hex characters per mask only bits 0 to 23 can be set.
                    InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(i, Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(ulIntlksPndng, i)), Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(ulIntlkPendngOrMemrzd, i)))
                Next
                ' The list is refreshed once after all rows are written, not once per row.
                InterlocklistControl.RefreshInterlockList()


        End Select
    End Sub

End Class
End Namespace
