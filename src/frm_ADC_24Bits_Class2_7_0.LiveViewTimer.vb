Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ADC_24Bits_Class2_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
               IInterlockNotPending, _
               IInterlockNotMemorized, _
               Iplst_AllInterlockTexts, _
               IpsModuleName, _
               Ichk_AddConfigurationToParameters, _
               ISendModuleConfiguration



    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick

        ' The read buttons' visibility follows the project-wide flag on every tick, even when
        ' polling is blocked.
        Me.btn_ReadTempContrPIConfiguration.Visible = ProjectWideVariables.bReadButtonVisible
        Me.btn_ReadTempContrConfig.Visible = ProjectWideVariables.bReadButtonVisible

        ' Uses And rather than AndAlso, so all three flags are evaluated on every tick; polling
        ' pauses so that live reads do not mix with flashing or with a parameter write in
        ' progress.
        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

            ' Throttles polling by buffer load: the counter must climb to the fill percentage
            ' before a tick may send. For example, at 30 percent the next 30 ticks only increment
            ' the counter, and the 31st resets it and polls; at 0 percent every tick polls.
            If iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter += 1
            Else
                iSkipTimerExecutionCounter = 0

                ' Nothing is queued unless the form is the foreground window, is not minimized,
                ' and the module entry at this form's USI and module position has the 65536 bit
                ' set in iAttributes.
                If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) Then

                    ' Chooses requests by comparing the selected tab's Name with each tab page's
                    ' Name, so only the visible tab's data is refreshed.
                    Select Case Me.ADCTabControl.SelectedTab.Name
                        Case Me.TabEnvironmentData.Name
                            If Me.chk_EnvironmentLiveView.Checked Then
                                ' Requests are queued in this order and are sent in that order. An
                                ' empty last argument marks a plain read of the named parameter.
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", ""))

                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", ""))
                                ' Called on every live tick of this tab, right after the reads are
                                ' queued.
                                mod_Events_Send_DCCT_CorrFactors_To_ucMFUPSUData()

                                ' Index 0 shows correction factor A, and any other index shows B.
                                If Me.mux_CorrFactorSelector.piMuxSelectedIndex = 0 Then
                                    Me.lbl_SelectedCorrFactor.Text = ProjectWideVariables.sCorrectionFactor_A
                                Else
                                    Me.lbl_SelectedCorrFactor.Text = ProjectWideVariables.sCorrectionFactor_B
                                End If

                            End If
                        ' The calibration tab queues no live reads.
                        Case Me.TabCalibration.Name
                        Case Me.TabTemperatureControl.Name
                            ' Reads the set value, temperatures, deviation and PI output used for
                            ' live temperature-control display.
                            If Me.chk_TemperaturesLiveView.Checked Then
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP076_Controller1_SetValueDeviation", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_PI_Output", ""))
                            End If
                        Case Me.TabInterlockConfiguration.Name
                            ' The live-view switch for this tab belongs to the interlock list
                            ' control, not to a checkbox on this form.
                            If Me.InterlocklistControlVII_7_1.pbchk_LiveView_Checked Then
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", _
                                                                                           strctModulePosition.iUSINr, _
                                                                                           strctModulePosition.iModuleNr, _
                                                                                           "FSP051_PotiValues", ""))
                                mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", _
                                                                                           strctModulePosition.iUSINr, _
                                                                                           strctModulePosition.iModuleNr, _
                                                                                           "FSP004_ModuleInterlocks", ""))
                            End If
                    End Select

                End If
            End If
        End If
    End Sub

    Public Structure strct_TemperatureValues
        Dim dTemperature As Double
        Dim dControllerP As Double
        Dim dControllerI As Double
        Dim dControllerPI As Double
    End Structure

End Class
End Namespace
