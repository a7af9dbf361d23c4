' Drives the periodic live view of this module form from a 100 ms tick. First it counts down a
' pending module command. Then, on every pass of a tick divider, it checks that the form is shown,
' active and bound to a matching module, and acts on the selected tab only. On the environment tab
' it queues reads of supply, temperature and clock registers and paints the stored readings with
' limit colours. On the controller tab it flags each block control for live view and queues reads
' of its registers, or blanks the indicators when live view is off. The shared state is two
' counters, the FriendClass_ reading fields and the child controls' pbLiveViewEnabled flags.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Two parts run in each tick: a command countdown on every tick, and a live view block that
    ''' runs only when the divider counter wraps back to zero.
    ''' </summary>
    Private Sub Timer100ms_Tick(sender As Object, e As EventArgs) Handles Timer100ms.Tick

        'this timer starts every 100ms to extend all other project wide timers
        Dim bSupplyTemperatureLiveView As Boolean = False
        Dim bClockLiveView As Boolean = False
        Dim bCurrentSourceControllerOutputLiveView As Boolean = False
        Dim bCurrentSourceControllerOtherLiveView As Boolean = False
        Dim bLevelDetectorLiveView As Boolean = False

        ' Countdown for a delayed module command. A positive value drops by one per tick, and the
        ' write fires only on the tick that brings it to 1. Started at 5, it sends on the fourth
        ' tick (5→4→3→2→1) and reaches 0 silently on the fifth. Started at 1, it drops straight to
        ' 0 and nothing is sent.
        If iMFUCommandNOPTimer > 0 Then
            iMFUCommandNOPTimer -= 1
            If iMFUCommandNOPTimer = 1 Then
                ' Sends the value 0, formatted by mod_Convert_LongToHexString with a second
                ' argument of 2, to FSP010_ModuleCommands. This is the only WR request in the
                ' method; every other request queued here is an RD.
                mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2))
            End If
        End If

        'store only each second to the read buffer
        If iTimerExtensionCounter < ciTimerExtensionCounterMax Then
            ' The counter climbs by one per tick up to ciTimerExtensionCounterMax, and the live
            ' view block runs on the tick after it reaches that maximum. That gives one pass every
            ' ciTimerExtensionCounterMax + 1 ticks; a maximum of 9 would give one pass per ten
            ' ticks, once a second at 100 ms.
            iTimerExtensionCounter += 1
        Else
            'the USI, module is selected (activated)
            iTimerExtensionCounter = 0
            'currently selected page is a value page

            If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.Handle And _
            Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then
                ' Reaching here needs three things: the form is not minimised, it is the window
                ' GetActiveWindow returns, and its module slot (iUSINr, iModuleNr) has the
                ' bMIA_ConnectedAndDefinedModuleDoMatch bit in iAttributes. Convert.ToBoolean
                ' turns any non-zero masked value into True. VB And does not short-circuit, so all
                ' three parts are evaluated on each pass. Only the selected tab's case does work,
                ' so hidden tabs request nothing.
                Select Case TabControl.SelectedTab.Name
                    ' Reads and display happen only while the device is open, no file is loading
                    ' and the environment live view box is checked; in any other case every
                    ' reading is blanked and greyed.
                    Case TabEnvironmentData.Name
                        'Supply tab is shown ->>> Get LiveView instructions
                        If ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile And chk_EnvironmentLiveView.Checked Then

                            ' The labels below are filled from the FriendClass_ fields as they
                            ' stand, not from anything these calls return, since each call only
                            ' hands a read request to the send buffer.
                            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")

                            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP240_SW_RealTimeClock", "")

                            'Enable the process after answer on RD to trigger an update on live view
                            bSupplyTemperatureLiveView = True
                            bClockLiveView = True
                            'values stored
                            lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") + "V"
                            lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") + "V"
                            lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") + "V"
                            lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") + "V"

                            lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") + "V"
                            lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") + "V"
                            ' The two pad readings get text only; no limit colour is applied to
                            ' them here, and the blank branch does not reset their colour either.
                            ModulePowerPad1.Text = Format(FriendClass_dModulePowerPad1, "0.00") + "V"
                            ModulePowerPad2.Text = Format(FriendClass_dModulePowerPad2, "0.00") + "V"
                            'Check limits
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)


                            ' Temperatures use the pattern 00, so 7.6 shows as 08°C and 23.2 as
                            ' 23°C, while 100 or more keeps all its digits.
                            lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvirementTemperatureValue, "00") + "°C"
                            lbl_DCDCConverterTemperatureValue.Text = Format(FriendClass_dDCDCConverterTemperatureValue, "00") + "°C"
                            lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") + "°C"
                            ' Check limits
                            lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvirementTemperatureValue, cdMaxEnvironmentTemperatureValue, cdMinEnvirementTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_DCDCConverterTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dDCDCConverterTemperatureValue, cdMaxDCDCConverterTemperatureValue, cdMinDCDCConverterTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Else
                            ' With live view off or the device unavailable, every reading text
                            ' becomes - - - so nothing shown reflects a current measurement.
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

                            ' 192 + 32 gives 224 on each channel, a light grey, which replaces the
                            ' limit colour on the nine colour-checked labels.
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(192 + 32, 192 + 32, 192 + 32)
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(192 + 32, 192 + 32, 192 + 32)
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(192 + 32, 192 + 32, 192 + 32)
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(192 + 32, 192 + 32, 192 + 32)

                            lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(192 + 32, 192 + 32, 192 + 32)
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(192 + 32, 192 + 32, 192 + 32)

                            lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(192 + 32, 192 + 32, 192 + 32)
                            lbl_DCDCConverterTemperatureValue.BackColor = Color.FromArgb(192 + 32, 192 + 32, 192 + 32)
                            lbl_RegulatorTemperatureValue.BackColor = Color.FromArgb(192 + 32, 192 + 32, 192 + 32)
                        End If

                    ' With the device closed or a file loading, nothing on this tab is touched, so
                    ' every indicator keeps its last state. The reset branch runs only when the
                    ' device is open and live view is unchecked. The environment tab differs: it
                    ' blanks in both cases.
                    Case TabControllerConfiguration.Name
                        'Controller tab is shown ->>> Get LiveView instructions
                        If ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile Then
                            'Check whether Live View is enabled and initiate reading process
                            If chk_ControllerLiveView.Checked Then
                                ' Each block control gets pbLiveViewEnabled = True just before the
                                ' read of its matching FSP register is queued. A new block needs
                                ' both steps, and a matching reset line in the branch below.
                                PiControllerControl1.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller1_PI_Output", "")

                                PiControllerControl2.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller2_PI_Output", "")

                                'Read and write actual and set value information of controller1
                                MuxControlSetValue1.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")

                                MuxControlActualValue1.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")

                                'Read the deviation between the setvalue and actual value of controller1
                                DifferenceMultiplierControl1.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")

                                ' SlopeLimiter read for controller 1
                                SlopeLimiterControl_C1.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP079_SlopeLimiterValues_C1", "")

                                'Read and write actual and set value information of controller2
                                MuxControlSetValue2.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller2_SetValue", "")

                                MuxControlActualValue2.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller2_ActualValue", "")

                                'Read the deviation between the SetValue and actual value of controller2
                                DifferenceMultiplierControl2.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")

                                ' SlopeLimiter read for controller 2
                                SlopeLimiterControl_C2.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP089_SlopeLimiterValues_C2", "")

                                'adder read
                                mmc_Adder.pbLiveViewEnabled = True
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                                'Read and write actual and set value information of Current Comparator
                                If chb_ControllerConfig_ExpertMode.Checked Then
                                    ' The current comparator deviation is read only in expert
                                    ' mode; with expert mode off, this branch leaves that
                                    ' control's flag as it was.
                                    DifferenceMultiplierControl3.pbLiveViewEnabled = True
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP109_CurrenComparator_MultipliedDeviation", "")
                                End If

                                'Status of all current level comparator outputs
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP121_Controller_Status_Bits", "")
                                'DegaussTresholdComparator initiate live view (read) request
                                DegaussTreshholdComparatorControl.pbLiveViewEnabled = True
                                ' The comparator controls get their flag first and then
                                ' chk_ExpandControl_DoWork is called on them, so each call sees
                                ' live view already enabled; this form queues no FSP read for them
                                ' itself.
                                DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
                                'V5 V6 Comparator initiate live view (read) request
                                V5V6ComparatorControl.pbLiveViewEnabled = True
                                V5V6ComparatorControl.chk_ExpandControl_DoWork()

                                If chb_ControllerConfig_ExpertMode.Checked Then
                                    'Only refresh if expert mode is enabled
                                    LevelDetectorControl.pbLiveViewEnabled = True
                                    ' The level detector is refreshed only in expert mode, in line
                                    ' with the expert-mode colour choice in the reset branch.
                                    LevelDetectorControl.chk_ExpandControl_DoWork()
                                End If

                                ' Module status is the last request queued in each controller
                                ' pass, after the status bits and all block registers.
                                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP001_ModuleStatus", "")
                            Else
                                ' On reset, the PSU status and controller lock labels return to
                                ' ControlLight with - - -, and the local and remote set-value
                                ' labels are made visible.
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = SystemColors.ControlLight
                                lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "- - -"

                                lbl_LocalSetValue_1.Visible = True
                                lbl_LocalSetValue_2.Visible = True
                                lbl_RemoteSetValue.Visible = True

                                'Setvalues
                                MuxControlSetValue1.pbLiveViewEnabled = False
                                'Actualvalues
                                MuxControlActualValue1.pbLiveViewEnabled = False
                                'PI Control
                                PiControllerControl1.pbLiveViewEnabled = False
                                'AbweichungsVerstärker (differenz schaltung)
                                DifferenceMultiplierControl1.pbLiveViewEnabled = False
                                'min max control
                                mmc_Adder.pbLiveViewEnabled = False

                                MuxControlSetValue2.pbLiveViewEnabled = False

                                MuxControlActualValue2.pbLiveViewEnabled = False

                                PiControllerControl2.pbLiveViewEnabled = False

                                DifferenceMultiplierControl2.pbLiveViewEnabled = False

                                mmc_Adder2.pbLiveViewEnabled = False

                                SlopeLimiterControl_C1.pbLiveViewEnabled = False
                                SlopeLimiterControl_C2.pbLiveViewEnabled = False

                                DegaussTreshholdComparatorControl.pbLiveViewEnabled = False

                                ' Lamp-style indicators go black and the summand 1 switch shows
                                ' its empty image while live view is off.
                                lbl_DegaussingComparatorOutput.BackColor = Color.Black
                                lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25
                                V5V6ComparatorControl.pbLiveViewEnabled = False

                                lbl_ControllerConfiguration_ControllerLock.BackColor = SystemColors.ControlLight
                                lbl_ControllerConfiguration_ControllerLock.Text = "- - -"

                                ' The controller lock lamps are darkened one line each, so an
                                ' added lamp needs its own line here.
                                lbl_ControllerLock01.BackColor = Color.Black
                                lbl_ControllerLock02.BackColor = Color.Black
                                lbl_ControllerLock03.BackColor = Color.Black
                                lbl_ControllerLock04.BackColor = Color.Black
                                lbl_ControllerLock05.BackColor = Color.Black
                                lbl_ControllerLock07.BackColor = Color.Black
                                lbl_ControllerLock08.BackColor = Color.Black
                                lbl_ControllerLock09.BackColor = Color.Black
                                lbl_ControllerLock10.BackColor = Color.Black
                                lbl_ControllerLock11.BackColor = Color.Black

                                ' The level detector frame colour value is set to 0 and its flag
                                ' cleared whatever the expert mode is, and the same holds for the
                                ' third difference multiplier.
                                LevelDetectorControl.piControlFrameColorForLiveView = 0
                                LevelDetectorControl.pbLiveViewEnabled = False
                                DifferenceMultiplierControl3.pbLiveViewEnabled = False

                                If chb_ControllerConfig_ExpertMode.Checked Then
                                    ' In expert mode the level detector outputs show black as
                                    ' their idle state; without it they show dark grey. Outputs 2,
                                    ' 4, 5 and 10 change ForeColor while the others change
                                    ' BackColor, so keep that split in both branches when editing.
                                    lbl_CurrentLevelDetectorOutput_1.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_3.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_5.ForeColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_6.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_7.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_8.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_9.BackColor = Color.Black
                                    lbl_CurrentLevelDetectorOutput_10.ForeColor = Color.Black

                                    lbl_SwitchInput2_1.BackColor = Color.Black
                                    lbl_SwitchInput2_2.BackColor = Color.Black
                                Else
                                    lbl_CurrentLevelDetectorOutput_1.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_3.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_5.ForeColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_6.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_7.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_8.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_9.BackColor = Color.DarkGray
                                    lbl_CurrentLevelDetectorOutput_10.ForeColor = Color.DarkGray

                                    lbl_SwitchInput2_1.BackColor = Color.DarkGray
                                    lbl_SwitchInput2_2.BackColor = Color.DarkGray
                                End If
                                ' After a reset, the summand 2 switch shows its right-active image
                                ' whatever the expert mode.
                                lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25
                            End If
                        End If

                    ' This tab and the remote control, system configuration and data logger tabs
                    ' take no action in a pass and send no requests.
                    Case TabInternalScope.Name
                        'Live view display is not implemented yet

                    Case TabFunctionsgenerator.Name
                        ' The function generator tab only copies
                        ' ProjectWideVariables.bReadButtonVisible onto the generator's read button
                        ' each pass, without checking whether the device is open or a file is
                        ' loading.
                        UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible
                    Case TabRemoteControl.Name

                    Case TabSystemconfiguration.Name
                        'Live view display is not implemented yet

                    Case TabDatalogger.Name
                        'Live view display is not implemented yet

                End Select
            End If
        End If

    End Sub

End Class
End Namespace
