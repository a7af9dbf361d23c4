' Adds to the form a 600 ms polling timer that queues read requests for the connected module into
' the USB send buffer, plus two helpers that shift a threshold by a percentage or by a millivolt
' tolerance. The timer queues requests only while the device is open, no flash programming or
' parameter writing is running, and this form is the active, non-minimized window for a module
' whose defined and connected types match. The selected tab and its live-view checkbox decide
' which parameters are requested. A skip counter slows polling as the send buffer fills, and a
' shared flag makes the controller tab ask for the serial number once per visit.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing
Imports System.IO

Namespace Power_Config_Advanced
''' <summary>Code for the forms of the classical special ICM.
''' </summary>
Partial Friend Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


#Region "General functions"


    '-------------------------------------------------------------------------------------------------------------------
    ' function:         dCalcTresholdInPercentValue         (( Funktiongroup: File inherent ))
    '-------------------------------------------------------------------------------------------------------------------
    '   called in module: -
    '   arguments:        double, double, Boolean
    '   return value:     double
    '   date:             05.11.2009
    '   functionality:    dInput      as Data in Double
    '                     dAccuracyInPercent     as Accuracy in Percent
    '                     bSmallerBigger      as Boolean
    Private Function dCalcTresholdInPercentValue(ByVal dInput As Double, ByVal dAccuracyInPercent As Double, ByVal bSmallerBigger As Boolean) _
            As Double

        'Calculate the diff between treshold und toleranceband of the accuracy
        Dim sdInput As Double
        ' False scales the input by (1 + p/100) and True by (1 - p/100), so dInput 2.0 with
        ' dAccuracyInPercent 5 gives 2.1 or 1.9. Because it scales rather than offsets, a zero
        ' input stays zero.
        If bSmallerBigger = False Then
            sdInput = dInput + dInput * (dAccuracyInPercent / 100)
        Else
            sdInput = dInput - dInput * (dAccuracyInPercent / 100)
        End If
        Return sdInput

    End Function


    ''' <summary>
    ''' The millivolt accuracy is divided by 1000 before it is added (False) or subtracted (True),
    ''' so Input must be in volts. For example, Input 2.5 with AccuracyInmV 50 gives 2.55 or 2.45.
    ''' </summary>
    Private Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        'this function takes the Treshold, subtracts the Accuracy in mV 

        'Calculate the diff between treshold und toleranceband of the accuracy
        Dim ds1 As Double
        If SmallerBigger = False Then
            ds1 = Input + (AccuracyInmV / 1000)
        Else
            ds1 = Input + (AccuracyInmV / 1000) * -1
        End If
        Return ds1

    End Function

#End Region


#Region "Timer    'Timer_Tick 600ms"

''' <summary>
''' Runs every 600 ms and only appends "RD" requests. It returns without doing anything whenever one
''' of its guard conditions fails.
''' </summary>
Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer600ms.Tick
    ''' <summary>Receives the system tick every 600 milliseconds.
    ''' </summary>

    Me.btn_ReadOnBoardADCUserOffsetGain.Visible = ProjectWideVariables.bReadButtonVisible

    ' Polling pauses while the device is closed, while flash programming runs, or while parameters
    ' are being written into the send buffer, so read requests never mix into those streams.
    If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then

        ' The counter has to climb to the buffer fill percentage before a tick can poll. At 30
        ' percent fill, 30 ticks (about 18 s) are skipped and the 31st polls. At 0 percent, every
        ' tick polls.
        If iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent Then
            ' to avoid overflowing of the USB buffer
            iSkipTimerExecutionCounter += 1
            Exit Sub
        Else
            iSkipTimerExecutionCounter = 0
        End If

        ' The attribute mask test keeps the form from polling a slot whose connected module
        ' differs from the defined one.
        If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) = True Then

                ' Each tab requests only the parameter blocks it displays, which keeps per-tick
                ' traffic small.
                Select Case tabctl_FunctionalityCollection.SelectedTab.Name
                    Case tabpg_EnvironmentData.Name

                        ' Leaving the controller tab clears the flag, so the serial number is
                        ' fetched again on the next return to that tab.
                        bTheModuleSerialNumbersHaveBeenRead = False

                        If Me.chk_EnvironmentLiveView.Checked = True Then
                            ' With environment live view on, six parameter blocks are queued each
                            ' polling tick. These include the serial number, supply monitoring,
                            ' potentiometer values, comparator values, the scaled on-board ADC
                            ' values and the module status.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP123_ICM_OnBoard_ADC_ScaledAndAvrgValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                        End If

                    Case tabpg_InterlockConfiguration.Name

                        bTheModuleSerialNumbersHaveBeenRead = False

                        ' The live-view state for this tab belongs to the embedded interlock list
                        ' control, not to a checkbox on the form.
                        If Me.InterlocklistControl.pbchk_LiveView_Checked = True Then
                            'Data from on board adc and poti values
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            'Interlock data
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                            ' Interlock states and their enable mask are requested together, so
                            ' both reflect the same polling tick.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")
                            'Water flow for primary and secondary flow
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If

                    Case tabpg_ControllerConfiguration.Name

                        If Me.chk_ControllerLiveView.Checked = True Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_MuxBalanceCtrl", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Adders_Values", "")

                        End If

                        ' The serial number is queued on the first polling tick after the
                        ' controller tab is entered, even with live view off. After that it is not
                        ' queued again until another tab clears the flag.
                        If Me.bTheModuleSerialNumbersHaveBeenRead = False Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                            Me.bTheModuleSerialNumbersHaveBeenRead = True
                        End If

                    Case tabpg_WaterFlowConfiguration.Name

                        bTheModuleSerialNumbersHaveBeenRead = False

                        ' Only the water flow values are polled on this tab.
                        If Me.WindowState <> FormWindowState.Minimized And Me.chk_WaterFlowLiveView.Checked = True Then
                            ' Refresh the status page for water flow
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If

                    ' Other tabs send no requests and only reset the serial-number flag.
                    Case Else

                        bTheModuleSerialNumbersHaveBeenRead = False

                End Select
        End If
    End If

End Sub

#End Region

End Class
End Namespace
