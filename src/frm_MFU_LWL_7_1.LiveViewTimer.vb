' Drives the form's periodic work from one timer tick: it counts down a pending module-command
' timer and, on every eleventh tick, polls the device for the tab the user is looking at. Both
' paths only queue USICommunication requests through mod_Events_WriteIntoUSBSendBuffer, and
' nothing here waits for a reply. Polling needs the device to be open, no file to be loading, the
' form to be shown and active, and the module's attribute flag 65536 to be set. On a tab with a
' live-view checkbox, a checked box queues reads of that tab's parameters and an unchecked box
' resets its display fields to placeholders.
Imports mod_Convert = Power_Config_Advanced.mod_Convert
Imports mod_Events = Power_Config_Advanced.mod_Events
Imports mod_Module_TabEnvironmentData = Power_Config_Advanced.mod_Module_TabEnvironmentData
Imports Power_Config_Advanced
Imports ACU_Controls
Imports mod_Variables = Power_Config_Advanced.mod_Variables
Imports ShowMsg

Namespace Power_Config_Advanced
Partial Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' iMFUCommandNOPTimer and iTimerExtensionCounter keep their values between ticks, so what a
    ''' tick does depends on how many ticks have passed since they were last set.
    ''' </summary>
    Private Sub TimerXXXms_Tick(sender As Object, e As EventArgs) Handles TimerXXXms.Tick
        ' The countdown stops at zero. A value of zero or below means no command is pending, and
        ' the block is skipped.
        If (iMFUCommandNOPTimer > 0) Then
            iMFUCommandNOPTimer -= 1

            ' The write fires once per countdown, on the tick that moves the counter from 2 to 1.
            ' For example, if the counter is set to 5, the write fires on the fourth tick and the
            ' counter reaches 0 on the fifth. A counter set to 1 just drops to 0 without sending
            ' anything.
            If (iMFUCommandNOPTimer = 1) Then
                ' Queues a write of zero to FSP010_ModuleCommands, formatted by
                ' mod_Convert_LongToHexString with 2 as its second argument.
                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0L, 2)))
            End If
        End If

        ' Divides the tick rate. The counter climbs from 0 to 10, and the tick that finds it at 10
        ' does the polling, so polling happens once every 11 ticks. Starting from 0, that is ticks
        ' 11, 22 and 33.
        If (iTimerExtensionCounter < 10) Then
            iTimerExtensionCounter += 1
        Else

            ' The reset happens before the checks below, so a skipped poll (device closed or form
            ' inactive) still waits a full 11 ticks before trying again.
            iTimerExtensionCounter = 0

            ' No requests are queued while the device is closed or a file is loading.
            If (ProjectWideVariables.bFT_DeviceOpen = True) And (ProjectWideVariables.bCurrentlyLoadingFile = False) Then
                ' Polls only when the form is not minimized, GetActiveWindow reports it as the
                ' active window, and the module selected by strctModulePosition has the 65536 bit
                ' set in iAttributes. The And masks that bit, and Convert.ToBoolean turns any
                ' nonzero result into True.
                If (WindowState <> FormWindowState.Minimized) And (GetActiveWindow() = Me.Handle) And (Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536)) Then
                    ' Only the currently selected tab is serviced, matched by its control Name. A
                    ' tab without a Case gets nothing.
                    Select Case TabControl.SelectedTab.Name

                        Case TabEnvironmentData.Name
                            ' Queues three reads per poll cycle while environment live view is
                            ' checked.
                            If (chk_EnvironmentLiveView.Checked = True) Then
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP050_SupplyMonitoring", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP053_ModuleTemperatures", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP240_SW_RealTimeClock", ""))
                            Else
                                ' While live view is off, every poll cycle rewrites the
                                ' placeholders, so the fields keep showing "- - -" whatever text
                                ' they held before.
                                lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
                                lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
                                lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
                                lbl_ModuleDigitalPowerPos5_0V.Text = "- - -"
                                lbl_ModuleAnalogPowerPos12_0V.Text = "- - -"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = "- - -"
                                ModulePowerPad1.Text = "- - -"
                                ModulePowerPad2.Text = "- - -"

                                lbl_EnvironmentTemperatureValue.Text = "- - -"
                                lbl_DCDCConverterTemperatureValue.Text = "- - -"
                                lbl_RegulatorTemperatureValue.Text = "- - -"

                                ' The value fields get a neutral gray. ModulePowerPad1 and
                                ' ModulePowerPad2 have their text reset but keep their current
                                ' colour.
                                lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(224, 224, 224)

                                lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_DCDCConverterTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_RegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

                                ' The clock field is emptied instead of getting the placeholder.
                                MFULocalTime.Text = String.Empty
                            End If

                        Case TabControllerConfiguration.Name
                            ' Queues thirteen reads per poll cycle: module status, the set,
                            ' actual, deviation, PI output and slope limiter values of both
                            ' controllers, the adder sum, and the controller status bits.
                            If (chk_ControllerLiveView.Checked = True) Then
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP001_ModuleStatus", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP071_Controller1_SetValue", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP072_Controller1_ActualValue", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP077_Controller1_PI_Output", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP079_SlopeLimiterValues_C1", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP081_Controller2_SetValue", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP082_Controller2_ActualValue", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP087_Controller2_PI_Output", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP089_SlopeLimiterValues_C2", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP092_AdderSumOut", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP121_Controller_Status_Bits", ""))

                            Else
                                ' While live view is off, every poll cycle resets the whole
                                ' controller diagram to its idle look.
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = SystemColors.ControlLight
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"

                                ' The idle layout shows local set values 1 and 2 and the remote
                                ' set value, with local set value 3 hidden.
                                lbl_LocalSetValue_1.Visible = True
                                lbl_LocalSetValue_2.Visible = True
                                lbl_LocalSetValue_3.Visible = False
                                lbl_RemoteSetValue.Visible = True

                                ' Indicator labels turn black and switch graphics get their empty
                                ' images, so no comparator, firing-signal or lock state is shown.
                                lbl_DegaussingComparatorOutput1.BackColor = Color.Black
                                lbl_DegaussingComparatorOutput2.BackColor = Color.Black
                                lbl_DegaussingComparatorOutput3.BackColor = Color.Black
                                lbl_DegaussingComparatorOutput4.BackColor = Color.Black
                                lbl_DegaussingComparatorOutput5.BackColor = Color.Black
                                lbl_DegaussingComparatorOutput6.BackColor = Color.Black

                                lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_Empty_29x25
                                lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25

                                lbl_SwitchFiringSignalC1_1.BackColor = Color.Black
                                lbl_SwitchFiringSignalC1_2.BackColor = Color.Black
                                lbl_SwitchFiringSignalC2_1.BackColor = Color.Black
                                lbl_SwitchFiringSignalCx.BackColor = Color.Black

                                lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_Empty_25x29
                                lbl_V5V6ComparatorOutput1.BackColor = Color.Black
                                lbl_V5V6ComparatorOutput2.BackColor = Color.Black
                                lbl_SwitchV5V6.Image = My.Resources.Switch_LR_Empty_25x29

                                lbl_ControllerConfiguration_ControllerLock.BackColor = SystemColors.ControlLight
                                lbl_ControllerConfiguration_ControllerLock.Text = "- - -"

                                lbl_ControllerLock01.BackColor = Color.Black
                                lbl_ControllerLock02.BackColor = Color.Black
                                lbl_ControllerLock03.BackColor = Color.Black
                                lbl_ControllerLock04.BackColor = Color.Black
                                lbl_ControllerLock05.BackColor = Color.Black
                                lbl_ControllerLock06.BackColor = Color.Black
                                lbl_ControllerLock07.BackColor = Color.Black
                                lbl_ControllerLock08.BackColor = Color.Black
                                lbl_ControllerLock09.BackColor = Color.Black
                                lbl_ControllerLock10.BackColor = Color.Black
                                lbl_ControllerLock11.BackColor = Color.Black
                            End If

                        ' Empty Case bodies do nothing. Visual Basic does not fall through, so a
                        ' match on TabInternalScope skips the rest of the Select.
                        Case TabInternalScope.Name
                        Case TabFunctionsgenerator.Name
                            ' Copies the global read-button visibility into the function generator
                            ' control on every poll cycle while this tab is shown. A change to
                            ' ProjectWideVariables.bReadButtonVisible therefore appears within 11
                            ' ticks.
                            UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible
                            'enable "Read" Button

                        Case TabRemoteControl.Name
                        ' TabSystemconfiguration and TabDatalogger, like TabRemoteControl above,
                        ' match but do nothing.
                        Case TabSystemconfiguration.Name
                        Case TabDatalogger.Name
                        Case TabMPS.Name
                            ' Queues module status and the set value deviation of both
                            ' controllers, a subset of the controller tab's reads.
                            If (chk_MPSLiveView.Checked = True) Then
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP001_ModuleStatus", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", ""))
                            Else
                                ' Only the status label is reset while MPS live view is off.
                                lbl_MPS_StatusDisplayed.BackColor = SystemColors.ControlLight
                                lbl_MPS_StatusDisplayed.Text = "- - -"
                            End If


                    End Select
                End If
            End If
        End If
    End Sub
End Class
End Namespace
