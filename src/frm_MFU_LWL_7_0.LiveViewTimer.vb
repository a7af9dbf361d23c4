' Drives periodic work for the module configuration form from one timer tick. Each tick first
' advances a countdown that, when it reaches 1, writes a zero command word to the module. A second
' counter throttles live polling so that it runs only once every eleven ticks. On that tick, and
' only while the USB device is open, no file is loading, this form is the active and non-minimized
' window, and the module reports attribute bit &H10000, it queues read requests for the selected
' tab's live view. When that tab's live-view box is unchecked, it resets the tab's indicators to a
' neutral placeholder state instead.
Namespace Power_Config_Advanced
Partial Class frm_MFU_LWL_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "TimerXXXms"
    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick

        ' The countdown only does work while positive and stops at 0. The write is sent on the
        ' tick that lowers it to 1. For example, a start value of 3 goes 3→2 (no send), 2→1
        ' (send), 1→0 (no send), and then stays idle. A start value of 1 drops straight to 0 and
        ' sends nothing, so at least 2 is needed for the write to happen.
        If iMFUCommandNOPTimer > 0 Then
            iMFUCommandNOPTimer = iMFUCommandNOPTimer - 1

            If iMFUCommandNOPTimer = 1 Then
                ' Writes value 0, converted by mod_Convert_LongToHexString with a second argument
                ' of 2, to FSP010_ModuleCommands through the same USB send buffer the live-view
                ' reads use.
                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2)))
            End If
        End If

        ' The counter cycles 0..10, so the polling branch runs on every eleventh tick. Starting
        ' from 0, ticks 1 to 10 raise it to 10, and tick 11 resets it to 0 and polls. Changing the
        ' limit changes the live-view refresh rate.
        If iTimerExtensionCounter < 10 Then
            iTimerExtensionCounter += 1
        Else
            iTimerExtensionCounter = 0
            ' Uses non-short-circuit And, so both flags are always read. Nothing is queued or
            ' reset while the device is closed or a file is loading, and the labels keep whatever
            ' they last showed.
            If ProjectWideVariables.bFT_DeviceOpen And (Not ProjectWideVariables.bCurrentlyLoadingFile) Then
                ' GetActiveWindow is compared with this form's handle, so a background or
                ' minimized form sends no traffic. The module info entry is also indexed even when
                ' the earlier operands are False, because And does not short-circuit. The mask
                ' test is nonzero only if bit 16 is set; for example, &H10001 And &H10000 =
                ' &H10000 gives True, while &H0FFFF gives False.
                If Not (Me.WindowState = FormWindowState.Minimized) And (GetActiveWindow = Me.Handle) And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then

                    ' Dispatches on the selected tab page's name, so only the visible tab is
                    ' polled or reset in a given cycle.
                    Select Case TabControl.SelectedTab.Name

                        Case TabEnvironmentData.Name
                            ' Queues three read requests with empty payloads, for supply voltages,
                            ' temperatures and the real-time clock. Their replies are handled
                            ' outside this method.
                            If chk_EnvironmentLiveView.Checked Then
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP050_SupplyMonitoring", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP053_ModuleTemperatures", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP240_SW_RealTimeClock", ""))
                            Else
                                ' While live view is off, this reset runs again on every polling
                                ' cycle. This keeps stale readings from staying on screen after
                                ' the box is unchecked.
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
                                ' RGB 224,224,224 is the neutral grey that replaces any status
                                ' colour a previous reading set on these value labels.
                                lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                                lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                                lbl_DCDCConverterTemperatureValue.BackColor = Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                                lbl_RegulatorTemperatureValue.BackColor = Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                                '****************************************************************************
                                MFULocalTime.Text = String.Empty
                                '****************************************************************************
                            End If


                        Case TabControllerConfiguration.Name
                            ' Queues module status, then the set value, actual value, deviation,
                            ' PI output and slope limiter reads for controller 1, then the same
                            ' five for controller 2, and finally the adder sum and controller
                            ' status bits. That is thirteen reads per cycle.
                            If chk_ControllerLiveView.Checked Then
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP001_ModuleStatus", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP071_Controller1_SetValue", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP072_Controller1_ActualValue", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP077_Controller1_PI_Output", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP079_SlopeLimiterValues_C1", ""))

                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP081_Controller2_SetValue", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP082_Controller2_ActualValue", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP087_Controller2_PI_Output", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP089_SlopeLimiterValues_C2", ""))

                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP092_AdderSumOut", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP121_Controller_Status_Bits", ""))

                            Else
                                ' Returns the controller diagram to its idle look: status text
                                ' becomes a placeholder and signal indicators go black.
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = System.Drawing.SystemColors.ControlLight
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"
                                ' This is the fixed visibility for the idle view: local set values
                                ' 1 and 2 and the remote set value are shown, and local set value
                                ' 3 is hidden.
                                lbl_LocalSetValue_1.Visible = True
                                lbl_LocalSetValue_2.Visible = True
                                lbl_LocalSetValue_3.Visible = False
                                lbl_RemoteSetValue.Visible = True
                                lbl_DegaussingComparatorOutput1.BackColor = System.Drawing.Color.Black
                                lbl_DegaussingComparatorOutput2.BackColor = System.Drawing.Color.Black
                                lbl_DegaussingComparatorOutput3.BackColor = System.Drawing.Color.Black
                                lbl_DegaussingComparatorOutput4.BackColor = System.Drawing.Color.Black
                                lbl_DegaussingComparatorOutput5.BackColor = System.Drawing.Color.Black
                                lbl_DegaussingComparatorOutput6.BackColor = System.Drawing.Color.Black
                                ' The switch graphics are swapped to their "Empty" resource
                                ' images, so no switch position is shown while live data is off.
                                lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_Empty_29x25
                                lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25
                                lbl_SwitchFiringSignalC1_1.BackColor = System.Drawing.Color.Black
                                lbl_SwitchFiringSignalC1_2.BackColor = System.Drawing.Color.Black
                                lbl_SwitchFiringSignalC2_1.BackColor = System.Drawing.Color.Black
                                lbl_SwitchFiringSignalCx.BackColor = System.Drawing.Color.Black
                                lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_Empty_25x29
                                lbl_V5V6ComparatorOutput1.BackColor = System.Drawing.Color.Black
                                lbl_V5V6ComparatorOutput2.BackColor = System.Drawing.Color.Black
                                lbl_SwitchV5V6.Image = My.Resources.Switch_LR_Empty_25x29
                                '******************************************************************************
                                lbl_ControllerConfiguration_ControllerLock.BackColor = System.Drawing.SystemColors.ControlLight
                                lbl_ControllerConfiguration_ControllerLock.Text = "- - -"
                                ' All eleven lock indicators are blackened, so no lock state is
                                ' shown without live data.
                                lbl_ControllerLock01.BackColor = System.Drawing.Color.Black
                                lbl_ControllerLock02.BackColor = System.Drawing.Color.Black
                                lbl_ControllerLock03.BackColor = System.Drawing.Color.Black
                                lbl_ControllerLock04.BackColor = System.Drawing.Color.Black
                                lbl_ControllerLock05.BackColor = System.Drawing.Color.Black
                                lbl_ControllerLock06.BackColor = System.Drawing.Color.Black
                                lbl_ControllerLock07.BackColor = System.Drawing.Color.Black
                                lbl_ControllerLock08.BackColor = System.Drawing.Color.Black
                                lbl_ControllerLock09.BackColor = System.Drawing.Color.Black
                                lbl_ControllerLock10.BackColor = System.Drawing.Color.Black
                                lbl_ControllerLock11.BackColor = System.Drawing.Color.Black
                            End If


                        ' Tabs with an empty case queue nothing and reset nothing on the polling
                        ' tick.
                        Case TabInternalScope.Name

                        Case TabFunctionsgenerator.Name
                            ' The function generator tab sends no reads. On each polling cycle it
                            ' only copies the project-wide read-button visibility flag into the
                            ' user control.
                            UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible

                        Case TabRemoteControl.Name

                        Case TabSystemconfiguration.Name

                        Case TabDatalogger.Name

                        Case TabMPS.Name
                            ' Polls only module status and the two controller deviations, a subset
                            ' of the controller tab's reads.
                            If chk_MPSLiveView.Checked Then
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP001_ModuleStatus", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", ""))
                                Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", ""))
                            Else
                                ' Resets the MPS status display to the same placeholder text and
                                ' ControlLight background the controller tab's status label uses.
                                lbl_MPS_StatusDisplayed.BackColor = System.Drawing.SystemColors.ControlLight
                                lbl_MPS_StatusDisplayed.Text = "- - -"
                            End If
                    End Select
                End If
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
