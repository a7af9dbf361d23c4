' Decodes replies to module read requests (FSP codes) for one ADC module and pushes the values
' into this form's labels, the interlock list control, the PI controller control and the
' temperature graph buffer. A single handler receives every reply event and drops those for other
' USI or module numbers. It then picks a branch by comparing the reply's FSP number with the
' number mod_Convert_FSPStringIntoInteger gives for each FSP name. Payloads arrive as hex text in
' e.sData; each branch cuts fixed-position substrings, parses them and scales them. Several
' results are kept in form fields so that later branches, the graph and the data logger can read
' them, and the data logger is filled after each reply for this module.
Imports Power_Config_Advanced.TempControllerSpecials_F_702
Imports ShowMessage.ShowMessage
Imports MessagingToolkit.QRCode.Codec
Namespace Power_Config_Advanced
Partial Friend Class frm_ADC_24Bits_Class2_7_2
    Inherits Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


#Region "Form Events and Functions"


    ''' <summary>
    ''' Handles one reply event: e.iUSINr and e.iModuleNr identify the sender, e.iFSP the queried
    ''' parameter and e.sData its hex payload. Each branch wraps its parsing in its own Try, so a
    ''' short or malformed payload only shows a message and does not stop the logger call at the
    ''' end.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)
        Dim iLastQueriedFSP As Integer                      'Type of response


        ' Replies from any other USI or module are ignored completely, including the data logger
        ' fill, so they never touch this form's state.
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then


            iLastQueriedFSP = e.iFSP


            ' The ElseIf chain is tried in order and only the first matching FSP branch runs; an
            ' FSP number that matches none falls through with nothing decoded.
            If iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus") Then

                Try
                    ' The status bits are decoded only while the environment live view box is
                    ' ticked; otherwise the labels keep their last state.
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' The whole payload is parsed as one hex number, so more than 16 hex
                        ' digits overflow and land in the Catch. Bits 8 and 0 to 5 are tested, and
                        ' each set bit gives a green label. For example, 13F (319) sets all seven
                        ' bits and turns every label green, while 01F leaves bits 8 and 5 clear
                        ' and shows Standard mode and a tripped tripline.
                        Dim u64ModuleStatusFX8320 As UInt64 = Convert.ToUInt64(e.sData, 16)

                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 8) = True Then '*** Module status
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If


                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 5) = True Then
                            lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Interlocks.Text = "Tripline OK"
                        Else
                            lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Interlocks.Text = "Tripline tripped"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 4) = True Then
                            lbl_Errors.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Errors.Text = "No Errors"
                        Else
                            lbl_Errors.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Errors.Text = "Errors"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 3) = True Then
                            lbl_Warnings.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Warnings.Text = "No Warnings"
                        Else
                            lbl_Warnings.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Warnings.Text = "warnings"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 2) = True Then
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 1) = True Then
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 0) = True Then
                            lbl_Parameters.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Parameters.Text = "Parameters loaded"
                        Else
                            lbl_Parameters.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Parameters.Text = "Parameters NOT loaded"
                        End If
                    End If

                Catch ex As Exception
                    ' Each branch reports failures with its own context text naming the FSP, then
                    ' execution continues after the If chain.
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP001_ModuleStatus", ShowMessage.ShowMsgImage.Error)
                End Try

            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks") Then

                'Periodisch abgefragt im Tab Interlock

                Try

                    'Interlock information
                    Dim u64ModuleInterlockMemorizedStatusFX8320 As UInt64 = Convert.ToUInt64(e.sData.Substring(0, 2), 16)
                    ' The first two hex digits hold the memorized bits and the next two the
                    ' pending bits; for payload 0A03, memorized is 0x0A (bits 1 and 3) and pending
                    ' is 0x03 (bits 0 and 1).
                    Dim u64ModuleInterlockPendingStatusFX8320 As UInt64 = Convert.ToUInt64(e.sData.Substring(2, 2), 16)

                    ' Only bits 0 to 4 are passed on, one per interlock list index, with the
                    ' pending bit before the memorized bit in the argument order. With 0A03, index
                    ' 1 gets pending True and memorized True, and index 3 gets pending False and
                    ' memorized True.
                    For i = 0 To 4
                        Call InterlocklistControlVII_7_1.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(i,
                                                                                     Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlockPendingStatusFX8320, i)),
                                                                                     Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlockMemorizedStatusFX8320, i)))
                    Next

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP004_ModuleInterlocks", ShowMessage.ShowMsgImage.Error)
                End Try
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber") Then
                Try
                    ' The serial number is the eight characters from position 4 onward; a payload
                    ' shorter than 12 characters throws and is reported.
                    lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP009_ModuleSerialNumber", ShowMessage.ShowMsgImage.Error)
                End Try
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n") Then ' Added for Interlock help

                'Interlock information

                Try
                    ' Same byte layout as the interlock status reply: memorized bits in the first
                    ' two hex digits, pending bits in the next two.
                    Dim u64ModuleInterlockMemorizedStatusFX8320 As UInt64 = Convert.ToUInt64(e.sData.Substring(0, 2), 16)
                    Dim u64ModuleInterlockPendingStatusFX8320 As UInt64 = Convert.ToUInt64(e.sData.Substring(2, 2), 16)

                    ' Walks bits 4 down to 0. For each bit, the list control is pointed at the bit
                    ' index, its entry is read with argument -1, the capture flags are assigned,
                    ' and the entry is copied back into the list.
                    For i = 4 To 0 Step -1

                        InterlocklistControlVII_7_1.piInterlockBitIndex = i
                        Call InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(-1)
                        ' Both flags are the negation of the bit, so a clear bit gives True; with
                        ' memorized byte 0x0A, indexes 0, 2 and 4 get pbCaptureMemorizedInterlock
                        ' True.
                        InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlockMemorizedStatusFX8320, i)
                        InterlocklistControlVII_7_1.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlockPendingStatusFX8320, i)

                        Call InterlocklistControlVII_7_1.CopyInterlockIntoInterlockList()
                    Next

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP011_ModuleInterlocksMask_n", ShowMessage.ShowMsgImage.Error)
                End Try
                'Parameter = Temperaturcontroller_Temperature   **HE301TEC**
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A") Then


                Try
                    ' The first four hex digits are read as an unsigned 16-bit value, and VB's /
                    ' yields a Double, so nothing is truncated. For example, 8000 is 32768, giving
                    ' 32768 / 65536 * 165 - 40 = 42.5°C; the range runs from -40 to just under
                    ' 125.
                    strctTemperaturControlPIController.dTCPICReadBackSetValue = Convert.ToUInt16(e.sData.Substring(0, 4), 16) / 65536 * 165 - 40
                    ' The read-back value is stored even when the temperature live view is off;
                    ' only the label update depends on the box.
                    If chk_TemperaturesLiveView.Checked = True Then
                        lbl_TempControl_SetValue.Text = strctTemperaturControlPIController.dTCPICReadBackSetValue.ToString("0.0") & "°C"
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP030_SetValue_A", ShowMessage.ShowMsgImage.Error)
                End Try

                'Parameter = Potentiometers   **HE301TEC**
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP051_PotiValues") Then

                Try
                    ' Four signed 16-bit fields at offsets 0, 4, 8 and 12 use the same factor.
                    ' 0800 (2048) gives 0.6875 V, and FFFF reads as -1, giving about -0.000336 V.
                    ' The payload needs at least 16 hex digits.
                    dThresholdAnIntlkNegFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                    dThresholdAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                    dThresholdAnIntlkPosFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375)
                    dThresholdAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375)

                    If chk_EnvironmentLiveView.Checked = True Then
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_ThresholdNegFiltered, dThresholdAnIntlkNegFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_ThresholdNegUnfiltered, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_ThresholdPosFiltered, dThresholdAnIntlkPosFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_ThresholdPosUnfiltered, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If
                    ' The interlock list gets the four thresholds at indexes 0 to 3, in the order
                    ' negative filtered, negative direct, positive filtered, positive direct, and
                    ' is refreshed once after all four writes.
                    If InterlocklistControlVII_7_1.pbchk_LiveView_Checked = True Then
                        InterlocklistControlVII_7_1.f_WriteComparatorActualValuesIntoInterlockList(0, dThresholdAnIntlkNegFilter)
                        InterlocklistControlVII_7_1.f_WriteComparatorActualValuesIntoInterlockList(1, dThresholdAnIntlkNegDirect)
                        InterlocklistControlVII_7_1.f_WriteComparatorActualValuesIntoInterlockList(2, dThresholdAnIntlkPosFilter)
                        InterlocklistControlVII_7_1.f_WriteComparatorActualValuesIntoInterlockList(3, dThresholdAnIntlkPosDirect)

                        Call InterlocklistControlVII_7_1.RefreshInterlockList()
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP051_PotiValues", ShowMessage.ShowMsgImage.Error)
                End Try

                'Parameter = Comparator input values   **HE301TEC**, **BP501LC**
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues") Then

                Try
                    ' Same four-field layout and scaling as the threshold reply, but these
                    ' comparator inputs go only to the environment labels, not to the interlock
                    ' list.
                    dInputAnIntlkNegFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                    dInputAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                    dInputAnIntlkPosFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375)
                    dInputAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375)

                    If chk_EnvironmentLiveView.Checked = True Then
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_InputValueNegFiltered, dInputAnIntlkNegFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_InputValueNegUnfiltered, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_InputValuePosFiltered, dInputAnIntlkPosFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_InputVoltagePosUnfiltered, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP052_ComparatorValues", ShowMessage.ShowMsgImage.Error)
                End Try
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures") Then

                Try
                    ' The temperature sits in hex digits 4 to 7 and uses the same unsigned scaling
                    ' as the set value, so 8000 again gives 42.5°C; the field is stored regardless
                    ' of live view state.
                    dFSP053_HDC1080_TemperatureValues = Convert.ToUInt16(e.sData.Substring(4, 4), 16) / 65536 * 165 - 40
                    If chk_EnvironmentLiveView.Checked Then lbl_TabEnvironmentADCTemperatureValue.Text = dFSP053_HDC1080_TemperatureValues.ToString("0.0") & "°C"

                    If chk_TemperaturesLiveView.Checked = True Then

                        ' The actual value is stored divided by 23.181818181818183, so 42.5
                        ' becomes about 1.833; the PI output branch multiplies by the same factor
                        ' to get °C back for the graph. This field is refreshed only while the
                        ' temperature live view is ticked, so otherwise the graph reuses the last
                        ' stored value.
                        strctTemperaturControlPIController.dTCPICReadBackActValue = dFSP053_HDC1080_TemperatureValues / 23.181818181818183
                        lbl_TempControl_ActValue.Text = dFSP053_HDC1080_TemperatureValues.ToString("0.0") & "°C"

                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP053_ModuleTemperatures", ShowMessage.ShowMsgImage.Error)
                End Try

            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP063_ADCFAVResult") Then
                'changed on 20.12.2016 from ADCValueInReadBackRegister to FAV in case of ADC

                Try
                    ' The first six hex digits are turned into an integer by
                    ' mod_Convert_HexStringToIntegerADV and then scaled; a result of 1000000 would
                    ' give about 0.005122 V, shown with six decimals.
                    Dim iADCValue As Integer = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6)
                    dMainADCValue = iADCValue * 5.122274160385132E-09     'added on 20.12.2016

                    If chk_EnvironmentLiveView.Checked = True Then
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_ActualValueADC, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")      'changed from dADCValue  on 20.12.2016
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP063_ADCFAVResult", ShowMessage.ShowMsgImage.Error)
                End Try

                'INA237 Temperaturmessung
                'Parameter = INA237 Configuration
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP067_INA237_cfg") Then


                Try

                    ' The flag makes the configuration reply act only once per change. It is
                    ' cleared before chk_INA237TempSensEnable_Modify runs, so later FSP067 replies
                    ' are ignored until the flag is set again.
                    If bchk_INA237TempSensEnableCheckedChanged Then
                        bchk_INA237TempSensEnableCheckedChanged = False
                        Call chk_INA237TempSensEnable_Modify(e.sData)
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP067_INA237_cfg", ShowMessage.ShowMsgImage.Error)
                End Try

                'Parameter = INA237 Temperatur
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP068_INA237_Temp") Then


                Try
                    ' Three hex digits starting at position 2 are read, so the value is never
                    ' negative and runs from 0 to 511.875. For example, 0C8 (200) times 0.125
                    ' gives 25.0°C. The value is stored before the checkboxes are tested.
                    dFSP068_INA237_TemperatureValues = Convert.ToInt32((e.sData.Substring(2, 3)), 16) * 0.125

                    If chk_EnvironmentLiveView.Checked = True And chk_INA237TempSensEnable.Checked = True Then
                        lbl_INA237TempSensorMeasValue.Text = dFSP068_INA237_TemperatureValues.ToString("0.0") + "°C"

                        ' The alarm colour depends only on bit 3 of the first hex digit: a set bit
                        ' turns it coral, a clear bit green.
                        If mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt32(e.sData.Substring(0, 1), 16), 3) = True Then 'This bit is only set if it has been set by the calibration coefficient
                            lbl_INA237TempSensorMeasAlarm.BackColor = ProjectWideConstants.cColorLightCoral
                        Else
                            lbl_INA237TempSensorMeasAlarm.BackColor = ProjectWideConstants.cColorLightGreen
                        End If
                    End If
                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP068_INA237_Temp", ShowMessage.ShowMsgImage.Error)

                End Try

            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP071_DCCT_Head_TempSensor") Then

                Try

                    If chk_EnvironmentLiveView.Checked Then
                        ' The first four hex digits are a signed 16-bit value scaled by 0.0625, so
                        ' FFF0 (-16) shows -1.0°C and 0190 (400) shows 25.0°C. The next twelve
                        ' characters are kept as text.
                        Dim i16DCCTTemperature As Int16 = Convert.ToInt16(e.sData.Substring(0, 4), 16)
                        Dim sDCCTSerialNumber As String = e.sData.Substring(4, 12)

                        lbl_DCCTTemperature.Text = (i16DCCTTemperature * 0.0625).ToString("0.0") & "°C"

                        lbl_DCCTSerialNumberRead.Text = sDCCTSerialNumber
                        ' The read serial is compared with the expected serial box on every reply,
                        ' so editing that box changes the colour at the next reply.
                        If lbl_DCCTSerialNumberRead.Text = tbo_DCCTSerialNumberExpected.Text Then
                            lbl_DCCTSerialNumberRead.BackColor = ProjectWideConstants.cColorLightGreen
                        Else
                            lbl_DCCTSerialNumberRead.BackColor = ProjectWideConstants.cColorLightCoral

                        End If
                    End If
                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP071_DCCT_Head_TempSensor", ShowMessage.ShowMsgImage.Error)

                End Try

            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits") Then
                'periodically read back

                Try

                    ' Each limit is a six-hex-digit field with 00 appended, which moves it into
                    ' the top 24 bits of an Int32, so Convert.ToInt32 with base 16 reads the
                    ' field's top bit as the sign. For example, 800000 becomes 80000000
                    ' (Int32.MinValue) and 7FFFFF becomes 7FFFFF00.
                    PiControllerControl.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP073_Controller1_Limits", ShowMessage.ShowMsgImage.Error)

                End Try


            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings") Then


                Try

                    Dim u8PISettings As UInt64 = Convert.ToUInt64(e.sData.Substring(1, 1), 16)
                    Dim dIValue As Double

                    PiControllerControl.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(u8PISettings, 1)
                    PiControllerControl.pbIControllerSlowActive = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u8PISettings, 0))

                    If PiControllerControl.pbIControllerSlowActive Then
                        dIValue = 10 * Convert.ToDouble(Convert.ToInt32(e.sData.Substring(2, 8), 16) / 1048576)
                    Else
                        dIValue = 100000 * Convert.ToDouble(Convert.ToInt32(e.sData.Substring(2, 8), 16) / 1048576)
                    End If
                    If dIValue < 0 Then
                        dIValue = 0
                    End If
                    PiControllerControl.pdIValue = dIValue

                    PiControllerControl.pdP1Value = Convert.ToDouble(Convert.ToInt32(e.sData.Substring(18, 8), 16) / 1048576)
                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP074_Controller1_PI_Settings", ShowMessage.ShowMsgImage.Error)

                End Try


            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits") Then


                Try
                    ' Same 24-bit field layout as the controller limits, with the off threshold
                    ' first and the on threshold second.
                    PiControllerControl.pdIPartDisableComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl.pdIPartDisableComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP075_Controller1_I_Part_ComparatorLimits", ShowMessage.ShowMsgImage.Error)

                End Try
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP076_Controller_SetValueDeviation") Then

                Try

                    ' Signed 16-bit value times 165 * 2 / 65536; 0100 (256) gives about 1.289°C
                    ' and FFFF (-1) about -0.005°C.
                    strctTemperaturControlPIController.dTCPICReadbackDifference = Convert.ToInt16(e.sData.Substring(0, 4), 16) / 65536 * 165 * 2

                    If chk_TemperaturesLiveView.Checked = True Then
                        mod_Functions_FormatAndColorLabel(lbl_TempControl_Difference, strctTemperaturControlPIController.dTCPICReadbackDifference, Color.Black, Color.Blue, "0.0", "°C")
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP076_Controller_SetValueDeviation", ShowMessage.ShowMsgImage.Error)

                End Try

            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP077_Controller_PI_Output") Then


                Try
                    strctTemperaturControlPIController.dTCPICPPartOutValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    strctTemperaturControlPIController.dTCPICIPartOutValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    strctTemperaturControlPIController.dTCPICPIPartOutValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))

                    If chk_TemperaturesLiveView.Checked Then
                        mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_P_Part, strctTemperaturControlPIController.dTCPICPPartOutValue, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_I_Part, strctTemperaturControlPIController.dTCPICIPartOutValue, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_PI_Part, strctTemperaturControlPIController.dTCPICPIPartOutValue, Color.Black, Color.Blue, "0.00", "V")
                    End If

                    ' The graph buffer grows in steps of 100: when the counter reaches
                    ' lTemperatureControllerValuesMax, the limit is raised and the array is
                    ' resized with its contents kept. With max 100 and counter 100, max becomes
                    ' 200, the array gets upper bound 200, and the counter moves to 101, the slot
                    ' written next.
                    If iTemperatureGraphCounter < lTemperatureControllerValuesMax Then
                        iTemperatureGraphCounter += 1
                    Else
                        lTemperatureControllerValuesMax += 100
                        ReDim Preserve strctTemperatureControllerValues(Convert.ToInt32(lTemperatureControllerValuesMax))
                        iTemperatureGraphCounter += 1
                    End If

                    ' Each PI output reply adds one graph sample, which GenerateGraph then
                    ' redraws. The temperature is the last stored actual value multiplied back to
                    ' °C, and the three outputs are the values just decoded.
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dTemperature = strctTemperaturControlPIController.dTCPICReadBackActValue * 23.181818181818183
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerP = strctTemperaturControlPIController.dTCPICPPartOutValue
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerI = strctTemperaturControlPIController.dTCPICIPartOutValue
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerPI = strctTemperaturControlPIController.dTCPICPIPartOutValue

                    GenerateGraph()

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP077_Controller_PI_Output", ShowMessage.ShowMsgImage.Error)

                End Try


            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP085_Redundant_DCCT_Status") Then


                Try

                    ' Bit 0 of the second hex digit drives the redundant DCCT radio button. Hex
                    ' digits 2 to 7 hold the delta as a 24-bit field widened with 00, like the
                    ' controller values. Nothing is updated while the live view is off.
                    Dim u8ActiveDCCTStatus As UInt64 = Convert.ToUInt64(e.sData.Substring(1, 1), 16)

                    If chk_RedundantDCCTLiveView.Checked Then
                        rdo_RedundantDCCT.Checked = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u8ActiveDCCTStatus, 0))
                        lbl_DeltaAct.Text = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(2, 6) & "00", 16)).ToString("00.000000") & "V"
                    End If
                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_2 - EvaluateResponseOfReadFSPxx_Event - FSP085_Redundant_DCCT_Status", ShowMessage.ShowMsgImage.Error)

                End Try

            End If

            ' The logger is filled after every reply for this module, including replies whose
            ' branch threw or whose FSP matched no branch.
            Call DataLogger_Fill()

        End If

    End Sub

#End Region

End Class

End Namespace
