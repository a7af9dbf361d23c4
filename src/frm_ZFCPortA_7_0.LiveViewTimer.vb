' Polls a connected module for live values on a timer, one read request per data block, choosing
' the blocks from the selected tab and its live-view checkbox. Every tick first checks that the
' device is open and that neither flash programming nor a parameter write into the USB send buffer
' is running. If so, the one-time ICJX chip configuration is sent the first time the form is the
' active window. After that, a skip counter paces polling to the USB send buffer fill level. Reads
' are only queued while the form is active, not minimized, and the module's attribute bit 65536 is
' set.
Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' In case the form is active (visible on the screen, not minimized and not in
    ''' the background) re-read all FastSerialProtocols
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Timer100ms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick
        ' All three conditions are evaluated, because VB's And does not short-circuit. If any one
        ' fails, the whole tick does nothing, including the skip counter at the end, so the
        ' counter keeps its value while the device is closed or busy.
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
            'in case the form was clicked activated and the FSP072_Configure_ICJX-Chip was not yet sent: Init the ICJX-Chip now
            If GetActiveWindow = Me.Handle = True And bFormClickedForTheFirstTime = False Then
                'set the boolean to true, so this part will not be executed two times
                bFormClickedForTheFirstTime = True
                ' The chip configuration is queued before the pacing check below, so a full send
                ' buffer does not delay it. The flag is set just before, so the write runs at most
                ' once per form instance, whichever tab is open.
                WriteFSP072_Configure_ICJX_Chip()
            End If

            'never execute Timer-Tick faster than the USB-sendbuffer can be sent - so reduce the speed depending on the USB sending buffer
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' Pacing example: with the buffer 30 percent full, ticks are skipped and the
                ' counter rises by one each time until it reaches 30, so one tick in 31 does the
                ' work. At 0 percent the test 0 >= 0 passes and every tick runs. The counter is
                ' reset here even when the activity test below fails, so such a tick still counts
                ' as executed.
                iSkipTimerExecutionCounter = 0


                'ignore the rest of the timer tick in case the window is minimized or not active
                If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow = Me.Handle = True And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) = True Then
                    ' The tab is matched by its Name. The Calibrate tab and any tab not listed
                    ' queue nothing but have still reset the counter.
                    Select Case tabctl_ZFCModule.SelectedTab.Name
                        Case TabEnvironment_data.Name

                            ' With environment live view on, each executed tick queues eight read
                            ' requests. With it off, the labels are reset to their idle look
                            ' instead.
                            If chk_EnvironmentLiveView.Checked = True Then
                                ' Each call queues an "RD" request for the named FSP block,
                                ' addressed by this form's USI number and module number, with an
                                ' empty data argument.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_ADC_PowerSupplyValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_FieldActValueCompThrs", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_FieldActValueCompInputs", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_OnBoardTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_MainADC_AverageValue", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_GenericADC_Values", "")
                            Else
                                ' This reset repeats on every executed tick while the checkbox is
                                ' off, so the labels keep showing "- - -" for as long as live view
                                ' stays off.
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

                                ' Status, interlock, checksum, highspeed and signal labels get a
                                ' light gray background of RGB 224, 224, 224. The power supply
                                ' value labels below get white instead.
                                lbl_MainPC_Status.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                lbl_Interlocks.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                lbl_ParamCheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))

                                lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                lbl_ZFC_Tripline.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                lbl_ZFCCmdGenIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                lbl_ZFCCmdGenIn_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                lbl_OutputEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                lbl_ThyristorFiringSignal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))

                                ' The serial number label only has its text reset. Its background
                                ' is left unchanged.
                                lbl_ModuleSerialNumber.Text = "- - -"
                                lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
                                lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
                                lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
                                lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"

                                lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = System.Drawing.Color.White
                                lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = System.Drawing.Color.White
                                lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = System.Drawing.Color.White
                                lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = System.Drawing.Color.White

                                lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
                                lbl_ModuleAnalogPowerPos15_0V_Value.Text = "- - -"
                                lbl_ModuleAnalogPowerNeg15_0V_Value.Text = "- - -"
                                lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"

                                lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = System.Drawing.Color.White
                                lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = System.Drawing.Color.White
                                lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = System.Drawing.Color.White
                                lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = System.Drawing.Color.White

                                ' Comparator inputs and thresholds only have their text reset.
                                ' Their backgrounds are left unchanged.
                                lbl_ComparatorInputPositive.Text = "- - -"
                                lbl_ComparatorInputNegative.Text = "- - -"
                                lbl_ComparatorThresholdPositive.Text = "- - -"
                                lbl_ComparatorThresholdNegative.Text = "- - -"

                                lbl_EnvironmentTemperatureValue.Text = "- - -"
                                lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
                                lbl_AnalogRegulatorTemperatureValue.Text = "- - -"

                                ' The temperature labels return to the same light gray as the
                                ' status labels above.
                                lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                lbl_DigitalRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                lbl_AnalogRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))

                                ' The ADC field value label is the last one reset, and only its
                                ' text changes.
                                lbl_FieldActualValueADC_18b.Text = "- - -"
                            End If

                        Case TabCalibrate.Name
                        Case TabInterlock_Configuration.Name
                            If Me.WindowState <> FormWindowState.Minimized Then
                                ' The interlock tab's live-view state comes from a property of the
                                ' interlock list control, not from a checkbox on this form. When
                                ' it is set, one read request for the interlock block is queued
                                ' per executed tick.
                                If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ZFCModuleInterlocks", "")
                                End If
                            End If

                        Case TabController_Configuration.Name
                            If chk_ControllerLiveView.Checked = True Then
                                ' The controller tab queues a single read of the PI controller
                                ' values per executed tick, and only while its live-view checkbox
                                ' is checked.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_PI_Controller_Values", "")
                            End If

                    End Select
                End If
            Else
                ' This runs only on ticks that pass the device and busy check but are held back by
                ' pacing. Those ticks count toward the current buffer fill percentage.
                iSkipTimerExecutionCounter += 1
            End If
        End If
    End Sub

End Class
End Namespace
