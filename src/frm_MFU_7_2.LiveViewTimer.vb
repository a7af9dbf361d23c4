' Runs a form timer that queues read and write requests to a connected module and refreshes the
' live-view parts of whichever tab is showing. Each tick first runs a countdown that queues a
' single write of zero to the module command register. A second counter then thins the tick rate,
' so the heavier work runs only once every ciTimerExtensionCounterMax + 1 ticks. On that slower
' beat the code calls frm_Setup_UpdateUSIConnection(False) once, and then acts only while the form
' is restored, is the active window and the module's attributes carry the match flag. In that
' state it queues "RD" requests through mod_Events_WriteIntoUSBSendBuffer and paints labels from
' the FriendClass_ fields, or resets them to "- - -" placeholders.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Does its work in two layers: the command-register countdown runs on every tick, and
    ''' everything else runs only when iTimerExtensionCounter rolls over. The screen is never
    ''' updated on ticks in between, so the refresh rate is the tick interval times
    ''' (ciTimerExtensionCounterMax + 1).
    ''' </summary>
    Private Sub Timer100ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick

        Dim bStatusBarNewStatusSet As Boolean = False
        Dim bClearDataCollectionsWhenNewConfigurationRead As Boolean = False
        Dim bFunctionGeneratorContentChanged As Boolean = False
        Dim bRemoteControlContentChanged As Boolean = False
        Dim bSystemConfigurationContentChanged As Boolean = False

        'Rem ++++++++++++++++++++++++++++++++++++++++++++++
        'Rem Send NOP to delete the label
        'Rem ++++++++++++++++++++++++++++++++++++++++++++++
        If iMFUCommandNOPTimer > 0 Then
            ' The countdown stops at zero because the guard above skips it once
            ' iMFUCommandNOPTimer is no longer positive, so the counter never goes negative.
            iMFUCommandNOPTimer = iMFUCommandNOPTimer - 1
            ' The write fires on the tick that brings the counter from 2 to 1, and at most once
            ' per countdown. A start value of 5 counts 4, 3, 2, 1 and writes on the fourth tick,
            ' then reaches 0 silently on the fifth. A start value of 1 drops straight to 0 and
            ' never writes.
            If iMFUCommandNOPTimer = 1 Then
                ' Queues a write of the value 0, formatted as a two-digit hex string, to the
                ' module command register with both address arguments set to zero.
                mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
            End If
        End If

        ' Divides the tick rate by counting up to ciTimerExtensionCounterMax and only then running
        ' the block below. Starting from 0 with a maximum of 9, ticks 1 to 9 raise the counter to
        ' 9, and tick 10 resets it and runs the block. The block therefore runs every tenth tick.
        If iTimerExtensionCounter < ciTimerExtensionCounterMax Then
            iTimerExtensionCounter = iTimerExtensionCounter + 1
        Else
            ' Resets before the slow work runs, so the next slow cycle is again a full period
            ' away, whatever happens below.
            iTimerExtensionCounter = 0

            Rem Check if Module is still active (after 100 * 10ms)
            If Not bLoadModuleSearchReady Then
                ' Setting the flag first makes the frm_Setup_UpdateUSIConnection(False) call a
                ' one-shot. It repeats only if other code clears bLoadModuleSearchReady again.
                bLoadModuleSearchReady = True
                frm_Setup.frm_Setup_UpdateUSIConnection(False)
            End If

            'Rem Only going to call the functions to update the screen if the form is active.
            If WindowState <> FormWindowState.Minimized And GetActiveWindow() = Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then

                ' Dispatches on the selected tab's Name string. A tab whose name matches no case,
                ' and the cases with empty bodies, leave the screen untouched on this cycle.
                Select Case TabControl.SelectedTab.Name
                    ' Environment tab: live values are shown only while the device is open, no
                    ' file is loading and the environment live-view box is ticked. Otherwise every
                    ' field falls back to a grey placeholder.
                    Case TabEnvironmentData.Name

                        'READ Data if available 
                        If ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile And chk_EnvironmentLiveView.Checked Then
                            ' Queues three reads in this order: supply monitoring, module
                            ' temperatures and the real-time clock. The method does not wait for
                            ' their replies, so the labels below show whatever the FriendClass_
                            ' fields hold at this tick.
                            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP240_SW_RealTimeClock", "")

                            ' Both flags are locals set only here; nothing else in this method
                            ' reads them.
                            bStatusBarNewStatusSet = True
                            bClearDataCollectionsWhenNewConfigurationRead = True

                            'Rem +++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                            'Rem Module Power/Temperature block
                            'Rem +++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                            lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                            ' Every voltage is formatted to two decimals with a "V" suffix, so a
                            ' value of 3.3 shows as "3.30V".
                            lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"
                            lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                            lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                            ModulePowerPad1.Text = Format(FriendClass_dModulePowerPad1, "0.00") & "V"
                            ' The two power-pad labels get text only. Neither this branch nor the
                            ' placeholder branch sets their BackColor.
                            ModulePowerPad2.Text = Format(FriendClass_dModulePowerPad2, "0.00") & "V"

                            ' Each colour call passes the value, then its max constant before its
                            ' min constant, then coral before green. Keep that argument order when
                            ' adding another supply rail.
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            'Rem set the initial colour according to the Evaluation with the "power"-min er max value 
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            'Rem set the initial colour according to the Evaluation with the "power"-min er max value 
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            'Rem set the initial colour according to the Evaluation with the "power"-min er max value 
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            'Rem set the initial colour according to the Evaluation with the "power"-min er max value 
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            'Rem set the initial colour according to the Evaluation with the "power"-min er max value 
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            'Rem set the initial colour according to the Evaluation with the "power"-min er max value 


                            'Rem +++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                            'Rem Module Temperature block
                            'Rem +++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                            lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvirementTemperatureValue, "00") & "°C"
                            ' The "00" pattern rounds to a whole degree and pads to two digits, so
                            ' 7.4 shows as "07°C" and 25.6 as "26°C".
                            lbl_DCDCConverterTemperatureValue.Text = Format(FriendClass_dDCDCConverterTemperatureValue, "00") & "°C"
                            lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"

                            ' The temperature labels are coloured with the same helper and
                            ' argument order as the voltages, using each sensor's own max and min
                            ' constants.
                            lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvirementTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvirementTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            'Rem set the initial colour according to the Evaluation with the max value (if a lower value is defiend also check that)
                            lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dDCDCConverterTemperatureValue, cdMaxDCDCConverterTemperatureValue, cdMinDCDCConverterTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            'Rem set the initial colour according to the Evaluation with the max value (if a lower value is defiend also check that)
                            lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            'Rem set the initial colour according to the Evaluation with the max value (if a lower value is defiend also check that)

                        Else

                            ' Placeholder text replaces every value so that stale readings are not
                            ' left on screen while live view is off or the device is unavailable.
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

                            ' Light grey, RGB 224, 224, 224, marks a field as inactive. It
                            ' replaces any coral or green left from the last live update.
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(224, 224, 224)

                            'Rem +++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                            'Rem Module Temperature block
                            'Rem +++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                            lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                            ' Only the three temperature labels and the six supply-rail labels are
                            ' greyed. The power-pad labels keep their current colour.
                            lbl_DCDCConverterTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                            lbl_RegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

                        End If

                    ' Controller tab: if the device is closed or a file is loading, neither branch
                    ' runs, so the controls keep their last live or reset state until the
                    ' condition clears.
                    Case TabControllerConfiguration.Name
                        'READ Data only if connection enabled 
                        'READ Data only if no FileLoadOperation ongoing
                        If ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile Then
                            ' In the live branch each control is switched to live view immediately
                            ' before its matching read is queued. The reads therefore reach the
                            ' send buffer in the same order as the controls below.
                            If chk_ControllerLiveView.Checked Then

                                ' Enables live view for the first controller's PI block and queues
                                ' the read of its output.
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
                                SlopeLimiterControl.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP079_SlopeLimiterValues", "")
                                MuxControlSetValue2.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller2_SetValue", "")
                                MuxControlActualValue2.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller2_ActualValue", "")
                                DifferenceMultiplierControl2.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                                mmc_Adder.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                                ' The current-comparator deviation is read only in expert mode,
                                ' together with the third difference-multiplier control that
                                ' displays it.
                                If (chb_ControllerConfig_ExpertMode.Checked = True) Then
                                    DifferenceMultiplierControl3.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP109_CurrenComparator_MultipliedDeviation", "")
                                End If
                                ' The controller status bits are queued after all the value reads
                                ' and before the comparator controls refresh themselves.
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP121_Controller_Status_Bits", "")
                                DegaussTreshholdComparatorControl.pbLiveViewEnabled = True
                                ' The comparator controls are switched to live view and then told
                                ' to run their expand handler, so their displays refresh on this
                                ' same cycle.
                                DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
                                V5V6ComparatorControl.pbLiveViewEnabled = True
                                V5V6ComparatorControl.chk_ExpandControl_DoWork()
                                ' The level detector is refreshed only in expert mode, like the
                                ' comparator deviation read above.
                                If (chb_ControllerConfig_ExpertMode.Checked = True) Then
                                    LevelDetectorControl.pbLiveViewEnabled = True
                                    LevelDetectorControl.chk_ExpandControl_DoWork()
                                End If
                                ' The module status read is always queued last in the live branch.
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")
                            Else
                                ' Reset branch: the live box is unticked while the device is
                                ' usable. Every control leaves live view and the status indicators
                                ' return to neutral colours or "- - -".
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = SystemColors.ControlLight
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"
                                ' The local and remote set-value labels are made visible again in
                                ' this reset state.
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
                                ' Black marks a signal indicator with no live state. It is used
                                ' for the degaussing output and the controller-lock lamps.
                                lbl_DegaussingComparatorOutput.BackColor = Color.Black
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

                                ' The level detector's frame colour is cleared to 0 before its
                                ' live view is turned off.
                                LevelDetectorControl.piControlFrameColorForLiveView = 0
                                LevelDetectorControl.pbLiveViewEnabled = False
                                DifferenceMultiplierControl3.pbLiveViewEnabled = False
                                ' Expert mode decides the idle colour of the level-detector and
                                ' switch-input indicators. They are shown black when the detector
                                ' is in use, and dark grey when it is hidden from the normal view.
                                If (chb_ControllerConfig_ExpertMode.Checked = True) Then
                                    lbl_CurrentLevelDetectorOutput_1.BackColor = Color.Black
                                    ' Some of these labels reset ForeColor and others BackColor.
                                    ' Each label keeps the colour property it uses to show its
                                    ' state.
                                    lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_3.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_5.ForeColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_6.BackColor = Color.Black
                                    lbl_SwitchInput2_1.BackColor = Color.Black
                                    lbl_SwitchInput2_2.BackColor = Color.Black
                                Else
                                    lbl_CurrentLevelDetectorOutput_1.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_3.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_5.ForeColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_6.BackColor = Color.DarkGray
                                    lbl_SwitchInput2_1.BackColor = Color.DarkGray
                                    lbl_SwitchInput2_2.BackColor = Color.DarkGray
                                End If
                                ' Puts the adder's second-summand switch image back to its default
                                ' right-active picture.
                                lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25

                            End If
                        End If

                    ' The internal scope tab, like the remote-control, system-configuration and
                    ' data-logger tabs below, has no periodic work here.
                    Case TabInternalScope.Name
                    Case TabFunctionsgenerator.Name
                        ' Copies the project-wide read-button visibility into the
                        ' function-generator control on every slow cycle, so a change to
                        ' bReadButtonVisible shows up within one period.
                        UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible

                    Case TabRemoteControl.Name
                    Case TabSystemconfiguration.Name
                    Case TabDatalogger.Name

                End Select

            End If
        End If
    End Sub

End Class
End Namespace
