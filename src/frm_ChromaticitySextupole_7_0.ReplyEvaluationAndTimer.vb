' Polls one power-supply module over the USI link and shows its read responses on this form. Each
' tick of TimerXXXms queues "RD" requests for the FSP parameters that belong to the selected tab,
' throttled by how full the USB send buffer is. The replies arrive as MyUSIDataEventArgs in
' EvaluateResponseOfReadFSPxx_Event. That handler drops replies for other modules, decodes the hex
' payload according to the FSP code, and updates labels or the interlock list. The two methods
' share strctModulePosition and the live-view check boxes, so a parameter is both requested and
' displayed only while its box is checked.
Imports System.Threading
Imports NationalInstruments
Imports MessagingToolkit.QRCode.Codec
Imports ACU_Controls
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
    ''' <summary>
    ''' This modules handles the GUI of the Chromaticity Sextupole power supply (and only 1 Power Supply, independent of the number of USI/Modules entered in frm_DeviceSelection)
    ''' </summary>
    ''' <remarks></remarks>
    Partial Friend Class frm_ChromaticitySextupole_7_0
        Inherits System.Windows.Forms.Form
        Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

        ''' <summary>
        ''' Evaluates the MODULE and DIAGNOSE read responses for the device.
        ''' </summary>
        ''' <param name="sender">The object that raises this event.</param>
        ''' <param name="e">The <see cref="MyUSIDataEventArgs"/> instance containing the event data.</param>
        Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
            ' Replies for every USI and module may reach this handler, so only those matching this
            ' form's module position are decoded; all others are ignored.
            If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

                Dim lModuleStatus As ULong
                Dim lModuleWarnings As ULong

                ' VB evaluates the Case expressions in order and stops at the first match, so a
                ' reply converts the FSP names one by one until its own code is found. No branch
                ' falls through to the next one.
                Select Case e.iFSP

                    Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                        If chk_EnvironmentLiveView.Checked Then
                            Try
                                ' The payload is parsed as hex into an unsigned 64-bit value, so
                                ' more than 16 significant hex digits cause an overflow that the
                                ' Catch reports. Example: "0120" is 288, which is 256 + 32. If the
                                ' helper counts bits from zero, bits 8 and 5 are set, giving
                                ' "Highspeed" and "Tripline OK", while bit 3 is clear, giving
                                ' "warnings".
                                lModuleStatus = Convert.ToUInt64(e.sData, 16)
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleStatus, 8) Then
                                    lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                                Else
                                    lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_USIInHighspeed.Text = "USI in Standard mode"
                                End If
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleStatus, 5) Then
                                    lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_Interlocks.Text = "Tripline OK"
                                Else
                                    lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_Interlocks.Text = "Tripline tripped"
                                End If
                                ' For this bit the sense is inverted compared with the label text:
                                ' a set bit means no warnings and is shown green.
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleStatus, 3) Then
                                    lbl_Warnings.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_Warnings.Text = "No Warnings"
                                Else
                                    lbl_Warnings.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_Warnings.Text = "warnings"
                                End If

                            Catch ex As Exception
                                ' On a parse failure the three labels keep whatever state they had
                                ' from the last good reply.
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP001_ModuleStatus", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP002_ModuleWarnings")
                        If chk_EnvironmentLiveView.Checked Then
                            Try
                                ' Only the three lowest bits are read. In each case a set bit is
                                ' the good state, shown green. Example: "0003" sets bits 0 and 1,
                                ' so fan and water flow show green, while bit 2 is clear and the
                                ' PWM label turns coral.
                                lModuleWarnings = Convert.ToUInt64(e.sData, 16)
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleWarnings, 2) Then
                                    lbl_PowerStagePWMisInLimit.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_PowerStagePWMisInLimit.Text = "Power Stage PWM is in limit"
                                Else
                                    lbl_PowerStagePWMisInLimit.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_PowerStagePWMisInLimit.Text = "Power Stage PWM is out of limit"
                                End If
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleWarnings, 1) Then
                                    lbl_FanUnitIndicatesWarning.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_FanUnitIndicatesWarning.Text = "Fan unit indicates NO warning"
                                Else
                                    lbl_FanUnitIndicatesWarning.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_FanUnitIndicatesWarning.Text = "Fan unit indicates warning"
                                End If
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleWarnings, 0) Then
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.Text = "Water Flow Measurement NOT below warning threshold"
                                Else
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.Text = "Water Flow Measurement below warning threshold"
                                End If

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP002_ModuleWarnings", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                        ' This branch is gated by the interlock control's own live-view flag, not
                        ' by chk_EnvironmentLiveView, because the timer requests FSP004 only on
                        ' the interlock tab.
                        If InterlocklistControlVII_7_1.pbchk_LiveView_Checked Then
                            Dim UINT32InterlockStatusPending As UInt32
                            Dim UINT32InterlockStatusMemorized As UInt32
                            Try
                                ' The payload holds 64 hex characters: four 32-bit pending words
                                ' in characters 0 to 31, then four memorized words in characters
                                ' 32 to 63. Words are taken from the right end. For j = 0 the
                                ' pending word is at 24 and the memorized word at 56; for j = 3
                                ' they are at 0 and 32. A shorter payload throws inside Substring.
                                For j As Int32 = 0 To 3
                                    UINT32InterlockStatusPending = Convert.ToUInt32(e.sData.Substring(24 - j * 8, 8), 16)
                                    UINT32InterlockStatusMemorized = Convert.ToUInt32(e.sData.Substring(56 - j * 8, 8), 16)
                                    For i As Int32 = 0 To 31
                                        ' Word j, bit i becomes interlock index i + j*32, giving
                                        ' indices 0 to 127. The memorized flag is passed before
                                        ' the pending flag, matching the parameter order of the
                                        ' list method.
                                        InterlocklistControlVII_7_1.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(i + j * 32, mod_Functions_CheckIfSpecificBitIsSet(UINT32InterlockStatusMemorized, i), mod_Functions_CheckIfSpecificBitIsSet(UINT32InterlockStatusPending, i))
                                    Next
                                Next

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP004_ModuleInterlocks", ShowMsgImage.Critical)
                            End Try
                            ' The refresh runs after the Catch as well. If parsing fails partway
                            ' through, the entries already written are still displayed, and the
                            ' rest keep their old values.
                            InterlocklistControlVII_7_1.RefreshInterlockList()
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                        If chk_EnvironmentLiveView.Checked Then
                            Try
                                ' Only the first 12 characters are shown. A payload shorter than
                                ' 12 characters throws ArgumentOutOfRangeException, which is
                                ' reported, and the label keeps its previous text.
                                lbl_ModuleSerialNumber.Text = e.sData.Substring(0, 12)
                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP009_ModuleSerialNumber", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP060_CurrentPowerStages")

                        If chk_FSP060_CurrentPowerStages_LiveView.Checked Then
                            Try
                                ' Each 4-hex-digit word is read as a signed Int16 and scaled.
                                ' Example: "0100" is 256, and 256 × 0.00762939453125 = 1.953125,
                                ' shown as "1.953A". "FFFF" is −1, shown as "-0.008A".
                                Dim dConvFact As Double = 0.00762939453125
                                Dim dValue As Double
                                For j As Integer = 0 To 7
                                    ' The eight words are stored in reverse: label 01 takes the
                                    ' last four characters (28 to 31), and label 08 takes the
                                    ' first four (0 to 3).
                                    dValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring((7 - j) * 4, 4), 16)) * dConvFact
                                    ' Labels are looked up by name in the TabPowerStages page's
                                    ' own Controls collection. They must sit directly on that page
                                    ' with exactly these names, or the lookup yields Nothing and
                                    ' setting Text throws into the Catch.
                                    DirectCast(Me.tc_TabControl.TabPages(Me.tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls.Item("lbl_FSP060_CurrentPowerStage" & (j + 1).ToString("00")), Label).Text = dValue.ToString("0.000") & "A"
                                Next

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP060_CurrentPowerStages", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP061_OffsetCorrectionPowerStages")

                        If chk_FSP061_OffsetCorrectionPowerStages_LiveView.Checked Then
                            Try
                                ' The word layout, signed parsing and scale are the same as for
                                ' FSP060, but the results go to the offset-correction labels.
                                Dim dConvFact As Double = 0.00762939453125
                                Dim dValue As Double
                                For j As Integer = 0 To 7
                                    dValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring((7 - j) * 4, 4), 16)) * dConvFact
                                    DirectCast(Me.tc_TabControl.TabPages(Me.tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls.Item("lbl_FSP061_OffsetCorrectionPowerStage" & (j + 1).ToString("00")), Label).Text = dValue.ToString("0.000") & "A"
                                Next

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP061_OffsetCorrectionPowerStages", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP062_OffsetCorrectionGeneral")
                        If chk_FSP062_OffsetCorrectionGeneral_LiveView.Checked Then
                            Try
                                ' Characters 0 to 3 hold a signed current and characters 4 to 7 a
                                ' signed voltage, each with its own scale. Example: "0400" is
                                ' 1024, giving 9.375 A for the current; the same word in the
                                ' voltage slot gives "25.000V".
                                lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent.Text = (Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * 0.0091552734375).ToString("0.000") & "A"
                                lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage.Text = (Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16)) * 0.0244140625).ToString("0.000") & "V"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP062_OffsetCorrectionGeneral", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP063_VoltageDCLinkLowerHalf")
                        If chk_FSP063_VoltageDCLinkLowerHalf_LiveView.Checked Then
                            Try
                                ' This word is parsed as unsigned UInt16, so it never displays
                                ' negative. Example: "8000" is 32768, and 32768 × 0.006103515625
                                ' gives "200.0V".
                                lbl_FSP063_VoltageDCLinkLowerHalf.Text = (Convert.ToDouble(Convert.ToUInt16(e.sData.Substring(0, 4), 16)) * 0.006103515625).ToString("0.0") & "V"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP063_VoltageDCLinkLowerHalf", ShowMsgImage.Critical)
                            End Try
                        End If

                    ' With no fall-through in VB, FSP064 and FSP065 are matched here and take no
                    ' action; they are never handled by the FSP066 branch below.
                    Case mod_Convert_FSPStringIntoInteger("FSP064_WaterValveControl")
                    Case mod_Convert_FSPStringIntoInteger("FSP065_ServiceControl")
                    Case mod_Convert_FSPStringIntoInteger("FSP066_ActualValue_OutputCurrent")
                        If chk_ActualValues_LiveView.Checked Then
                            Try
                                Dim dConvFact As Double = 0.0091552734375
                                ' Signed parsing lets the current display below zero. Example:
                                ' "FFFF" is −1, and −1 × 0.0091552734375 is shown as "-0.009A".
                                ' "0400" gives "9.375A".
                                Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * dConvFact
                                lbl_FSP066_ActualValue_OutputCurrent.Text = dValue.ToString("0.000") & "A"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP066_ActualValue_OutputCurrent", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP067_ActualValue_OutputVoltage")
                        If chk_ActualValues_LiveView.Checked Then
                            Try
                                Dim dConvFact As Double = 0.0244140625
                                Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * dConvFact
                                lbl_FSP067_ActualValue_OutputVoltage.Text = dValue.ToString("0.000") & "V"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP067_ActualValue_OutputVoltage", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP068_ActualValue_DCLinkVoltage")
                        If chk_ActualValues_LiveView.Checked Then
                            Try
                                Dim dConvFact As Double = 0.01220703125
                                ' The DC-link value is parsed as unsigned, unlike output current
                                ' and voltage. Example: "0800" is 2048, and 2048 × 0.01220703125
                                ' gives "25.000V".
                                Dim dValue As Double = Convert.ToDouble(Convert.ToUInt16(e.sData.Substring(0, 4), 16)) * dConvFact
                                lbl_FSP068_ActualValue_DCLinkVoltage.Text = dValue.ToString("0.000") & "V"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP068_ActualValue_DCLinkVoltage", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches")
                        If chk_ActualValues_LiveView.Checked Then
                            Try
                                Dim dConvFact As Double = 0.030517578125
                                ' Signed with a coarser scale than FSP066. Example: "0200" is 512,
                                ' and 512 × 0.030517578125 gives "15.625A".
                                Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * dConvFact
                                lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches.Text = dValue.ToString("0.000") & "A"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches", ShowMsgImage.Critical)
                            End Try
                        End If

                        '****************************************************************************
                    Case mod_Convert_FSPStringIntoInteger("FSP070_WaterFlowCurrentValue")
                        If chk_FSP070_WaterFlowMeasurement_LiveView.Checked Then
                            Try
                                Dim dConvFact As Double = 0.1
                                ' Unsigned, in tenths. Example: "00FA" is 250, giving "25.0
                                ' l/min".
                                lbl_FSP070_WaterFlowMeasurement.Text = (Convert.ToDouble(Convert.ToUInt16(e.sData.Substring(0, 4), 16)) * dConvFact).ToString("0.0") & " l/min"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ChromaticitySextupole - EvaluateResponseOfReadFSPxx_Event - FSP070_WaterFlowCurrentValue", ShowMsgImage.Critical)
                            End Try

                        End If

                End Select

            End If

        End Sub

        ''' <summary>
        ''' Handles the Tick event of the Timer XXX ms control.
        ''' </summary>
        ''' <param name="sender">The source of the event.</param>
        ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
        Private Sub TimerXXXms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick
            ' A single Try covers the whole tick, so a failure is reported once for that tick, and
            ' later ticks try again.
            Try
                ' No requests are queued while the device is closed, during flash programming, or
                ' while parameters are being written into the send buffer. This keeps polling out
                ' of those transfers.
                If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

                    'reset counter if necessary. Make program more responsive
                    If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                        ' The counter has caught up with the buffer fill percentage, so this tick
                        ' may send. Example: at 30 % fill the counter climbs from 0 to 30 over 30
                        ' skipped ticks, and the 31st tick sends. At 0 % fill every tick sends.
                        ' The counter is reset even if the window checks below then suppress
                        ' sending.
                        iSkipTimerExecutionCounter = 0

                        ' Polling runs only while the form is not minimized, is the active window,
                        ' and bit 16 of the module's attributes is set, that is, iAttributes And
                        ' 65536 is non-zero.
                        If Not (Me.WindowState = FormWindowState.Minimized) And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) Then

                            ' Only the parameters shown on the selected tab are requested. The
                            ' replies are decoded asynchronously by
                            ' EvaluateResponseOfReadFSPxx_Event, which checks the same live-view
                            ' boxes again.
                            Select Case Me.tc_TabControl.SelectedTab.Name

                                Case TabEnvironmentData.Name
                                    If chk_EnvironmentLiveView.Checked Then
                                        ' Each request carries "RD", this form's USI and module
                                        ' numbers, and the FSP name. It is queued through the
                                        ' shared send-buffer routine in the order written here.
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", ""))
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP002_ModuleWarnings", ""))
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", ""))
                                    End If
                                    If chk_ActualValues_LiveView.Checked Then
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ActualValue_OutputCurrent", ""))
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_ActualValue_OutputVoltage", ""))
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP068_ActualValue_DCLinkVoltage", ""))
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches", ""))
                                    End If
                                    If chk_FSP062_OffsetCorrectionGeneral_LiveView.Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_OffsetCorrectionGeneral", ""))
                                    If chk_FSP063_VoltageDCLinkLowerHalf_LiveView.Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_VoltageDCLinkLowerHalf", ""))
                                    If chk_FSP070_WaterFlowMeasurement_LiveView.Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_WaterFlowCurrentValue", ""))

                                Case TabInterlockConfiguration.Name
                                    ' The interlock words are polled only on their own tab, and
                                    ' only while the interlock control's live view is on.
                                    If InterlocklistControlVII_7_1.pbchk_LiveView_Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", ""))

                                Case TabPowerStages.Name
                                    ' Both power-stage reads fill labels on TabPowerStages. The
                                    ' evaluator looks those labels up by name there.
                                    If chk_FSP060_CurrentPowerStages_LiveView.Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_CurrentPowerStages", ""))
                                    If chk_FSP061_OffsetCorrectionPowerStages_LiveView.Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_OffsetCorrectionPowerStages", ""))

                            End Select

                        End If
                    Else
                        ' This tick is skipped, so a fuller send buffer waits more ticks between
                        ' polls.
                        iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                    End If

                End If

            Catch ex As Exception
                ShowMsg(ex, "frm_ResonanceSextupole - TimerXXXms_Tick", ShowMsgImage.Critical)
            End Try

        End Sub
    End Class
End Namespace
