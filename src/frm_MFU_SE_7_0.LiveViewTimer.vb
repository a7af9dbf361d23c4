' Runs the form's periodic live view from one timer handler. Each tick first counts down
' iMFUCommandNOPTimer and queues a module command write when it reaches 1. It then advances
' iTimerExtensionCounter, so the heavier refresh runs only when that counter wraps. A refresh
' happens only while the form is not minimized, is the active window and has the module attribute
' bit set, and only the selected tab is served. On the environment and controller tabs it queues
' read requests through mod_Events_WriteIntoUSBSendBuffer and shows the FriendClass_ values and
' control states, or blanks them when live view is off or the tab is otherwise idle.
Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Friend Class Variables"

    'Friend Class Variables: used to transfer received values to UserControls Livebars

    'Module

    'Power


    'Temperature
#End Region

#Region "Timer100ms_Tick (Timer: send command only for live view; live view generation)"

    ''' <summary>
    ''' The handler works at two rates. The countdown at the top runs on every tick, whatever the
    ''' window state. Everything under the refresh counter runs only once per wrap of that counter,
    ''' and only when the window and module checks pass.
    ''' </summary>
    Private Sub Timer100ms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick


        Dim bGetValue_ModulePower As Boolean = False
        Dim bGetValue_Temperature As Boolean = False
        Dim bGetValue_Controller1 As Boolean = False

        Dim blRowExists_ControllerLock As Boolean = False
        Dim blRowExists_CurrentLevelDetectorOutput As Boolean = False

        'Progress Message Timer
        If iMFUCommandNOPTimer > 0 Then ' '3: 1/10 sec = 300ms

            ' The countdown stops at 0 because it only decrements while positive. If it is set to
            ' 3, the first tick makes it 2, the second makes it 1 and queues the write, and the
            ' third makes it 0 with no write. If it is set to 1, the first tick takes it straight
            ' to 0 and the write is never sent.
            iMFUCommandNOPTimer -= 1

            ' The write fires on the tick where the decrement lands on exactly 1, so it is sent
            ' once per arming of the countdown. It uses "WR" with FSP010_ModuleCommands and a
            ' two-character hex string built from 0.
            If iMFUCommandNOPTimer = 1 Then 'If Progress Message Timer=1 Then send 2B "00"
                mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
            End If

        End If

        'Refresh Rate Counter
        If iTimerExtensionCounter < ciTimerExtensionCounterMax Then '10: 1/10 sec = 100ms * 10 = 1s
            ' The counter climbs by one per tick until it equals ciTimerExtensionCounterMax. If
            ' that maximum is 10, ten ticks only count up (0 to 10), and the eleventh tick takes
            ' the Else path, so one refresh happens every 11 ticks.
            iTimerExtensionCounter += 1
        Else
            ' The counter is reset before the refresh checks, so the cadence stays the same even
            ' when the window checks below skip the refresh. The refresh needs three things: the
            ' form is not minimized, GetActiveWindow returns this form's handle, and the
            ' bMIA_ConnectedAndDefinedModuleDoMatch bit is set in the attributes stored for this
            ' form's USI and module position. Because VB And does not short-circuit, all three
            ' checks are evaluated every time.
            iTimerExtensionCounter = 0

            'focus indicator -> active window
            '5.11: disable live view (and NOP command) if USI is minimzed
            'check module attribute: is module active (in installation?)
            If Not WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.Handle And System.Convert.ToBoolean(mod_Variables.FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then

                '---------------------------------------------------------------------------------------------------------------
                'show module / environment live view ("show voltage and temperature values on form")
                '---------------------------------------------------------------------------------------------------------------
                Select Case TabControl.SelectedTab.Name

                    ' Only the tab whose Name matches the selected tab is refreshed. Leaving a tab
                    ' does not blank it, so its labels keep the last text and colours they were
                    ' given until that tab is selected and refreshed again.
                    Case TabEnvironmentData.Name

                        ' Live readings need three things: an open device, no file currently
                        ' loading, and the environment live view checkbox ticked. If any one
                        ' fails, the Else path blanks every reading instead.
                        If mod_Variables.ProjectWideVariables.bFT_DeviceOpen And Not mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile And chk_EnvironmentLiveView.Checked Then

                            'power
                            mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")

                            'temperature
                            mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")

                            ' The real-time clock read is queued together with the supply and
                            ' temperature reads, but no label on this tab is filled from it here.
                            mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP240_SW_RealTimeClock", "")


                            'set boolean - to get value from answer 
                            bGetValue_ModulePower = True
                            bGetValue_Temperature = True

                            'write ... live contains into form 

                            'power (digital)
                            lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                            ' Nothing in this method assigns the FriendClass_ values, so the
                            ' labels show whatever those values hold when this tick runs. The
                            ' "0.00" format always gives two decimals; for example, 3.3 becomes
                            ' "3.30V" and 12.456 becomes "12.46V".
                            lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"

                            'power (analog)
                            lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                            lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                            ' The two pad readings get text only. Unlike the six lbl_ power
                            ' labels, they receive no range colour here and no grey background in
                            ' the Else path.
                            ModulePowerPad1.Text = Format(FriendClass_dModulePowerPad1, "0.00") & "V"
                            ModulePowerPad2.Text = Format(FriendClass_dModulePowerPad2, "0.00") & "V"

                            'Check Power Values & set color

                            lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            ' Every call passes the max before the min.
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            ' Each label's background comes from mod_Functions_CheckValueSetColor.
                            ' Every call passes the same coral and green pair after the label's
                            ' own limits, so changing the colour scheme means changing every call.
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

                            lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)


                            'temperature
                            lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvirementTemperatureValue, "00") & "°C"
                            ' The "00" format rounds to a whole number with at least two digits.
                            ' For example, 7.6 becomes "08°C" and 123.4 becomes "123°C".
                            lbl_DCDCConverterTemperatureValue.Text = Format(FriendClass_dDCDCConverterTemperatureValue, "00") & "°C"
                            lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"

                            'Check temperatures & set color
                            lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvirementTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvirementTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            ' All three sensors share the limits 50 as max and 10 as min.
                            lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dDCDCConverterTemperatureValue, cdMaxDCDCConverterTemperatureValue, cdMinDCDCConverterTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
                            lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)


                        Else

                            'set all live readings to "- - -"

                            'power (digital)
                            lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
                            ' Blanking the text keeps old readings from staying on screen once
                            ' live view stops or the device closes. The whole blanking runs again
                            ' on every refresh while the conditions stay false.
                            lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
                            lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
                            lbl_ModuleDigitalPowerPos5_0V.Text = "- - -"

                            'power (analog)
                            lbl_ModuleAnalogPowerPos12_0V.Text = "- - -"
                            lbl_ModuleAnalogPowerNeg12_0V.Text = "- - -"
                            ModulePowerPad1.Text = "- - -"
                            ModulePowerPad2.Text = "- - -"

                            'temperature
                            lbl_EnvironmentTemperatureValue.Text = "- - -"
                            lbl_DCDCConverterTemperatureValue.Text = "- - -"
                            lbl_RegulatorTemperatureValue.Text = "- - -"

                            'Set background color (gray)
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)


                            ' The same light grey, RGB 224,224,224, replaces the range colour on
                            ' each of the nine coloured labels. This leaves no coral or green from
                            ' an earlier reading.
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)


                            lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
                            lbl_DCDCConverterTemperatureValue.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
                            lbl_RegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)

                        End If

                        '---------------------------------------------------------------------------------------------------------------
                        'show controller configuration determined live view ("show configuration on form")
                        '---------------------------------------------------------------------------------------------------------------
                    Case TabControllerConfiguration.Name

                        ' If the device is closed or a file is loading, neither branch below runs.
                        ' The controller controls then keep whatever pbLiveViewEnabled state and
                        ' colours the last refresh left them in.
                        If mod_Variables.ProjectWideVariables.bFT_DeviceOpen And Not mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile Then

                            '4.37: use UserControl property
                            If chk_ControllerLiveView.Checked Then 'check if Live View of Controller Status Bits should be shown

                                'Send Command from User Control
                                PiControllerControl1.pbLiveViewEnabled = True
                                ' Each user control has its flag set to True just before the read
                                ' for its value is queued. The flags are set again on every
                                ' refresh, so repeating the assignment does no harm.
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller1_PI_Output", "")
                                PiControllerControl2.pbLiveViewEnabled = True
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller2_PI_Output", "")

                                MuxControlSetValue1.pbLiveViewEnabled = True
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                                MuxControlActualValue1.pbLiveViewEnabled = True
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                                DifferenceMultiplierControl1.pbLiveViewEnabled = True
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                                SlopeLimiterControl_C1.pbLiveViewEnabled = True
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP079_SlopeLimiterValues_C1", "")
                                MuxControlSetValue2.pbLiveViewEnabled = True
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller2_SetValue", "")
                                MuxControlActualValue2.pbLiveViewEnabled = True
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller2_ActualValue", "")
                                DifferenceMultiplierControl2.pbLiveViewEnabled = True
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")

                                ' The adder gets the same treatment as the controller controls:
                                ' its flag is set and the sum output is read.
                                mmc_Adder.pbLiveViewEnabled = True
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                                'Send Command from User Control
                                'Get Values only in expert mode, otherwise these values not need to be shown (FriendClass-Variables should be set to 0 every time the user leaves the expert mode)
                                If chb_ControllerConfig_ExpertMode.Checked Then
                                    ' The multiplied deviation is read only in expert mode.
                                    ' Outside expert mode, DifferenceMultiplierControl3 keeps
                                    ' whatever flag it already had.
                                    DifferenceMultiplierControl3.pbLiveViewEnabled = True
                                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP109_CurrenComparator_MultipliedDeviation", "")
                                End If

                                'Send Command from User Control
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP121_Controller_Status_Bits", "")

                                ' The degauss and V5/V6 comparators are refreshed through their
                                ' own chk_ExpandControl_DoWork rather than through a read queued
                                ' here. The controller status bits and module status are queued
                                ' directly from this method.
                                DegaussTreshholdComparatorControl.pbLiveViewEnabled = True
                                DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()

                                V5V6ComparatorControl.pbLiveViewEnabled = True
                                V5V6ComparatorControl.chk_ExpandControl_DoWork()


                                'Send Command from User Control
                                'Get Values only in expert mode, otherwise these values not need to be shown (FriendClass-Variables should be set to 0 every time the user leaves the expert mode)
                                If chb_ControllerConfig_ExpertMode.Checked Then
                                    LevelDetectorControl.pbLiveViewEnabled = True
                                    LevelDetectorControl.chk_ExpandControl_DoWork()
                                End If

                                'Send Command from User Control
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")


                            Else

                                'Controller Configuration Tab
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = System.Drawing.SystemColors.ControlLight
                                ' When the controller live view is unticked, every live element is
                                ' put back into an idle look. This repeats on each refresh while
                                ' the box stays unticked.
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"

                                'use of label "lbl_ControllerConfigurationRemoteLocalPSUStatus"
                                lbl_LocalSetValue_1.Visible = True
                                lbl_LocalSetValue_2.Visible = True
                                lbl_RemoteSetValue.Visible = True

                                'Stop Live View of User Control
                                MuxControlSetValue1.pbLiveViewEnabled = False
                                ' The enabled flags are cleared for both controller chains, so the
                                ' controls stop their live display.
                                MuxControlActualValue1.pbLiveViewEnabled = False
                                PiControllerControl1.pbLiveViewEnabled = False
                                DifferenceMultiplierControl1.pbLiveViewEnabled = False

                                'Stop Live View of User Control - Add/Part
                                mmc_Adder.pbLiveViewEnabled = False

                                'Stop Live View of User Control
                                MuxControlSetValue2.pbLiveViewEnabled = False
                                MuxControlActualValue2.pbLiveViewEnabled = False
                                PiControllerControl2.pbLiveViewEnabled = False
                                DifferenceMultiplierControl2.pbLiveViewEnabled = False

                                'Stop Live View of User Control - Add/Part
                                mmc_Adder2.pbLiveViewEnabled = False

                                SlopeLimiterControl_C1.pbLiveViewEnabled = False

                                'Stop Live View of User Control - Degauss Treshhold Comparator
                                DegaussTreshholdComparatorControl.pbLiveViewEnabled = False
                                ' The degauss comparator lamp goes black and the summand 1 switch
                                ' shows its empty image once the comparator live view is off.
                                lbl_DegaussingComparatorOutput.BackColor = Color.Black

                                lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25

                                'Stop Live View of User Control - V5V6 Comparator
                                V5V6ComparatorControl.pbLiveViewEnabled = False
                                ' The controller lock text and its background are reset together,
                                ' the same way as the PSU status label above.
                                lbl_ControllerConfiguration_ControllerLock.BackColor = System.Drawing.SystemColors.ControlLight
                                lbl_ControllerConfiguration_ControllerLock.Text = "- - -"

                                ' The lock lamps are painted black. lbl_ControllerLock06 is not
                                ' among those reset here.
                                lbl_ControllerLock01.BackColor = Color.Black
                                lbl_ControllerLock02.BackColor = Color.Black
                                lbl_ControllerLock03.BackColor = Color.Black
                                lbl_ControllerLock04.BackColor = Color.Black
                                lbl_ControllerLock05.BackColor = Color.Black
                                lbl_ControllerLock07.BackColor = Color.Black
                                lbl_ControllerLock08.BackColor = Color.Black

                                ' The level detector's frame colour is cleared to 0 before its
                                ' live view flag is turned off.
                                LevelDetectorControl.piControlFrameColorForLiveView = 0
                                LevelDetectorControl.pbLiveViewEnabled = False

                                'Stop Live View of User Control - Add/Part
                                DifferenceMultiplierControl3.pbLiveViewEnabled = False

                                ' The idle colour depends on expert mode: black when it is ticked,
                                ' dark grey when it is not. Some labels change BackColor and
                                ' others ForeColor, matching how each label shows its state.
                                If chb_ControllerConfig_ExpertMode.Checked Then

                                    lbl_CurrentLevelDetectorOutput_1.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_3.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_8.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_9.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_10.ForeColor = Color.Black

                                    lbl_SwitchInput2_1.BackColor = Color.Black
                                    lbl_SwitchInput2_2.BackColor = Color.Black

                                Else

                                    'Stop Live View
                                    lbl_CurrentLevelDetectorOutput_1.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_3.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_8.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_9.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_10.ForeColor = Color.DarkGray

                                    lbl_SwitchInput2_1.BackColor = Color.DarkGray
                                    lbl_SwitchInput2_2.BackColor = Color.DarkGray

                                End If

                                ' Whichever expert mode branch runs, the summand 2 switch is
                                ' always set back to the right-active image.
                                lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25 '= default value

                            End If

                        End If

                    ' Selecting the internal scope, remote control, system configuration or
                    ' datalogger tab sends no request from this timer and changes no control.
                    Case TabInternalScope.Name

                    Case TabFunctionsgenerator.Name

                        ' The read button's visibility is copied from the project-wide flag once
                        ' per refresh, so a change to bReadButtonVisible shows up within one
                        ' refresh cycle while this tab is selected.
                        UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = mod_Variables.ProjectWideVariables.bReadButtonVisible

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
