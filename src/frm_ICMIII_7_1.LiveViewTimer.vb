' Polls a connected module for live values while the form is shown. On each timer tick it checks
' that the USB device is open, that no flash programming is running and that no parameter write is
' filling the send buffer. It then throttles itself by how full the USB send buffer is. After that
' it queues "RD" read requests that depend on the selected tab and its live-view checkbox.
' iSkipTimerExecutionCounter carries the throttle between ticks, and
' bTheModuleSerialNumbersHaveBeenRead makes the controller tab read the serial number once per
' visit. The two threshold helpers build tolerance limits around a value.
Option Explicit On


Imports ZedGraph
Imports NationalInstruments.NI4882
Imports ACU_Controls
Imports System.Windows.Forms.DataVisualization.Charting
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements Iplst_AllInterlockTexts
    Implements Ichk_AddConfigurationToParameters
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements IpsModuleName
    Implements ISendModuleConfiguration

#Region "Module Wide Variables"
    'Variables
    '##########################################################################################
    '    Variables
    '__________________________________________________________________________________________

#End Region

#Region "Module Wide Functions"
    ''' <summary>
    ''' Scales dInput by the percentage: False gives dInput*(1+p/100) and True gives
    ''' dInput*(1-p/100). For example, 10 with 5% gives 10.5 for False and 9.5 for True. With a
    ''' negative dInput the direction flips, so -10 with 5% and False gives -10.5.
    ''' </summary>
    Private Function dCalcTresholdInPercentValue(ByVal dInput As Double, ByVal dAccuracyInPercent As Double, ByVal bSmallerBigger As Boolean) As Double


        If bSmallerBigger = False Then
            Return dInput + (dInput * (dAccuracyInPercent / 100))
        Else
            Return dInput - (dInput * (dAccuracyInPercent / 100))

        End If

    End Function

    ''' <summary>
    ''' The accuracy is in mV and the input is in V, so it is divided by 1000. For example, Input 5
    ''' with 20 mV gives 5.02 for False and 4.98 for True.
    ''' </summary>
    Private Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        'Calculates the upper and lower Tolerance band around a value in V accepting a +/- accuracy in mV
        'The Input value "Input" has to be positive
        'The function will calculates the upper or lower tolerance band which results in a smaller or bigger value than "Input"

        'Depending on the "SmallerBigger" the tolerance band is calculated as minus a positive or a minus a negative which will result
        'in a bigger or a smaller result, respectively

        If SmallerBigger = False Then
            Return Input + (AccuracyInmV / 1000)
        Else
            ' Multiplying by -1 makes this a plain subtraction of the mV accuracy converted to
            ' volts.
            Return Input + ((AccuracyInmV / 1000) * -1)
        End If

    End Function

    ''' <summary>
    ''' The throttle compares the skip counter with the current buffer fill percentage. At 30% fill,
    ''' the counter climbs from 0 to 30 over skipped ticks, and the 31st tick does the work. At 0%
    ''' fill, every tick does the work. The percentage is re-read each tick, so the wait follows the
    ''' buffer's load.
    ''' </summary>
    Private Sub TimerXXX_Tick(ByVal sender As Object, ByVal e As system.EventArgs) Handles TimerXXXms.Tick
        '*********************************************************************
        ' Check if USB communication is active
        '*********************************************************************
        If (ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False) Then
            '*********************************************************************
            ' Sends Read commands one by one
            '*********************************************************************
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' The counter is reset before the window and module checks. A tick that passes the
                ' throttle but fails those checks still restarts the wait.
                iSkipTimerExecutionCounter = 0

                ' Reads are queued only when the form is not minimized, is the active window, and
                ' the module's attribute flags contain the masked bit. These use And rather than
                ' AndAlso, so GetActiveWindow and the attribute lookup are evaluated on every
                ' pass.
                If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &B10000000000000000) Then
                    '*********************************************************************
                    ' Write commands into USB_Sending_Buffer
                    ' These commands will immidately be sent to the modules
                    '*********************************************************************
                    Select Case Tab_Control_Select.SelectedTab.Name
                        Case TabEnvironmentData.Name
                            ' Every tab other than the controller tab clears this flag. Coming
                            ' back to the controller tab then triggers one fresh serial number
                            ' read.
                            bTheModuleSerialNumbersHaveBeenRead = False

                            If chk_EnvironmentLiveView.Checked = True Then

                                ' The requests are queued in this order on every qualifying tick
                                ' while the environment live view is checked.
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ADT7410Temperatures", "")
                            End If


                        Case TabInterlockConfiguration.Name
                            bTheModuleSerialNumbersHaveBeenRead = False

                            ' The interlock tab's live-view state comes from the embedded
                            ' interlock list control rather than from a checkbox on this form.
                            If InterlocklistControl.pbchk_LiveView_Checked = True Then

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")

                                ' FSP051 is also polled on the environment tab, and FSP100 on the
                                ' water flow tab. Each tab queues the blocks its own display
                                ' needs.
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")

                            End If

                        Case TabControllerConfiguration.Name
                            ' Controller values are polled repeatedly only while the controller
                            ' live view is checked. The serial number read below runs regardless
                            ' of that checkbox.
                            If chk_ControllerLiveView.Checked = True Then

                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_Values", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_UdCorrectionValues", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_WaterValveMuxValue", "")
                            End If

                            ' Queues FSP009 once after entering the controller tab. Setting the
                            ' flag stops later ticks from repeating the read until another tab is
                            ' selected.
                            If bTheModuleSerialNumbersHaveBeenRead = False Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                bTheModuleSerialNumbersHaveBeenRead = True
                            End If

                        Case TabWaterFlowConfiguration.Name
                            bTheModuleSerialNumbersHaveBeenRead = False

                            If Not Me.WindowState = FormWindowState.Minimized And chk_WaterFlowLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                            End If

                        ' Tabs without live data queue nothing. They still reset the serial number
                        ' flag so the controller tab reads it again.
                        Case Else
                            bTheModuleSerialNumbersHaveBeenRead = False


                    End Select

                End If  'If form is active and module type matches configuration
            Else
                ' Counts the skipped tick; once it reaches the current fill percentage, the next
                ' check passes.
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
            End If

        End If  'If USB is connected
    End Sub


#End Region

End Class
End Namespace
