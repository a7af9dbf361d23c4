' A periodic tick polls the connected module by queuing read requests into the USB send buffer,
' and a button lists the SPI extension modules in load-switch mode. Polling runs only while the
' device is open, no flash programming is active and no parameter write is filling the send
' buffer. A skip counter slows polling as the send buffer fills. The selected tab and that tab's
' live-view checkbox decide which parameter reads are queued. On the first tick where the form is
' the active window, the chip configuration is written once.
Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration





    Private Sub TimerXXXms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick

        ' All three conditions are evaluated on every tick because And does not short-circuit; if
        ' any fails, the tick does nothing and the skip counter is left unchanged.
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then

            ' The flag is only set here, so the configuration write happens once for this form
            ' instance, on the first tick where the form is the active window.
            If Me.Handle = (GetActiveWindow) And bFormClickedForTheFirstTime = False Then
                bFormClickedForTheFirstTime = True
                WriteFSP072_Configure_ICJX_Chip()
            End If

            ' The skip counter throttles polling against the buffer fill level. At 30 percent, the
            ' counter goes from 0 to 30 over 30 skipped ticks and reads are queued on the 31st. At
            ' 0 percent, reads are queued on every tick.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0

                ' Reads are queued only for a visible, active form whose module has attribute bit
                ' &H10000 set in the module info table; otherwise the counter is still reset, so
                ' the skipped ticks are spent anyway.
                If Me.WindowState <> FormWindowState.Minimized And Me.Handle = (GetActiveWindow) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then

                    ' Tabs are matched by name, and a tab with no case here queues nothing.
                    Select Case tabctl_ZFCModule.SelectedTab.Name
                        Case TabEnvironment_data.Name
                            ' The multi-load flag is refreshed on every tick of this tab, whether
                            ' or not live view is checked.
                            If ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.Count > 0 Then
                                bMultiLoadMainPC = True
                            Else
                                bMultiLoadMainPC = False
                            End If


                            ' One tick queues eight separate read requests for this module's USI
                            ' and module number.
                            If chk_EnvironmentLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_ADC_PowerSupplyValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_FieldActValueCompThrs", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_FieldActValueCompInputs", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_OnBoardTemperatures", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_MainADC_AverageValue", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_GenericADC_Values", "")
                            End If

                        Case tab_DigitalComp.Name


                            If chk_DigitalComparatorsLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_CompThrs", "")
                            End If

                        Case TabInterlock_Configuration.Name

                            If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ZFCModuleInterlocks", "")
                            End If

                        Case TabController_Configuration.Name

                            If chk_ControllerLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_PI_Controller_Values", "")
                            End If


                    End Select

                End If

            Else
                ' The counter only advances while below the fill percentage.
                iSkipTimerExecutionCounter += 1
            End If

        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim aaa As Integer
        Dim strTextForMsgBox As String = String.Empty

        aaa = ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.Count

        If aaa <> -1 Then

            Dim lstSortedList = From elem In ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode
                                Order By elem.iSPIChNr

            For x As Integer = 0 To aaa - 1
                strTextForMsgBox += "USI number :" & ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode(x).iUSINr &
                    vbCrLf & "Module Number :" & ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode(x).iModuleNr &
                    vbCrLf & "On SPI CH Nr. :" & ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode(x).iSPIChNr & vbCrLf & "--------------------------------" & vbCrLf
            Next

            ' With an empty list the loop body never runs, so the message shows only the heading
            ' line. Otherwise, each entry's USI number, module number and SPI channel number
            ' appear followed by a dashed separator.
            ShowMessage.ShowMessage.ShowMsg("There are the following SPI IO Extensions configured as LoadSwitch:" + vbCrLf & strTextForMsgBox, ShowMessage.ShowMsgImage.Info)
        End If

    End Sub

End Class
End Namespace
