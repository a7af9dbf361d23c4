' Polls the selected module over USB while its form is shown, and offers two helpers that widen a
' threshold into a tolerance bound. A 600 ms timer queues "RD" requests for the parameter groups
' that the selected tab displays, but only when that tab's live-view box is checked. It pauses
' while the device is closed, flash programming is active or parameters are being written into the
' send buffer. The fuller the send buffer, the more ticks it skips. A shared serial-number flag
' makes the controller tab request the serial number only once after it is entered.
Option Strict On
Option Explicit On

Imports System.Math
Imports System.Windows.Forms

Imports Microsoft.VisualBasic
Imports ACU_Controls.InterlocklistControlVII_7_1

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    ''' <summary>
    ''' Moves dInput away from itself by dAccuracyInPercent percent of dInput: False adds and True
    ''' subtracts, so 10 with 5 gives 10.5 or 9.5. With a negative dInput, adding makes the value
    ''' more negative.
    ''' </summary>
    Private Function dCalcTresholdInPercentValue(ByVal dInput As Double, ByVal dAccuracyInPercent As Double, ByVal bSmallerBigger As Boolean) As Double
        ' This value will be used as the tolerance for the upper or lower threshold of a time graph.
        ' This function calculates this value relative to the upper or lower threshold.
        dCalcTresholdInPercentValue = dInput
        If bSmallerBigger = False Then
            dCalcTresholdInPercentValue += (dInput * (dAccuracyInPercent / 100))
        Else
            dCalcTresholdInPercentValue -= (dInput * (dAccuracyInPercent / 100))
        End If
    End Function
    ''' <summary>
    ''' Shifts Input by AccuracyInmV divided by 1000, up when SmallerBigger is False and down when
    ''' it is True, so 2.0 with 50 gives 2.05 or 1.95.
    ''' </summary>
    Private Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        ' This value will be used as the tolerance for the upper or lower threshold of a time graph.
        ' This function calculates this value relative to the upper or lower threshold.
        If SmallerBigger = False Then
            Return Input + (AccuracyInmV / 1000)
        Else
            Return Input + ((AccuracyInmV / 1000) * (-1))
        End If
    End Function

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer600ms.Tick
        ' This runs before every guard, so the read button's visibility follows the project-wide
        ' setting even while polling is paused.
        btn_ReadOnBoardADCUserOffsetGain.Visible = ProjectWideVariables.bReadButtonVisible

        ' The USI and module numbers in this structure address every request queued below.
        With strctModulePosition

            If (ProjectWideVariables.bFT_DeviceOpen = True) And (FriendGlobal_bMFUFlashProgrammingActive = False) And (ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False) Then
                ' Only read the measurement values of the current module when the module responds to live view checking.
                If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                    ' The counter rises once per skipped tick until it reaches the buffer fill
                    ' percentage, so a buffer 30% full lets one tick in 31 queue reads, and an
                    ' empty buffer lets every tick do so.
                    iSkipTimerExecutionCounter = 0

                    ' Reads are queued only if the form is not minimized and is the active window,
                    ' and only if the module's attributes carry the flag that the connected and
                    ' defined modules match.
                    If (WindowState <> FormWindowState.Minimized) And (GetActiveWindow() = Handle) And (Convert.ToBoolean(FriendGlobal_strctModuleInfo(.iUSINr, .iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) = True) Then
                        Dim strMyTabName As String = tabctl_FunctionalityCollection.SelectedTab.Name
                        Select Case strMyTabName
                            Case tabpg_EnvironmentData.Name

                                ' Clearing the flag on every tab except the controller tab means
                                ' the serial number is read again the next time the controller tab
                                ' is selected.
                                bTheModuleSerialNumbersHaveBeenRead = False

                                If chk_EnvironmentLiveView.Checked = True Then
                                    ' This tab re-reads the serial number on every polling tick,
                                    ' together with supply, potentiometer, comparator, on-board
                                    ' ADC and status values.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP009_ModuleSerialNumber", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP050_SupplyMonitoring", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP051_PotiValues", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP052_ComparatorValues", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP123_ICM_OnBoard_ADC_ScaledAndAvrgValues", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP001_ModuleStatus", "")
                                End If
                            Case tabpg_InterlockConfiguration.Name

                                bTheModuleSerialNumbersHaveBeenRead = False

                                If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP051_PotiValues", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP004_ModuleInterlocks", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP005_InterlocksEnable", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP100_WaterFlowValues", "")
                                End If

                            Case tabpg_ControllerConfiguration.Name

                                If chk_ControllerLiveView.Checked = True Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP069_MuxBalanceCtrl", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP079_Controller_Values", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP089_Adders_Values", "")
                                End If

                                ' The flag stays True while this tab remains selected, so the
                                ' serial number is queued once per visit, whether or not live view
                                ' is checked.
                                If bTheModuleSerialNumbersHaveBeenRead = False Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP009_ModuleSerialNumber", "")
                                    bTheModuleSerialNumbersHaveBeenRead = True
                                End If

                            Case tabpg_WaterFlowConfiguration.Name

                                bTheModuleSerialNumbersHaveBeenRead = False

                                ' Only the water-flow values are requested, and only when
                                ' water-flow live view is checked.
                                If (WindowState <> FormWindowState.Minimized) And (chk_WaterFlowLiveView.Checked = True) Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", .iUSINr, .iModuleNr, "FSP100_WaterFlowValues", "")
                                End If
                            Case Else
                                ' No reads are queued for other tabs. The flag is still cleared,
                                ' so returning to the controller tab reads the serial number
                                ' again.
                                bTheModuleSerialNumbersHaveBeenRead = False
                        End Select
                    End If
                Else
                    ' A skipped tick queues nothing and only advances the counter toward the
                    ' buffer fill percentage.
                    iSkipTimerExecutionCounter += 1
                End If

            End If
        End With
    End Sub
End Class
End Namespace
