' Drives the form's periodic live view from one timer tick handler. On every tick it counts down
' iMFUCommandNOPTimer and sends one zero write to FSP010_ModuleCommands when the counter reaches
' 1. The rest of the work is throttled by iTimerExtensionCounter, so it runs only once every
' ciTimerExtensionCounterMax plus one ticks. In that throttled pass it finishes the module search
' state once. Then, only while the form is active, not minimized and the module attributes report
' a match, it queues RD requests for the selected tab and refreshes that tab's labels and
' sub-controls from class fields. The environment tab falls back to placeholders whenever its
' condition fails, the controller tab only when the device is open but its checkbox is off, and
' the function generator tab just mirrors a shared button flag.
Imports System.Windows.Forms
Imports System.Threading
Namespace Power_Config_Advanced
''' <summary>
''' This part contains the timer functions.
''' </summary>
''' <remarks></remarks>
Partial Friend Class frm_MFU_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters
#Region "Instance Variables"




    'End Instance Variables

#End Region

    ''' <summary>
    ''' Only the NOP countdown runs on every tick; everything after it is gated by
    ''' iTimerExtensionCounter, so per-tick work added later must go before that check.
    ''' </summary>
    Private Sub Timer100ms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick

        ' Holds the Name of the selected tab page; the Select Case below compares it with each
        ' tab's Name property, so a tab with no matching Case is simply ignored.
        Dim TabControlTemp As String

        Dim bCheckValueTemp As Boolean

        Dim bIsVisible1 As Boolean
        Dim bIsVisible2 As Boolean
        Dim bIsVisible3 As Boolean


        Dim bIsVisible4 As Boolean

        ' All flags are reset to False at the start of every tick, so nothing carries over between
        ' ticks; only bCheckValueTemp and bIsVisible1 are ever set True, in the environment
        ' branch.
        bCheckValueTemp = False
        bIsVisible1 = False                                         'These are the visible predecessors that do not comply with variable assignment                                        
        bIsVisible2 = False
        bIsVisible3 = False
        bIsVisible4 = False


        '''''''''''''''''''''''''''''''''''''''''''''''''
        '
        '   Reset timer 
        '
        '''''''''''''''''''''''''''''''''''''''''''''''''
        If (iMFUCommandNOPTimer > 0) Then
            ' Counts down by one per tick while positive, so zero means idle and the counter never
            ' goes below zero.
            iMFUCommandNOPTimer = iMFUCommandNOPTimer - 1
            ' The write fires on the tick where the counter drops from 2 to 1. For example,
            ' starting at 3 gives 2, then 1 (write sent), then 0 (idle), so there is exactly one
            ' write per arming. A counter armed at 1 drops straight to 0 without any write.
            If (iMFUCommandNOPTimer = 1) Then
                ' Sends a WR of zero, converted by mod_Convert_LongToHexString with second
                ' argument 2, to FSP010_ModuleCommands; both numeric arguments are 0, as in every
                ' other call in this handler.
                Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        '   If the read process on the tabpage is not finished, the timer will restart   
        '
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If (iTimerExtensionCounter < ciTimerExtensionCounterMax) Then                       'If screen update is not ready then reset timer
            ' The counter climbs by one per tick, and the refresh below runs only on the tick
            ' where it has already reached ciTimerExtensionCounterMax. For example, with a maximum
            ' of 4 the counter goes 1, 2, 3, 4 and the fifth tick refreshes and resets, so
            ' refreshes come every maximum plus one ticks.
            iTimerExtensionCounter += 1
        Else
            ' Reset before the refresh so the next cycle starts from zero; a maximum of 0 would
            ' make the refresh run on every tick.
            iTimerExtensionCounter = 0
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '
            '   It is checked, if the USI line is active or not and if the LoadModuleSearch is active
            '
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If bLoadModuleSearchReady = False Then
                ' The flag is set before the call, so frm_Setup_UpdateUSIConnection(False) is made
                ' only once each time the flag is found False, on the first throttled pass.
                bLoadModuleSearchReady = True
                frm_Setup.frm_Setup_UpdateUSIConnection(False)
            End If
            ' Refreshing is skipped while the form is minimized, is not the active window, or the
            ' module at strctModulePosition's USI and module index lacks the
            ' bMIA_ConnectedAndDefinedModuleDoMatch bit. Convert.ToBoolean turns any nonzero
            ' masked value into True. The VB And operators do not short-circuit, so the array
            ' lookup is evaluated even when the window checks already fail.
            If Not (Me.WindowState = FormWindowState.Minimized) And GetActiveWindow = Me.Handle _
                And (System.Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch)) Then
                'Update Tabpage entries
                TabControlTemp = TabControl.SelectedTab.Name
                ' Only the environment, controller and function generator tabs do work; the other
                ' listed tabs and any unlisted tab fall through with no action.
                Select Case TabControlTemp

                    Case TabEnvironmentData.Name

                        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        'If bFT_DeviceOpen is true and bCurrentlyLoadingFile is false, the screen is updated
                        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        If (ProjectWideVariables.bFT_DeviceOpen = True) And (ProjectWideVariables.bCurrentlyLoadingFile = False) And chk_EnvironmentLiveView.Checked Then
                            ' Queues reads of supply monitoring, module temperatures and the
                            ' real-time clock on each throttled pass. Nothing in this method waits
                            ' for the replies, so the labels below show whatever the class fields
                            ' hold at this moment.
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP240_SW_RealTimeClock", "")
                            bCheckValueTemp = True
                            bIsVisible1 = True

                            ' Voltages are shown with two decimals and a V suffix; for example, a
                            ' field value of 3.287 displays as 3.29V and -12.05 as -12.05V.
                            lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"

                            lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                            lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                            ' The two pad labels get text only; unlike the six rail labels, they
                            ' get no range coloring here and no gray reset in the placeholder
                            ' branch.
                            ModulePowerPad1.Text = (Format(FriendClass_dModulePowerPad1, "0.00")) & "V"
                            ModulePowerPad2.Text = (Format(FriendClass_dModulePowerPad2, "0.00")) & "V"


                            ' As in the other calls, the arguments are value, upper limit, lower
                            ' limit, then the two colors.
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, _
                                                          ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            ' Each rail uses its own cdMax and cdMin pair, so changing one
                            ' constant affects only that label's color.
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, _
                                                          ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, _
                                                                 ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, _
                                                          ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, _
                                                          ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, _
                                                          ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                            ' Temperatures use the "00" format, which rounds to a whole number and
                            ' pads to two digits; for example, 7.4 shows as 07°C and 23.6 as 24°C.
                            lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvirementTemperatureValue, "00") & "°C"
                            lbl_DCDCConverterTemperatureValue.Text = Format(FriendClass_dDCDCConverterTemperatureValue, "00") & "°C"
                            lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"


                            ' All three temperatures share the limits 50 as upper and 10 as lower.
                            lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvirementTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvirementTemperatureValue, _
                                                                               ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dDCDCConverterTemperatureValue, cdMaxDCDCConverterTemperatureValue, cdMinDCDCConverterTemperatureValue, _
                                                                              ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, _
                                                                              ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Else

                            ' This placeholder branch is taken whenever the device is closed, a
                            ' file is loading or the live view box is unchecked, so stale readings
                            ' are replaced by - - - on every throttled pass.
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
                            ' Each range-checked label's background goes back to gray RGB(224,
                            ' 224, 224), clearing any color left from the last live pass; the
                            ' Byte-to-Integer casts just yield 224 per channel.
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                            lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                            lbl_DCDCConverterTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                            lbl_RegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                        End If

                        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    Case TabControllerConfiguration.Name

                        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        'If bFT_DeviceOpen is true and bCurrentlyLoadingFile is false, the screen is updated
                        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        If (ProjectWideVariables.bFT_DeviceOpen = True) And (ProjectWideVariables.bCurrentlyLoadingFile = False) Then
                            ' Unlike the environment tab, the checkbox is tested inside the device
                            ' check. With the device closed or a file loading, neither branch runs
                            ' and the controls keep whatever state the last pass gave them.
                            If chk_ControllerLiveView.Checked Then
                                ' Each sub-control's live view flag is set to True right before
                                ' its own read is queued, and this is repeated on every throttled
                                ' pass while the box stays checked.
                                PiControllerControl1.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller1_PI_Output", "")
                                PiControllerControl2.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller2_PI_Output", "")
                                MuxControlSetValue1.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                                MuxControlActualValue1.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                                DifferenceMultiplierControl1.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                                SlopeLimiterControl.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP079_SlopeLimiterValues", "")
                                MuxControlSetValue2.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller2_SetValue", "")
                                MuxControlActualValue2.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller2_ActualValue", "")
                                DifferenceMultiplierControl2.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                                mmc_Adder.pbLiveViewEnabled = True
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                                ' Expert mode adds the current comparator deviation read; without
                                ' it, DifferenceMultiplierControl3 is left as it is by this
                                ' branch.
                                If (chb_ControllerConfig_ExpertMode.Checked = True) Then
                                    DifferenceMultiplierControl3.pbLiveViewEnabled = True
                                    Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP109_CurrenComparator_MultipliedDeviation", "")
                                End If
                                ' The controller status bits are read without setting any
                                ' control's live view flag.
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP121_Controller_Status_Bits", "")
                                DegaussTreshholdComparatorControl.pbLiveViewEnabled = True
                                ' chk_ExpandControl_DoWork is called on every throttled pass for
                                ' the two comparator controls, after each one's live flag is set.
                                DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
                                V5V6ComparatorControl.pbLiveViewEnabled = True
                                V5V6ComparatorControl.chk_ExpandControl_DoWork()
                                ' The level detector is enabled and its chk_ExpandControl_DoWork
                                ' called only in expert mode.
                                If (chb_ControllerConfig_ExpertMode.Checked = True) Then
                                    LevelDetectorControl.pbLiveViewEnabled = True
                                    LevelDetectorControl.chk_ExpandControl_DoWork()
                                End If

                                ' FSP001_ModuleStatus is queued last, after all controller reads
                                ' of this pass.
                                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")
                            Else
                                'If the module is opened, but the Live Ticker is turned off
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = System.Drawing.SystemColors.ControlLight
                                ' With live view off and the device open, labels go to - - - and
                                ' the sub-controls' live flags are cleared, including mmc_Adder2,
                                ' which the live branch never sets.
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"
                                ' The three set value labels are forced visible in this state.
                                lbl_LocalSetValue_1.Visible = True
                                lbl_LocalSetValue_2.Visible = True
                                lbl_RemoteSetValue.Visible = True


                                ' Clearing pbLiveViewEnabled is repeated on every throttled pass
                                ' while the box stays unchecked.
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
                                lbl_SwitchAdderSummand1Mux.Image = My.Resources.Resources.Switch_DU_Empty_29x25
                                V5V6ComparatorControl.pbLiveViewEnabled = False

                                lbl_ControllerConfiguration_ControllerLock.BackColor = System.Drawing.SystemColors.ControlLight
                                lbl_ControllerConfiguration_ControllerLock.Text = "- - -"

                                lbl_ControllerLock01.BackColor = Color.Black
                                lbl_ControllerLock02.BackColor = Color.Black
                                lbl_ControllerLock03.BackColor = Color.Black
                                lbl_ControllerLock04.BackColor = Color.Black
                                lbl_ControllerLock05.BackColor = Color.Black
                                lbl_ControllerLock07.BackColor = Color.Black
                                lbl_ControllerLock08.BackColor = Color.Black
                                ' The level detector and DifferenceMultiplierControl3 are disabled
                                ' regardless of expert mode, though the live branch enables them
                                ' only in expert mode; the level detector's frame color is set to
                                ' 0 before its flag is cleared.
                                LevelDetectorControl.piControlFrameColorForLiveView = 0
                                LevelDetectorControl.pbLiveViewEnabled = False
                                DifferenceMultiplierControl3.pbLiveViewEnabled = False

                                ' In expert mode the level detector output labels are drawn black
                                ' like the other idle indicators; outside it they are dark gray.
                                ' Outputs 2, 4 and 5 change ForeColor, while the rest change
                                ' BackColor.
                                If (chb_ControllerConfig_ExpertMode.Checked = True) Then
                                    lbl_CurrentLevelDetectorOutput_1.BackColor = Color.Black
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
                                ' Summand 2's switch gets the right-active picture, while summand
                                ' 1's switch was given the empty picture above.
                                lbl_SwitchAdderSummand2.Image = My.Resources.Resources.Switch_DU_RightActive_29x25
                            End If
                        End If
                        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    Case TabInternalScope.Name


                        '''''''''''''''''''''''''''''''''''''''''''''''
                    Case TabFunctionsgenerator.Name
                        ' Mirrors the shared bReadButtonVisible flag onto the read button once per
                        ' throttled pass, with no device-open or file-loading check.
                        UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible

                        '''''''''''''''''''''''''''''''''''''''''''''''''''''
                    Case TabRemoteControl.Name


                        '''''''''''''''''''''''''''''''''''''''
                    Case TabSystemconfiguration.Name


                        '''''''''''''''''''''''''''''''''''''''
                    Case TabDatalogger.Name


                        ''''''''''''''''''''''''''''''''''''''''
                        'All other Tabpages are not updated



                End Select

            End If
        End If
    End Sub


End Class
End Namespace
