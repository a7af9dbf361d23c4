' Polls a connected module for live values on a timer by queuing "RD" read requests into the
' shared USB send buffer. Each tick first checks project-wide flags, so nothing is queued while
' the device is closed, while flash programming is active, or while parameters are being written
' into that buffer. A skip counter then slows polling as the send buffer fills. Requests are
' queued only when the form is not minimized, is the active window, and bit 65536 of the module's
' attribute flags is set. The selected tab then decides which parameter groups are requested,
' while the function generator tab only refreshes a button's visibility.
Imports ACU_Controls.clsModuleFunctions
Imports ZedGraph.CurveItem
Imports System.Xml.XPath
Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOM_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Every queued request targets the module addressed by the USI and module numbers held in
    ''' strctModulePosition.
    ''' </summary>
    Private Sub TimerXXXms_Tick(sender As System.Object, e As System.EventArgs) Handles TimerXXXms.Tick
        '----------------------------------------------------------------------------------------------- 
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
            '-------------------------------------------------------------------------------------------
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' ok
            Else
                ' The counter rises by one per skipped tick until it reaches the buffer fill
                ' percentage. At 30 percent, ticks with counter 0 to 29 exit here and the 31st
                ' tick polls. At 0 percent every tick polls.
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                Exit Sub
            End If

            ' Resetting here starts the next throttling cycle from zero, so a fuller buffer always
            ' means a longer gap between polls.
            iSkipTimerExecutionCounter = 0
            '-------------------------------------------------------------------------------------------
            If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) Then
                '-------------------------------------------------------------------------------------------
                Select Case tabctl_ADCDACIOModule.SelectedTab.Name
                    '------------------------------------------------------------------------------------------------
                    Case TabEnvironment_data.Name
                        ' Environment requests are queued only while this tab's live view box is
                        ' ticked, and they are queued in this order on each tick that passes the
                        ' gates.
                        If chk_EnvironmentLiveView.Checked Then
                            ' always ---------------------------------------------------------------------
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                            ' Status and serial number are requested first on every environment
                            ' poll, ahead of the measurement groups.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                            ' general ADIO data
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                            ' Potentiometer and comparator values are requested here and again on
                            ' the interlock tab, so both views refresh them.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", "")
                            ' The muxed ADC channels one to four are read as a single parameter
                            ' group.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_ADC_Muxed_CH1_CH2_CH3_CH4", "")
                            ' RPC X95
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP122_AnalogInputValuesOverX4", "")
                        End If
                        '------------------------------------------------------------------------------------------------
                    Case TabCalibrate.Name

                        '------------------------------------------------------------------------------------------------
                    Case TabInterlock_Configuration.Name

                        If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then

                            ' Interlock polling follows the live view state exposed by the
                            ' interlock list control rather than a checkbox on this form.
                            If InterlocklistControl.pbchk_LiveView_Checked Then
                                ' always ---------------------------------------------------------------------
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                ' general ADIO data
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")

                                ' Comparator thresholds are queued in the same tick as the
                                ' comparator values they belong with.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP121_Generic_ADCs_ComparatorThresholds", "")

                            End If
                        End If
                        '-----------------------------------------------------------------------------------------------
                    Case TabFunctiongenerator.Name
                        '-----------------------------------------------------------------------------------------------
                        UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible

                End Select
                '-------------------------------------------------------------------------------------------------------
            End If
        End If
    End Sub

End Class
End Namespace
