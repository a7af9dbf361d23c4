' On each timer tick, queues USB read requests ("RD") for the selected module, covering the
' parameters shown on the selected tab, but only when that tab's live view is switched on. Polling
' runs only while the USB device is open, no flash programming is active and no parameter write is
' filling the send buffer. The tick is then thinned out in proportion to how full the send buffer
' is. The form must also be non-minimized, be the active window and have the tested module
' attribute bit set. Every request addresses the same USI number and module number, taken from
' strctModulePosition.
Imports System.Windows.Forms
Imports System.Threading
Imports ACU_Controls
Imports ZedGraph
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Runtime.InteropServices
Namespace Power_Config_Advanced
Partial Friend Class frm_ADC_24Bits_Class2_7_2
    Inherits System.Windows.Forms.Form

    '''In this structure the values delivered by the ADC are stored
    Public Structure strct_TemperatureValues
        Public dTemperature As Double
        Public dControllerP As Double
        Public dControllerI As Double
        Public dControllerPI As Double
    End Structure

    ''' <summary>
    ''' The read button's visibility is copied from the shared flag first, so it stays current even
    ''' on ticks where the gates below block polling.
    ''' </summary>
    Private Sub TimerXXXms_Tick(sender As Object, e As EventArgs) Handles TimerXXXms.Tick
        '13/11/2012 IF THE MFU IS IN BOOTLOADER MODE, NO DATA SHALL BE READ FROM THE USB PORT
        btn_ReadTempContrPIConfiguration.Visible = ProjectWideVariables.bReadButtonVisible
        ' VB's And evaluates all three flags, with no short-circuit. Any one of them failing makes
        ' the whole tick do nothing beyond the button update above.
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
            '08/02/2012 Skip a given number of executions of the timer.tick event
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' The counter has reached the fill percentage, so it restarts and this tick goes
                ' on to poll. With a fill of 30, the counter climbs from 0 to 30 over 30 skipped
                ' ticks and the 31st tick polls. With a fill of 0, every tick polls because 0 >=
                ' 0.
                iSkipTimerExecutionCounter = 0
            Else
                ' The buffer is still busy relative to the counter, so this tick counts toward the
                ' next poll. If the fill percentage later drops below the current count, the very
                ' next tick polls.
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                ' Leaving here skips the window and tab checks as well, so a skipped tick queues
                ' nothing at all.
                Exit Sub
            End If

            '9.3.2012 redundant DCCT status added
            '05/06/2014
            If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean((FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes) And 65536) Then
                ' Only the visible tab is polled, matched by comparing tab page names. Tabs not
                ' listed in the cases queue no requests.
                Select Case ADCTabControl.SelectedTab.Name
                    Case TabEnvironmentData.Name
                        If chk_EnvironmentLiveView.Checked = True Then
                            ' Each call queues one read request with an empty value, for the
                            ' module at the stored USI and module position. Requests are queued in
                            ' the order written.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP001_ModuleStatus", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP009_ModuleSerialNumber", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP051_PotiValues", ""))
                            ' FSP051_PotiValues is also read from the interlock tab, so both tabs
                            ' refresh the same data.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP052_ComparatorValues", ""))
                            ' FSP053_ModuleTemperatures is queued here and again on the
                            ' temperature control tab; whichever tab is selected keeps it current.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP053_ModuleTemperatures", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP063_ADCFAVResult", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP068_INA237_Temp", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP071_DCCT_Head_TempSensor", ""))
                            'NOV2023 16, verifying the configuration of the multiplexer, boath typs of correction factors have to be sent to the uc if the userlevel is set to 4
                            'ENGINEER OR DEVELOPER
                            '31.May.23, 7.1.52: add the possibility to select the correction factor applied to the ADC-FAV measurement, default factor A.
                            mod_Events_Send_DCCT_CorrFactors_To_ucMFUPSUData()
                            ' Runs on every polling tick right after the correction factors are
                            ' sent. Index 0 shows factor A's text; any other index shows factor
                            ' B's.
                            If mux_CorrFactorSelector.piMuxSelectedIndex = 0 Then
                                lbl_TabEnvironment_SelectedCorrFactor.Text = ProjectWideVariables.sCorrectionFactor_A
                            Else
                                lbl_TabEnvironment_SelectedCorrFactor.Text = ProjectWideVariables.sCorrectionFactor_B
                            End If
                        End If
                    Case TabInterlockConfiguration.Name
                        ' This tab's live-view switch lives inside the interlock list control,
                        ' read through its property, rather than as a checkbox on the form.
                        If InterlocklistControlVII_7_1.pbchk_LiveView_Checked = True Then
                            ' Two requests go out per tick on this tab: the potentiometer values
                            ' and the module interlocks.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP051_PotiValues", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP004_ModuleInterlocks", ""))
                        End If
                    Case TabTemperatureControl.Name
                        ' Four reads are queued per tick here: the set value, the module
                        ' temperatures, and the two Controller1 values.
                        If chk_TemperaturesLiveView.Checked = True Then
                            '04/03/2013
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP030_SetValue_A", ""))

                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP053_ModuleTemperatures", ""))

                            ' The deviation and PI output requests follow the set value and
                            ' temperature requests in the send buffer.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP076_Controller1_SetValueDeviation", ""))

                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP077_Controller1_PI_Output", ""))
                        End If
                    Case TabRedundantDCCT.Name
                        ' Only the redundant DCCT status is polled on this tab, so it adds the
                        ' least load to the send buffer per tick.
                        If chk_RedundantDCCTLiveView.Checked = True Then
                            '9.3.2012 redudant DCCT status added
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP085_Redundant_DCCT_Status", ""))
                        End If
                End Select
            End If
        End If
    End Sub

End Class
End Namespace
