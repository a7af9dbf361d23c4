' Polls a connected module over USB from a form timer, queuing read requests into the USB send
' buffer. Every tick first checks shared flags: a device must be open, no flash programming may be
' active, and no parameter write into the send buffer may be in progress. The first time the form
' is the active window, a one-time configuration write is queued. After that, polling is throttled
' by a skip counter measured against the send buffer fill level. The selected tab and its
' live-view checkbox decide which reads are queued, and the environment labels are reset to
' placeholders when their live view is off.
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Message_Priority
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_PIC_PSU_Application_Commands
Imports ShowMsg
Imports System.xml.XPath
Imports System.String
Imports System.Convert


Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_2
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Runs on every TimerXXXms tick and does nothing unless all three guard flags allow it, so no
    ''' requests are queued while the device is closed, flashing, or the buffer is being filled with
    ''' parameters.
    ''' </summary>
    Private Sub TimerXXXms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick
        'ensure that an update of the form fields is executed only if a USB device is connected  + no firmware update is in progress
        If (ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False) And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then


            ' GetActiveWindow returns the active window of the calling thread, so this passes only
            ' while this form has focus. The flag is latched to True here, and nothing in this
            ' handler clears it.
            If GetActiveWindow() = Me.Handle And bFormClickedForTheFirstTime = False Then
                bFormClickedForTheFirstTime = True


                ' Queued before any live-view polling on the same tick, so the configuration write
                ' goes ahead of the reads.
                WriteFSP072_Configure_ICJX_Chip()

            End If

            ' Throttles polling in proportion to buffer load. With the buffer at 30 percent, the
            ' counter climbs from 0 to 30 over 30 skipped ticks and the 31st tick polls. At 0
            ' percent, every tick polls. The counter is reset even if the window or module checks
            ' below then block the poll.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0

                'automatic updates of Form data takes place only if
                'the current ZFC module is a ZFC with main-firmware implemented 
                If (Not Me.WindowState = System.Windows.Forms.FormWindowState.Minimized) And GetActiveWindow() = Me.Handle _
                        And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then
                    ' Reached only when the form is not minimized, is active, and the module's
                    ' attribute word has bit &H10000 set. Tabs are matched by their Name strings,
                    ' so renaming a tab page in the designer changes which branch runs.
                    Select Case tabctl_ZFCModule.SelectedTab.Name
                        Case TabEnvironment_data.Name

                            'if the LiveView checkbox is enabled, than the USB host sends command iteratively
                            'at every timer intervall [send command: read ...] to the main controller of the ZFC card
                            If chk_EnvironmentLiveView.Checked Then

                                ' Each read is queued as an "RD" request with an empty payload for
                                ' this module's USI and module number. The order here is the order
                                ' in which the requests enter the send buffer.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")

                                ' The power-supply, comparator and temperature reads feed the
                                ' labels that the Else branch below resets when live view is off.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_ADC_PowerSupplyValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_FieldActValueCompThrs", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_FieldActValueCompInputs", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_OnBoardTemperatures", "")
                                'the following transaction allows the reconstruction of the firing angle once the ADC of ICJX is set
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_MainADC_AverageValue", "")
                                '64=Temperature slow regulator // ChromoxVDSensorADC integrator value
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_GenericADC_Values", "")

                            Else
                                ' With environment live view off, every poll tick overwrites the
                                ' status labels with the "- - -" placeholder, so values from an
                                ' earlier live session do not stay on screen.
                                lbl_MainPC_Status.Text = "- - -"
                                lbl_Interlocks.Text = "- - -"
                                lbl_ParamCheckSum.Text = "- - -"
                                lbl_USIInHighspeed.Text = "- - -"
                                lbl_ControllerEnable.Text = "- - -"
                                lbl_ZFC_Tripline.Text = "- - -"
                                lbl_ZFCCmdGenIn_1.Text = "- - -"
                                lbl_ZFCCmdGenIn_2.Text = "- - -"
                                lbl_OutputEnable.Text = "- - -"
                                lbl_ThyristorFiringSignal.Text = "- - -"

                                ' Status and temperature labels fall back to a light grey, while
                                ' the supply-voltage labels below fall back to white.
                                lbl_MainPC_Status.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_Interlocks.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ParamCheckSum.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ZFC_Tripline.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ZFCCmdGenIn_1.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ZFCCmdGenIn_2.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_OutputEnable.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_ThyristorFiringSignal.BackColor = Color.FromArgb(224, 224, 224)

                                lbl_ModuleSerialNumber.Text = "- - -"

                                ' The digital supply rails are reset together, text and then
                                ' background colour.
                                lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
                                lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
                                lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
                                lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"

                                lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = Color.White
                                lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = Color.White
                                lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = Color.White
                                lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = Color.White

                                ' The analog rails are reset the same way. Their background resets
                                ' run in a different order than their text resets, with the same
                                ' effect.
                                lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
                                lbl_ModuleAnalogPowerPos15_0V_Value.Text = "- - -"
                                lbl_ModuleAnalogPowerNeg15_0V_Value.Text = "- - -"
                                lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"

                                lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = Color.White
                                lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = Color.White
                                lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = Color.White
                                lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = Color.White

                                ' The comparator labels get only their text reset; their
                                ' background colour is left as it was.
                                lbl_ComparatorInputPositive.Text = "- - -"
                                lbl_ComparatorInputNegative.Text = "- - -"
                                lbl_ComparatorThresholdPositive.Text = "- - -"
                                lbl_ComparatorThresholdNegative.Text = "- - -"

                                lbl_EnvironmentTemperatureValue.Text = "- - -"
                                lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
                                lbl_AnalogRegulatorTemperatureValue.Text = "- - -"

                                lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_DigitalRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
                                lbl_AnalogRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

                                ' The field ADC value label is cleared as text only.
                                lbl_FieldActualValueADC_18b.Text = "- - -"

                            End If

                        ' No requests are queued while the calibration tab is selected.
                        Case TabCalibrate.Name


                        Case TabInterlock_Configuration.Name
                            ' The interlock read depends on the checkbox state exposed by the
                            ' interlock list control, not on a checkbox of this form.
                            If (Not Me.WindowState = System.Windows.Forms.FormWindowState.Minimized) Then
                                If InterlocklistControl.pbchk_LiveView_Checked Then
                                    ' A single interlock read is queued per poll tick while that
                                    ' live view is checked.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ZFCModuleInterlocks", "")
                                End If
                            End If
                        Case TabController_Configuration.Name
                            ' The controller tab queues its one read only while its own live-view
                            ' checkbox is ticked. Unlike the environment tab, it does not reset
                            ' any labels when the checkbox is off.
                            If chk_ControllerLiveView.Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_PI_Controller_Values", "")
                            End If

                    End Select

                End If
            Else
                ' A skipped tick only advances the counter, so a busier send buffer stretches the
                ' interval between polls.
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
            End If
        End If

    End Sub

End Class
End Namespace
