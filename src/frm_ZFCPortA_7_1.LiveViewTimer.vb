' A form timer tick that polls one module over USB for live data while this form is the active
' window. The tick does nothing unless the USB device is open and no flash programming or
' parameter write is in progress. The first time the form is active, it sends a one-time chip
' configuration. After that, it throttles polling against how full the USB send buffer is. It then
' queues read requests that depend on the selected tab and that tab's live-view checkbox.
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_DataTypeConversion
Imports Power_Config_Advanced.mod_Enumerations
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Structs


Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_1
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick

        ' All three conditions are evaluated on every tick, and all must hold before anything
        ' below runs, including the one-time configuration.
        If ProjectWideVariables.bFT_DeviceOpen And Not (FriendGlobal_bMFUFlashProgrammingActive) And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

            '----------------------------------------------------------------
            'Modify events according to project specific requirements-------

            If GetActiveWindow = Handle And Not bFormClickedForTheFirstTime Then
                bFormClickedForTheFirstTime = True

                ' Sent before any polling in the same tick, so the configuration request is queued
                ' ahead of the first read requests.
                WriteFSP072_Configure_ICJX_Chip()

            End If

            ' Skips ticks in proportion to the buffer fill level, which is re-read on every tick.
            ' At 30 percent, the counter climbs from 0 to 30 over 30 skipped ticks and the 31st
            ' tick polls. At 0 percent, every tick polls.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then

                ' The counter is reset before the window and attribute checks. A minimized or
                ' inactive form therefore still uses up its polling slot.
                iSkipTimerExecutionCounter = 0

                ' Polling also requires bit 16 (value 65536) of the module's attribute word.
                ' Convert.ToBoolean returns True for any nonzero masked result.
                If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow = Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) Then

                    ' Selects what to poll by comparing the selected tab's name with each tab
                    ' page's name. Tabs that match no Case queue nothing.
                    Select Case tabctl_ZFCModule.SelectedTab.Name
                        Case TabEnvironment_data.Name
                            If chk_EnvironmentLiveView.Checked Then

                                ' Each qualifying tick on this tab queues eight "RD" requests with
                                ' empty data for the same module position. Their replies are not
                                ' handled in this method.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_ADC_PowerSupplyValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_FieldActValueCompThrs", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_FieldActValueCompInputs", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_OnBoardTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_MainADC_AverageValue", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_GenericADC_Values", "")

                            Else
                                ' With live view off, every qualifying tick resets the displayed
                                ' values to "- - -". Status labels get a grey background and the
                                ' power supply labels get white, so no stale readings remain
                                ' visible.
                                Me.lbl_MainPC_Status.Text = "- - -"
                                Me.lbl_Interlocks.Text = "- - -"
                                Me.lbl_ParamCheckSum.Text = "- - -"
                                Me.lbl_USIInHighspeed.Text = "- - -"
                                Me.lbl_ControllerEnable.Text = "- - -"
                                Me.lbl_ZFC_Tripline.Text = "- - -"
                                Me.lbl_ZFCCmdGenIn_1.Text = "- - -"
                                Me.lbl_ZFCCmdGenIn_2.Text = "- - -"
                                Me.lbl_OutputEnable.Text = "- - -"
                                Me.lbl_ThyristorFiringSignal.Text = "- - -"
                                Me.lbl_MainPC_Status.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_Interlocks.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ParamCheckSum.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ZFC_Tripline.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ZFCCmdGenIn_1.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ZFCCmdGenIn_2.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_OutputEnable.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_ThyristorFiringSignal.BackColor = Color.FromArgb(224, 224, 224)

                                Me.lbl_ModuleSerialNumber.Text = "- - -"
                                Me.lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
                                Me.lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
                                Me.lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
                                Me.lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"
                                Me.lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = Color.White
                                Me.lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = Color.White
                                Me.lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = Color.White
                                Me.lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = Color.White

                                Me.lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
                                Me.lbl_ModuleAnalogPowerPos15_0V_Value.Text = "- - -"
                                Me.lbl_ModuleAnalogPowerNeg15_0V_Value.Text = "- - -"
                                Me.lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"
                                Me.lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = Color.White
                                Me.lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = Color.White
                                Me.lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = Color.White
                                Me.lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = Color.White

                                Me.lbl_ComparatorInputPositive.Text = "- - -"
                                Me.lbl_ComparatorInputNegative.Text = "- - -"
                                Me.lbl_ComparatorThresholdPositive.Text = "- - -"
                                Me.lbl_ComparatorThresholdNegative.Text = "- - -"

                                Me.lbl_EnvironmentTemperatureValue.Text = "- - -"
                                Me.lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
                                Me.lbl_AnalogRegulatorTemperatureValue.Text = "- - -"
                                Me.lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_DigitalRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                Me.lbl_AnalogRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

                                ' The comparator labels and this ADC label only get their text
                                ' reset. Their background colours are left as they are.
                                Me.lbl_FieldActualValueADC_18b.Text = "- - -"

                            End If

                        ' Nothing is polled while the calibration tab is selected, but the
                        ' throttle counter has still been reset above.
                        Case TabCalibrate.Name

                        Case TabInterlock_Configuration.Name
                            'only execute the Timer-Event as long as the window is not minimized
                            If Not Me.WindowState = FormWindowState.Minimized Then
                                ' The live-view flag is read from the interlock list control's
                                ' property rather than from a checkbox on this form.
                                If InterlocklistControl.pbchk_LiveView_Checked Then
                                    ' Queues a single interlock read per qualifying tick.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ZFCModuleInterlocks", "")
                                End If
                            End If
                        Case TabController_Configuration.Name
                            ' Controller values are polled only while this tab's own live-view box
                            ' is checked. Unchecking it does not clear any labels.
                            If chk_ControllerLiveView.Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_PI_Controller_Values", "")
                            End If

                    End Select
                End If
            Else
                ' A skipped tick only advances the counter. No requests are queued and no labels
                ' are changed.
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
            End If
        End If

    End Sub

End Class
End Namespace
