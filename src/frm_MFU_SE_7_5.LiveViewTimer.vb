' Periodic timer handler that keeps the module's live-view displays fed by queuing read requests
' into the USB send buffer for whichever tab is selected. Each tick first counts down a separate
' command timer and, when it reaches 1, queues a write that clears the module command register. A
' prescaler counter then lets the main body run only on every (ciTimerExtensionCounterMax + 1)-th
' tick. Polling happens only while the device is open, no file is loading, the form is the active,
' non-minimized window and the module is flagged as matching its definition. When a tab's
' live-view checkbox is off, its display fields are reset to neutral placeholders instead.
Imports System.Threading.Thread
Imports System.Windows.Forms.DataVisualization.Charting
Imports ZedGraph
Imports NationalInstruments.NI4882
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports iTextSharp

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_5
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    '###############################################################################################################################################################
    '### UP_TMR Timer ##############################################################################################################################################
    '###############################################################################################################################################################
    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick

        ' This countdown runs before the prescaler exit, so it advances on every raw tick.
        ' Example: set to 3, the next tick makes it 2, the one after makes it 1 and queues the
        ' write, the third makes it 0 and it stays idle; the write is sent once, on reaching 1
        ' rather than 0.
        If iMFUCommandNOPTimer > 0 Then
            iMFUCommandNOPTimer -= 1
            If 1 = iMFUCommandNOPTimer Then
                ' Writes the value 0, formatted as a 2-character hex string, to
                ' FSP010_ModuleCommands, clearing whatever command was issued earlier.
                Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
            End If
        End If

        ' Prescaler: with a maximum of 4, ticks at counter values 0 to 3 only increment and leave,
        ' and at 4 the counter resets and the polling below runs, so polling happens on every 5th
        ' tick.
        If iTimerExtensionCounter < ciTimerExtensionCounterMax Then
            iTimerExtensionCounter += 1
            Exit Sub
        Else
            iTimerExtensionCounter = 0
        End If

        ' Both conditions use And, not AndAlso, so both sides are always evaluated; no requests
        ' are queued while a configuration file is being loaded.
        If ProjectWideVariables.bFT_DeviceOpen And ProjectWideVariables.bCurrentlyLoadingFile = False Then
            ' Polling stops whenever another window has focus or the form is minimized, which
            ' limits USB traffic to the form the user is looking at. The third condition tests the
            ' "connected and defined module match" bit in the attributes of the module at this
            ' form's USI and module position.
            If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then

                ' The selected tab is identified by comparing its Name with the names of the tab
                ' pages, so only the visible tab's data is requested.
                Dim strActiveTab As String = TabControl.SelectedTab.Name
                Select Case strActiveTab
                    Case TabEnvironmentData.Name
                        ' With live view on, three reads (supply monitoring, module temperatures,
                        ' real-time clock) are queued every polling cycle; this handler only
                        ' queues them and does not process the replies.
                        If chk_EnvironmentLiveView.Checked = True Then
                            'FSP050_SupplyMonitoring
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                            'FSP053_ModuleTemperatures
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                            'FSP240_SW_RealTimeClock
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP240_SW_RealTimeClock", "")
                        Else
                            ' With live view off, every value label shows "- - -" so that stale
                            ' readings are not mistaken for live data.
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
                            ' The value labels are reset to a neutral gray (224, 224, 224).
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_DCDCConverterTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_RegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                            ' The module time display is cleared to an empty string, not to dashes
                            ' like the other fields.
                            MFULocalTime.Text = String.Empty
                        End If
                    Case TabControllerConfiguration.Name
                        ' Thirteen read requests are queued per cycle, in this order: module
                        ' status, then set value, actual value, deviation, PI output and slope
                        ' limiter for controller 1, the same five for controller 2, the adder
                        ' output and the controller status bits.
                        If chk_ControllerLiveView.Checked = True Then
                            'FSP001_ModuleStatus
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")
                            'FSP071_Controller1_SetValue
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                            'FSP072_Controller1_ActualValue
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                            'FSP076_Controller1_SetValueDeviation
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                            'FSP077_Controller1_PI_Output
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller1_PI_Output", "")
                            'FSP079_SlopeLimiterValues_C1
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP079_SlopeLimiterValues_C1", "")
                            'FSP081_Controller2_SetValue
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller2_SetValue", "")
                            'FSP082_Controller2_ActualValue
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller2_ActualValue", "")
                            'FSP086_Controller2_SetValueDeviation
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                            'FSP087_Controller2_PI_Output
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller2_PI_Output", "")
                            'FSP089_SlopeLimiterValues_C2
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP089_SlopeLimiterValues_C2", "")
                            'FSP092_AdderSumOut
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                            'FSP121_Controller_Status_Bits
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP121_Controller_Status_Bits", "")
                        Else
                            ' Resets the controller diagram to a default state: the PSU status
                            ' label is blanked, set-value labels 1, 2 and remote are shown while
                            ' label 3 is hidden.
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = SystemColors.ControlLight
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"
                            lbl_LocalSetValue_1.Visible = True
                            lbl_LocalSetValue_2.Visible = True
                            lbl_LocalSetValue_3.Visible = False
                            lbl_RemoteSetValue.Visible = True
                            ' Comparator and firing-signal indicators are set to black as their
                            ' inactive state.
                            lbl_DegaussingComparatorOutput1.BackColor = Color.Black
                            lbl_DegaussingComparatorOutput2.BackColor = Color.Black
                            lbl_DegaussingComparatorOutput3.BackColor = Color.Black
                            lbl_DegaussingComparatorOutput4.BackColor = Color.Black
                            lbl_DegaussingComparatorOutput5.BackColor = Color.Black
                            lbl_DegaussingComparatorOutput6.BackColor = Color.Black
                            ' Switch graphics are replaced with their "Empty" images, so no switch
                            ' position is shown while live view is off.
                            lbl_SwitchFireingSignalPreMux.Image = My.Resources.Resources.Switch_UD_Empty_29x25
                            lbl_SwitchAdderSummand1Mux.Image = My.Resources.Resources.Switch_DU_Empty_29x25
                            lbl_SwitchFiringSignalC1_1.BackColor = Color.Black
                            lbl_SwitchFiringSignalC1_2.BackColor = Color.Black
                            lbl_SwitchFiringSignalC2_1.BackColor = Color.Black
                            lbl_SwitchFiringSignalCx.BackColor = Color.Black
                            lbl_SwitchFiringSignal.Image = My.Resources.Resources.Switch_LR_Empty_25x29
                            lbl_V5V6ComparatorOutput1.BackColor = Color.Black
                            lbl_V5V6ComparatorOutput2.BackColor = Color.Black
                            lbl_SwitchV5V6.Image = My.Resources.Resources.Switch_LR_Empty_25x29
                            ' The controller lock summary is blanked and all eleven lock
                            ' indicators are set to black.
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

                    ' For this tab, as for the remote control, system configuration and datalogger
                    ' tabs, this handler queues nothing and changes nothing.
                    Case TabInternalScope.Name

                    Case TabFunctionsgenerator.Name
                        ' On every polling cycle the function generator control's read-button
                        ' visibility is copied from the project-wide setting, whatever the state
                        ' of any live-view checkbox.
                        UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible

                    Case TabRemoteControl.Name

                    Case TabSystemconfiguration.Name

                    Case TabDatalogger.Name

                    Case TabMPS.Name
                        ' The MPS tab polls only module status and the two controller deviations,
                        ' a subset of the reads the controller tab uses.
                        If chk_MPSLiveView.Checked = True Then
                            'FSP001_ModuleStatus
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")
                            'FSP076_Controller1_SetValueDeviation
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                            'FSP086_Controller2_SetValueDeviation
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                        Else
                            ' With MPS live view off, only the status label is reset to its
                            ' placeholder look.
                            lbl_MPS_StatusDisplayed.BackColor = SystemColors.ControlLight
                            lbl_MPS_StatusDisplayed.Text = "- - -"
                        End If
                End Select
            End If
        End If

    End Sub

End Class

End Namespace
