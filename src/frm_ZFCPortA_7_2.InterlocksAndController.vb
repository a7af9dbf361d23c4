' Lets the user edit comparator, interlock, set-value, high-speed multiplexer and DAC settings,
' queue them for the module, and show live readings the module sends back. Edits are checked by
' Leave handlers, which rewrite the text as formatted values. The write buttons read that text,
' convert it to hex fields and pass the result to mod_Events_WriteIntoUSBSendBuffer, using the USI
' and module numbers from strctModulePosition. Responses reach EvaluateResponseOfReadFSPxx_Event,
' which keeps only those for the same position and decodes their hex payload into labels and
' controls. bFormCompletelyLoaded keeps handlers quiet while the form loads. InterlocklistControl
' works as a cursor: callers set piInterlockBitIndex, call ReadInterlockDataFromInterlockList,
' then read its properties, so every reader depends on the entries that InitInterlockListControl
' adds.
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
        ' Puts every TextBox on tab_DigitalComp back to white with a zero value, and every
        ' CheckBox back to white. Setting Text raises TextChanged, and
        ' tbo_ComparatorThresholdSetValue_n_TextChanged paints the box LightSalmon once
        ' bFormCompletelyLoaded is True. The white therefore only stays if this runs before that
        ' flag is set. The "0.00" text follows the current culture's decimal separator.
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
    ''' <summary>
    ''' One Leave handler serves all eight threshold boxes, four negative and four positive. Each
    ''' box is checked when it loses focus, not on every keystroke.
    ''' </summary>
    Private Sub tbo_ComparatorThresholdSetValue_n_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ComparatorNegThresholdSetValue1.Leave, tbo_ComparatorNegThresholdSetValue2.Leave, _
                                                                                                                                                        tbo_ComparatorNegThresholdSetValue3.Leave, tbo_ComparatorNegThresholdSetValue4.Leave, _
                                                                                                                                                        tbo_ComparatorPosThresholdSetValue1.Leave, tbo_ComparatorPosThresholdSetValue2.Leave, _
                                                                                                                                                        tbo_ComparatorPosThresholdSetValue3.Leave, tbo_ComparatorPosThresholdSetValue4.Leave
        'Only if the form is completely loaded the changes to a textbox are registered and processed
        If bFormCompletelyLoaded Then
            Dim ta As TextBox = CType(sender, TextBox)
            ' Keeps the rightmost Length - 4 characters of the control name for use in messages.
            ' For example, "tbo_ComparatorPosThresholdSetValue2" becomes
            ' "ComparatorPosThresholdSetValue2".
            Dim sName As String = mod_Functions_StringRight(ta.Name, ta.Name.Length - 4)

            ' The upper limit is 10.0 and the lower limit is cdComparatorXnMinTreshold, with unit
            ' "V" and format "0.00". The returned string replaces the box text, so
            ' WriteFSP065_ComparatorSettingsIntoModuleRAM later converts the checked, formatted
            ' value rather than the raw typing.
            ta.Text = mod_Strings_CheckAndFormatValue(ta.Text, 10.0, cdComparatorXnMinTreshold, _
                                          "The " & sName & " value must not", "V", "0.00", "Comparator threshold settings - " & sName, False)
        End If
    End Sub
    ''' <summary>
    ''' Marks an edited threshold box LightSalmon. Within this file, only
    ''' ComparatorThresholdSetValue_n_Init turns these boxes white again, so the colour stays after
    ''' the settings are written.
    ''' </summary>
    Private Sub tbo_ComparatorThresholdSetValue_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ComparatorNegThresholdSetValue1.TextChanged, tbo_ComparatorNegThresholdSetValue2.TextChanged, _
                                                                                                                            tbo_ComparatorNegThresholdSetValue3.TextChanged, tbo_ComparatorNegThresholdSetValue4.TextChanged, _
                                                                                                                            tbo_ComparatorPosThresholdSetValue1.TextChanged, tbo_ComparatorPosThresholdSetValue2.TextChanged, _
                                                                                                                            tbo_ComparatorPosThresholdSetValue3.TextChanged, tbo_ComparatorPosThresholdSetValue4.TextChanged
        'Only if the form is completely loaded the changes to a textbox are registered and processed

        If bFormCompletelyLoaded Then
            Dim ta As TextBox = CType(sender, TextBox)
            ta.BackColor = Color.LightSalmon
        End If
    End Sub
    Private Sub chk_ComparatorEnable_n_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ComparatorEnable1.CheckedChanged, chk_ComparatorEnable2.CheckedChanged, _
                                                                                                       chk_ComparatorEnable3.CheckedChanged, chk_ComparatorEnable4.CheckedChanged
        ' The direct CType assumes this handler is wired only to CheckBoxes. Any other sender
        ' would throw InvalidCastException.
        Dim che As CheckBox = CType(sender, CheckBox)
        Dim sName As String = mod_Functions_StringRight(che.Name, 1)

        ' Only the colouring waits for the form to finish loading. ComparatorEnableDisable_n runs
        ' on every change, so the row's enabled state follows the checkbox during loading too.
        If bFormCompletelyLoaded Then
            che.BackColor = Color.LightSalmon
        End If

        ComparatorEnableDisable_n()
    End Sub
    ''' <summary>
    ''' For comparators 1 to 4, enables or disables the row's labels and both threshold boxes to
    ''' match chk_ComparatorEnable&lt;k&gt;. A disabled comparator's thresholds cannot be edited but
    ''' are still read and sent by WriteFSP065_ComparatorSettingsIntoModuleRAM.
    ''' </summary>
    Private Sub ComparatorEnableDisable_n()
        Dim k As Integer

        For k = 1 To 4
            ' Controls("name") looks only at direct children of tab_DigitalComp and returns
            ' Nothing when no such child exists. A renamed control, or one moved into a container
            ' on the tab, makes the following .Enabled access throw NullReferenceException.
            CType(tab_DigitalComp.Controls("lbl_Comparator" & k), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorName" & k), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked

            CType(tab_DigitalComp.Controls("tbo_ComparatorPosThresholdSetValue" & k), TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked
            CType(tab_DigitalComp.Controls("tbo_ComparatorNegThresholdSetValue" & k), TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked

            CType(tab_DigitalComp.Controls("lbl_ComparatorPosThresholdSetValueV" & k), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorNegThresholdSetValueV" & k), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & k), CheckBox).Checked
        Next k
    End Sub
    ''' <summary>
    ''' Unlike btn_WriteSetValueA_Click, this does not rerun the Leave check before sending. The
    ''' thresholds go out exactly as the text boxes hold them.
    ''' </summary>
    Private Sub btn_WriteComparatorSettingsIntoModuleRAM_Click() Handles btn_WriteComparatorSettingsIntoModuleRAM.Click
        WriteFSP065_ComparatorSettingsIntoModuleRAM()
    End Sub
    Private Sub WriteFSP065_ComparatorSettingsIntoModuleRAM()

        ' The payload lists comparator 4 first and comparator 1 last. Each comparator contributes
        ' a 2-digit enable field from its checkbox, then its negative threshold, then its positive
        ' threshold. Each threshold is converted with the limits 11.0 and -11.0 and the same scale
        ' constant, so the order of the concatenation defines the layout the module receives.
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
    ''' Handles data read back from modules. Only responses whose USI number and module number match
    ''' strctModulePosition are decoded, so other modules on the bus leave this form unchanged. Most
    ''' display branches do nothing while chk_EnvironmentLiveView is unchecked.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

            ' The Case expressions are evaluated in order until one matches, so every response
            ' converts opcode names until it reaches its own case. An opcode not listed falls out
            ' of the Select with no effect.
            Select Case e.iFSP
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    If chk_EnvironmentLiveView.Checked Then

                        'Show Module Status:
                        Dim u64 As UInt64 = Convert.ToUInt64(e.sData, 16)

                        ' Each listed status bit sets one label: green with the first text when
                        ' the bit is set, coral with the second when clear. Bit 22 set shows "Main
                        ' PC Off" in green. Convert.ToUInt64 above throws on non-hex data or on
                        ' more than 16 hex digits.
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
                ' FSP004 is matched and deliberately consumed with no display. The interlock
                ' display is driven by FSP090 below.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    ' The serial number is characters 4 to 11 of the payload, so the data must
                    ' hold at least 12 characters or Substring throws. This branch is not gated by
                    ' live view.
                    lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)
                ' FSP020 and FSP063 both write dMainADCValue and the same label,
                ' lbl_FieldActualValueADC_18b. Whichever of the two arrives last is what the user
                ' sees.
                Case mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                    If chk_EnvironmentLiveView.Checked Then
                        'Show Main ADC Value
                        dMainADCValue = (mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * 5.122274160385132E-09)

                        mod_Functions_FormatAndColorLabel(lbl_FieldActualValueADC_18b, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    If chk_EnvironmentLiveView.Checked Then
                        'Show Module Analog Power Value PositiveRail
                        dModuleAnalogPowerPos2_75V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125))
                        ' Each field is four hex digits, parsed as a signed 16-bit value, so
                        ' negative readings decode correctly. For example, "1174" is 4468, and
                        ' 4468 × 0.00030517578125 = 1.3635; the ±15 V rails are then multiplied by
                        ' 11, giving 14.9988, shown as "15.00V". "EE8C" parses as -4468, which
                        ' gives -15.00V.
                        dModuleAnalogPowerNeg15_0V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125)) * 11.0
                        dModuleAnalogPowerPos15_0V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125)) * 11.0
                        dModuleAnalogPowerPos5_0V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.00030517578125))

                        ' The eight fields sit at offsets 0, 4, … 28, so the payload needs at
                        ' least 32 characters. The digital rails use the same factor but no ×11.
                        dModuleDigitalPowerPos5_0V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125))
                        dModuleDigitalPowerPos3_3V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125))
                        dModuleDigitalPowerPos2_5V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125))
                        dModuleDigitalPowerPos1_2V = System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125))

                        lbl_ModuleAnalogPowerPos2_75V_Value.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
                        ' Each rail label turns coral or green depending on how its value compares
                        ' with that rail's cdMax…/cdMin… constants. The text is set first, so the
                        ' label shows the reading whatever the colour.
                        lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerNeg15_0V_Value.Text = dModuleAnalogPowerNeg15_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg15_0V, cdMaxModuleAnalogPowerNeg15_0V, cdMinModuleAnalogPowerNeg15_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos15_0V_Value.Text = dModuleAnalogPowerPos15_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos15_0V, cdMaxModuleAnalogPowerPos15_0V, cdMinModuleAnalogPowerPos15_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleAnalogPowerPos5_0V_Value.Text = dModuleAnalogPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos5_0V, cdMaxModuleAnalogPowerPos5_0V, cdMinModuleAnalogPowerPos5_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)


                        lbl_ModuleDigitalPowerPos5_0V_Value.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos3_3V_Value.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos2_5V_Value.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_ModuleDigitalPowerPos1_2V_Value.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") & "V"
                        lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP051_FieldActValueCompThrs")

                    ' The thresholds are stored even with live view off, so these fields always
                    ' hold the last reading; only the labels wait for the checkbox. For example,
                    ' "4000" is 16384 × 0.000335693359375 = 5.50 V, and "C000" gives -5.50 V.
                    dThresholdAnIntlkNegDirect = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)))
                    dThresholdAnIntlkPosDirect = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)))

                    If chk_EnvironmentLiveView.Checked Then
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdPositive, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdNegative, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP052_FieldActValueCompInputs")
                    If chk_EnvironmentLiveView.Checked Then

                        ' Unlike the thresholds above, the comparator inputs are parsed only while
                        ' live view is on, so dInputAnIntlkNegDirect and dInputAnIntlkPosDirect
                        ' keep stale values while it is off.
                        dInputAnIntlkNegDirect = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)))
                        dInputAnIntlkPosDirect = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)))

                        mod_Functions_FormatAndColorLabel(lbl_ComparatorInputPositive, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorInputNegative, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    If chk_EnvironmentLiveView.Checked Then

                        ' The temperatures are two-digit hex fields at offsets 2, 4 and 6;
                        ' characters 0 to 1 are not used here. A two-digit field can only be 0 to
                        ' 255, so no negative value appears. For example, "1E" becomes 30 and is
                        ' shown as "30°C".
                        dEnvironmentTemperatureValue = (System.Convert.ToDouble((System.Convert.ToInt16(e.sData.Substring(2, 2), 16))))
                        dDigitalRegulatorTemperatureValue = (System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(4, 2), 16)))
                        dAnalogRegulatorTemperatureValue = (System.Convert.ToDouble(System.Convert.ToInt16(e.sData.Substring(6, 2), 16)))

                        lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") & "°C"
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvironmentTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_DigitalRegulatorTemperatureValue.Text = dDigitalRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_DigitalRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDigitalRegulatorTemperatureValue, cdMaxDigitalRegulatorTemperatureValue, cdMinDigitalRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_AnalogRegulatorTemperatureValue.Text = dAnalogRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_AnalogRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dAnalogRegulatorTemperatureValue, cdMaxAnalogRegulatorTemperatureValue, cdMinAnalogRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                    End If
                ' Same decoding and label as the FSP020 branch above.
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
                    ' This branch is gated by chk_ControllerLiveView, not by the environment
                    ' checkbox.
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
                        PiControllerControl.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))
                        PiControllerControl.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))
                        PiControllerControl.chk_ExpandControl_DoWork()

                        ' Offsets 36, 42 and 48 feed the difference multiplier, the actual-value
                        ' multiplexer and the set-value multiplexer. Each value is set before that
                        ' control's chk_ExpandControl_DoWork, the same pairing
                        ' chk_ControllerLiveView_CheckedChanged uses.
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
                    ' The first six hex digits are the pending bits and the next six the memorized
                    ' bits, giving 24 bits each. For example, pending "000010" sets only bit 4,
                    ' "Ext ActVal Comp Out".
                    Dim u64ModuleInterlocksPending As UInt64 = Convert.ToUInt64(e.sData.Substring(0, 6), 16)
                    Dim u64ModuleInterlocksMemorized As UInt64 = Convert.ToUInt64(e.sData.Substring(6, 6), 16)

                    ' Bit k of both words goes to interlock k. Note the argument order: the
                    ' memorized state is passed before the pending state. If
                    ' ciNumberOfModuleInterlocks were above 24, the higher bits would always read
                    ' clear, because the payload carries only 24.
                    For k As Integer = 0 To ciNumberOfModuleInterlocks - 1
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(k, Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlocksMemorized, k)), _
                                                                         Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlocksPending, k)))
                    Next
                    ' The list is refreshed once after all bits are written, not once per
                    ' interlock.
                    InterlocklistControl.RefreshInterlockList()
            End Select
        End If
    End Sub
#End Region 'Module Methodes

#Region "Interlock list and write USB parameters into the module RAM"
    ''' <summary>
    ''' Interlock types of the entries below, with the numbers the 7.1 and 7.4 forms give the same
    ''' blocks: unused bits 0, PIC selection bits 2, hard cold-switch bits 7.
    ''' </summary>
    Private Enum Interlock_Type
        Unused_Interlock_Type = 0
        Bit_PIC_Waehlstelle_Interlock_Type = 2
        Hard_Kaltschaltung_Interlock_Type = 7
    End Enum

    ''' <summary>
    ''' Fills InterlocklistControl with one entry per interlock bit, which every later
    ''' ReadInterlockDataFromInterlockList depends on. Each entry is described by setting the
    ''' control's properties and then calling AddNewInterlockToAllLists. No index is passed, so the
    ''' blocks below run in ascending bit order 0 to 23.
    ''' </summary>
    Private Sub InitInterlockListControl()

        'This interlocklist contains all interlocks supported by Modul 070
        'Version 3 (22.10.2016):
        '------------------------------------------------------------------
        'BIT20: Extended actual value comparator fiels actval. Low active"
        'BIT 21: Extended actual value comparator fiels actval. Low active"

        'The TFT name is in most cases the same as the interlock name
        'See in the following lines if this is the case.
        Dim i As Integer

        ' The new interlock model is checked and its checkbox hidden.
        ' WriteFSP011_InterlockMasksConfiguration therefore sends the three-mask payload unless
        ' something else clears pbchk_NewInterlockModel_Checked.
        With InterlocklistControl
            .pbcbo_PSSInterlockBit_Visible = False
            .pbcbo_ExternalControllerLockInterlockBit_Visible = False
            .pbcbo_ModuleControllerLockInterlockBit_Visible = False
            .pbcbo_MainContactorInterlockBit_Visible = False
            .pbThisModuleHasDigitalFilters = True
            .piMaxNumberOfTripLines = 1
            .pbchk_NewInterlockModel_Visible = False
            .pbchk_NewInterlockModel_Checked = True
        End With

        ' Assigning indexes up to 23 requires ciNumberOfModuleInterlocks to be at least 24;
        ' otherwise an IndexOutOfRangeException is raised here.
        Dim asInterlockNames(ciNumberOfModuleInterlocks - 1) As String

        '***************************************************************************************************
        '*******************Bitweise Deklaration der einzelnen Verriegelungen*******************************
        '***************************************************************************************************

        '0-3=unused
        For i = 0 To 3
            ' These "Unused Bit" entries are never read: the unused blocks below build their own
            ' names, such as "Unused Bit02".
            asInterlockNames(i) = "Unused Bit"
        Next
        '4=Ext ActVal Comp Out (Warnung)
        asInterlockNames(4) = "Ext ActVal Comp Out"
        '5="Freischaltung (dig. Eingang)
        asInterlockNames(5) = "Freischaltung"
        '6 Fehler extern (dig. Eingang)
        asInterlockNames(6) = "Fehler extern"
        '7="Optischer Eingang (dig. Eingang)
        asInterlockNames(7) = "Optischer Eingang"
        '8-11=Unused
        For i = 8 To 11
            asInterlockNames(i) = "Unused Bit"
        Next
        '12=Freischaltung (dig. Tripline Hauptstromkreis)
        asInterlockNames(12) = "Main PC Tripline in"
        '13=Fehler H-Bruecke
        asInterlockNames(13) = "Fehler H-Bruecke"
        '14=Fehler Hallsonde (dig. Eingang)
        asInterlockNames(14) = "Fehler Hallsonde"
        '15=Fehler Abschaltung (dig. Eingang)
        asInterlockNames(15) = "Fehler Abschaltung"
        '16=VC 1: U_ZW >= Threshold (Bei Schutzpflichtigkeit abschalten)
        asInterlockNames(16) = "U_ZW_ExeedsThrs_n"
        '17=VC 2: InADC_Val >= Threshold (Bei Schutzpflichtigkeit abschalten)
        asInterlockNames(17) = "InADC_Val_ExeedsThrs_n"
        '18=VC 3: I_Load >= %ImaxTastverhaeltnis (Warnung)
        asInterlockNames(18) = "I_Load_ExeedsThrs_n"
        '19=VC 4: ActValue > ActValueThreshold / SetValueThreshold_neu (Warnung)
        asInterlockNames(19) = "ZF_ActVal_ExeedsThrs_n"
        '22.10.2016:
        '20=Digital input "Field actual value positive threshold exceeded, low active
        asInterlockNames(20) = "FieldActValueExeedsPosThr_n"
        '21=Digital input "Field actual value negative threshold exceeded, low active
        asInterlockNames(21) = "FieldActValueExeedsNegThr_n"
        '22-23=Unused
        '22 & 23 were "Extended actual value comparator fiels actval. Low active" in card version 2 (04.07.16)
        asInterlockNames(22) = "Unused Bit"
        asInterlockNames(23) = "Unused Bit"
        '***************************************************************************************************
        '*********************** KEIN Ende der Deklaration*************************************************************
        '***************************************************************************************************

        With InterlocklistControl

            '------------------------
            '-- Bit range 0 - 3 -- reserved
            '-------------------------
            For i = 0 To 3 'keine.Wenn etwas angeschlossen wird zu number of pending changes hinzufügen
                ' Each property is set before AddNewInterlockToAllLists, because the control keeps
                ' whatever was last assigned. Unused bits get no tripline connection and no
                ' capture. This leaves their bits set in both inverted capture masks of FSP011.
                .piInterlockType = Interlock_Type.Unused_Interlock_Type
                .psInterlockName = "Unused Bit" & i.ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = False
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0 'BIT4 only
                .plInterlockComparatorFilterModuleID = 0 'BIT4 only
                .pbInterlockToTriplineConnectionIsEditable = False 'FuseCheckModule interlock: Fix connection to tripline!
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False
                .pbInterlockSupportsConditonalEnable = False
                .pbInterlockConditionallyEnabled = False
                ' Bits 0 to 3 are marked as supporting the digital filter, unlike the unused bits
                ' 8 to 11 and 22 to 23, which set this to False.
                .pbInterlockSupportsDigitalFilter = True
                .AddNewInterlockToAllLists()
            Next i

            '------------------------
            '-- 09.12.2016  --
            '-- Warnung 1 - 4 - Bit4...7 --
            '-------------------------
            For i = 4 To 7 '
                ' Bits 4 to 7 take their names from asInterlockNames. They are in use, fixed to
                ' tripline 1 but shown as editable, capture both pending and memorized states, and
                ' allow conditional enable, which starts off.
                .piInterlockType = Interlock_Type.Bit_PIC_Waehlstelle_Interlock_Type
                .psInterlockName = asInterlockNames(i)
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0 'BIT4 only
                .plInterlockComparatorFilterModuleID = 0 'BIT4 only
                .pbInterlockToTriplineConnectionIsEditable = True '09.12.2016 das connection soll angezigt werden!
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                ' Only tripline 1 is connected, and no tripline is marked connectable.
                .pbInterlockConnectedToTripline1 = True
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = True
                .pbCaptureMemorizedInterlock = True
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = True
                .AddNewInterlockToAllLists()
            Next i
            '------------------------
            '-- 09.12.2016 --
            '-- nicht vorhandene Bitspeicherstellen setzen, um Übersichtlichkeit zu wahren --
            '-------------------------
            For i = 8 To 11 'kein PIC_register
                ' Bits 8 to 11 are placeholders so that entries 12 onward land on their own bit
                ' numbers.
                .piInterlockType = Interlock_Type.Unused_Interlock_Type
                .psInterlockName = "Unused Bit" & i.ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = False
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0 'BIT4 only
                .plInterlockComparatorFilterModuleID = 0 'BIT4 only
                .pbInterlockToTriplineConnectionIsEditable = False 'Fix connection to tripline!
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False
                .pbInterlockSupportsConditonalEnable = False
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = False
                .AddNewInterlockToAllLists()
            Next
            '------------------------
            '-- Ab hier nur der PIC aber kein DSP Bit! --
            '-------------------------
            For i = 12 To 19
                ' Bits 12 to 19 use type 7 but otherwise carry the same flags as bits 4 to 7. Bits
                ' 16 to 19 are the entries InterlocklistUpdate shows as comparator names 1 to 4.
                .piInterlockType = Interlock_Type.Hard_Kaltschaltung_Interlock_Type
                .psInterlockName = asInterlockNames(i)
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0 'BIT4 only
                .plInterlockComparatorFilterModuleID = 0 'BIT4 only
                .pbInterlockToTriplineConnectionIsEditable = True '09.12.2016 das connection soll angezigt werden!
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = True
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = True
                .pbCaptureMemorizedInterlock = True
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = True
                .AddNewInterlockToAllLists()
            Next i
            '------------------------
            '-- Bit 20 add comparator TFT Verriegelung--
            '-- Bit 21 add comparator TFT Verriegelung 2--
            '-------------------------
            .piInterlockType = Interlock_Type.Bit_PIC_Waehlstelle_Interlock_Type
            ' Bit 20 is written out by hand rather than in a loop, because it is the only entry
            ' with a positive comparator direction and a +11 threshold.
            .psInterlockName = asInterlockNames(20)
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            ' Properties stay on the control between AddNewInterlockToAllLists calls.
            ' pbInterlockComparatorValuePositive is set only for bits 20 and 21, and no later
            ' block resets it, so bits 22 and 23 are added with bit 21's False.
            .pbInterlockComparatorValuePositive = True
            ' The threshold is 11 here and -11 for bit 21 below, so the two entries cover both
            ' signs of the field actual value.
            .pdInterlockComparatorThresholdSetValue = 11 'BIT4 only
            .plInterlockComparatorFilterModuleID = 0 'BIT4 only
            .pbInterlockToTriplineConnectionIsEditable = True '09.12.2016 das connection soll angezigt werden!
            .pbInterlockIsConnectableToTripline1 = False
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = True
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True
            .pbInterlockSupportsConditonalEnable = True
            .pbInterlockConditionallyEnabled = False
            .pbInterlockSupportsDigitalFilter = True
            .AddNewInterlockToAllLists()

            ' Bit 21 sets the direction back to False and uses the -11 threshold.
            .piInterlockType = Interlock_Type.Bit_PIC_Waehlstelle_Interlock_Type
            .psInterlockName = asInterlockNames(21)
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pbInterlockComparatorValuePositive = False
            .pdInterlockComparatorThresholdSetValue = -11 'Changed from 11 to -11 18.10.2016
            .plInterlockComparatorFilterModuleID = 0 'BIT4 only
            .pbInterlockToTriplineConnectionIsEditable = True
            .pbInterlockIsConnectableToTripline1 = False
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = True
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True
            .pbInterlockSupportsConditonalEnable = True
            .pbInterlockConditionallyEnabled = False
            .pbInterlockSupportsDigitalFilter = True
            .AddNewInterlockToAllLists()

            '------------------------
            '-- 09.12.2016 --
            '-- nicht vorhandene Bit 22...23 rest Comparator setzen, um Übersichtlichkeit zu wahren --
            '-------------------------
            For i = 22 To 23
                ' Bits 22 and 23 close the list, making 24 entries in total. They reset the
                ' threshold to 0, but not the comparator direction.
                .piInterlockType = Interlock_Type.Unused_Interlock_Type
                .psInterlockName = "Unused Bit" & i.ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = False
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0 'BIT4 only
                .plInterlockComparatorFilterModuleID = 0 'BIT4 only
                .pbInterlockToTriplineConnectionIsEditable = False 'Fix connection to tripline!
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False
                .pbInterlockSupportsConditonalEnable = False
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = False
                .AddNewInterlockToAllLists()
            Next i

        End With

    End Sub

    ''' <summary>
    ''' Runs whenever InterlocklistControl raises UpdateInterlockList. It copies the display names
    ''' of bits 16 to 19 into the four comparator name labels, so renaming those interlocks renames
    ''' the comparators.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        With InterlocklistControl
            .piInterlockBitIndex = 16
            ' piInterlockBitIndex must be set before each read, because the read loads that
            ' entry's data into the control's properties. After this method the cursor stays on
            ' bit 19, with that entry's data loaded.
            .ReadInterlockDataFromInterlockList(-1)
            Me.lbl_ComparatorName1.Text = .psInterlockTFTDisplayedName

            .piInterlockBitIndex = 17
            .ReadInterlockDataFromInterlockList(-1)
            Me.lbl_ComparatorName2.Text = .psInterlockTFTDisplayedName

            .piInterlockBitIndex = 18
            .ReadInterlockDataFromInterlockList(-1)
            Me.lbl_ComparatorName3.Text = .psInterlockTFTDisplayedName

            .piInterlockBitIndex = 19
            .ReadInterlockDataFromInterlockList(-1)
            Me.lbl_ComparatorName4.Text = .psInterlockTFTDisplayedName
        End With
    End Sub

    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        ' Both writes only queue into the USB send buffer: masks first, then filter settings, as in 7.3.
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP094_DigitalFilterSettings()
    End Sub

    ''' <summary>
    '''OPCODE = FSP011_ModuleInterlocksMask_n
    ''' </summary>
    Friend Sub WriteFSP011_InterlockMasksConfiguration()
        ' Builds three bit masks by reading back each entry, from bit 0 to
        ' ciNumberOfModuleInterlocks - 1. Each entry adds its bit value to a mask.
        Dim lCaptureInNotPendingInterlocks As Long = 0
        Dim lCaptureInNotMemorizedInterlocks As Long = 0
        Dim lConditionalEnabledInterlocks As Long = 0

        With InterlocklistControl
            For i = 0 To ciNumberOfModuleInterlocks - 1
                .piInterlockBitIndex = i
                .ReadInterlockDataFromInterlockList(-1)
                ' Both capture masks are inverted: a bit is added when capture is off. With the
                ' entries as InitInterlockListControl creates them, only the unused bits 0 to 3, 8
                ' to 11, 22 and 23 appear in these masks, and the conditional mask stays empty.
                lCaptureInNotPendingInterlocks += mod_Functions_GenerateBitValue(i, Not (.pbCapturePendingInterlock))
                lCaptureInNotMemorizedInterlocks += mod_Functions_GenerateBitValue(i, Not (.pbCaptureMemorizedInterlock))
                lConditionalEnabledInterlocks += mod_Functions_GenerateBitValue(i, .pbInterlockConditionallyEnabled)
            Next
        End With

        ' The new model sends three 6-digit masks — conditional enable, not-memorized, not-pending
        ' — while the old model sends only the last two. The module sees a payload of different
        ' length depending on this checkbox.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lConditionalEnabledInterlocks, 6) & mod_Convert_LongToHexString(lCaptureInNotMemorizedInterlocks, 6) & mod_Convert_LongToHexString(lCaptureInNotPendingInterlocks, 6))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lCaptureInNotMemorizedInterlocks, 6) & mod_Convert_LongToHexString(lCaptureInNotPendingInterlocks, 6))
        End If

    End Sub

    ''' <summary>
    ''' Builds the digital filter disable mask from each entry's pbInterlockDigitalFilterIsEnabled
    ''' flag, and a delay value from the combo box. It queues both under the FSP092_InputFilterDelay
    ''' opcode.
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        Dim lDigitalFilter_Disable_mask As Long = 0
        Dim lDigitalFilter_Delay_mask As Long = 0

        For i As Integer = 0 To ciNumberOfModuleInterlocks - 1
            With InterlocklistControl
                .piInterlockBitIndex = i
                .ReadInterlockDataFromInterlockList(-1)
                ' The mask is inverted: bit i is added when the filter of interlock i is not
                ' enabled.
                lDigitalFilter_Disable_mask = lDigitalFilter_Disable_mask + mod_Functions_GenerateBitValue(i, Not .pbInterlockDigitalFilterIsEnabled)
            End With
        Next

        'Delay
        Select Case cbo_DigFilterDelay.SelectedIndex
            Case 0
                lDigitalFilter_Delay_mask = 0
            Case Else
                ' Selected index n gives 10^(n-1): index 1 → 1, 2 → 10, 3 → 100. With no
                ' selection, the index is -1, which falls to Case Else, gives 0.01 and rounds
                ' through CLng to 0.
                lDigitalFilter_Delay_mask = CLng(10 ^ (cbo_DigFilterDelay.SelectedIndex - 1))
        End Select
        ' The payload is the 6-digit disable mask followed by the 4-digit delay.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_InputFilterDelay", mod_Convert_LongToHexString(lDigitalFilter_Disable_mask, 6) & mod_Convert_LongToHexString(lDigitalFilter_Delay_mask, 4))
    End Sub

    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        ' Reruns the Leave check first, so the value sent is range-checked and formatted even if
        ' the box never lost focus. The check is skipped while bFormCompletelyLoaded is False.
        tbo_SetValueX_Leave(Me.tbo_SetValueA, Nothing)
        ' The set value goes out as a 6-digit field with limits 11 and -11.
        ' btn_WriteSetValueB_Click does the same for B under FSP031.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        tbo_SetValueX_Leave(Me.tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Sets up names, tooltips and expand buttons of the controller diagram controls. It ends by
    ''' putting live view into the off state.
    ''' </summary>
    Private Sub InitAllControls()
        With mxc_SetValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "SetValue Contr.1"
            .psToolTip = "This multiplexer selects one input as SetValue C1"
            ToolTip_ZFC.SetToolTip(mxc_SetValue, "This multiplexer selects one input as SetValue C1")
        End With

        With mxc_lActualValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "ActValue Contr.1"
            .psToolTip = "This multiplexer selects one input as ActValue C1"
            ToolTip_ZFC.SetToolTip(mxc_lActualValue, "This multiplexer selects one input as ActValue C1")
        End With

        With PiControllerControl
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
            .psControlName = "PI Controller 1"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        With mxc_Adder1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder Input 1"
            .psToolTip = "PI controller output signal used as first adder input"
            ToolTip_ZFC.SetToolTip(mxc_Adder1, "This multiplexer selects the first adder input")
        End With

        With mxc_Adder2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder Input 1"
            .psToolTip = "PI controller output signal used as first adder input"
            ToolTip_ZFC.SetToolTip(mxc_Adder2, "This multiplexer selects the first adder input")
        End With

        With AdderControl
            .pbLiveViewEnabled = True
        End With

        ZfC_PWM_Control.pbchk_ExpandControl = False
        ZfcCmdGenControl.pbchk_ExpandControl = False

        ' Checking and then unchecking the box makes CheckedChanged run at least once, ending with
        ' the False branch. The controls therefore start with live view disabled and the button
        ' coloured coral, whatever the designer state was.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False

    End Sub

    ''' <summary>
    ''' Method used after pressing the button.
    ''' This should mainly be used to SHOW hidden contentds, enable editing, and renaming it's text to a smethind like hide, disable editing.
    ''' </summary>
    ''' <remarks>All other state changes that differs from the state according to the module logic needs to be corrected in here!</remarks>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        ' Switches pbLiveViewEnabled on six diagram controls and then lets each one redo its
        ' display. AdderControl is not in this set; InitAllControls leaves it enabled, and the
        ' FSP079 branch keeps updating it.
        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"

            mxc_SetValue.pbLiveViewEnabled = True
            mxc_lActualValue.pbLiveViewEnabled = True
            mxc_Adder1.pbLiveViewEnabled = True
            mxc_Adder2.pbLiveViewEnabled = True
            DifferenceMultiplierControl.pbLiveViewEnabled = True
            PiControllerControl.pbLiveViewEnabled = True

        Else
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"

            mxc_SetValue.pbLiveViewEnabled = False
            mxc_lActualValue.pbLiveViewEnabled = False
            mxc_Adder1.pbLiveViewEnabled = False
            mxc_Adder2.pbLiveViewEnabled = False
            DifferenceMultiplierControl.pbLiveViewEnabled = False
            PiControllerControl.pbLiveViewEnabled = False

        End If
        ' chk_ExpandControl_DoWork is called after the flag change on every one of the six
        ' controls, so each redraws with the new live-view state.
        mxc_SetValue.chk_ExpandControl_DoWork()
        mxc_lActualValue.chk_ExpandControl_DoWork()
        mxc_Adder1.chk_ExpandControl_DoWork()
        mxc_Adder2.chk_ExpandControl_DoWork()

        DifferenceMultiplierControl.chk_ExpandControl_DoWork()
        PiControllerControl.chk_ExpandControl_DoWork()

    End Sub

    ''' <summary>
    ''' Shared by set values A and B. It does nothing until the form is loaded, which also makes the
    ''' button handlers send the unchecked text during loading.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        If Not bFormCompletelyLoaded Then Exit Sub

        Dim tbo As TextBox = CType(sender, TextBox)

        ' The set value is limited to -11 … 11 V and formatted "0.00". The text box name serves as
        ' the message title.
        tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 11, -11, "The set value must not", "V", "0.00", tbo.Name, False)
    End Sub

    Private Sub btn_WriteConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoModuleRAM.Click
        SendModuleParameters(False)
    End Sub

    Private Sub WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
        ' FSP070 carries the downward back-channel selection before the upward one. FSP071 carries
        ' input B before input A. Swapping the concatenation order swaps the channels in the
        ' module.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_HS_BackCH_MuxSel", MuxControl_SendingHS_USI1_Dw.f_sMuxSelectedIndexAsHexValue & MuxControl_SendingHS_USI1_Up.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_HS_IncomCH_MuxSel", MuxControl_HighspeedInput_B.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedInput_A.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' BuTTon usef to send the parameters of tis form into the module RAM
    ''' </summary>
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
    End Sub

    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click
        ' Passes this form's Name so the setup form knows which module form asked for the dummy
        ' connection.
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    ''' <summary>
    ''' Only number content is allowed to be written into this field
    ''' </summary>
    Private Sub tbo_DAC_Gain_x_TextBoxLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DAC_Gain_4.Leave, tbo_DAC_Gain_3.Leave, tbo_DAC_Gain_1.Leave, tbo_DAC_Gain_2.Leave
        Dim tboCurrentTextbox As TextBox = CType(sender, TextBox)
        ' Strips the four-character prefix for use in messages. For example, "tbo_DAC_Gain_3"
        ' becomes "DAC_Gain_3".
        Dim sTextBoxNameCommonPart As String = mod_Functions.mod_Functions_StringRight(tboCurrentTextbox.Name, tboCurrentTextbox.Name.Length - 4)

        ' The gain must lie between 0 and cdMaxDACGainValue, with no unit and no number format.
        tboCurrentTextbox.Text = mod_Strings_CheckAndFormatValue(tboCurrentTextbox.Text, cdMaxDACGainValue, 0, "The " & sTextBoxNameCommonPart & " value must not", "", "", "ZFC DAC " & sTextBoxNameCommonPart, False)

    End Sub

    ''' <summary>
    ''' Queues two DAC commands: FSP066 with the inversion bits and the source multiplexer of each
    ''' DAC, then FSP067 with the gain and offset of each DAC.
    ''' </summary>
    Private Sub WriteFSP066_FSP067_DAC_Settings()
        Dim llSummenBit As Long = 0
        ' DACs 1 to 4 give inversion bits 0 to 3, which are summed into one value sent as a
        ' 2-digit field.
        llSummenBit = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        llSummenBit = llSummenBit + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        llSummenBit = llSummenBit + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        llSummenBit = llSummenBit + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        ' After the inversion field, the multiplexer selections run DAC4, DAC3, DAC2, DAC1: the
        ' reverse of the bit order above.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(llSummenBit, 2) & _
                               MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
                               MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                               MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
                               MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        ' For each DAC, from 4 down to 1, the gain is multiplied by 4194304 and rounded by CLng to
        ' an integer sent as 6 hex digits, followed by the offset with limits ±11. For example,
        ' gain 1.5 gives 6291456, which is hex 600000.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_DACGain_Offset", mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_4.Text) * 4194304), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_4.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                                             mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_3.Text) * 4194304), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_3.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                                             mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_2.Text) * 4194304), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_2.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                                             mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_1.Text) * 4194304), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_1.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    Private Sub btn_WriteDACConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteDACConfigurationIntoModuleRAM.Click
        WriteFSP066_FSP067_DAC_Settings()
    End Sub

#End Region

End Class
End Namespace
