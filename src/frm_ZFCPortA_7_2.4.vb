Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Module Methodes"

    'Subs to initialize GUI
    Private Sub ComparatorThresholdSetValue_n_Init()
        ' Only direct children of tab_DigitalComp are reset, and nested controls keep their state.
        ' 0.ToString("0.00") follows the current culture, so the separator may be a comma.
        For Each ctrl As Control In tab_DigitalComp.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.BackColor = Color.White
                ctrl.Text = 0.ToString("0.00")
            End If
            If TypeOf ctrl Is CheckBox Then
                ctrl.BackColor = Color.White
            End If
        Next
    End Sub
    Private Sub tbo_ComparatorThresholdSetValue_n_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ComparatorNegThresholdSetValue1.Leave, tbo_ComparatorNegThresholdSetValue2.Leave, _
                                                                                                                                                        tbo_ComparatorNegThresholdSetValue3.Leave, tbo_ComparatorNegThresholdSetValue4.Leave, _
                                                                                                                                                        tbo_ComparatorPosThresholdSetValue1.Leave, tbo_ComparatorPosThresholdSetValue2.Leave, _
                                                                                                                                                        tbo_ComparatorPosThresholdSetValue3.Leave, tbo_ComparatorPosThresholdSetValue4.Leave
        'Only if the form is completely loaded the changes to a textbox are registered and processed
        If bFormCompletelyLoaded Then
            Dim ta As TextBox = CType(sender, TextBox)
            ' Drops the four-character "tbo_" prefix so messages read, for example,
            ' "ComparatorPosThresholdSetValue1".
            Dim sName As String = mod_Functions_StringRight(ta.Name, ta.Name.Length - 4)

            ' The value is checked against 10.0 and cdComparatorXnMinTreshold and written back
            ' formatted as "0.00". Writing Text raises TextChanged again, so the box stays
            ' highlighted.
            ta.Text = mod_Strings_CheckAndFormatValue(ta.Text, 10.0, cdComparatorXnMinTreshold, _
                                          "The " & sName & " value must not", "V", "0.00", "Comparator threshold settings - " & sName, False)
        End If
    End Sub
    Private Sub tbo_ComparatorThresholdSetValue_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ComparatorNegThresholdSetValue1.TextChanged, tbo_ComparatorNegThresholdSetValue2.TextChanged, _
                                                                                                                            tbo_ComparatorNegThresholdSetValue3.TextChanged, tbo_ComparatorNegThresholdSetValue4.TextChanged, _
                                                                                                                            tbo_ComparatorPosThresholdSetValue1.TextChanged, tbo_ComparatorPosThresholdSetValue2.TextChanged, _
                                                                                                                            tbo_ComparatorPosThresholdSetValue3.TextChanged, tbo_ComparatorPosThresholdSetValue4.TextChanged
        'Only if the form is completely loaded the changes to a textbox are registered and processed

        If bFormCompletelyLoaded Then
            Dim ta As TextBox = CType(sender, TextBox)
            ' Marks the box as edited; ComparatorThresholdSetValue_n_Init resets it to white.
            ' Edits made while the form is still loading are not marked.
            ta.BackColor = Color.LightSalmon
        End If
    End Sub
    Private Sub chk_ComparatorEnable_n_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ComparatorEnable1.CheckedChanged, chk_ComparatorEnable2.CheckedChanged, _
                                                                                                       chk_ComparatorEnable3.CheckedChanged, chk_ComparatorEnable4.CheckedChanged
        Dim che As CheckBox = CType(sender, CheckBox)
        Dim sName As String = mod_Functions_StringRight(che.Name, 1)

        ' The highlight waits for a full load, but ComparatorEnableDisable_n runs on every change.
        ' That way the initial Checked states set during load also enable or disable their rows.
        If bFormCompletelyLoaded Then
            che.BackColor = Color.LightSalmon
        End If

        ComparatorEnableDisable_n()
    End Sub
    ''' <summary>
    ''' Each comparator row is enabled only while its enable checkbox is checked.
    ''' </summary>
    Private Sub ComparatorEnableDisable_n()
        Dim k As Integer

        For k = 1 To 4
            ' Controls are looked up by name, with suffix 1 to 4, among the direct children of
            ' tab_DigitalComp. Renaming one or moving it into a container makes the lookup return
            ' Nothing and throws NullReferenceException here.
            CType(tab_DigitalComp.Controls("lbl_Comparator" & k), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorName" & k), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked

            CType(tab_DigitalComp.Controls("tbo_ComparatorPosThresholdSetValue" & k), TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked
            CType(tab_DigitalComp.Controls("tbo_ComparatorNegThresholdSetValue" & k), TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked

            CType(tab_DigitalComp.Controls("lbl_ComparatorPosThresholdSetValueV" & k), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorNegThresholdSetValueV" & k), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked
        Next k
    End Sub
    Private Sub btn_WriteComparatorSettingsIntoModuleRAM_Click()
        WriteFSP065_ComparatorSettingsIntoModuleRAM()
    End Sub
    ''' <summary>
    ''' Sends the enable flags and thresholds of all four comparators in one "WR" request for
    ''' FSP065_CompThrs.
    ''' </summary>
    Private Sub WriteFSP065_ComparatorSettingsIntoModuleRAM()

        ' The payload runs from comparator 4 down to 1. Each comparator is a 2-hex-digit enable
        ' flag followed by its negative and then its positive threshold, so swapping any pair
        ' changes which field the module reads. All eight thresholds pass the same ±11.0 bounds
        ' and factor, so a scale change has to be made in every one of them.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_CompThrs", _
                               mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable4.Checked), 2) & _
                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue4.Text), 4, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue4.Text), 4, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                               mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable3.Checked), 2) & _
                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue3.Text), 4, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue3.Text), 4, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                               mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable2.Checked), 2) & _
                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue2.Text), 4, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue2.Text), 4, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                               mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable1.Checked), 2) & _
                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue1.Text), 4, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue1.Text), 4, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
    ''' <summary>
    ''' Handles a USI data response for this form's module, dispatching on the FSP number. Most
    ''' display updates are skipped while the live-view checkbox for that area is unchecked.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        ' Both the USI number and the module number must match, so responses for any other module
        ' position are ignored.
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

            Select Case e.iFSP
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    If chk_EnvironmentLiveView.Checked Then

                        'Show Module Status:
                        Dim u64 As UInt64 = Convert.ToUInt64(e.sData, 16)

                        ' Bit polarity differs per flag. Bit 22 set means the main PC is off and
                        ' is shown green, and bit 5 set means no interlock is present.
                        If mod_Functions_CheckIfSpecificBitIsSet(u64, 22) Then lbl_MainPC_Status.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen : lbl_MainPC_Status.Text = "Main PC Off" Else lbl_MainPC_Status.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral : lbl_MainPC_Status.Text = "Main PC On or Rst"
                        If mod_Functions_CheckIfSpecificBitIsSet(u64, 21) Then lbl_ZFC_Tripline.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen : lbl_ZFC_Tripline.Text = "ZFC_Tripline OK" Else lbl_ZFC_Tripline.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral : lbl_ZFC_Tripline.Text = "ZFC_Tripline KO"
                        If mod_Functions_CheckIfSpecificBitIsSet(u64, 20) Then lbl_ControllerEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen : lbl_ControllerEnable.Text = "Controller Enabled" Else lbl_ControllerEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral : lbl_ControllerEnable.Text = "Controller Disabled"
                        If mod_Functions_CheckIfSpecificBitIsSet(u64, 10) Then lbl_OutputEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen : lbl_OutputEnable.Text = "OutputEnable High" Else lbl_OutputEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral : lbl_OutputEnable.Text = "OutputEnable Low"
                        If mod_Functions_CheckIfSpecificBitIsSet(u64, 9) Then lbl_ThyristorFiringSignal.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen : lbl_ThyristorFiringSignal.Text = "ThyristorFiringSignal High" Else lbl_ThyristorFiringSignal.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral : lbl_ThyristorFiringSignal.Text = "ThyristorFiringSignal Low"
                        If mod_Functions_CheckIfSpecificBitIsSet(u64, 8) Then lbl_ZFCCmdGenIn_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen : lbl_ZFCCmdGenIn_2.Text = "Cmd Gen Input 2 High" Else lbl_ZFCCmdGenIn_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral : lbl_ZFCCmdGenIn_2.Text = "Cmd Gen Input 2 Low"
                        If mod_Functions_CheckIfSpecificBitIsSet(u64, 7) Then lbl_ZFCCmdGenIn_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen : lbl_ZFCCmdGenIn_1.Text = "Cmd Gen Input 1 High" Else lbl_ZFCCmdGenIn_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral : lbl_ZFCCmdGenIn_1.Text = "Cmd Gen Input 1 Low"
                        If mod_Functions_CheckIfSpecificBitIsSet(u64, 6) Then lbl_USIInHighspeed.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen : lbl_USIInHighspeed.Text = "USI HS" Else lbl_USIInHighspeed.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral : lbl_USIInHighspeed.Text = "USI not HS"
                        If mod_Functions_CheckIfSpecificBitIsSet(u64, 5) Then lbl_Interlocks.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen : lbl_Interlocks.Text = "No Interlock" Else lbl_Interlocks.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral : lbl_Interlocks.Text = "Interlock/s"
                        If mod_Functions_CheckIfSpecificBitIsSet(u64, 1) Then lbl_ParamCheckSum.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen : lbl_ParamCheckSum.Text = "Param ChekSum OK" Else lbl_ParamCheckSum.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral : lbl_ParamCheckSum.Text = "Param ChekSum KO"
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    ' Characters 4 to 11 are taken, skipping the first four, and data shorter than
                    ' 12 characters throws ArgumentOutOfRangeException. The serial number is shown
                    ' regardless of the live-view checkbox.
                    lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)
                ' 5.122274160385132E-09 is 11/2^31. FSP020 and FSP063 both write dMainADCValue and
                ' the same label, so whichever response arrives last is the one shown.
                Case mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                    If chk_EnvironmentLiveView.Checked Then
                        'Show Main ADC Value
                        dMainADCValue = (mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * 5.122274160385132E-09)

                        mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If
                ' Each rail is a signed 16-bit count of 4 hex digits. 0.00030517578125 is
                ' 10/32768, so 0x2000 (8192) reads 2.50 V and "FFFF" reads -1 count rather than
                ' 65535.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    If chk_EnvironmentLiveView.Checked Then
                        'Show Module Analog Power Value PositiveRail
                        dModuleAnalogPowerPos2_75V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125))
                        ' The ±15 V rails are scaled by a further 11.0. A raw 0x1174 (4468) gives
                        ' 1.3635 V, and times 11 that is 15.00 V.
                        dModuleAnalogPowerNeg15_0V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125)) * 11.0
                        dModuleAnalogPowerPos15_0V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125)) * 11.0
                        dModuleAnalogPowerPos5_0V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.00030517578125))

                        dModuleDigitalPowerPos5_0V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125))
                        dModuleDigitalPowerPos3_3V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125))
                        dModuleDigitalPowerPos2_5V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(ciNumberOfModuleInterlocks, 4), 16) * 0.00030517578125))
                        dModuleDigitalPowerPos1_2V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125))

                        lbl_ModuleAnalogPowerPos2_75V_Value.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerNeg15_0V_Value.Text = dModuleAnalogPowerNeg15_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg15_0V, cdMaxModuleAnalogPowerNeg15_0V, cdMinModuleAnalogPowerNeg15_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos15_0V_Value.Text = dModuleAnalogPowerPos15_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos15_0V, cdMaxModuleAnalogPowerPos15_0V, cdMinModuleAnalogPowerPos15_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos5_0V_Value.Text = dModuleAnalogPowerPos5_0V.ToString("0.00") & "V"
                        ' These are literal limits of 4.8 to 5.2 V, which is ±4 % of 5.0 V.
                        lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos5_0V, 5.2, 4.8, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)


                        lbl_ModuleDigitalPowerPos5_0V_Value.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, 5.2, 4.8, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos3_3V_Value.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos2_5V_Value.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos1_2V_Value.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        ' The lower limit is a literal 1.0 V, while the upper limit comes from
                        ' cdMaxModuleDigitalPowerPos1_2V.
                        lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, 1.0, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP051_FieldActValueCompThrs")

                    ' 0.000335693359375 is 11/32768, so full scale is about ±11 V: 0x4000 reads
                    ' 5.50 V and 0xC000 reads -5.50 V. These thresholds are stored even while live
                    ' view is off; only the labels depend on the checkbox.
                    dThresholdAnIntlkNegDirect = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)))
                    dThresholdAnIntlkPosDirect = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)))

                    If chk_EnvironmentLiveView.Checked Then
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdPositive, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdNegative, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP052_FieldActValueCompInputs")
                    If chk_EnvironmentLiveView.Checked Then

                        dInputAnIntlkNegDirect = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)))
                        dInputAnIntlkPosDirect = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)))

                        mod_Functions_FormatAndColorLabel(lbl_ComparatorInputPositive, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorInputNegative, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    If chk_EnvironmentLiveView.Checked Then

                        ' Each temperature is one byte of 2 hex digits, starting after the first
                        ' byte. The range is 0 to 255 °C, so "F6" shows 246, not -10.
                        dEnvironmentTemperatureValue = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(2, 2), 16))))
                        dDigitalRegulatorTemperatureValue = (System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(4, 2), 16)))
                        dAnalogRegulatorTemperatureValue = (System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(6, 2), 16)))

                        lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") & "°C"
                        ' The limits are 10 to 55 °C, passed max before min as in the other
                        ' CheckValueSetColor calls.
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, 55.0, 10.0, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_DigitalRegulatorTemperatureValue.Text = dDigitalRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_DigitalRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDigitalRegulatorTemperatureValue, 55.0, 10.0, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_AnalogRegulatorTemperatureValue.Text = dAnalogRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_AnalogRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dAnalogRegulatorTemperatureValue, 55.0, 10.0, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP063_MainADC_AverageValue")
                    If chk_EnvironmentLiveView.Checked Then
                        'Show Main ADC Value
                        dMainADCValue = (mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * 5.122274160385132E-09)
                        mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP064_GenericADC_Values")
                    If chk_EnvironmentLiveView.Checked Then
                        'Show Value
                        Dim dComparatorFieldActValue As Double = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)))
                        Dim dComparatorILoadValue As Double = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)))
                        Dim dComparatorExtADCVal As Double = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375)))
                        Dim dComparatorUZW As Double = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375)))

                        lbl_FieldAct_Value_ADC_16b.Text = dComparatorFieldActValue.ToString("0.000") & "V"
                        lbl_I_Load_Value_ADC_16b.Text = dComparatorILoadValue.ToString("0.000") & "V"
                        lbl_ExtADCVal_Value_ADC_16b.Text = dComparatorExtADCVal.ToString("0.000") & "V"
                        lbl_U_ZW_Value_ADC_16b.Text = dComparatorUZW.ToString("0.000") & "V"
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP079_PI_Controller_Values")
                    ' This block depends on chk_ControllerLiveView, not the environment checkbox.
                    ' The response holds nine fields of 6 hex digits each, at offsets 0, 6, 12 and
                    ' so on.
                    If chk_ControllerLiveView.Checked Then
                        'Show Adder Values - left bank
                        AdderControl.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                        AdderControl.chk_ExpandControl_DoWork()
                        'Show Adder Values - Mid bank
                        mxc_Adder2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                        mxc_Adder2.chk_ExpandControl_DoWork()
                        'Show Adder Values - right bank
                        mxc_Adder1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                        mxc_Adder1.chk_ExpandControl_DoWork()

                        'Set colors of PI Controller outputs
                        PiControllerControl.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                        PiControllerControl.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(ciNumberOfModuleInterlocks, 6) & "00", 16))
                        PiControllerControl.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))
                        PiControllerControl.chk_ExpandControl_DoWork()

                        DifferenceMultiplierControl.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(36, 6) & "00", 16))
                        DifferenceMultiplierControl.chk_ExpandControl_DoWork()

                        'Set colors of ActualValue
                        mxc_lActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(42, 6) & "00", 16))
                        mxc_lActualValue.chk_ExpandControl_DoWork()

                        'Set colors of SetValue
                        mxc_SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(48, 6) & "00", 16))
                        mxc_SetValue.chk_ExpandControl_DoWork()
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP090_ZFCModuleInterlocks")
                    ' Each word is 6 hex digits (24 bits), which matches k = 0 to 23. Bit k is
                    ' interlock k in both words.
                    Dim u64ModuleInterlocksPending As UInt64 = Convert.ToUInt64(e.sData.Substring(0, 6), 16)
                    Dim u64ModuleInterlocksMemorized As UInt64 = Convert.ToUInt64(e.sData.Substring(6, 6), 16)

                    For k As Integer = 0 To 23
                        ' The memorized flag is passed before the pending flag.
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(k, Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlocksMemorized, k)), _
                                                                         Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlocksPending, k)))
                    Next
                    ' The list is refreshed once, after all 24 entries are written.
                    InterlocklistControl.RefreshInterlockList()
            End Select
        End If
    End Sub
#End Region 'Module Methodes

End Class
End Namespace
