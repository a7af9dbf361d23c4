' Polls one USI module through the USB send buffer and shows its replies on this form. On each
' tick, the timer queues "RD" read requests for the FSP values of the selected tab whose live-view
' checkbox is ticked. How often it does so depends on how full the send buffer is. The reply event
' handler keeps only responses for strctModulePosition, decodes the hex data string and writes
' scaled values into labels or the interlock list. The same checkboxes gate both sending and
' displaying, so a reply is dropped if its checkbox was cleared after the request went out.
Imports ACU_Controls.XR_USB_Driver_for_VB.NET_4_0
Imports ACU_Controls
Imports System.Runtime.InteropServices
Imports System.Linq

Namespace Power_Config_Advanced
    Partial Friend Class frm_Gamma_t_Jump_7_0
        Inherits System.Windows.Forms.Form
        Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
        Implements IInterlockNotPending
        Implements IInterlockNotMemorized
        Implements Iplst_AllInterlockTexts
        Implements IpsModuleName
        Implements Ichk_AddConfigurationToParameters
        Implements ISendModuleConfiguration

        ''' <summary>
        ''' Incoming USB Data Event: Filter for received data and write evaluated data into module information
        ''' The data structure from usb contains the information which FSP has to be assigned to the stored module information.
        ''' </summary>
        ''' <param name="sender">Object that invokes this Event.</param>
        ''' <param name="e">E contains: iUSINr, iModuleNr, iFSP, sData as Version 1.0 Buffer and
        ''' iResponseTypeInfo, Message, Written as enhanced buffer</param>
        Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

            ' Replies from every module arrive through the same event, so anything not addressed
            ' to the USI and module number held in strctModulePosition is ignored. The form only
            ' shows data for the module it was opened with. A reply that passes this filter but
            ' has an FSP with no matching Case below is also dropped silently.
            If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

                ' The Case expressions are not constants, so they are evaluated in order on every
                ' reply until one equals e.iFSP. Each tried Case calls
                ' mod_Convert_FSPStringIntoInteger again. If two names converted to the same
                ' integer, only the first Case would ever run.
                Select Case e.iFSP
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                        ' The live-view checkbox is checked again at arrival, not only when
                        ' sending. Clearing it between the request and the reply discards the
                        ' reply and leaves the labels as they were.
                        If chk_EnvironmentLiveView.Checked = True Then
                            Try
                                ' The status word arrives as a hex string and is parsed base 16
                                ' into 64 bits. For example, "0120" gives 0x120 = 288, so bits 8
                                ' and 5 are set and bit 3 is clear. That produces a green
                                ' Highspeed label, a green Tripline label and a coral warnings
                                ' label. Malformed or overlong hex throws, and the Catch below
                                ' reports it.
                                Dim ulModuleStatus As UInt64 = Convert.ToUInt64(e.sData, 16)
                                ' Each of the three status labels depends on one bit position
                                ' passed to the helper (8, 5 and 3). A set bit always means green
                                ' with the positive text, and a clear bit means coral.
                                If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleStatus, 8) = True Then
                                    lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                                Else
                                    lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_USIInHighspeed.Text = "USI in Standard mode"
                                End If
                                ' Bit 5 drives the tripline label. It is independent of bit 8, so
                                ' both labels are updated from the same parsed word on every
                                ' reply.
                                If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleStatus, 5) = True Then
                                    lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_Interlocks.Text = "Tripline OK"
                                Else
                                    lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_Interlocks.Text = "Tripline tripped"
                                End If
                                ' A set bit 3 is shown as the no-warnings state, so this label
                                ' reads as OK when the bit is set. It does not mean a warning is
                                ' present.
                                If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleStatus, 3) = True Then
                                    lbl_Warnings.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_Warnings.Text = "No Warnings"
                                Else
                                    lbl_Warnings.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_Warnings.Text = "warnings"
                                End If
                            Catch ex As Exception
                                ' A parse failure shows one error message per reply. While live
                                ' view stays on and the module keeps sending bad data, a message
                                ' appears on every polled reply.
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                                "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP001_ModuleStatus", _
                                                                ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    ' The warnings word is parsed the same way as the status word. Only bit
                    ' positions 2 and 0 are shown here, and all other bits are ignored.
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP002_ModuleWarnings")
                        If chk_EnvironmentLiveView.Checked = True Then
                            Try
                                Dim ulModuleWarnings As UInt64 = Convert.ToUInt64(e.sData, 16)
                                ' Bit 2 set is shown as the good (in-limit) state, and a clear bit
                                ' as out of limit.
                                If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleWarnings, 2) = True Then
                                    lbl_PowerStagePWMisInLimit.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_PowerStagePWMisInLimit.Text = "Power Stage PWM is in limit"
                                Else
                                    lbl_PowerStagePWMisInLimit.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_PowerStagePWMisInLimit.Text = "Power Stage PWM is out of limit"
                                End If
                                ' A set bit 0 is shown green with the NOT-below-threshold text, so
                                ' here too a set bit is displayed as the good state.
                                If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulModuleWarnings, 0) = True Then
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.Text = "Water Flow Measurement NOT below warning threshold"
                                Else
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.Text = "Water Flow Measurement below warning threshold"
                                End If
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                                "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP002_ModuleWarnings", _
                                                                ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    ' The interlock reply is gated by the live-view flag exposed by the interlock
                    ' list control, not by a checkbox on this form.
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                        If InterlocklistControlVII_7_1.pbchk_LiveView_Checked = True Then
                            Try
                                ' iCounter selects one of five 16-bit groups, giving 5 × 16 = 80
                                ' interlock positions numbered 0 to 79.
                                Dim iCounter As Integer
                                For iCounter = 0 To 4
                                    ' Pending words are read at offsets 16, 12, 8, 4 and 0 for
                                    ' groups 0 to 4, so the last 4-character word belongs to
                                    ' interlocks 0 to 15. Memorized words start 20 characters
                                    ' later, at offsets 36 down to 20. The data string must
                                    ' therefore hold at least 40 hex characters, or Substring
                                    ' throws. For example, group 1 takes pending from characters
                                    ' 12 to 15 and memorized from characters 32 to 35, and feeds
                                    ' interlocks 16 to 31.
                                    Dim usInterlocksPendingFromModule As UInt16 = Convert.ToUInt16(e.sData.Substring(16 - iCounter * 4, 4), 16)
                                    Dim usInterlocksMemorizedFromModule As UInt16 = Convert.ToUInt16(e.sData.Substring(36 - iCounter * 4, 4), 16)
                                    Dim iSubCounterBit As Integer
                                    ' Each bit of the two words maps to interlock index
                                    ' iSubCounterBit + iCounter * 16. For example, bit 3 of group
                                    ' 2 becomes interlock 35.
                                    For iSubCounterBit = 0 To 15
                                        ' The memorized flag is passed before the pending flag.
                                        ' Keep this argument order if either source word is
                                        ' changed.
                                        InterlocklistControlVII_7_1.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(iSubCounterBit + iCounter * 16, _
                                                                                                                            Convert.ToBoolean(mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(usInterlocksMemorizedFromModule, iSubCounterBit)), _
                                                                                                                            Convert.ToBoolean(mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(usInterlocksPendingFromModule, iSubCounterBit)))
                                    Next
                                Next
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                                "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP004_ModuleInterlocks", _
                                                                ShowMessage.ShowMsgImage.Error)
                            End Try
                            ' The refresh sits outside the Try, so it runs even after an
                            ' exception. Interlocks written before the failing group stay updated,
                            ' and later groups keep their previous state.
                            InterlocklistControlVII_7_1.RefreshInterlockList()
                        End If
                    ' The serial number is shown as the raw first 12 characters of the data, with
                    ' no hex conversion. A shorter string throws, and the exception is reported.
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                        If chk_EnvironmentLiveView.Checked = True Then
                            Try
                                ' Characters after the twelfth are ignored.
                                lbl_ModuleSerialNumber.Text = e.sData.Substring(0, 12)
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                                "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP009_ModuleSerialNumber", _
                                                                ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    ' All three power-stage currents come in one reply, and are shown only while
                    ' their own checkbox is ticked.
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP060_CurrentPowerStages")
                        If chk_FSP060_CurrentPowerStages_LiveView.Checked = True Then
                            Try
                                ' A signed 16-bit count is scaled by 250/32768 per unit, so the
                                ' range of −32768 to 32767 maps to about −250 A to +250 A.
                                Dim dConvertUSItoAmpere As Double = 250.0 / 32768.0
                                Dim iCounter As Integer
                                ' Stage n is read at offset (3 − n) × 4, so stage 1 is the last
                                ' 4-character word and stage 3 the first. Convert.ToInt16 with
                                ' base 16 treats the word as two's complement. For example, "4000"
                                ' = 16384 gives 125.000A, and "8000" gives −250.000A.
                                For iCounter = 0 To 2
                                    'normally the conversion factor would be divided by 10 (to get into T) but the control will be given in V also to the power stages.
                                    Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring((2 - iCounter) * 4, 4), 16)) * dConvertUSItoAmpere
                                    ' The label is found by name among the direct children of the
                                    ' power-stage tab page, using a two-digit suffix such as "01".
                                    ' If no control has that name, the lookup yields Nothing,
                                    ' setting Text throws, and the Catch reports it.
                                    DirectCast(tc_TabControl.TabPages.Item(tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls("lbl_FSP060_CurrentPowerStage" & (iCounter + 1).ToString("00")), Label).Text = dValue.ToString("0.000") & "A"
                                Next
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                               "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP060_CurrentPowerStages", _
                                                               ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    ' The offset-correction reply uses the same three-word layout and 250/32768
                    ' scaling as the power-stage currents. Only the target label names differ.
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP061_OffsetCorrectionPowerStages")
                        If chk_FSP061_OffsetCorrectionPowerStages_LiveView.Checked = True Then
                            Try
                                Dim dConvertUSItoAmpere As Double = 250.0 / 32768.0
                                Dim iCounter As Integer
                                ' As above, stage 1 comes from offset 8 and stage 3 from offset 0.
                                ' For example, "FFFF" parses as −1 and shows −0.008A.
                                For iCounter = 0 To 2
                                    'normally the conversion factor would be divided by 10 (to get into T) but the control will be given in V also to the power stages.
                                    Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring((2 - iCounter) * 4, 4), 16)) * dConvertUSItoAmpere
                                    ' The label lookup works the same way as for the currents,
                                    ' with the prefix lbl_FSP061_OffsetCorrectionPowerStage. It
                                    ' must stay a direct child of the power-stage tab page.
                                    DirectCast(tc_TabControl.TabPages.Item(tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls("lbl_FSP061_OffsetCorrectionPowerStage" & (iCounter + 1).ToString("00")), Label).Text = dValue.ToString("0.000") & "A"
                                Next
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                                "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP061_OffsetCorrectionPowerStages", _
                                                                ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP062_OffsetCorrectionGeneral")
                        If chk_FSP062_OffsetCorrectionGeneral_LiveView.Checked = True Then
                            ' The first word is the output current offset, signed and scaled by
                            ' 500/65536. For example, "1000" = 4096 shows 31.250A.
                            Try
                                'normally the conversion factor would be divided by 10 (to get into T) but the control will be given in V also to the power stages.
                                lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent.Text = (Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * (500.0 / 65536)).ToString("0.000") & "A"
                                ' The second word, at offset 4, is the voltage offset, signed and
                                ' scaled by 1800/65536. For example, "1000" = 4096 shows 112.500V.
                                ' The data needs at least 8 characters.
                                lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage.Text = (Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16)) * (1800.0 / 65536)).ToString("0.000") & "V"
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                                "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP062_OffsetCorrectionGeneral", _
                                                                ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP063_ActualValue_HV-DCLinkVoltage")
                        If chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView.Checked = True Then
                            Try
                                ' This voltage is parsed as unsigned, so it is never negative. The
                                ' scale is 900/65536 per unit. For example, "8000" = 32768 shows
                                ' 450.0V, and "FFFF" rounds to 900.0V with the one-decimal format.
                                lbl_FSP063_ActualValue_HV_DCLinkVoltage.Text = (Convert.ToDouble(Convert.ToUInt16(e.sData.Substring(0, 4), 16)) * (900.0 / 65536)).ToString("0.0") & "V"
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                                "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP063_ActualValue_HV-DCLinkVoltage", _
                                                                ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    ' A reply for FSP064 or FSP065 matches its Case and is consumed with no
                    ' display change.
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP064_WaterValveControl")
                        'currently not necessary because always a SetFSPxx command is send to FSP064 and then the FSP064command will be interchanged between the water valve measurement and actuation usage modules.
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP065_ServiceControl")
                        'currently not necessary because always a SetFSPxx command is send to FSP065 and then the FSP065command will be interchanged between the water valve measurement and actuation usage modules.
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP066_ActualValue_OutputCurrent")
                        ' FSP066 to FSP069 share the actual-values checkbox, and each is decoded
                        ' from the first 4 characters of its own reply.
                        If chk_ActualValues_LiveView.Checked = True Then
                            Try
                                Dim dConvertUSItoAmpere As Double = 250.0 / 32768.0
                                ' A signed count is scaled by 250/32768. For example, "0800" =
                                ' 2048 shows 15.625A, and values from "8000" upward are negative.
                                Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * dConvertUSItoAmpere
                                lbl_FSP066_ActualValue_OutputCurrent.Text = dValue.ToString("0.000") & "A"
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                               "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP066_ActualValue_OutputCurrent", _
                                                               ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP067_ActualValue_OutputVoltage")
                        If chk_ActualValues_LiveView.Checked = True Then
                            Try
                                Dim dConvertUSItoOutputVoltage As Double = 900.0 / 32768.0
                                ' The output voltage is signed and scaled by 900/32768. For
                                ' example, "1000" = 4096 shows 112.500V, and "FFFF" shows −0.027V.
                                Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * dConvertUSItoOutputVoltage
                                lbl_FSP067_ActualValue_OutputVoltage.Text = dValue.ToString("0.000") & "V"
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                               "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP067_ActualValue_OutputVoltage", _
                                                               ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP068_ActualValue_LVDCLinkVoltage")
                        If chk_ActualValues_LiveView.Checked = True Then
                            Try
                                Dim dConvertUSItoBusVoltage As Double = 400.0 / 32768.0
                                ' The LV DC link voltage is parsed unsigned with 400/32768 per
                                ' unit, so it runs from 0 to about 799.988V. For example, "4000" =
                                ' 16384 shows 200.000V.
                                Dim dValue As Double = Convert.ToDouble(Convert.ToUInt16(e.sData.Substring(0, 4), 16)) * dConvertUSItoBusVoltage
                                lbl_FSP068_ActualValue_LVDCLinkVoltage.Text = dValue.ToString("0.000") & "V"
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                               "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP068_ActualValue_LVDCLinkVoltage", _
                                                               ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches")
                        If chk_ActualValues_LiveView.Checked = True Then
                            Try
                                Dim dConvertUSItoSumOutputCurrent As Double = 500.0 / 32768.0
                                ' The sum current is signed with twice the single-stage full
                                ' scale, 500/32768 per unit. For example, "0400" = 1024 shows
                                ' 15.625A.
                                Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * dConvertUSItoSumOutputCurrent
                                lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches.Text = dValue.ToString("0.000") & "A"
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                               "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches", _
                                                               ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP070_WaterFlowCurrentValue")
                        If chk_FSP070_WaterFlowMeasurement_LiveView.Checked = True Then
                            Try
                                Dim dConvertUSItoFlow As Double = 0.1
                                ' The flow count is unsigned, with 0.1 l/min per unit. For
                                ' example, "01F4" = 500 shows 50.0 l/min.
                                lbl_FSP070_WaterFlowMeasurement.Text = (Convert.ToDouble(Convert.ToUInt16(e.sData.Substring(0, 4), 16)) * dConvertUSItoFlow).ToString("0.0") & " l/min"
                            Catch ex As Exception
                                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                               "frm_Gamma_t_Jump - EvaluateResponseOfReadFSPxx_Event - " & "FSP070_WaterFlowCurrentValue", _
                                                               ShowMessage.ShowMsgImage.Error)
                            End Try
                        End If
                End Select
            End If

        End Sub

        ''' <summary>
        ''' Query communication with USI module depending on tab in focus if communication execution is activated
        ''' The idea is to send a command and wait until the incoming command has filled the Stack completely
        ''' </summary>
        ''' <param name="sender">Object that invokes this Event.</param>
        ''' <param name="e">E is the default event handler for Timer events.</param>
        Private Sub TimerXXXms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick
            ' Any exception while building or queueing requests is caught, so the timer keeps
            ' ticking.
            Try
                'Filter requests, depending on Tab Page selected
                If ProjectWideVariables.bFT_DeviceOpen = True And _
                    FriendGlobal_bMFUFlashProgrammingActive = False And _
                    ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
                    ' The skip counter throttles polling by send-buffer load. The fuller the
                    ' buffer, the more ticks are skipped before the next round. For example, at 30
                    ' percent the counter climbs from 0 to 30 over 30 ticks, and the 31st tick
                    ' sends. At 0 percent every tick sends. The counter only advances while the
                    ' device is open, no flash programming is active and no parameters are being
                    ' written.
                    If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                        ' The counter is reset before the window and module checks. A round that
                        ' fails those checks is still used up, and the next attempt waits for the
                        ' full skip count again.
                        iSkipTimerExecutionCounter = 0
                        ' Requests are only queued while the form is not minimized, is the active
                        ' window, and has bit 16 (mask 65536) set in its module's iAttributes.
                        ' That last value is looked up by the same USI and module number the reply
                        ' handler filters on.
                        If Me.WindowState <> FormWindowState.Minimized And _
                            GetActiveWindow() = Me.Handle = True And _
                            Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) = True Then
                            ' Only the requests for the selected tab are queued, so switching tabs
                            ' changes which FSPs are polled on the next round. Replies for other
                            ' tabs may still arrive and are shown if their checkbox is on.
                            Select Case tc_TabControl.SelectedTab.Name
                                Case TabEnvironmentData.Name
                                    ' The three environment reads are queued in a fixed order:
                                    ' status, warnings, serial number. Each reply is handled on
                                    ' its own when it arrives.
                                    If chk_EnvironmentLiveView.Checked = True Then
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP001_ModuleStatus", _
                                                                                                                        ""))
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP002_ModuleWarnings", _
                                                                                                                        ""))
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP009_ModuleSerialNumber", _
                                                                                                                        ""))
                                    End If
                                    ' The four actual-value reads share one checkbox, matching the
                                    ' single checkbox the reply handler tests for FSP066 to
                                    ' FSP069.
                                    If chk_ActualValues_LiveView.Checked = True Then
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP066_ActualValue_OutputCurrent", _
                                                                                                                        ""))
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP067_ActualValue_OutputVoltage", _
                                                                                                                        ""))
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP068_ActualValue_DCLinkVoltage", _
                                                                                                                        ""))
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches", _
                                                                                                                        ""))
                                    End If
                                    ' The general offset correction is polled from the environment
                                    ' tab. Its reply is decoded into two labels, current and
                                    ' voltage.
                                    If chk_FSP062_OffsetCorrectionGeneral_LiveView.Checked = True Then
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP062_OffsetCorrectionGeneral", _
                                                                                                                        ""))
                                    End If
                                    ' The FSP name string given here is what the request carries,
                                    ' while the reply handler compares e.iFSP against its own Case
                                    ' strings.
                                    If chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView.Checked = True Then
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP063_ActualValue_HV_DCLinkVoltage", _
                                                                                                                        ""))
                                    End If
                                    ' Water flow is only requested from the environment tab, while
                                    ' its own checkbox is ticked.
                                    If chk_FSP070_WaterFlowMeasurement_LiveView.Checked = True Then
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP070_WaterFlowCurrentValue", _
                                                                                                                        ""))
                                    End If
                                ' The interlock tab sends one read that covers all 80 interlock
                                ' positions. The reply handler splits it into five 16-bit groups.
                                Case TabInterlockConfiguration.Name
                                    If InterlocklistControlVII_7_1.pbchk_LiveView_Checked = True Then
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP004_ModuleInterlocks", _
                                                                                                                        ""))
                                    End If
                                ' The power-stage tab polls currents and offset corrections
                                ' separately, each behind its own checkbox. The replies are
                                ' written to labels looked up by name on this tab.
                                Case TabPowerStages.Name
                                    If chk_FSP060_CurrentPowerStages_LiveView.Checked = True Then
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP060_CurrentPowerStages", _
                                                                                                                        ""))
                                    End If
                                    ' The offset-correction read is queued after the current read
                                    ' in the same round, when both checkboxes are ticked.
                                    If chk_FSP061_OffsetCorrectionPowerStages_LiveView.Checked = True Then
                                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, _
                                                                                     New ACU_Controls.USICommunication("RD", _
                                                                                                                        strctModulePosition.iUSINr, _
                                                                                                                        strctModulePosition.iModuleNr, _
                                                                                                                        "FSP061_OffsetCorrectionPowerStages", _
                                                                                                                        ""))
                                    End If
                            End Select
                        End If
                    Else
                        ' A skipped tick only increments the counter. No request is queued until
                        ' the counter reaches the current buffer fill percentage.
                        iSkipTimerExecutionCounter += 1
                    End If
                End If
            Catch ex As Exception
                ' The error text passed here is shown as the context of the exception message.
                ShowMessage.ShowMessage.ShowMsg(ex, _
                                                "frm_ResonanceSextupole - TimerXXXms_Tick", _
                                                ShowMessage.ShowMsgImage.Error)
            End Try
        End Sub

        'Deactivated and managed by SetValuePanel in order to set PMODE and ControlMode depending on setpoint and control mode state
        Private Sub TabSetValues_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabSetValues.Click      'ピーク切換

        End Sub

    End Class
End Namespace
