' Polls a connected module for live values on each Timer500ms tick while this form is shown and
' active. Reads are queued through mod_Events_WriteIntoUSBSendBuffer as "RD" requests addressed by
' the USI and module number in strctModulePosition. The selected tab decides which parameters are
' requested. Polling depends on flags in ProjectWideVariables and FriendGlobal state, and is
' slowed down as the USB send buffer fills.
Option Explicit On

Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks,
        IInterlockNotPending,
        IInterlockNotMemorized,
        Iplst_AllInterlockTexts,
        IpsModuleName,
        Ichk_AddConfigurationToParameters,
        ISendModuleConfiguration

#Region " Timer events "

    Private Sub Timerxxxms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer500ms.Tick

        ' Polling stops while the device is closed, while flash programming runs, or while
        ' parameters are being written into the send buffer, so live-view reads are not mixed into
        ' those transfers.
        If ProjectWideVariables.bFT_DeviceOpen = True And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

            ' Skips as many ticks as the buffer's fill percentage before running once. For
            ' example, at 3 percent the counter goes 0→1→2→3 over three skipped ticks, and on the
            ' fourth tick 3 is not less than 3, so it resets and runs. At 0 percent, every tick
            ' runs.
            If iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter += 1
            Else
                iSkipTimerExecutionCounter = 0

                ' Reads are sent only when the form is not minimized, is the active window, and
                ' the module's iAttributes has the 65536 bit set.
                If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) Then
                    ' The selected tab picks the parameter set. Each call queues one read of a
                    ' named parameter for this module.
                    Select Case tabctl_ADIOMII.SelectedTab.Name
                        Case TabEnvironment_data.Name
                            If chk_EnvironmentLiveView.Checked = True Then
                                ' Queues these eight environment reads in this order, but only
                                ' while the environment live-view box is checked.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP122_AnalogInputValuesOverX4", "")
                            End If
                        Case TabCalibrate.Name
                        Case TabInterlock_Configuration.Name
                            If Me.WindowState <> FormWindowState.Minimized Then

                                If _
                                    InterlocklistControl.pbchk_LiveView_Checked = True Then

                                    ' Interlock reads are queued only when the interlock list
                                    ' control's live-view option is checked.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                                                      "FSP004_ModuleInterlocks", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                                                      "FSP051_PotiValues", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                                                      "FSP052_ComparatorValues", "")

                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP121_Generic_ADCs_ComparatorThresholds", "")
                                End If
                            End If
                        Case TabFunctiongenerator.Name
                            ' Keeps the read button's visibility in step with the project-wide
                            ' flag. No reads are queued for this tab.
                            UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible
                        Case TabIC_HAUS_Configuration.Name

                            If Me.WindowState <> FormWindowState.Minimized Then
                                If chk_ICJXLiveView.Checked Then

                                    ' For this tab, reading is handed to
                                    ' Read_IO_StageValuesFromInputPorts instead of direct buffer
                                    ' calls.
                                    Read_IO_StageValuesFromInputPorts()

                                End If
                            End If

                    End Select
                End If
            End If
        End If

    End Sub

#End Region

End Class
End Namespace
