' Drives the form's live-view refresh from one timer tick handler. Each tick first advances a
' countdown that, once, writes zero to FSP010_ModuleCommands. A second counter then lets only
' every (ciTimerExtensionCounterMax + 1)th tick go further. On those ticks the handler needs three
' things: the form is not minimized, it is the active window, and its module info record carries
' bMIA_ConnectedAndDefinedModuleDoMatch. It then acts on the selected tab. For the environment and
' controller tabs it queues RD requests through mod_Events_WriteIntoUSBSendBuffer and fills labels
' and controls from stored values, or gives them an idle look when live view is off.
Imports ACU_Controls
Imports Power_Config_Advanced.mod_Enums
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Convert

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Local variables for new Subs"
    'TabEnvironmentData:

#End Region


#Region "Timer100ms_Tick"
    ''' <summary>
    ''' iMFUCommandNOPTimer and iTimerExtensionCounter are fields, so their counts carry over from
    ''' tick to tick. The refresh gate joins its three tests with And, which in VB does not
    ''' short-circuit. So GetActiveWindow and the FriendGlobal_strctModuleInfo lookup run on every
    ''' refresh tick, even when the form is minimized. GetActiveWindow reports the active window of
    ''' the calling thread, so nothing is refreshed while another window of the program has focus.
    ''' </summary>
    Private Sub Timer100ms_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer100ms.Tick

        Dim bRefreshControllerConfigView As Boolean = False
        Dim bRefreshInternalScopeView As Boolean = False
        Dim bRefreshEnvironmentDataView As Boolean = False
        Dim bRefreshRemoteControlView As Boolean = False
        Dim bRefreshSystemconfigurationView As Boolean = False


        '-------------------------------------------------------------------------------
        'after 4s send "FG OFF" command to update the slider switch
        If iMFUCommandNOPTimer > 0 Then
            ' The countdown runs before the throttle below, so it moves on every tick, not only on
            ' refresh ticks. Any other code that sets iMFUCommandNOPTimer chooses how many ticks
            ' pass before the write.
            iMFUCommandNOPTimer -= 1
            ' The write goes out on the tick where the counter drops to 1. The counter then keeps
            ' running down to 0 and stops, so the command is sent once. Example: set to 3, the
            ' tick 3→2 sends nothing, 2→1 sends, and 1→0 sends nothing. A start value of 1 goes
            ' straight to 0 and never sends.
            If iMFUCommandNOPTimer = 1 Then
                '20120828
                mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
            End If
        End If

        '-------------------------------------------------------------------------------
        If iTimerExtensionCounter < ciTimerExtensionCounterMax Then
            ' This throttles all the work below. For example, with a maximum of 4 the counter
            ' steps 0→1→2→3→4 on four ticks that return early. On the fifth tick it is not below
            ' 4, so it is reset and the refresh runs. That makes one refresh per five ticks.
            iTimerExtensionCounter += 1
            ' Returning here skips the whole tab refresh for this tick. Only the countdown above
            ' has run.
            Return
        Else
            ' Resetting to 0 starts the next throttle cycle. This tick then goes on into the
            ' refresh.
            iTimerExtensionCounter = 0
        End If

        '-------------------------------------------------------------------------------
        'refresh only if the form is not minimized, the window is active and the module is ready
        If Not (Me.WindowState = FormWindowState.Minimized) And GetActiveWindow() = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then

        '-------------------------------------------------------------------------------
        Select Case TabControl.SelectedTab.Name
            ' The selected tab's Name is matched against each tab page's Name, so only the visible
            ' tab does work. Tabs without a matching case fall through and do nothing.
            Case TabEnvironmentData.Name
                    '-------------------------------------------------------------------------------
                    If (ProjectWideVariables.bFT_DeviceOpen = True) And (ProjectWideVariables.bCurrentlyLoadingFile = False) And chk_EnvironmentLiveView.Checked Then
                        ' These three reads are only queued. This method does not wait for or
                        ' parse the replies. The labels below are filled from the FriendClass_
                        ' fields as they stand right after the requests are queued.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP240_SW_RealTimeClock", "")
                        bRefreshEnvironmentDataView = True
                        bRefreshEnvironmentDataView = True

                        ' The "0.00" format gives two decimals plus a V suffix. For example, 3.3
                        ' becomes "3.30V" and 12 becomes "12.00V". Only the six rail labels get a
                        ' range color below; the two pad labels are set as text only.
                        lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                        lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                        lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                        lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"
                        lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                        lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                        ModulePowerPad1.Text = Format(FriendClass_dModulePowerPad1, "0.00") & "V"
                        ModulePowerPad2.Text = Format(FriendClass_dModulePowerPad2, "0.00") & "V"

                        'maximum check
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, _
                                                                                                    mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                        ' Each call passes the value, then the maximum constant, then the minimum
                        ' constant, followed by the same coral and green colors.
                        ' mod_Functions_CheckValueSetColor picks which of the two colors the label
                        ' gets. Keep the max-before-min order when adding a rail.
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, _
                                                                                                    mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, _
                                                                                                    mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, _
                                                                                                    mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, _
                                                                                                    mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, _
                                                                                                    mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                        ' The "00" format rounds to a whole number and pads to two digits. For
                        ' example, 7.4 shows as "07°C" and 23.6 as "24°C".
                        lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvirementTemperatureValue, "00") & "°C"
                        lbl_DCDCConverterTemperatureValue.Text = Format(FriendClass_dDCDCConverterTemperatureValue, "00") & "°C"
                        lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"

                        ' Temperatures are colored with the same helper and color pair as the
                        ' voltages, each against its own max and min constants.
                        lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvirementTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvirementTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                        lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dDCDCConverterTemperatureValue, cdMaxDCDCConverterTemperatureValue, cdMinDCDCConverterTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                        lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                    Else
                        ' This branch runs on every refresh while the device is closed, a file is
                        ' loading, or live view is unchecked. Each time it puts the "- - -"
                        ' placeholder back so no stale reading stays on screen.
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

                        ' FromArgb(224, 224, 224) is a light gray. It replaces whatever range
                        ' color the label last had, so an old coral or green state is not left
                        ' showing.
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                        lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                        lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                        lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))

                        lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                        lbl_DCDCConverterTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                        lbl_RegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
                End If

                ' The whole controller branch sits inside the device-open and not-loading test. If
                ' either test fails, neither the live nor the idle path runs, and the controls
                ' keep whatever state they last had.
                Case TabControllerConfiguration.Name
                    '-------------------------------------------------------------------------------
                    'read realtime FirmwareVariables
                    If (ProjectWideVariables.bFT_DeviceOpen = True) And (ProjectWideVariables.bCurrentlyLoadingFile = False) Then
                        ' With live view on, each control's pbLiveViewEnabled flag is set just
                        ' before the read that feeds it is queued. The pairs stay together, so
                        ' adding a control means adding both lines.
                        If chk_ControllerLiveView.Checked Then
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
                            ' Expert mode adds one more read, FSP109, together with
                            ' DifferenceMultiplierControl3's live flag.
                            If chb_ControllerConfig_ExpertMode.Checked Then
                                DifferenceMultiplierControl3.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP109_CurrenComparator_MultipliedDeviation", "")
                            End If

                            ' The status-bit read is queued without setting any control's live
                            ' flag.
                            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP121_Controller_Status_Bits", "")

                            ' chk_ExpandControl_DoWork is called after the control's live flag is
                            ' set, so it runs with live view already on. It is called again on
                            ' every refresh cycle.
                            DegaussTreshholdComparatorControl.pbLiveViewEnabled = True
                            DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
                            V5V6ComparatorControl.pbLiveViewEnabled = True
                            V5V6ComparatorControl.chk_ExpandControl_DoWork()

                            ' The level detector is refreshed only in expert mode, matching the
                            ' extra read queued above.
                            If chb_ControllerConfig_ExpertMode.Checked Then
                                LevelDetectorControl.pbLiveViewEnabled = True
                                LevelDetectorControl.chk_ExpandControl_DoWork()
                            End If

                            ' The module status read is queued after every controller read, so it
                            ' is the last request this method adds in a cycle.
                            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")
                        Else
                            ' With live view unchecked, this path resets the status and lock
                            ' indicators on every refresh cycle, not just once when the box is
                            ' cleared.
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = SystemColors.ControlLight
                            lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"

                            lbl_LocalSetValue_1.Visible = True
                            lbl_LocalSetValue_2.Visible = True
                            lbl_RemoteSetValue.Visible = True

                            ' Every live flag is cleared here, whether or not expert mode is on.
                            ' So turning expert mode off later does not leave the level detector
                            ' or the third multiplier in live view.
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
                            ' When idle, the comparator output label shows black and the adder
                            ' summand 1 switch shows its empty image.
                            lbl_DegaussingComparatorOutput.BackColor = Drawing.Color.Black
                            lbl_SwitchAdderSummand1Mux.Image = My.Resources.Resources.Switch_DU_Empty_29x25

                            V5V6ComparatorControl.pbLiveViewEnabled = False

                            lbl_ControllerConfiguration_ControllerLock.BackColor = SystemColors.ControlLight
                            lbl_ControllerConfiguration_ControllerLock.Text = "- - -"

                            ' The lock labels are blacked out one by one, so each label on the tab
                            ' that should go dark needs its own line here.
                            lbl_ControllerLock01.BackColor = Drawing.Color.Black
                            lbl_ControllerLock02.BackColor = Drawing.Color.Black
                            lbl_ControllerLock03.BackColor = Drawing.Color.Black
                            lbl_ControllerLock04.BackColor = Drawing.Color.Black
                            lbl_ControllerLock05.BackColor = Drawing.Color.Black
                            lbl_ControllerLock07.BackColor = Drawing.Color.Black
                            lbl_ControllerLock08.BackColor = Drawing.Color.Black
                            lbl_ControllerLock09.BackColor = Drawing.Color.Black
                            lbl_ControllerLock10.BackColor = Drawing.Color.Black
                            lbl_ControllerLock11.BackColor = Drawing.Color.Black

                            ' The frame color is reset to 0 before the detector's live flag is
                            ' cleared.
                            LevelDetectorControl.piControlFrameColorForLiveView = 0
                            LevelDetectorControl.pbLiveViewEnabled = False
                            DifferenceMultiplierControl3.pbLiveViewEnabled = False

                            ' The same level-detector and switch labels turn black in expert mode
                            ' and dark gray otherwise. Labels 2, 4, 5 and 10 get their ForeColor
                            ' set; the others get their BackColor set.
                            If chb_ControllerConfig_ExpertMode.Checked Then
                                lbl_CurrentLevelDetectorOutput_1.BackColor = Drawing.Color.Black
                                lbl_CurrentLevelDetectorOutput_2.ForeColor = Drawing.Color.Black
                                lbl_CurrentLevelDetectorOutput_3.BackColor = Drawing.Color.Black
                                lbl_CurrentLevelDetectorOutput_4.ForeColor = Drawing.Color.Black
                                lbl_CurrentLevelDetectorOutput_5.ForeColor = Drawing.Color.Black
                                lbl_CurrentLevelDetectorOutput_6.BackColor = Drawing.Color.Black
                                lbl_CurrentLevelDetectorOutput_7.BackColor = Drawing.Color.Black
                                lbl_CurrentLevelDetectorOutput_8.BackColor = Drawing.Color.Black
                                lbl_CurrentLevelDetectorOutput_9.BackColor = Drawing.Color.Black
                                lbl_CurrentLevelDetectorOutput_10.ForeColor = Drawing.Color.Black
                                lbl_SwitchInput2_1.BackColor = Drawing.Color.Black
                                lbl_SwitchInput2_2.BackColor = Drawing.Color.Black
                            Else
                                lbl_CurrentLevelDetectorOutput_1.BackColor = Drawing.Color.DarkGray
                                lbl_CurrentLevelDetectorOutput_2.ForeColor = Drawing.Color.DarkGray
                                lbl_CurrentLevelDetectorOutput_3.BackColor = Drawing.Color.DarkGray
                                lbl_CurrentLevelDetectorOutput_4.ForeColor = Drawing.Color.DarkGray
                                lbl_CurrentLevelDetectorOutput_5.ForeColor = Drawing.Color.DarkGray
                                lbl_CurrentLevelDetectorOutput_6.BackColor = Drawing.Color.DarkGray
                                lbl_CurrentLevelDetectorOutput_7.BackColor = Drawing.Color.DarkGray
                                lbl_CurrentLevelDetectorOutput_8.BackColor = Drawing.Color.DarkGray
                                lbl_CurrentLevelDetectorOutput_9.BackColor = Drawing.Color.DarkGray
                                lbl_CurrentLevelDetectorOutput_10.ForeColor = Drawing.Color.DarkGray
                                lbl_SwitchInput2_1.BackColor = Drawing.Color.DarkGray
                                lbl_SwitchInput2_2.BackColor = Drawing.Color.DarkGray
                            End If
                            ' The adder summand 2 switch is given its right-active image on every
                            ' idle refresh.
                            lbl_SwitchAdderSummand2.Image = My.Resources.Resources.Switch_DU_RightActive_29x25

                        End If
                    End If
                ' The internal scope tab does nothing here. The function generator case that
                ' follows only copies ProjectWideVariables.bReadButtonVisible onto its read
                ' button's visibility on each refresh.
                Case TabInternalScope.Name
                    '-------------------------------------------------------------------------------
                Case TabFunctionsgenerator.Name
                    '-------------------------------------------------------------------------------
                    UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible

                ' The remote control, system configuration and datalogger cases are matched but do
                ' no work. They only stop the Select from trying later cases.
                Case TabRemoteControl.Name
                    '-------------------------------------------------------------------------------

                Case TabSystemconfiguration.Name
                    '-------------------------------------------------------------------------------


                Case TabDatalogger.Name
                    '-------------------------------------------------------------------------------

        End Select

        End If
    End Sub
#End Region

End Class
End Namespace
