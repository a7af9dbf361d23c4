' Polls the connected module on each timer tick and shows the live values for the selected tab.
' Polling runs only when the USB device is open and no flash programming or parameter write is in
' progress. It is also throttled by how full the USB send buffer is. It further needs this form to
' be the active, non-minimized window and bit 65536 set in the module's attributes. Each allowed
' tick queues read requests for the selected tab, but only while that tab's live-view option is
' on.
Namespace Power_Config_Advanced
Partial Friend Class frm_ADCII_7_1
    Inherits System.Windows.Forms.Form

#Region "Local Types"
    Public Structure strct_TemperatureValues
        Public dTemperature As Double
        Public dControllerP As Double
        Public dControllerI As Double
        Public dControllerPI As Double
    End Structure
#End Region

    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick

        ' Runs before every gate, so the button follows the shared flag even while the device is
        ' closed or polling is skipped.
        btn_ReadTempContrPIConfiguration.Visible = ProjectWideVariables.bReadButtonVisible

        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

            ' Skips as many ticks as the buffer's fill percentage. At 30 percent, the counter
            ' climbs from 0 to 30 over 30 skipped ticks, and the 31st tick resets it and polls. At
            ' 0 percent every tick polls.
            If iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter += 1
                Exit Sub
            Else
                iSkipTimerExecutionCounter = 0
            End If

            ' Plain And evaluates every operand, so GetActiveWindow and the attribute lookup run
            ' even when the form is minimized. A nonzero result of the bit mask converts to True.
            If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) Then

                ' Only the visible tab's parameters are requested, which keeps unneeded reads out
                ' of the send buffer.
                Select Case ADCTabControl.SelectedTab.Name
                    Case TabEnvironmentData.Name
                        If chk_EnvironmentLiveView.Checked Then

                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", "")
                            mod_Events_Send_DCCT_CorrFactors_To_ucMFUPSUData()

                            ' Index 0 shows factor A. Any other index shows factor B.
                            If mux_CorrFactorSelector.piMuxSelectedIndex = 0 Then
                                lbl_SelectedCorrFactor.Text = ProjectWideVariables.sCorrectionFactor_A
                            Else
                                lbl_SelectedCorrFactor.Text = ProjectWideVariables.sCorrectionFactor_B
                            End If

                        End If


                    ' The calibration tab has no live polling.
                    Case TabCalibration.Name

                    Case TabTemperatureControl.Name
                        If chk_TemperaturesLiveView.Checked Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", "")
                            ' Module temperatures are also read by the environment tab, but only
                            ' one tab is polled per tick, so it is queued once.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP076_Controller1_SetValueDeviation", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_PI_Output", "")

                        End If

                    Case TabInterlockConfiguration.Name
                        ' This tab's live-view switch is read from the interlock list control, not
                        ' from a checkbox on this form.
                        If InterlocklistControl.pbchk_LiveView_Checked Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                        End If
                End Select

            End If
        End If

    End Sub

End Class
End Namespace
