' Drives the form's live view from a periodic timer. Every tick counts down a pending module
' command and advances a divider counter, and only when the divider wraps does it poll the module.
' Polling needs the form to be not minimized and the active window, and the connected module to
' match its definition; it then covers only the tab currently shown. On the environment and
' controller tabs it queues read requests through mod_Events_WriteIntoUSBSendBuffer and either
' shows stored readings or switches the controls' live view on; with live view off it resets the
' display to placeholders. The form's counters iMFUCommandNOPTimer and iTimerExtensionCounter
' carry state from one tick to the next.
Imports System.Windows.Forms
Imports ZedGraph
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_4
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Runs on every Timer100ms tick. The command countdown is handled on every tick, while
    ''' everything after the divider runs once per wrap. Nothing here reads replies: it only queues
    ''' requests and redraws from fields that this code never assigns.
    ''' </summary>
    Private Sub Timer100ms_Tick(sender As System.Object, e As System.EventArgs) Handles Timer100ms.Tick

        With Me
            ' A positive iMFUCommandNOPTimer is a pending countdown; it drops by one per tick and
            ' stops at zero.
            If iMFUCommandNOPTimer > 0 Then
                iMFUCommandNOPTimer -= 1
                ' The zero write to FSP010_ModuleCommands goes out on the tick where the counter
                ' falls from 2 to 1. A start value of 3 sends it on the second tick and reaches 0
                ' on the third; a start value of 1 falls straight to 0 and sends nothing.
                If iMFUCommandNOPTimer = 1 Then mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
            End If

            ' Divides the tick rate: the counter climbs to ciTimerExtensionCounterMax and the
            ' refresh runs on the following tick. For example, a max of 4 counts 1, 2, 3, 4 and
            ' refreshes on every fifth tick.
            If iTimerExtensionCounter < ciTimerExtensionCounterMax Then
                iTimerExtensionCounter += 1
            Else
                ' The counter is reset before the checks below, so the cadence keeps running even
                ' on ticks where the gate blocks the refresh.
                iTimerExtensionCounter = 0

                ' Refresh only when the form is visible and focused and the module attribute bit
                ' says the connected module matches the defined one. VB's And evaluates all three
                ' operands, so the attribute lookup also runs while the form is minimized.
                If Not (Me.WindowState = FormWindowState.Minimized) And GetActiveWindow = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then

                    ' Only the visible tab is polled, so each refresh queues only the registers
                    ' that tab displays.
                    Select Case (TabControl.SelectedTab.Name)
                        'FSP050
                        'FSP053  
                        Case (TabEnvironmentData.Name)
                            ' Requires an open device, no file load in progress and the
                            ' environment live view box checked; failing any one of these falls
                            ' through to the placeholder branch.
                            If ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile And chk_EnvironmentLiveView.Checked Then
                                ' Queues read requests for supply voltages, module temperatures
                                ' and the clock; the replies are not awaited here.
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP240_SW_RealTimeClock", "")
                                ' Labels are filled from the FriendClass_ fields right after the
                                ' requests are queued, so they show whatever those fields hold at
                                ' this moment. The "0.00" format rounds to two decimals, e.g.
                                ' 2.496 shows as 2.50V.
                                .lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                                .lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                                .lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                                .lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"
                                .lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                                .lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                                ' The two pad voltages get text only; neither branch sets their
                                ' background colour.
                                .ModulePowerPad1.Text = Format(FriendClass_dModulePowerPad1, "0.00") & "V"
                                .ModulePowerPad2.Text = Format(FriendClass_dModulePowerPad2, "0.00") & "V"

                                ' The 1.2V rail has a green band from 1 to 1.5. The call takes the
                                ' upper bound before the lower one.
                                .lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                ' Each rail uses its own cdMax/cdMin pair in the same max-then-min
                                ' order, passing coral and then green.
                                .lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                .lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                .lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                .lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                .lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                                ' The "00" format gives whole degrees padded to two digits, e.g.
                                ' 7.6 shows as 08°C and 23.4 as 23°C.
                                .lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvirementTemperatureValue, "00") & "°C"
                                .lbl_DCDCConverterTemperatureValue.Text = Format(FriendClass_dDCDCConverterTemperatureValue, "00") & "°C"
                                .lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"

                                ' Temperatures are coloured against their own min/max constants,
                                ' in the same max-then-min order as the rails.
                                .lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvirementTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvirementTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                .lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dDCDCConverterTemperatureValue, cdMaxDCDCConverterTemperatureValue, cdMinDCDCConverterTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                .lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            Else
                                ' Placeholders replace the readings, so values from an earlier
                                ' poll do not stay on screen when live view is off or the device
                                ' is unavailable.
                                .lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
                                .lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
                                .lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
                                .lbl_ModuleDigitalPowerPos5_0V.Text = "- - -"
                                .lbl_ModuleAnalogPowerPos12_0V.Text = "- - -"
                                .lbl_ModuleAnalogPowerNeg12_0V.Text = "- - -"
                                .ModulePowerPad1.Text = "- - -"
                                .ModulePowerPad2.Text = "- - -"

                                .lbl_EnvironmentTemperatureValue.Text = "- - -"
                                .lbl_DCDCConverterTemperatureValue.Text = "- - -"
                                .lbl_RegulatorTemperatureValue.Text = "- - -"

                                ' A neutral grey replaces the coral or green, so no label still
                                ' signals in range or out of range.
                                .lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(224, 224, 224)
                                .lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(224, 224, 224)
                                .lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(224, 224, 224)
                                .lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(224, 224, 224)
                                .lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(224, 224, 224)
                                .lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(224, 224, 224)

                                .lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                .lbl_DCDCConverterTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                .lbl_RegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

                            End If

                        Case (TabControllerConfiguration.Name)
                            ' Unlike the environment tab, a closed device or a file load leaves
                            ' the controller tab untouched, so it keeps whatever it showed last.
                            If ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile Then
                                If chk_ControllerLiveView.Checked Then
                                    ' Each control's pbLiveViewEnabled flag is set next to the
                                    ' read request for its register. The flags are set again on
                                    ' every refresh, not just once when the box is checked.
                                    PiControllerControl1.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller1_PI_Output", "")
                                    PiControllerControl2.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller2_PI_Output", "")

                                    MuxControlSetValue1.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                                    MuxControlActualValue1.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                                    DifferenceMultiplierControl1.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                                    SlopeLimiterControl_C1.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP079_SlopeLimiterValues_C1", "")

                                    MuxControlSetValue2.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller2_SetValue", "")
                                    MuxControlActualValue2.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller2_ActualValue", "")
                                    DifferenceMultiplierControl2.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                                    SlopeLimiterControl_C2.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP089_SlopeLimiterValues_C2", "")

                                    mmc_Adder.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                                    ' The status bits have no control flag here; they are read in
                                    ' the same batch as the adder output.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP121_Controller_Status_Bits", "")
                                    DegaussTreshholdComparatorControl.pbLiveViewEnabled = True
                                    ' The comparator controls get no read request of their own
                                    ' here; instead their chk_ExpandControl_DoWork is called on
                                    ' every refresh.
                                    DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
                                    V5V6ComparatorControl.pbLiveViewEnabled = True
                                    V5V6ComparatorControl.chk_ExpandControl_DoWork()
                                    ' The module status read is queued last in this batch.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")
                                Else
                                    ' Turning live view off resets the remote/local status label,
                                    ' makes the local and remote set-value labels visible and
                                    ' disables live view on the controls.
                                    .lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = SystemColors.ControlLight
                                    .lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"
                                    .lbl_LocalSetValue_1.Visible = True
                                    .lbl_LocalSetValue_2.Visible = True
                                    .lbl_RemoteSetValue.Visible = True

                                    MuxControlSetValue1.pbLiveViewEnabled = False
                                    MuxControlActualValue1.pbLiveViewEnabled = False
                                    PiControllerControl1.pbLiveViewEnabled = False
                                    DifferenceMultiplierControl1.pbLiveViewEnabled = False
                                    mmc_Adder.pbLiveViewEnabled = False

                                    MuxControlSetValue2.pbLiveViewEnabled = False
                                    MuxControlActualValue2.pbLiveViewEnabled = False
                                    PiControllerControl2.pbLiveViewEnabled = False
                                    DifferenceMultiplierControl2.pbLiveViewEnabled = False
                                    mmc_Adder2.pbLiveViewEnabled = False

                                    SlopeLimiterControl_C1.pbLiveViewEnabled = False
                                    SlopeLimiterControl_C2.pbLiveViewEnabled = False
                                    DegaussTreshholdComparatorControl.pbLiveViewEnabled = False

                                    ' The comparator indicator is blacked out and the adder switch
                                    ' image is set to its empty variant, so no state from the last
                                    ' poll remains implied.
                                    lbl_DegaussingComparatorOutput.BackColor = Color.Black
                                    lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25
                                    V5V6ComparatorControl.pbLiveViewEnabled = False

                                    ' The lock text returns to the placeholder and the lock
                                    ' indicators return to black.
                                    .lbl_ControllerConfiguration_ControllerLock.BackColor = SystemColors.ControlLight
                                    .lbl_ControllerConfiguration_ControllerLock.Text = "- - -"
                                    .lbl_ControllerLock01.BackColor = Color.Black
                                    .lbl_ControllerLock02.BackColor = Color.Black
                                    .lbl_ControllerLock03.BackColor = Color.Black
                                    .lbl_ControllerLock04.BackColor = Color.Black
                                    .lbl_ControllerLock05.BackColor = Color.Black
                                    .lbl_ControllerLock07.BackColor = Color.Black
                                    .lbl_ControllerLock08.BackColor = Color.Black
                                    .lbl_ControllerLock09.BackColor = Color.Black
                                    .lbl_ControllerLock10.BackColor = Color.Black
                                    .lbl_ControllerLock11.BackColor = Color.Black

                                End If
                            End If

                        ' This and the other tabs without a body are matched but do nothing on a
                        ' refresh.
                        Case (TabInternalScope.Name)

                        Case (TabFunctionsgenerator.Name)
                            ' The function generator tab queues no reads. It copies the global
                            ' read-button visibility into the control on each refresh, so a change
                            ' to bReadButtonVisible shows up within one refresh.
                            UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible

                        Case (TabRemoteControl.Name)

                        Case (TabSystemconfiguration.Name)

                        Case (TabDatalogger.Name)

                        Case Else
                    End Select

                End If
            End If
        End With
    End Sub

End Class
End Namespace
