' Polls a hardware module over USB on a timer, queuing read requests only for the parameter groups
' shown on the selected tab page. It also offers two helpers that widen or narrow a value, one by
' a percentage and one by a millivolt accuracy. The tick handler is throttled by a skip counter
' tied to how full the USB send buffer is. It queues reads only while the form is the active,
' non-minimized window and the module is flagged up to date. A shared flag makes the controller
' tab request the serial number once per visit.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Declarations"

#End Region

#Region "Functions"

#Region "Dynamic Treshold Calculation"
    ''' <summary>
    ''' Shifts the input by the given percent of itself: up when the flag is False, down when it is
    ''' True. For example, input 200 with accuracy 5 gives 200 + 10 = 210, or 200 - 10 = 190. A
    ''' negative input moves the opposite way, since the offset carries its sign.
    ''' </summary>
    Private Function dCalcTresholdInPercentValue(ByVal dInput As Double, ByVal dAccuracyInPercent As Double, ByVal bSmallerBigger As Boolean) As Double
        If Not bSmallerBigger Then
            Return dInput + (dInput * (dAccuracyInPercent / 100))
        Else
            Return dInput - (dInput * (dAccuracyInPercent / 100))
        End If
    End Function

    ''' <summary>
    ''' Treats the input as volts, since the millivolt accuracy is divided by 1000 before it is
    ''' added or subtracted. For example, 2.5 with 50 gives 2.55 when the flag is False and 2.45
    ''' when it is True. Unlike the percent helper, the band width does not depend on the input.
    ''' </summary>
    Private Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        'This function calculates based on the on Input handed over treshold values
        If Not SmallerBigger Then
            Return (Input + (AccuracyInmV / 1000))
        Else
            Return (Input + ((AccuracyInmV / 1000) * -1))
        End If
    End Function

#End Region
#End Region

#Region "Timer"
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer600ms.Tick
        ' Refreshed on every tick, even when polling is skipped below.
        btn_ReadOnBoardADCUserOffsetGain.Visible = mod_Variables.ProjectWideVariables.bReadButtonVisible
        ' Nothing is queued while no device is open, flash programming runs or parameters are
        ' being written into the send buffer.
        If mod_Variables.ProjectWideVariables.bFT_DeviceOpen And Not mod_Variables.FriendGlobal_bMFUFlashProgrammingActive And Not mod_Variables.ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' Throttles polling by buffer load: at 30 percent full, 30 ticks are skipped and reads
            ' are queued on the next one; at 0 percent, every tick queues.
            If iSkipTimerExecutionCounter < mod_Variables.FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter += 1
            Else
                iSkipTimerExecutionCounter = 0
                ' Requires this form to be the foreground window and the module's attribute
                ' bitmask to contain the up-to-date bit.
                If WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And CBool(mod_Variables.FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And enum_eModuleAttributes.ModuleUpToDate) Then
                    Dim sTabItem = tabctl_FunctionalityCollection.SelectedTab.Name
                    Select Case sTabItem
                        Case tabpg_EnvironmentData.Name
                            ' Clearing the flag on every other tab makes the controller tab read
                            ' the serial number again when it is next selected.
                            bTheModuleSerialNumbersHaveBeenRead = False
                            If chk_EnvironmentLiveView.Checked Then
                                ' Requests are appended to the send buffer in this order each time
                                ' the throttle allows.
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP123_ICM_OnBoard_ADC_ScaledAndAvrgValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                            End If
                        Case tabpg_InterlockConfiguration.Name
                            bTheModuleSerialNumbersHaveBeenRead = False
                            If InterlocklistControl.pbchk_LiveView_Checked Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                            End If
                        Case tabpg_ControllerConfiguration.Name
                            If chk_ControllerLiveView.Checked Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_MuxBalanceCtrl", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Adders_Values", "")
                            End If
                            ' Runs whether or not controller live view is checked, so the serial
                            ' number is requested once per stay on this tab.
                            If bTheModuleSerialNumbersHaveBeenRead = False Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                bTheModuleSerialNumbersHaveBeenRead = True
                            End If
                        Case tabpg_WaterFlowConfiguration.Name
                            bTheModuleSerialNumbersHaveBeenRead = False
                            If WindowState <> FormWindowState.Minimized And chk_WaterFlowLiveView.Checked Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                            End If
                        Case Else
                            ' Unlisted tabs queue nothing but still reset the serial-number flag.
                            bTheModuleSerialNumbersHaveBeenRead = False
                    End Select
                End If
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
