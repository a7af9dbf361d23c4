' Sends the USI high-speed channel multiplexer selections to a module and decodes the module's
' replies to read requests into labels, the interlock list and the controller live-view controls.
' On the write side, a button click calls WriteFSP074_FSP075_USIHighSpeedChannelConfiguration,
' which queues two WR requests whose payloads are built by joining the hex strings of the mux
' controls. On the read side, EvaluateResponseOfReadFSPxx_Event takes a MyUSIDataEventArgs, drops
' replies whose USI and module numbers differ from strctModulePosition, and branches on e.iFSP.
' Each branch cuts fixed-width hex fields out of e.sData, scales them into Double fields of the
' form and shows them, mostly only while chk_EnvironmentLiveView, chk_ControllerLiveView or the
' interlock list's own live view is checked.
Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration


#Region "Sendconfigurationintomodule"
    ''' <summary>
    ''' Queues two write requests for the module at strctModulePosition and returns without waiting;
    ''' any reply is handled by EvaluateResponseOfReadFSPxx_Event.
    ''' </summary>
    Sub WriteFSP074_FSP075_USIHighSpeedChannelConfiguration()

        ' The payload is a plain string join, so position decides which register field each mux
        ' fills. The output muxes go first, from 6 down to 1, then the return-channel pre-muxes
        ' from 4 down to 1. PreMuxOut1 therefore ends up rightmost. If each control yields one hex
        ' digit, the payload is ten digits, and reordering the terms would move selections into
        ' the wrong fields.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_BackChannel_InputSourceSelectionMultiplexer", (HighspeedOutputMuxControl6.f_sMuxSelectedIndexAsHexValue & HighspeedOutputMuxControl5.f_sMuxSelectedIndexAsHexValue & HighspeedOutputMuxControl4.f_sMuxSelectedIndexAsHexValue & HighspeedOutputMuxControl3.f_sMuxSelectedIndexAsHexValue & HighspeedOutputMuxControl2.f_sMuxSelectedIndexAsHexValue & HighspeedOutputMuxControl1.f_sMuxSelectedIndexAsHexValue & HighSpeedReturnChannelPreMuxOut4.f_sMuxSelectedIndexAsHexValue & HighSpeedReturnChannelPreMuxOut3.f_sMuxSelectedIndexAsHexValue & HighSpeedReturnChannelPreMuxOut2.f_sMuxSelectedIndexAsHexValue & HighSpeedReturnChannelPreMuxOut1.f_sMuxSelectedIndexAsHexValue))

        ' The literal "0" leads the three input mux values, which are joined from input 3 down to
        ' input 1. If each yields one digit, the field is four digits wide with input 1 in the
        ' lowest position.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_HighSpeed_IncomingChannel_SourceSelectionMux", "0" & MuxControl_HighspeedInput_3.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedInput_2.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedInput_1.f_sMuxSelectedIndexAsHexValue)

    End Sub
    ''' <summary>
    ''' Both channel buttons, CH_B and CH_C, share this handler. The sender is ignored and only the
    ''' form's Name is passed on, so the called routine gets the same argument whichever button was
    ''' pressed.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(sender As System.Object, e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI_CH_C.Click, btn_DefineHS_DummyModuleUSI_CH_B.Click
        ' Me.Name is the form's Name property, which identifies this form to the called routine;
        ' it is not a channel or a module number.
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    ''' <summary>
    ''' Only queues the configuration. Nothing here confirms that the module took it.
    ''' </summary>
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(sender As System.Object, e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP074_FSP075_USIHighSpeedChannelConfiguration()

    End Sub

#End Region


#Region "EvalulateResponseOfReadFSPxx"
    ''' <summary>
    ''' Handles every read reply for every module, so the USI and module filter below has to come
    ''' first. The Select Case has no Case Else, so an FSP code not listed here is dropped silently.
    ''' Parsing uses Convert.ToUInt64, Convert.ToInt16 and Convert.ToInt32 together with Substring.
    ''' A short or non-hex e.sData therefore throws, and no handler in this method catches it.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)

        'Reading results checking
        'Checking if USI and Module are correct, because error message for wrong module could have been provoked on the module before
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

            ' VB evaluates the Case expressions in order until one matches, so
            ' mod_Convert_FSPStringIntoInteger may be called several times for one reply. A code
            ' that matches two Cases only ever reaches the first one.
            Select Case e.iFSP
                Case Is = mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' When the environment live view is unchecked, the FSP001 reply is discarded
                    ' entirely and the status labels keep their last values.
                    If chk_EnvironmentLiveView.Checked Then

                        'Fill the status Labels
                        Dim cdStatusData As ULong
                        ' All of e.sData is read as one unsigned hex number. More than 16 hex
                        ' digits overflow UInt64 and throw.
                        cdStatusData = Convert.ToUInt64(e.sData, 16)

                        'Module status 2
                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 23) Then
                            'Green
                            lbl_MainContactorClosed.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_MainContactorClosed.Text = "Main contactor closed"
                        Else
                            'Red
                            lbl_MainContactorClosed.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_MainContactorClosed.Text = "Main contactor open"
                        End If

                        ' Each status flag is tested on its own, so any combination of bits can be
                        ' set at once. Bits 20 to 23 are the block commented as module status 2.
                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 22) Then
                            'Green
                            lbl_ExtControllerLock.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_ExtControllerLock.Text = "Ext.Controller lock active"
                        Else
                            'Red
                            lbl_ExtControllerLock.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_ExtControllerLock.Text = "Ext.Controller lock inactive"
                        End If


                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 21) Then
                            'Green
                            lbl_PSSActive.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_PSSActive.Text = "PSS active"
                        Else
                            'Red
                            lbl_PSSActive.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_PSSActive.Text = "PSS inactive"
                        End If


                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 20) Then
                            'Green
                            lbl_ControllerEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_ControllerEnable.Text = "Controller enabled"
                        Else
                            'Red
                            lbl_ControllerEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_ControllerEnable.Text = "Controller locked"
                        End If

                        ' Bit 8 switches the label between the high-speed and the standard mode
                        ' text for USI slave 1.
                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 8) Then
                            'Green
                            lbl_USIInHighspeed.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI Slave 1 in Highspeed mode"
                        Else
                            'Red
                            lbl_USIInHighspeed.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI Slave 1 in Standard mode"
                        End If

                        'Module status 1
                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 5) Then
                            'Green
                            lbl_Interlocks.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_Interlocks.Text = "Tripline OK"
                        Else
                            'Red
                            lbl_Interlocks.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_Interlocks.Text = "Tripline tripped"
                        End If


                        ' Bits 1, 2 and 5 are the module status 1 flags. All other bits except 8
                        ' and 20 to 23 are not shown anywhere.
                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 2) Then
                            'Green
                            lbl_ModuleReady.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            'Red
                            lbl_ModuleReady.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If


                        If mod_Functions_CheckIfSpecificBitIsSet(cdStatusData, 1) Then
                            'Green
                            lbl_CheckSum.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            'Red
                            lbl_CheckSum.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If


                        ' The extracted value drives a separate PSU state text. This block colours
                        ' the label with System.Drawing Color values rather than the project
                        ' colour constants. The values 12 and 13 have no Case of their own, so
                        ' they fall into Case Else and get the same text as 0, differing only in
                        ' the case of the word "readable".
                        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(cdStatusData, 16)
                            Case 0
                                lbl_PSUStatus.Text = "No Status Readable"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 1
                                lbl_PSUStatus.Text = "Waiting for Parameters"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 2
                                lbl_PSUStatus.Text = "Unit is Switched Off"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 3
                                lbl_PSUStatus.Text = "Charging Capacitor Bank"
                                lbl_PSUStatus.BackColor = Color.LightYellow
                            Case 4
                                lbl_PSUStatus.Text = "Switching Unit On"
                                lbl_PSUStatus.BackColor = Color.LightYellow
                            Case 5
                                lbl_PSUStatus.Text = "Unit is On"
                                lbl_PSUStatus.BackColor = Color.LightGreen
                            Case 6
                                lbl_PSUStatus.Text = "Controller Locked"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 7
                                lbl_PSUStatus.Text = "Controller Enabled"
                                lbl_PSUStatus.BackColor = Color.LightGreen
                            Case 8
                                lbl_PSUStatus.Text = "Switching Unit Off"
                                lbl_PSUStatus.BackColor = Color.LightYellow
                            Case 9
                                lbl_PSUStatus.Text = "Contr. disab. by Software"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 10
                                lbl_PSUStatus.Text = "Controller disab. Externally"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 11
                                lbl_PSUStatus.Text = "Resetting Interlocks"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 14
                                lbl_PSUStatus.Text = "Power On Reset"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case 15
                                lbl_PSUStatus.Text = "Undefined Status Info"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                            Case Else
                                lbl_PSUStatus.Text = "No Status readable"
                                lbl_PSUStatus.BackColor = Color.LightCoral
                        End Select

                    End If
                ' Interlock data is processed whatever the state of the environment live view, so
                ' the interlock list always gets the latest states.
                Case Is = mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    'Interlock data are available
                    'Analog interlock messages come ahead of digital

                    'FSP010 Module interlocks Digital
                    Dim iCounter As Integer
                    ' ULong holds eight hex digits up to FFFFFFFF, which would be out of range for
                    ' a signed Integer.
                    Dim cdHexValueLatch As ULong
                    Dim cdHexCurrentStatus As ULong

                    ' The first eight hex digits are the latch word and the next eight are the
                    ' current-status word. e.sData must therefore have at least 16 characters.
                    cdHexValueLatch = Convert.ToUInt64(e.sData.Substring(0, 8), 16)
                    cdHexCurrentStatus = Convert.ToUInt64(e.sData.Substring(8, 8), 16)

                    'Evaluating bits and writing results into list
                    For iCounter = 0 To 26
                        ' For each interlock index from 0 to 26, this passes that index's bit from
                        ' the current-status word and then from the latch word. Bits 27 to 31 of
                        ' both words are never read.
                        InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(iCounter, mod_Functions_CheckIfSpecificBitIsSet(cdHexCurrentStatus, iCounter), mod_Functions_CheckIfSpecificBitIsSet(cdHexValueLatch, iCounter))
                    Next

                    'Update Controller Livevies
                    If chk_ControllerLiveView.Checked Then
                        'Fill the status Labels
                        Dim iBitNoNibble As Integer
                        ' iCounter is reused below, which is allowed because the loop above has
                        ' already finished with it.
                        Dim iZaehlerCounter As Integer

                        iBitNoNibble = 0
                        ' The outer loop picks a nibble from 0 to 2 and the inner loop a bit
                        ' within it from 0 to 3, while iBitNoNibble keeps counting across both
                        ' loops. The labels lbl_Nibble00 to lbl_Nibble23 thus show bits 0 to 11 of
                        ' the current status. For example, lbl_Nibble12 shows bit 1 × 4 + 2 = 6.
                        For iZaehlerCounter = 0 To 2
                            For iCounter = 0 To 3
                                If mod_Functions_CheckIfSpecificBitIsSet(cdHexCurrentStatus, iBitNoNibble) Then
                                    ' Controls(name) only searches the direct children of
                                    ' TabController_Configuration. If a label is missing or nested
                                    ' deeper, the lookup gives Nothing and setting BackColor
                                    ' throws.
                                    CType(TabController_Configuration.Controls("lbl_Nibble" & iZaehlerCounter.ToString("0") & iCounter.ToString("0")), Label).BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                                Else
                                    CType(TabController_Configuration.Controls("lbl_Nibble" & iZaehlerCounter.ToString("0") & iCounter.ToString("0")), Label).BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                                End If

                                ' This counter is never reset inside the outer loop, which is what
                                ' moves each nibble on to the next four bits.
                                iBitNoNibble = iBitNoNibble + 1
                            Next
                        Next
                    End If


                Case Is = mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                    ' Characters 4 to 11 of the reply are shown as text without conversion; the
                    ' first four characters are skipped. The reply needs at least 12 characters,
                    ' and the label is updated whatever the checkbox states.
                    lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)
                Case Is = mod_Convert_FSPStringIntoInteger("FSP020_ADCFAVResult")
                    If chk_EnvironmentLiveView.Checked Then
                        ' In VB the ^ operator returns Double, so the scale factor is floating
                        ' point and cannot overflow. A full-scale positive 32-bit value of
                        ' 2147483647 maps to 11 V. For example, 2^30 gives 11 × 1073741824 /
                        ' 2147483647 ≈ 5.5, which the format shows as "05.500000".
                        dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * (11 / ((2 ^ 31) - 1))
                        mod_Functions_FormatAndColorLabel(lbl_ActualValueADC, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If
                Case Is = mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    If chk_EnvironmentLiveView.Checked Then

                        ' Convert.ToInt16 with base 16 reads four hex digits as a signed 16-bit
                        ' value, so 8000 to FFFF become negative. The factor 10 / 2^15 makes 32768
                        ' counts equal 10 V; for example, 4000 hex = 16384 gives 5.0 V. Eight
                        ' four-digit fields are read, so e.sData needs at least 32 characters.
                        dModuleAnalogPowerPos2_75V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * (10.0 / 2 ^ 15))
                        dModuleAnalogPowerNeg15_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * (10.0 / 2 ^ 15)) * 11
                        dModuleAnalogPowerPos15_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * (10.0 / 2 ^ 15)) * 11
                        dModuleAnalogPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * (10.0 / 2 ^ 15))

                        dModuleDigitalPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * (10.0 / 2 ^ 15))
                        dModuleDigitalPowerPos3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * (10.0 / 2 ^ 15))
                        dModuleDigitalPowerPos2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * (10.0 / 2 ^ 15))
                        dModuleDigitalPowerPos1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * (10.0 / 2 ^ 15))


                        ' Each rail has its own pair of limit constants, passed maximum first and
                        ' then minimum. A new rail needs its own pair, in the same order.
                        lbl_ModuleAnalogPowerPos2_75V_Value.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") & "V"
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
                Case Is = mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                    ' Both thresholds are always parsed, even with the environment live view off,
                    ' because the interlock list below uses them too. These fields use 11 / 2^15,
                    ' so 7FFF = 32767 gives about 10.9997 V and 8000 gives -11 V.
                    dThresholdAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * (11.0 / 2 ^ 15))
                    dThresholdAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * (11.0 / 2 ^ 15))

                    If chk_EnvironmentLiveView.Checked Then
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdPositive, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorThresholdNegative, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If

                    'Writing actual values into interlocklist
                    If InterlocklistControl.pbchk_LiveView_Checked Then
                        ' The order is crossed over: the negative threshold, parsed second, goes
                        ' to entry 14 and the positive one to entry 15.
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(14, dThresholdAnIntlkNegDirect)
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(15, dThresholdAnIntlkPosDirect)
                        ' The list is refreshed once, after both entries are written, rather than
                        ' after each write.
                        InterlocklistControl.RefreshInterlockList()
                    End If

                ' Unlike FSP051, the comparator inputs are parsed only while the environment live
                ' view is checked, so their fields keep stale values otherwise.
                Case Is = mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    If chk_EnvironmentLiveView.Checked = True Then

                        dInputAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * (11.0 / 2 ^ 15))
                        dInputAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * (11.0 / 2 ^ 15))

                        mod_Functions_FormatAndColorLabel(lbl_ComparatorInputPositive, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_ComparatorInputNegative, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")

                    End If

                Case Is = mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    If chk_EnvironmentLiveView.Checked Then

                        ' The first two characters are skipped, then three two-digit hex fields
                        ' are read. Two digits always fit in Int16 as a positive value, so the
                        ' temperatures range from 0 to 255 and can never be negative. The "00"
                        ' format pads 5 to "05" but shows 123 in full.
                        dEnvironmentTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))
                        dDigitalRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))
                        dAnalogRegulatorTemperatureValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))


                        lbl_EnvironmentTemperatureValue.Text = dEnvironmentTemperatureValue.ToString("00") & "°C"
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dEnvironmentTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvironmentTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_DigitalRegulatorTemperatureValue.Text = dDigitalRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_DigitalRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dDigitalRegulatorTemperatureValue, cdMaxDigitalRegulatorTemperatureValue, cdMinDigitalRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        lbl_AnalogRegulatorTemperatureValue.Text = dAnalogRegulatorTemperatureValue.ToString("00") & "°C"
                        lbl_AnalogRegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dAnalogRegulatorTemperatureValue, cdMaxAnalogRegulatorTemperatureValue, cdMinAnalogRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)


                    End If

                ' This is decoded exactly as FSP020 and writes the same field and label, so
                ' whichever of the two replies arrives last is what is shown.
                Case Is = mod_Convert_FSPStringIntoInteger("FSP063_ADCFAVResult")
                    If chk_EnvironmentLiveView.Checked Then
                        dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * (11 / ((2 ^ 31) - 1))
                        mod_Functions_FormatAndColorLabel(lbl_ActualValueADC, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                    End If

                ' The eight four-digit fields are written in crossed pairs. Field 0 goes to entry
                ' 17 and field 1 to entry 16, and so on up to fields 6 and 7, which go to entries
                ' 23 and 22. Nothing is parsed when the interlock list's live view is off.
                Case Is = mod_Convert_FSPStringIntoInteger("FSP077_Generic_ADCs_ComparatorThresholds")
                    'Writing actual values into interlocklist
                    If InterlocklistControl.pbchk_LiveView_Checked Then
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(17, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * (11.0 / 2 ^ 15)))
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(16, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * (11.0 / 2 ^ 15)))

                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(19, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * (11.0 / 2 ^ 15)))
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(18, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * (11.0 / 2 ^ 15)))

                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(21, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * (11.0 / 2 ^ 15)))
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(20, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * (11.0 / 2 ^ 15)))

                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(23, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * (11.0 / 2 ^ 15)))
                        InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(22, Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * (11.0 / 2 ^ 15)))

                        InterlocklistControl.RefreshInterlockList()
                    End If

                ' These four fields use the same signed 11 / 2^15 scaling as the comparator values
                ' and are shown with three decimals. Their results are not stored in form fields.
                Case Is = mod_Convert_FSPStringIntoInteger("FSP078_GenericADC_Data")
                    If chk_EnvironmentLiveView.Checked Then
                        Dim dtemp0, dtemp1, dtemp2, dtemp3 As Double
                        dtemp0 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * (11.0 / 2 ^ 15))
                        dtemp1 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * (11.0 / 2 ^ 15))
                        dtemp2 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * (11.0 / 2 ^ 15))
                        dtemp3 = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * (11.0 / 2 ^ 15))
                        lbl_AnalogInputValueA.Text = dtemp0.ToString("0.000") & "V"
                        lbl_AnalogInputValueB.Text = dtemp1.ToString("0.000") & "V"
                        lbl_AnalogInputValueC.Text = dtemp2.ToString("0.000") & "V"
                        lbl_AnalogInputValueD.Text = dtemp3.ToString("0.000") & "V"
                    End If

                ' The controller values are read only while chk_ControllerLiveView is checked. Six
                ' six-digit fields at offsets 0 to 30 are read, so e.sData needs at least 36
                ' characters.
                Case Is = mod_Convert_FSPStringIntoInteger("FSP089_Controller_1_Values")

                    If chk_ControllerLiveView.Checked Then
                        ' Appending "00" shifts the 24-bit field into the top 24 bits of a 32-bit
                        ' word. Convert.ToInt32 with base 16 then keeps its sign: 800000 becomes
                        ' 80000000 = -2147483648, and 400000 becomes 40000000 = 1073741824. That
                        ' is the 32-bit range the scaling helper receives.
                        PiControllerControl_7_1_C1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                        PiControllerControl_7_1_C1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                        PiControllerControl_7_1_C1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))
                        ' Each control's value properties are assigned before its
                        ' chk_ExpandControl_DoWork call, and the same order is kept for every
                        ' control below.
                        PiControllerControl_7_1_C1.chk_ExpandControl_DoWork()

                        ' The field at offset 18 feeds the difference multiplier. The fields at 24
                        ' and 30 feed the actual-value and set-value muxes of controller 1.
                        DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) & "00", 16))
                        DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

                        MuxControl_ActValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) & "00", 16))
                        MuxControl_ActValueC1.chk_ExpandControl_DoWork()

                        MuxControl_SetValueC1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) & "00", 16))
                        MuxControl_SetValueC1.chk_ExpandControl_DoWork()
                    End If

            End Select

        End If


    End Sub

#End Region

End Class
End Namespace
