' Queues live-view read requests for one module every 600 ms timer tick. Polling runs only while
' the device is open, no flash programming runs and no parameter write is filling the USB send
' buffer. A skip counter compared with the buffer's fill percentage spaces out the requests. The
' selected tab and its live-view checkbox choose which parameters are requested with "RD". The
' serial-number flag persists across ticks: the controller tab reads the serial number once, and
' every other tab clears the flag so it is read again on return. Two helpers widen or narrow a
' value by a percent or millivolt accuracy.
Imports System.Runtime.InteropServices

Imports NationalInstruments.NI4882


Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized,
    Iplst_AllInterlockTexts,
    IpsModuleName,
    Ichk_AddConfigurationToParameters,
    ISendModuleConfiguration


    ''' <summary>
    ''' Moves dInput by a percentage of itself: adds it when bSmallerBigger is False, subtracts it
    ''' when True. Example: dInput 10, dAccuracyInPercent 5 gives 10.5 or 9.5.
    ''' </summary>
    Private Function dCalcTresholdInPercentValue(ByVal dInput As Double, ByVal dAccuracyInPercent As Double, ByVal bSmallerBigger As Boolean) As Double
        If bSmallerBigger = False Then
            Return dInput + dInput * (dAccuracyInPercent / 100) ' Limit SMALLER than Input
        Else
            Return dInput - dInput * (dAccuracyInPercent / 100) ' Limit BIGGER than Input
        End If
    End Function

    ''' <summary>
    ''' Shifts Input by a fixed AccuracyInmV/1000 rather than a proportion: Input 5, AccuracyInmV 20
    ''' gives 5.02 when SmallerBigger is False and 4.98 when True.
    ''' </summary>
    Private Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        If SmallerBigger = False Then
            Return Input + (AccuracyInmV / 1000) ' Limit SMALLER than Input
        Else
            Return Input + (AccuracyInmV / 1000) * (-1) ' Limit BIGGER than Input
        End If
    End Function

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer600ms.Tick
        ' Runs on every tick, before any connection check, so the button follows the shared flag
        ' even with no device open.
        btn_ReadOnBoardADCUserOffsetGain.Visible = ProjectWideVariables.bReadButtonVisible

        ' VB's And does not short-circuit, so all three conditions are evaluated on every tick.
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
            ' Throttles polling by buffer load. At 30 percent full, the counter rises from 0 to 30
            ' over 30 skipped ticks, then requests go out on the 31st (about every 18.6 s). An
            ' empty buffer (0) polls on every tick.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0
                ' Requests are queued only when the form is not minimized, is the active window,
                ' and the module's attributes have the bit with mask 65536 set.
                If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) = True Then

                    Select Case tabctl_FunctionalityCollection.SelectedTab.Name
                        Case tabpg_EnvironmentData.Name

                            '
                            ' Only ask once about the SerialNumbers
                            '
                            bTheModuleSerialNumbersHaveBeenRead = False


                            ' Here the serial number is requested on every live-view tick, along
                            ' with the other environment values.
                            If chk_EnvironmentLiveView.Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP123_ICM_OnBoard_ADC_ScaledAndAvrgValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                            End If

                        Case tabpg_InterlockConfiguration.Name
                            '
                            ' Only ask once about the SerialNumbers
                            '
                            bTheModuleSerialNumbersHaveBeenRead = False


                            If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")

                            End If

                        Case tabpg_ControllerConfiguration.Name

                            If chk_ControllerLiveView.Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Controller_3_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_UdCorrection_90_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_UdCorrection_0_Values", "")
                            End If

                            '
                            ' Only ask once about the SerialNumbers - moved out Live View otherwise sometimes SN do not show
                            '
                            If bTheModuleSerialNumbersHaveBeenRead = False Then
                                ' Requested only once while the controller tab stays selected.
                                ' Selecting any other tab clears the flag, so the next visit
                                ' requests it again.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                bTheModuleSerialNumbersHaveBeenRead = True
                            End If


                        Case tabpg_WaterFlowConfiguration.Name
                            '
                            ' Only ask once about the SerialNumbers
                            '
                            bTheModuleSerialNumbersHaveBeenRead = False


                            ' The minimized state is checked again here, alongside the water-flow
                            ' live-view checkbox.
                            If Me.WindowState <> FormWindowState.Minimized And chk_WaterFlowLiveView.Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                            End If

                        ' Clears the flag so that switching to the controller tab requests the
                        ' serial number once more.
                        Case Else
                            '
                            ' Only ask once about the SerialNumbers
                            '
                            bTheModuleSerialNumbersHaveBeenRead = False

                    End Select
                End If
            Else
                ' A skipped tick only counts up; nothing is queued until the counter reaches the
                ' fill percentage.
                iSkipTimerExecutionCounter += 1
            End If
        End If
    End Sub

End Class
End Namespace
