' Polls a connected module for live readings while this form is in front, by queuing read requests
' into the USB send buffer on a periodic timer tick. Each tick first runs a countdown that sends
' one module command write when it reaches 1. It then advances a divider counter so that the
' polling body runs only once every several ticks. On those cycles polling needs an open device,
' no file being loaded, the form active and not minimized, and the module info flag showing that
' the connected and defined modules match. The selected tab then decides which readings are
' requested, and when that tab's live-view box is unchecked its display fields are reset to
' placeholders instead.
Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_6
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Only queues requests and resets placeholders; it writes no received values into the labels.
    ''' The countdown sits outside the divider, so it advances on every tick, while everything after
    ''' it runs on the slower divided cycle.
    ''' </summary>
    Private Sub TimerXXXms_Tick(sender As Object, e As EventArgs) Handles TimerXXXms.Tick
        'PCAN hangs on third request. Wait for response from module before sending next command
        If iMFUCommandNOPTimer > 0 Then
            ' The counter is decremented before the check, so a start value of N sends the command
            ' on the tick where it becomes 1 and stops at 0 on the next tick. For example, 3 gives
            ' 2, then 1 (send), then 0. A start value of 1 goes straight to 0 and sends nothing,
            ' and 0 or less skips the block entirely.
            iMFUCommandNOPTimer -= 1
            If iMFUCommandNOPTimer = 1 Then
                ' Writes a two-nibble hex string of 0 to the module command parameter on USI 0,
                ' module 0. This happens once per countdown run, because the counter passes 1 only
                ' once before reaching 0.
                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="WR", _
                                                                  iUSINr:=0, _
                                                                  iModuleNr:=0, _
                                                                  sFSPNr:="FSP010_ModuleCommands", _
                                                                  sFSPData:=mod_Convert.mod_Convert_LongToHexString(l:=0, iLengthOfStringInNibbles:=2))
            End If
        End If

        ' Divider: the counter climbs up to ciTimerExtensionCounterMax, and only the tick that
        ' finds it already at the maximum resets it and polls. Polling therefore happens every
        ' maximum+1 ticks; with a maximum of 4, ticks 1 to 4 count up and tick 5 polls.
        If iTimerExtensionCounter < ciTimerExtensionCounterMax Then
            iTimerExtensionCounter += 1
        Else
            ' The reset comes before the device and window checks, so a cycle skipped by those
            ' checks still waits a full divider period before the next attempt.
            iTimerExtensionCounter = 0
            If ProjectWideVariables.bFT_DeviceOpen = True And ProjectWideVariables.bCurrentlyLoadingFile = False Then
                ' VB And does not short-circuit, so the module info array lookup and the
                ' GetActiveWindow call are evaluated even when the form is minimized. The
                ' attribute test masks iAttributes with the match flag, and CBool treats any
                ' nonzero result as True. GetActiveWindow is compared with this form's handle, so
                ' polling pauses whenever another window is active.
                If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized And GetActiveWindow() = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then
                    ' Matches the selected page against each tab page's Name property. Select Case
                    ' runs only the first matching Case, so exactly one branch acts per cycle.
                    Select Case Me.TabControl.SelectedTab.Name
                        Case TabEnvironmentData.Name
                            'only send messages if user wants it
                            If chk_EnvironmentLiveView.Checked = True Then

                                ' Queues three reads with empty data on USI 0, module 0: supply
                                ' monitoring, module temperatures and the real-time clock. Every
                                ' divided cycle queues the same set again.
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                   iUSINr:=0, _
                                                                   iModuleNr:=0, _
                                                                   sFSPNr:="FSP050_SupplyMonitoring", _
                                                                   sFSPData:="")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                   iUSINr:=0, _
                                                                   iModuleNr:=0, _
                                                                   sFSPNr:="FSP053_ModuleTemperatures", _
                                                                   sFSPData:="")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                   iUSINr:=0, _
                                                                   iModuleNr:=0, _
                                                                   sFSPNr:="FSP240_SW_RealTimeClock", _
                                                                   sFSPData:="")
                            Else
                                ' With live view off, every environment readout shows the
                                ' placeholder text, so values from an earlier poll are not left on
                                ' screen.
                                Me.lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
                                Me.lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
                                Me.lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
                                Me.lbl_ModuleDigitalPowerPos5_0V.Text = "- - -"
                                Me.lbl_ModuleAnalogPowerPos12_0V.Text = "- - -"
                                Me.lbl_ModuleAnalogPowerNeg12_0V.Text = "- - -"
                                Me.ModulePowerPad1.Text = "- - -"
                                Me.ModulePowerPad2.Text = "- - -"
                                Me.lbl_EnvironmentTemperatureValue.Text = "- - -"
                                Me.lbl_DCDCConverterTemperatureValue.Text = "- - -"
                                Me.lbl_RegulatorTemperatureValue.Text = "- - -"

                                ' Grey 224,224,224 resets the background colour of the voltage and
                                ' temperature labels. ModulePowerPad1 and ModulePowerPad2 get only
                                ' their text reset here.
                                Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_DCDCConverterTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_RegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

                                ' The clock field is cleared to an empty string rather than to the
                                ' placeholder used by the other fields.
                                Me.MFULocalTime.Text = String.Empty
                            End If

                        ' Controller live view queues thirteen reads per cycle. First comes module
                        ' status. Then come set value, actual value, deviation, PI output and
                        ' slope limiter values for controller 1, and the same five for controller
                        ' 2. Last come the adder sum and the controller status bits.
                        Case TabControllerConfiguration.Name
                            'only send messages if user wants it
                            If chk_ControllerLiveView.Checked = True Then

                                'Status Bits
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP001_ModuleStatus", _
                                                                             sFSPData:="")

                                'controller 1 and 2
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP071_Controller1_SetValue", _
                                                                             sFSPData:="")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP072_Controller1_ActualValue", _
                                                                             sFSPData:="")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP076_Controller1_SetValueDeviation", _
                                                                             sFSPData:="")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP077_Controller1_PI_Output", _
                                                                             sFSPData:="")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP079_SlopeLimiterValues_C1", _
                                                                             sFSPData:="")


                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP081_Controller2_SetValue", _
                                                                             sFSPData:="")


                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP082_Controller2_ActualValue", _
                                                                             sFSPData:="")


                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP086_Controller2_SetValueDeviation", _
                                                                             sFSPData:="")


                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP087_Controller2_PI_Output", _
                                                                             sFSPData:="")


                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP089_SlopeLimiterValues_C2", _
                                                                             sFSPData:="")


                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP092_AdderSumOut", _
                                                                             sFSPData:="")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP121_Controller_Status_Bits", _
                                                                             sFSPData:="")

                            Else
                                ' With controller live view off, the diagram returns to its idle
                                ' look: status and lock labels get ControlLight and placeholder
                                ' text, indicator lamps turn black, and switch images show their
                                ' empty variants.
                                Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = SystemColors.ControlLight
                                Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"
                                ' Set-value labels 1 and 2 and the remote label are shown, and
                                ' label 3 is hidden. This gives a fixed layout that does not
                                ' depend on the last received status.
                                Me.lbl_LocalSetValue_1.Visible = True
                                Me.lbl_LocalSetValue_2.Visible = True
                                Me.lbl_LocalSetValue_3.Visible = False
                                Me.lbl_RemoteSetValue.Visible = True

                                Me.lbl_DegaussingComparatorOutput1.BackColor = Color.Black
                                Me.lbl_DegaussingComparatorOutput2.BackColor = Color.Black
                                Me.lbl_DegaussingComparatorOutput3.BackColor = Color.Black
                                Me.lbl_DegaussingComparatorOutput4.BackColor = Color.Black
                                Me.lbl_DegaussingComparatorOutput5.BackColor = Color.Black
                                Me.lbl_DegaussingComparatorOutput6.BackColor = Color.Black
                                ' The pre-mux switch uses the UD empty image, while the other
                                ' switches use the LR empty image.
                                Me.lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_Empty_29x25
                                Me.lbl_SwitchControllerOutput.Image = My.Resources.Switch_LR_Empty_25x29

                                Me.lbl_SwitchFiringSignalC1_1.BackColor = Color.Black
                                Me.lbl_SwitchFiringSignalC1_2.BackColor = Color.Black
                                Me.lbl_SwitchFiringSignalC2_1.BackColor = Color.Black
                                Me.lbl_SwitchFiringSignalCx.BackColor = Color.Black

                                Me.lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_Empty_25x29
                                Me.lbl_V5V6ComparatorOutput1.BackColor = Color.Black
                                Me.lbl_V5V6ComparatorOutput2.BackColor = Color.Black
                                Me.lbl_SwitchV5V6.Image = My.Resources.Switch_LR_Empty_25x29


                                Me.lbl_ControllerConfiguration_ControllerLock.BackColor = SystemColors.ControlLight
                                Me.lbl_ControllerConfiguration_ControllerLock.Text = "- - -"
                                ' All eleven controller lock lamps, 01 to 11, turn black.
                                Me.lbl_ControllerLock01.BackColor = Color.Black
                                Me.lbl_ControllerLock02.BackColor = Color.Black
                                Me.lbl_ControllerLock03.BackColor = Color.Black
                                Me.lbl_ControllerLock04.BackColor = Color.Black
                                Me.lbl_ControllerLock05.BackColor = Color.Black
                                Me.lbl_ControllerLock06.BackColor = Color.Black
                                Me.lbl_ControllerLock07.BackColor = Color.Black
                                Me.lbl_ControllerLock08.BackColor = Color.Black
                                Me.lbl_ControllerLock09.BackColor = Color.Black
                                Me.lbl_ControllerLock10.BackColor = Color.Black
                                Me.lbl_ControllerLock11.BackColor = Color.Black



                            End If
                        ' These tabs take no action on the divided cycle and queue no requests.
                        Case TabInternalScope.Name
                        Case TabFunctionsgenerator.Name
                            ' Runs on every divided cycle with no live-view check. It copies the
                            ' project-wide read-button visibility into the function generator
                            ' control, so a change to that flag shows up within one divider
                            ' period.
                            Me.UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible
                        Case TabRemoteControl.Name
                        Case TabSystemconfiguration.Name
                        Case TabDatalogger.Name
                        ' MPS live view queues three reads: module status and the set-value
                        ' deviations of controllers 1 and 2. These reads are also in the
                        ' controller tab's set, but only one tab branch runs per cycle, so they
                        ' are never queued twice in one cycle.
                        Case TabMPS.Name
                            'only send messages if user wants it
                            If chk_MPSLiveView.Checked = True Then

                                'Status Bits
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP001_ModuleStatus", _
                                                                             sFSPData:="")

                                'controller 1 and 2
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP076_Controller1_SetValueDeviation", _
                                                                             sFSPData:="")


                                mod_Events.mod_Events_WriteIntoUSBSendBuffer(sRDWR:="RD", _
                                                                             iUSINr:=0, _
                                                                             iModuleNr:=0, _
                                                                             sFSPNr:="FSP086_Controller2_SetValueDeviation", _
                                                                             sFSPData:="")
                            Else

                                ' With MPS live view off, only the MPS status label is reset, to
                                ' ControlLight and placeholder text.
                                Me.lbl_MPS_StatusDisplayed.BackColor = SystemColors.ControlLight
                                Me.lbl_MPS_StatusDisplayed.Text = "- - -"
                            End If


                    End Select
                End If
            End If
        End If
    End Sub

End Class
End Namespace
