' Part of frm_ICMIII_7_4 (helpers and the live-view timer), after the previous version frm_ICMIII_7_3.
Imports System.Runtime.InteropServices
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form

#Region "Implemented Interfaces"
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#End Region


#Region "Declarations"

#End Region
    ''' <summary>
    ''' Shifts dInput by dAccuracyInPercent percent of itself. With bSmallerBigger False that share
    ''' is added, and with True it is subtracted. Example: dInput 10 and 5 percent give 10.5 for
    ''' False and 9.5 for True. For a negative dInput the False result moves further from zero, so
    ''' False gives the larger value only for positive input.
    ''' </summary>
    Private Function dCalcTresholdInPercentValue(dInput As Double, _
                                                ByVal dAccuracyInPercent As Double, _
                                                ByVal bSmallerBigger As Boolean) As Double

        If bSmallerBigger = False Then

            Return (dInput + (dInput * (dAccuracyInPercent / 100)))

        Else

            Return (dInput - (dInput * (dAccuracyInPercent / 100)))

        End If

    End Function

    ''' <summary>
    ''' Builds one edge of a tolerance band around Input in volts, with the band width given in
    ''' millivolts. AccuracyInmV / 1000 is added when SmallerBigger is False and subtracted when it
    ''' is True. Example: Input 2.0 and 50 give 2.05 for False and 1.95 for True. The reply decoder
    ''' passes the False result as the upper colour limit and the True result as the lower one.
    ''' </summary>
    Private Function CalcToleranceBandOfAccuracy(ByVal Input As Double, _
                                                  ByVal AccuracyInmV As Double, _
                                                  ByVal SmallerBigger As Boolean) As Double

        If SmallerBigger = False Then

            Return ((Input + (AccuracyInmV / 1000)))
        Else
            Return ((Input + (AccuracyInmV / 1000 * -1)))


        End If

    End Function
    ''' <summary>
    ''' Timer tick that queues read requests for the module at strctModulePosition into the USB send
    ''' buffer. The selected tab and its live-view checkbox decide which FSP blocks are requested.
    ''' EvaluateResponseOfReadFSPxx_Event decodes the replies.
    ''' </summary>
    Private Sub TimerXXX_Tick(sender As System.Object, e As System.EventArgs) Handles TimerXXXms.Tick
        ' Nothing is queued while no device is open, while flash programming runs, or while
        ' parameters are being written into the send buffer. The skip counter also stays unchanged
        ' then.
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then

            ' Throttle tied to how full the send buffer is. The counter rises once per skipped
            ' tick, and requests go out only when it reaches the fill percentage. Example: at 30
            ' percent, 30 ticks raise the counter from 0 to 30, and the 31st tick sends and resets
            ' it. At 0 percent every tick sends.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then

                iSkipTimerExecutionCounter = 0

                ' Requests are queued only while the form is not minimized, is the active window,
                ' and bit &H10000 of the module's attribute word is set. The counter is reset
                ' before this test, so a tick that fails it still uses up its turn.
                If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow = Me.Handle And System.Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) = True Then

                    Select Case tabctl_FunctionalityCollection.SelectedTab.Name

                        Case tabpg_EnvironmentData.Name

                            ' Clearing the flag on every tab except the controller tab makes the
                            ' serial number be requested again the next time the controller tab is
                            ' shown.
                            bTheModuleSerialNumbersHaveBeenRead = False

                            If chk_EnvironmentLiveView.Checked = True Then

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ADT7410Temperatures", "")

                            End If

                        Case tabpg_InterlockConfiguration.Name

                            bTheModuleSerialNumbersHaveBeenRead = False

                            If InterlocklistControl.pbchk_LiveView_Checked = True Then

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                            End If

                        Case tabpg_ControllerConfiguration.Name

                            If chk_ControllerLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_Values", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_UdCorrectionValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_WaterValveMuxValue", "")
                            End If

                            ' The serial number is requested once per visit to the controller tab,
                            ' whether or not controller live view is checked. The flag stays True
                            ' until another tab is selected.
                            If bTheModuleSerialNumbersHaveBeenRead = False Then

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                bTheModuleSerialNumbersHaveBeenRead = True

                            End If

                        Case tabpg_WaterFlowConfiguration.Name

                            bTheModuleSerialNumbersHaveBeenRead = False

                            If Me.WindowState <> FormWindowState.Minimized And chk_WaterFlowLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")

                            End If

                        Case Else

                            bTheModuleSerialNumbersHaveBeenRead = False

                    End Select

                End If

            Else

                iSkipTimerExecutionCounter += 1

            End If

        End If
    End Sub

End Class
End Namespace
