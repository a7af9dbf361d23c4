' Polls a connected module over USB on each timer tick by queuing read requests for whatever data
' the selected tab shows. Two helpers compute upper or lower tolerance bounds around a value.
' Polling is throttled by iSkipTimerExecutionCounter against the fill level of the USB send
' buffer. bTheModuleSerialNumbersHaveBeenRead makes the controller tab request the serial number
' once per visit, and every other tab clears it.
Imports Power_Config_Advanced.mod_Enums
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Interlock related variables and procedures"

#Region "Variables"

#Region "is called from timer to be able to cyclically read out all FSP'S"
#End Region

#End Region

#Region "Procedures"
    'The ICM55-006 and ICM55-008 have an threshold tolerance of +- 15%, if the values that are programmed into the DAC are more spread out eliminate it
    Private Function dCalcTresholdInPercentValue(dInput As Double, dAccuracyInPercent As Double, bSmallerBigger As Boolean) As Double
        ' False returns the upper bound and True the lower bound, for example input 2.0 at 15
        ' gives 2.3 or 1.7; a negative input swaps which bound is larger.
        If bSmallerBigger = False Then
            Return dInput + dInput * (dAccuracyInPercent / 100)
        Else
            Return dInput - dInput * (dAccuracyInPercent / 100)
        End If
    End Function

    ''' <summary>
    ''' The millivolt accuracy is divided by 1000, so Input is taken to be in volts; for example 1.5
    ''' with 20 mV gives 1.52 when False and 1.48 when True.
    ''' </summary>
    Private Function CalcToleranceBandOfAccuracy(Input As Double, AccuracyInmV As Double, SmallerBigger As Boolean) As Double
        If SmallerBigger = False Then
            Return Input + (AccuracyInmV / 1000)
        Else
            Return Input + ((AccuracyInmV / 1000) * -1)
        End If
    End Function

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer600ms.Tick

        ' This is refreshed on every tick, so the button follows the project-wide flag even when
        ' nothing is polled.
        btn_ReadOnBoardADCUserOffsetGain.Visible = mod_Variables.ProjectWideVariables.bReadButtonVisible

        ' Nothing is queued while the device is closed, flash programming is running or parameters
        ' are being written into the send buffer; the skip counter is also left unchanged. VB's
        ' And evaluates every operand.
        If mod_Variables.ProjectWideVariables.bFT_DeviceOpen = True And mod_Variables.FriendGlobal_bMFUFlashProgrammingActive = False And Not mod_Variables.ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' This throttles polling by buffer load: each skipped tick adds one, so at 30 percent
            ' fill, 30 ticks are skipped before one poll and a reset; at 0 percent every tick
            ' polls.
            If iSkipTimerExecutionCounter >= mod_Variables.FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0

                ' Polling needs the form to be not minimized and to be the active window. The
                ' module's attribute bit must also confirm that the connected and defined modules
                ' match.
                If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(mod_Variables.FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then

                    ' The selected tab name picks which set of reads is queued.
                    Select Case tabctl_FunctionalityCollection.SelectedTab.Name
                        Case tabpg_EnvironmentData.Name
                            ' Clearing the flag here means that returning to the controller tab
                            ' requests the serial number again.
                            bTheModuleSerialNumbersHaveBeenRead = False
                            If chk_EnvironmentLiveView.Checked = True Then
                                ' These requests are queued in this order into the shared USB send
                                ' buffer; an empty last argument is passed for each read.
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP123_ICM_OnBoard_ADC_ScaledAndAvrgValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                            End If
                        Case tabpg_InterlockConfiguration.Name
                            bTheModuleSerialNumbersHaveBeenRead = False
                            If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                            End If

                        Case tabpg_ControllerConfiguration.Name
                            ' Controller and Ud correction values are read only while this tab's
                            ' live view box is checked.
                            If chk_ControllerLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Controller_3_Values", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_UdCorrection_90_Values", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_UdCorrection_0_Values", "")
                            End If
                            ' The serial number is requested once on the first qualifying tick on
                            ' this tab, whether or not live view is checked. It is requested again
                            ' only after another tab clears the flag.
                            If Not bTheModuleSerialNumbersHaveBeenRead Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                bTheModuleSerialNumbersHaveBeenRead = True
                            End If


                        Case tabpg_WaterFlowConfiguration.Name
                            bTheModuleSerialNumbersHaveBeenRead = False
                            ' The minimized test repeats the outer condition, so only the checkbox
                            ' decides here.
                            If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized And chk_WaterFlowLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                            End If

                        ' Other tabs queue no reads and only reset the serial-number flag.
                        Case Else
                            bTheModuleSerialNumbersHaveBeenRead = False

                    End Select
                End If

            Else
                ' This counts ticks skipped while the buffer fill percentage is still above the
                ' counter.
                iSkipTimerExecutionCounter += 1
            End If
        End If

    End Sub


#End Region

#End Region
End Class
End Namespace
