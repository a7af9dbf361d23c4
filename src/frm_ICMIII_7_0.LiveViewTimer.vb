' The code turns a measured value into an upper or lower tolerance bound, and polls a hardware
' module for live data on a timer. While a USB device is open and no flash programming or
' parameter write is running, the timer handler queues "RD" read requests for the module this form
' shows. Which parameters it queues depends on the selected tab and that tab's live-view checkbox.
' The handler skips more ticks the fuller the USB send buffer is. It queues nothing when the form
' is minimized, is not the active window, or the module's attribute bit &H10000 is clear.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Functions
Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Hilfsfunktionen"
    ''' <summary>
    ''' Scales dInput by a percentage of itself: bSmallerBigger False adds the share and True
    ''' subtracts it. Example: 50000 with 0.1 gives 50000 + 50000 * 0.001 = 50050 when False, or
    ''' 49950 when True. For a negative dInput the False result is the smaller number.
    ''' </summary>
    Private Function dCalcTresholdInPercentValue(dInput As Double, dAccuracyInPercent As Double, bSmallerBigger As Boolean) As Double
        'all input values should be in their 1:1 value, not multiplied or making it milli any other type of value
        'dInput = 50000,00 
        'dAccuracy = 0,1
        'Smallerbigger = false
        'should return 50050,0

        If bSmallerBigger = False Then
            'zu groß
            Return dInput + dInput * (dAccuracyInPercent / 100)
        Else
            'zu klein
            Return dInput - dInput * (dAccuracyInPercent / 100)
        End If
    End Function

    ''' <summary>
    ''' Unlike the percentage helper, this shifts Input by a fixed amount, AccuracyInmV divided by
    ''' 1000, whatever Input's size. Example: Input 0.2 and AccuracyInmV 0.05 give 0.2 + 0.00005 =
    ''' 0.20005 when False, or 0.19995 when True.
    ''' </summary>
    Private Function CalcToleranceBandOfAccuracy(Input As Double, AccuracyInmV As Double, SmallerBigger As Boolean) As Double
        'calculates a tolerance band of a accuracy in mV
        'Input = 0.2
        'AccuracyInmV = 0.05 => ablesefehler
        'SmallerBigger = false => wenn es größer sein darf als das was gemessen wurde
        If SmallerBigger = False Then
            'zu groß
            Return Input + AccuracyInmV / 1000
        Else
            'zu klein
            Return Input + (AccuracyInmV / 1000) * (-1)
        End If
    End Function

    ''' <summary>
    ''' Each tick can queue at most one tab's set of read requests, and only for the module at
    ''' strctModulePosition. The queued requests are sent and answered elsewhere, so this handler
    ''' reads nothing back itself.
    ''' </summary>
    Private Sub TimerXXX_Tick(sender As System.Object, e As System.EventArgs) Handles TimerXXXms.Tick
        '##################################################################################################################################
        '##################### Sofort Funktionen #########################################
        '##################################################################################################################################
        '###########################################################################################################
        'check of the connection to the usb chips is still active.
        '###########################################################################################################

        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then

            'only filling up send/reading buffer and sending parameters to load background parameters - no Live Control

            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' Throttle: with the buffer fill at N percent, a tick gets past this point only
                ' once the counter has reached N, so one tick in N + 1 continues. Example: at 30
                ' the counter steps from 0 to 30 across 30 skipped ticks, and the 31st tick resets
                ' it and goes on. At 0 every tick continues.
                iSkipTimerExecutionCounter = 0
            Else
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                Exit Sub
            End If

            'only do it of the window is not minimized - to save processing power
            'wenn Controller modul drin ist.
            If Not WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) = True Then

                ' The selected tab's name picks the request set. A tab whose live-view checkbox is
                ' off queues nothing, even when all the outer conditions hold.
                Select Case Me.Tab_Control_Select.SelectedTab.Name
                    Case TabEnvironmentData.Name
                        If chk_EnvironmentLiveView.Checked = True Then
                            ' Environment view: status, serial number, supply, poti, comparator
                            ' and temperature parameters are queued in this order. Each request
                            ' has an empty value string, as reads carry no data.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ADT7410Temperatures", "")

                        End If
                    Case TabInterlockConfiguration.Name
                        ' The interlock tab's live-view flag comes from the embedded interlock
                        ' list control, not from a checkbox on this form. The poti and water flow
                        ' values are read here as well.
                        If InterlocklistControl.pbchk_LiveView_Checked = True Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")

                        End If
                    Case TabControllerConfiguration.Name
                        If chk_ControllerLiveView.Checked = True Then
                            ' Controller view queues two controller value parameters, the Ud
                            ' correction values and the water valve multiplexer value.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_UdCorrectionValues", "")
                            'Read Actual value from water valve multiplexer
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_WaterValveMuxValue", "")

                        End If
                    Case TabWaterFlowConfiguration.Name
                        ' The water flow tab reads only FSP100. The same parameter is also polled
                        ' from the interlock tab.
                        If Not WindowState = FormWindowState.Minimized And chk_WaterFlowLiveView.Checked = True Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If

                    ' Any other tab queues nothing, so no live reads run while it is shown.
                    Case Else
                        '###########################################################################################################
                        ' no more of module modules to place constant readin actions
                        '###########################################################################################################
                End Select
            End If
        End If

    End Sub


#End Region

End Class
End Namespace
