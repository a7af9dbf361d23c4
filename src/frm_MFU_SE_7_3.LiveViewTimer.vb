' Polls the module over USB while the form is in use, and refreshes live values in the Environment
' and Controller tabs. Each Timer100ms tick first counts down a pending module-command reset. It
' then advances a divider, so that only one tick in every ciTimerExtensionCounterMax+1 reaches the
' live-view block. That block runs only when the form is not minimized, is the active window, and
' the connected module matches its definition. It then acts on the selected tab: it queues read
' requests, redraws labels from the FriendClass_ fields and turns each control's live-view flag on
' or off.
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Power_Config_Advanced.uc_intFunctionGenerator

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_3
    Inherits System.Windows.Forms.Form

#Region "Attributes"

#Region "General related attributes"

    'Position in global variable FriendGlobal_strctModuleInfo

#End Region

    'Timer

#Region "Published Voltages"
    ' Module Voltages

    'Published Temperature Values

#End Region

#End Region


#Region "Events related to USB-communication"

    'Startet die periodische Überprüfung der empfangenen Datenpakete
    Private Sub Timer100ms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick
        ' These flags start False on every tick. Only the environment branch sets any of them, and
        ' it sets two.
        Dim bMuxControl1LV As Boolean = False
        Dim bMuxControl2LV As Boolean = False
        Dim bAnalogOutputLV As Boolean = False
        Dim bAnalogInputLV As Boolean = False
        Dim bEnvironmentLV As Boolean = False

        ' iMFUCommandNOPTimer is a one-shot tick countdown. If it is armed with 5, it reads 4, 3,
        ' 2 and 1 on the next ticks, and the write goes out on the tick that reaches 1; the tick
        ' after that takes it to 0 and nothing more is sent. If it is armed with 1, it drops
        ' straight to 0 and no write is ever sent.
        If Me.iMFUCommandNOPTimer > 0 Then
            Me.iMFUCommandNOPTimer -= 1
            If Me.iMFUCommandNOPTimer = 1 Then
                ' Writes zero to the module command register. The zero is converted to hex text
                ' with a width argument of 2.
                Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
            End If
        End If

        ' This divider counts 0..ciTimerExtensionCounterMax and then resets, so the live-view work
        ' runs once per Max+1 ticks. With a Max of 4, polling happens on every 5th tick. The ticks
        ' in between only service the countdown above.
        If Me.iTimerExtensionCounter < ciTimerExtensionCounterMax Then
            Me.iTimerExtensionCounter += 1
        Else
            Me.iTimerExtensionCounter = 0
            ' The three tests are joined with And, not AndAlso, so all of them are evaluated on
            ' every pass, including the module-info lookup by USI and module number. The match
            ' test is a bit mask on iAttributes: any nonzero result of the And counts as True.
            If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(Me.strctModulePosition.iUSINr, Me.strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then
                ' The selected tab is matched by its Name against each tab control's Name, so
                ' renaming a tab page in the designer keeps this working. Only the Environment and
                ' Controller tabs queue reads.
                Select Case Me.TabControl.SelectedTab.Name
                    Case TabEnvironmentData.Name
                        'Reading Supply Monitoring
                        If ProjectWideVariables.bFT_DeviceOpen And ProjectWideVariables.bCurrentlyLoadingFile = False And chk_EnvironmentLiveView.Checked = True Then 'USB-Device is open and not loading a file? --> Kill unnecessary readings to avoid error messages in errorhandler (Log.txt) (avoid incomplete readings)
                            ' Three reads are queued once per divided period: supply monitoring,
                            ' module temperatures and the real-time clock. The clock reading is
                            ' not shown anywhere in this handler.
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP240_SW_RealTimeClock", "")

                            bAnalogInputLV = True
                            bEnvironmentLV = True

                            'Readings received - printing it
                            'Format: 0.00 for V and 00 for °C
                            'Voltages
                            Me.lbl_ModuleDigitalPowerPos1_2V.Text = Format(Me.FriendClass_dModuleDigitalPowerPos1_2V, "0.00") + "V"
                            ' The labels are filled from the fields' current values in the same
                            ' tick in which the reads are queued, not from the replies to those
                            ' reads.
                            Me.lbl_ModuleDigitalPowerPos2_5V.Text = Format(Me.FriendClass_dModuleDigitalPowerPos2_5V, "0.00") + "V"
                            Me.lbl_ModuleDigitalPowerPos3_3V.Text = Format(Me.FriendClass_dModuleDigitalPowerPos3_3V, "0.00") + "V"
                            Me.lbl_ModuleDigitalPowerPos5_0V.Text = Format(Me.FriendClass_dModuleDigitalPowerPos5_0V, "0.00") + "V"
                            Me.lbl_ModuleAnalogPowerPos12_0V.Text = Format(Me.FriendClass_dModuleAnalogPowerPos12_0V, "0.00") + "V"
                            Me.lbl_ModuleAnalogPowerNeg12_0V.Text = Format(Me.FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") + "V"
                            Me.ModulePowerPad1.Text = Format(Me.FriendClass_dModulePowerPad1, "0.00") + "V"
                            Me.ModulePowerPad2.Text = Format(Me.FriendClass_dModulePowerPad2, "0.00") + "V"

                            ' Error handling: check the range of these values.
                            Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(Me.FriendClass_dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            ' Each check passes the value, then its max constant, then its min
                            ' constant, then coral and then green. Keep that argument order when
                            ' adding another rail. The two pad labels get text but no range color.
                            Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(Me.FriendClass_dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(Me.FriendClass_dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(Me.FriendClass_dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(Me.FriendClass_dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(Me.FriendClass_dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                            'Temperatures
                            Me.lbl_EnvironmentTemperatureValue.Text = Format(Me.FriendClass_dEnvirementTemperatureValue, "00") + "°C"
                            ' The "00" pattern rounds to whole degrees and pads to at least two
                            ' digits, so 7.6 shows as 08 and 123.4 as 123.
                            Me.lbl_DCDCConverterTemperatureValue.Text = Format(Me.FriendClass_dDCDCConverterTemperatureValue, "00") + "°C"
                            Me.lbl_RegulatorTemperatureValue.Text = Format(Me.FriendClass_dRegulatorTemperatureValue, "00") + "°C"

                            ' Error handling: check the range of these values. Assumption: 10 - 50 are in range
                            Me.lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(Me.FriendClass_dEnvirementTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvirementTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Me.lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(Me.FriendClass_dDCDCConverterTemperatureValue, cdMaxDCDCConverterTemperatureValue, cdMinDCDCConverterTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Me.lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(Me.FriendClass_dRegulatorTemperatureValue, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Else
                            ' Reached when the device is closed, a file is loading or Environment
                            ' live view is unchecked. Every label falls back to the "- - -"
                            ' placeholder, so stale readings are not left on screen.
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

                            ' The neutral grey 224,224,224 replaces whatever range color was last
                            ' set. Only the labels that receive a range color in the live branch
                            ' are reset here.
                            Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(224, 224, 224)
                            Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(224, 224, 224)
                            Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(224, 224, 224)
                            Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(224, 224, 224)
                            Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(224, 224, 224)
                            Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(224, 224, 224)

                            Me.lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                            Me.lbl_DCDCConverterTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                            Me.lbl_RegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                        End If

                    ' On this tab the live-view checkbox is tested inside the device check. So
                    ' while the device is closed or a file is loading, neither branch runs, and
                    ' the controls keep whatever state and values they last had.
                    Case TabControllerConfiguration.Name
                        'Reading Controller and its related register only if the LiveView - Checkbox is checked
                        If ProjectWideVariables.bFT_DeviceOpen And ProjectWideVariables.bCurrentlyLoadingFile = False Then 'USB-Device is open and not loading a file? --> Kill unnecessary readings to avoid error messages in errorhandler (Log.txt) (avoid incomplete readings)
                            ' When checked, every block below follows the same pattern: first it
                            ' sets the control's pbLiveViewEnabled, then it queues the read of
                            ' that control's register.
                            If chk_ControllerLiveView.Checked = True Then

                                'Reading I-Controller1
                                Me.PiControllerControl1.pbLiveViewEnabled = True
                                ' Reads are queued in this order: both PI outputs, controller 1's
                                ' set value, actual value, deviation and slope limiter, the same
                                ' four for controller 2, then the adder, the status bits and the
                                ' module status.
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller1_PI_Output", "")

                                'Reading I-Controller2
                                Me.PiControllerControl2.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller2_PI_Output", "")

                                'Reading Mux- and Deviation-Control:
                                '1st Mux and Deviation control
                                Me.MuxControlSetValue1.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")

                                Me.MuxControlActualValue1.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")

                                Me.DifferenceMultiplierControl1.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")

                                Me.SlopeLimiterControl_C1.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP079_SlopeLimiterValues_C1", "")

                                '2nd Mux and Deviation Control
                                Me.MuxControlSetValue2.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller2_SetValue", "")

                                Me.MuxControlActualValue2.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller2_ActualValue", "")

                                Me.DifferenceMultiplierControl2.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")

                                Me.SlopeLimiterControl_C2.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP089_SlopeLimiterValues_C2", "")

                                Me.mmc_Adder.pbLiveViewEnabled = True
                                ' The adder sum is read on every period; mmc_Adder is the only
                                ' adder control switched on in this branch.
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                                'Reading Controller_Status
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP121_Controller_Status_Bits", "")

                                'Reading DegaussTreshholdComparator
                                Me.DegaussTreshholdComparatorControl.pbLiveViewEnabled = True
                                ' Unlike the blocks above, no register read is queued here.
                                ' Instead the comparator control's own chk_ExpandControl_DoWork is
                                ' called after its live-view flag is set, and the same happens for
                                ' the V5V6 comparator below.
                                Me.DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()

                                'Reading V5V6Comparator
                                Me.V5V6ComparatorControl.pbLiveViewEnabled = True
                                Me.V5V6ComparatorControl.chk_ExpandControl_DoWork()

                                'Read the physical output signal to write the local/remote PSU status
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")

                            Else
                                'LiveView Switch is off. Set back all values to standard
                                Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = SystemColors.ControlLight
                                ' When the checkbox is off, the PSU status label goes back to the
                                ' system light color and the placeholder text. This runs again on
                                ' every divided period for as long as live view stays off.
                                Me.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"

                                ' The local and remote set-value labels are made visible again, so
                                ' none of them stays hidden after live view ends.
                                Me.lbl_LocalSetValue_1.Visible = True
                                Me.lbl_LocalSetValue_2.Visible = True
                                Me.lbl_RemoteSetValue.Visible = True

                                'Switching off the readings of Mux- and Deviation-Control:
                                'LV = False for all Mux, Deviation, SlopeLimiter and Controller
                                '1st Mux, Deviation, Slope and I-Control:
                                Me.MuxControlSetValue1.pbLiveViewEnabled = False
                                ' Every Mux, deviation, PI and adder control, and both slope
                                ' limiters, get pbLiveViewEnabled = False. This includes
                                ' mmc_Adder2, which the live branch never turns on.
                                Me.MuxControlActualValue1.pbLiveViewEnabled = False
                                Me.PiControllerControl1.pbLiveViewEnabled = False
                                Me.DifferenceMultiplierControl1.pbLiveViewEnabled = False
                                Me.mmc_Adder.pbLiveViewEnabled = False

                                '2nd Mux , Deviation, Slope and I-Control
                                Me.MuxControlSetValue2.pbLiveViewEnabled = False
                                Me.MuxControlActualValue2.pbLiveViewEnabled = False
                                Me.PiControllerControl2.pbLiveViewEnabled = False
                                Me.DifferenceMultiplierControl2.pbLiveViewEnabled = False

                                Me.mmc_Adder2.pbLiveViewEnabled = False

                                Me.SlopeLimiterControl_C1.pbLiveViewEnabled = False
                                Me.SlopeLimiterControl_C2.pbLiveViewEnabled = False

                                'DegaussTreshholdComparator
                                Me.DegaussTreshholdComparatorControl.pbLiveViewEnabled = False
                                ' Black is the idle color used in this branch for the comparator
                                ' output and the lock indicators.
                                Me.lbl_DegaussingComparatorOutput.BackColor = Color.Black

                                'V5V6Comparator
                                Me.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Resources.Switch_DU_Empty_29x25
                                ' The V5V6 switch image is reset to the empty switch picture
                                ' before the comparator's live view is turned off.
                                Me.V5V6ComparatorControl.pbLiveViewEnabled = False

                                'Set GUI elements to standard values
                                Me.lbl_ControllerConfiguration_ControllerLock.BackColor = SystemColors.ControlLight
                                ' The controller lock summary label is reset in the same way as
                                ' the PSU status label: light system color and placeholder text.
                                Me.lbl_ControllerConfiguration_ControllerLock.Text = "- - -"

                                ' The lock indicator labels go back to black.
                                Me.lbl_ControllerLock01.BackColor = Color.Black
                                Me.lbl_ControllerLock02.BackColor = Color.Black
                                Me.lbl_ControllerLock03.BackColor = Color.Black
                                Me.lbl_ControllerLock04.BackColor = Color.Black
                                Me.lbl_ControllerLock05.BackColor = Color.Black
                                Me.lbl_ControllerLock07.BackColor = Color.Black
                                Me.lbl_ControllerLock08.BackColor = Color.Black
                                Me.lbl_ControllerLock09.BackColor = Color.Black
                                Me.lbl_ControllerLock10.BackColor = Color.Black
                                Me.lbl_ControllerLock11.BackColor = Color.Black
                            End If
                        End If

                    ' These tabs need no periodic work. Listing them keeps a selected tab from
                    ' falling through to anything else.
                    Case TabInternalScope.Name
                    Case TabFunctionsgenerator.Name
                        ' The only periodic work on the function generator tab: each period it
                        ' copies the project-wide read-button visibility flag into the user
                        ' control.
                        UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible
                    Case TabRemoteControl.Name
                    Case TabSystemconfiguration.Name
                    Case TabDatalogger.Name

                End Select

            End If
        End If
    End Sub

#End Region


End Class
End Namespace
