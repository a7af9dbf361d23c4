' Polls a module over USB for live readings while this form is shown, and helps read and widen
' interlock threshold values. On each timer tick it checks that the device is open and that no
' flashing or parameter writing is in progress. It then queues read requests through
' mod_Events_WriteIntoUSBSendBuffer, chosen by the selected tab and that tab's live-view checkbox.
' Polling slows down as the USB send buffer fills. Threshold lookup goes through
' InterlocklistControl, whose bit index is set before its data is read.
Imports System.Threading.Thread
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


    ''' <summary>
    ''' Sets the bit index first and then reloads the interlock entry, so the returned threshold
    ''' belongs to BitNr.
    ''' </summary>
    Friend Function GetSetTresholdValue(ByVal BitNr As Integer) As Double
        InterlocklistControl.piInterlockBitIndex = BitNr
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        Return InterlocklistControl.pdInterlockComparatorThresholdSetValue
    End Function

    ''' <summary>
    ''' Converts AccuracyInmV to volts, then adds it when SmallerBigger is False or subtracts it
    ''' when True; Input 2.5 with 50 mV gives 2.55 or 2.45.
    ''' </summary>
    Friend Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        If Not SmallerBigger Then
            Return Input + (AccuracyInmV / 1000)
        Else
            Return Input + ((AccuracyInmV / 1000) * -1)
        End If
    End Function

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' Throttles polling by how full the buffer is. At 30 percent full, the counter climbs
            ' from 0 to 30 over 30 skipped ticks and requests go out on the 31st; at 0 percent,
            ' every tick sends.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0

                ' Polls only when the form is not minimized, is the active window, and the
                ' module's attributes have bit 16 (2 << 15 = 65536) set.
                If (Me.WindowState <> FormWindowState.Minimized) And GetActiveWindow() = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And (2 << 15)) Then
                    Select Case tabctl_AnalogInterlockModule.SelectedTab.Name
                        Case tab_EnvironmentData.Name
                            ' Queues one "RD" request with empty data for each environment block,
                            ' only while the environment live view is checked.
                            If chk_EnvironmentLiveView.Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_AIM_PowerSupplyValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_ADC_With_CompThrs", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ModuleComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_ModuleTemperaturesComparationThresholds", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_OnBoardTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ADC_WithOut_CompValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADT7410ExternalTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_X1_to_X6_CompThr", "")
                            End If
                        Case tab_InterlockConfiguration.Name
                            If (Me.WindowState <> FormWindowState.Minimized) Then
                                ' The interlock tab polls only interlock states and ADC values
                                ' with comparator thresholds, gated by the list control's own
                                ' live-view checkbox.
                                If InterlocklistControl.pbchk_LiveView_Checked Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_ADC_With_CompThrs", "")
                                End If
                            End If
                    End Select
                End If
            Else
                ' Counts ticks skipped while throttled; the counter is reset only when a polling
                ' pass runs.
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
            End If
        End If
    End Sub

End Class
End Namespace
