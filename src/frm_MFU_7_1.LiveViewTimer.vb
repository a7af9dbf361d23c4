' Drives the form's periodic live view from the Timer100ms tick handler. On every tick a countdown
' runs first. One tick before that countdown expires, it queues a write of zero to
' FSP010_ModuleCommands. After that a cycle counter advances, and the rest of the handler runs
' only when that counter wraps. On a wrapped cycle the handler starts module auto-detection once.
' Then, if the form is the active, non-minimized window and the selected module's attributes
' report a match, it queues device reads and refreshes the controls of the selected tab. Requests
' go to the USB send buffer through mod_Events_WriteIntoUSBSendBuffer, and the values shown come
' from class fields this handler only reads.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_7_1
    Inherits System.Windows.Forms.Form

#Region "Events"
    ''' <summary>
    ''' Runs on every Timer100ms tick. The countdown part runs on each tick, and everything after it
    ''' runs once per wrap of iTimerExtensionCounter. That wrap therefore sets the polling and
    ''' refresh rate for all tabs.
    ''' </summary>
    Private Sub Timer100ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick
        Dim blnITabInternalScopeActive As Boolean = False
        Dim blnITabEnvironmentDataActive As Boolean = False
        Dim bITabControllerConfigurationActive As Boolean = False
        Dim bITabFunctionGeneratorActive As Boolean = False
        Dim bITabRemoteControlActive As Boolean = False

        '++++++++++++++++++++++++++++++++++++
        'Timer for extending Module Selection
        '++++++++++++++++++++++++++++++++++++
        If iMFUCommandNOPTimer > 0 Then
            ' Counts iMFUCommandNOPTimer down by one per tick while it is positive, and stops at
            ' zero. The write fires on the tick that brings it to 1. Loaded with 5, the ticks give
            ' 4, 3, 2, 1, so the fourth tick queues the write and the fifth brings it to 0. Loaded
            ' with 1, it goes straight to 0 and nothing is sent.
            iMFUCommandNOPTimer = iMFUCommandNOPTimer - 1
            If iMFUCommandNOPTimer = 1 Then
                ' Queues a write of the value 0, converted by mod_Convert_LongToHexString with a
                ' width argument of 2. It uses the same two zero arguments as every request in
                ' this handler.
                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert.mod_Convert_LongToHexString(0, 2))
            End If
        End If

        ' Divides the tick rate. The counter climbs from 0 to ciTimerExtensionCounterMax, and the
        ' tick that finds it at the maximum resets it and runs the body. Starting from 0 with a
        ' maximum of 4, ticks one to four raise it to 4 and the fifth tick runs the body. So the
        ' body runs once every maximum plus one ticks.
        If iTimerExtensionCounter < ciTimerExtensionCounterMax Then
            iTimerExtensionCounter = iTimerExtensionCounter + 1
        Else
            iTimerExtensionCounter = 0

            '----------------------------------------------------------------------------
            'Load Search module procedure must be started after device is connected
            '----------------------------------------------------------------------------
            If bLoadModuleSearchReady = False Then
                ' The flag is set before the auto-detect call, so the call happens on the first
                ' slow cycle only, as long as nothing clears the flag again. That first slow cycle
                ' comes one full counter period after the counter starts from 0.
                bLoadModuleSearchReady = True
                'Start AutoDetect Procedure
                frm_Setup.frm_Setup_UpdateUSIConnection(False)
            End If

            'Check if window is in focus
            If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then
                ' Matches the selected tab by its Name against each tab page's Name. Only the
                ' environment and controller tabs queue reads, and the function generator tab
                ' copies one flag. The remaining listed tabs, like any tab not listed, do nothing.
                Select Case TabControl.SelectedTab.Name
                    Case TabEnvironmentData.Name
                        ' Polling needs the device open, no file being loaded, and the environment
                        ' live-view box checked. If any of these fails, the Else branch blanks
                        ' every value instead of leaving the last reading on screen.
                        If ProjectWideVariables.bFT_DeviceOpen = True And ProjectWideVariables.bCurrentlyLoadingFile = False And chk_EnvironmentLiveView.Checked = True Then
                            ' Three reads are queued per slow cycle: supply monitoring, module
                            ' temperatures and the real-time clock.
                            Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                            'Module Temperature
                            Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                            Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP240_SW_RealTimeClock", "")

                            blnITabInternalScopeActive = True
                            blnITabEnvironmentDataActive = True

                            ' The labels show the FriendClass_ fields as they stand now; this
                            ' handler never writes those fields. Format with "0.00" rounds to two
                            ' decimals, so 3.2987 shows as 3.30V.
                            lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"
                            lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                            lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"

                            '------------------------------------------
                            'Power Pad Voltages
                            '------------------------------------------
                            ModulePowerPad1.Text = Format(FriendClass_dModulePowerPad1, "0.00") & "V"
                            ModulePowerPad2.Text = Format(FriendClass_dModulePowerPad2, "0.00") & "V"

                            '-----------------------------
                            'Set Background Color
                            '-----------------------------
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            ' Each colour check passes, in order, the reading, its maximum
                            ' constant, its minimum constant, then the coral colour and the green
                            ' colour. Any added rail must follow the same argument order.
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                            ' Temperatures use "00", which rounds to whole degrees and pads to two
                            ' digits, so 7.4 shows as 07°C and 23.6 as 24°C.
                            lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvirementTemperatureValue, "00") & "°C"
                            lbl_DCDCConverterTemperatureValue.Text = Format(FriendClass_dDCDCConverterTemperatureValue, "00") & "°C"
                            lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"

                            '-----------------------------
                            'Set Background Color
                            '-----------------------------
                            Const cdMaxModuleTemperature As Double = 50.0
                            ' The same 10.0 to 50.0 bounds, local to this branch, are passed for
                            ' all three temperature readings. The voltages instead use a separate
                            ' pair of constants per rail.
                            Const cdMinModuleTemperature As Double = 10.0

                            lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvirementTemperatureValue, cdMaxModuleTemperature, cdMinModuleTemperature, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dDCDCConverterTemperatureValue, cdMaxModuleTemperature, cdMinModuleTemperature, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, cdMaxModuleTemperature, cdMinModuleTemperature, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Else
                            ' Dashes replace every reading so that an old value is not mistaken
                            ' for a live one.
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


                            ' The voltage and temperature labels return to a grey of RGB 224, 224,
                            ' 224. The power pad labels get no colour in the live branch, so only
                            ' their text is reset.
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(224, 224, 224)

                            lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_DCDCConverterTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_RegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                        End If

                    Case TabControllerConfiguration.Name
                        'Controller configuration active
                        If ProjectWideVariables.bFT_DeviceOpen = True And ProjectWideVariables.bCurrentlyLoadingFile = False Then
                            If chk_ControllerLiveView.Checked = True Then
                                ' Each block control has pbLiveViewEnabled set right before its
                                ' matching read is queued. The flag is set again on every slow
                                ' cycle, not just once.
                                PiControllerControl1.pbLiveViewEnabled = True
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller1_PI_Output", "")
                                PiControllerControl2.pbLiveViewEnabled = True
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller2_PI_Output", "")
                                MuxControlSetValue1.pbLiveViewEnabled = True
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                                MuxControlActualValue1.pbLiveViewEnabled = True
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                                DifferenceMultiplierControl1.pbLiveViewEnabled = True
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                                SlopeLimiterControl.pbLiveViewEnabled = True
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP079_SlopeLimiterValues", "")
                                MuxControlSetValue2.pbLiveViewEnabled = True
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller2_SetValue", "")
                                MuxControlActualValue2.pbLiveViewEnabled = True
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller2_ActualValue", "")
                                DifferenceMultiplierControl2.pbLiveViewEnabled = True
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                                mmc_Adder.pbLiveViewEnabled = True
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                                ' Expert mode adds the current comparator's multiplied-deviation
                                ' read and, further down, the level detector. Both checks read the
                                ' same checkbox, so the two stay in step.
                                If chb_ControllerConfig_ExpertMode.Checked = True Then
                                    DifferenceMultiplierControl3.pbLiveViewEnabled = True
                                    Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP109_CurrenComparator_MultipliedDeviation", "")
                                End If

                                ' The status-bit read is queued before the comparator controls run
                                ' chk_ExpandControl_DoWork. The module status read is queued last
                                ' in the cycle.
                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP121_Controller_Status_Bits", "")
                                DegaussTreshholdComparatorControl.pbLiveViewEnabled = True
                                ' chk_ExpandControl_DoWork is called on every slow cycle while
                                ' live view is on, not only when the checkbox changes.
                                DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()

                                V5V6ComparatorControl.pbLiveViewEnabled = True
                                V5V6ComparatorControl.chk_ExpandControl_DoWork()

                                If chb_ControllerConfig_ExpertMode.Checked = True Then
                                    LevelDetectorControl.pbLiveViewEnabled = True
                                    LevelDetectorControl.chk_ExpandControl_DoWork()
                                End If

                                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")
                            Else
                                ' With live view off, each diagram is reset: status labels show
                                ' dashes on the control colour, live view is switched off on every
                                ' block, and the indicator labels turn black.
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = SystemColors.ControlLight
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"

                                lbl_LocalSetValue_1.Visible = True
                                lbl_LocalSetValue_2.Visible = True
                                lbl_RemoteSetValue.Visible = True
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

                                SlopeLimiterControl.pbLiveViewEnabled = False

                                DegaussTreshholdComparatorControl.pbLiveViewEnabled = False

                                lbl_DegaussingComparatorOutput.BackColor = Color.Black
                                lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25
                                V5V6ComparatorControl.pbLiveViewEnabled = False

                                lbl_ControllerConfiguration_ControllerLock.BackColor = SystemColors.ControlLight
                                lbl_ControllerConfiguration_ControllerLock.Text = "- - -"

                                lbl_ControllerLock01.BackColor = Color.Black
                                lbl_ControllerLock02.BackColor = Color.Black
                                lbl_ControllerLock03.BackColor = Color.Black
                                lbl_ControllerLock04.BackColor = Color.Black
                                lbl_ControllerLock05.BackColor = Color.Black
                                lbl_ControllerLock07.BackColor = Color.Black
                                lbl_ControllerLock08.BackColor = Color.Black


                                ' The frame colour value is cleared before live view is turned off
                                ' on the level detector.
                                LevelDetectorControl.piControlFrameColorForLiveView = 0
                                LevelDetectorControl.pbLiveViewEnabled = False
                                DifferenceMultiplierControl3.pbLiveViewEnabled = False

                                ' Level-detector and switch-input indicators are black in expert
                                ' mode and dark grey otherwise, when those parts are not polled.
                                ' Some labels take the colour as ForeColor and others as
                                ' BackColor.
                                If chb_ControllerConfig_ExpertMode.Checked = True Then
                                    lbl_CurrentLevelDetectorOutput_1.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_3.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.Black

                                    lbl_CurrentLevelDetectorOutput_5.ForeColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_6.BackColor = Color.Black

                                    lbl_SwitchInput2_1.BackColor = Color.Black
                                    lbl_SwitchInput2_2.BackColor = Color.Black
                                Else
                                    lbl_CurrentLevelDetectorOutput_1.BackColor = System.Drawing.Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_2.ForeColor = System.Drawing.Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_3.BackColor = System.Drawing.Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_4.ForeColor = System.Drawing.Color.DarkGray

                                    lbl_CurrentLevelDetectorOutput_5.ForeColor = System.Drawing.Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_6.BackColor = System.Drawing.Color.DarkGray

                                    lbl_SwitchInput2_1.BackColor = Color.DarkGray
                                    lbl_SwitchInput2_2.BackColor = Color.DarkGray
                                End If

                                ' The second adder summand switch is drawn with its right-active
                                ' image, while the first summand switch is drawn empty.
                                lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25
                            End If
                        End If

                    ' Selecting this tab, or the remote control, system configuration or
                    ' datalogger tab, queues nothing here.
                    Case TabInternalScope.Name

                    Case TabFunctionsgenerator.Name
                        ' Copies ProjectWideVariables.bReadButtonVisible to the function
                        ' generator's read-button visibility on each slow cycle, with no
                        ' device-open check. A change to that flag therefore shows within one
                        ' counter period while this tab is selected and the window is active.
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
