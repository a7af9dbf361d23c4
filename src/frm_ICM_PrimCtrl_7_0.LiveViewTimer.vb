' Polls one module for live readings on a timer, queuing "RD" requests into the USB send buffer
' according to the selected tab and that tab's live-view checkbox. Each tick first stops if the
' device is closed, flash programming is running or parameters are being queued. It then throttles
' itself by how full the send buffer is. Finally it requires the form to be unminimized, in the
' foreground, and the module to carry attribute bit &H10000. The serial-number flag persists
' across ticks, so the controller tab requests the serial number once per visit. Two helpers
' compute threshold bands around a value.
Option Explicit On
Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks,
               IInterlockNotPending,
               IInterlockNotMemorized,
               Iplst_AllInterlockTexts,
               IpsModuleName,
               Ichk_AddConfigurationToParameters,
               ISendModuleConfiguration

#Region "Control User variables"


#End Region

    ''' <summary>
    ''' Percentage band: with bSmallerBigger False the percentage is added, with True it is
    ''' subtracted; for example dInput 10 and 5 percent gives 10.5 or 9.5.
    ''' </summary>
    Private Function dCalcTresholdInPercentValue(dInput As Double, dAccuracyInPercent As Double, bSmallerBigger As Boolean) As Double
        If Not bSmallerBigger Then Return dInput + (dInput * (dAccuracyInPercent / 100)) Else Return dInput - (dInput * (dAccuracyInPercent / 100))
    End Function

#Region "User own Subroutines/Functions"

    ''' <summary>
    ''' Millivolt band: the accuracy is divided by 1000 before being applied, so Input 2.0 with 50
    ''' gives 2.05 when SmallerBigger is False and 1.95 when it is True.
    ''' </summary>
    Private Function CalcToleranceBandOfAccuracy(Input As Double,
                                                 AccuracyInmV As Double,
                                                 SmallerBigger As Boolean) As Double

        If Not SmallerBigger Then

            Return Input + (AccuracyInmV / 1000)

        Else

            ' Multiplying by -1 and adding gives the same result as subtracting the scaled
            ' accuracy.
            Return Input + (((AccuracyInmV / 1000) * -1))

        End If

    End Function

#End Region

#Region "Control ACU Timer Subroutines"

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer600ms.Tick

        ' Set before any early exit, so the button follows the global flag even while polling is
        ' suspended.
        btn_ReadOnBoardADCUserOffsetGain.Visible = mod_Variables.ProjectWideVariables.bReadButtonVisible


        ''if MFU Flash programming is active or not USC583 connected, exit the timer callback
        If (Not mod_Variables.ProjectWideVariables.bFT_DeviceOpen) Or
            mod_Variables.FriendGlobal_bMFUFlashProgrammingActive Or
            mod_Variables.ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' Leaving here also skips the throttle counter, so it does not advance while polling
            ' is suspended.
            Exit Sub
        End If

        ' The buffer fill percentage is the number of ticks to skip. At 30 percent, counter values
        ' 0 to 29 skip and 30 runs, so one tick in 31 sends requests; at 0 percent every tick
        ' runs.
        If iSkipTimerExecutionCounter >= mod_Variables.FriendGlobal_iUSBSendingBufferFilledInPercent Then

            iSkipTimerExecutionCounter = 0

        Else

            iSkipTimerExecutionCounter += 1
            Exit Sub

        End If


        ''Only proceed if the form is active and the controller module is present
        If Not (Not Me.WindowState = FormWindowState.Minimized And
                GetActiveWindow() = Me.Handle And
                Convert.ToBoolean(mod_Variables.FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000)) Then Exit Sub


        ' Tabs are matched by comparing the selected tab's Name with each tab page's Name.
        Select Case tabctl_FunctionalityCollection.SelectedTab.Name


            Case tabpg_EnvironmentData.Name

                ' Clearing the flag on every tab except the controller tab makes the next visit to
                ' that tab request the serial number again.
                bTheModuleSerialNumbersHaveBeenRead = False

                If chk_EnvironmentLiveView.Checked Then

                    ' On this tab the serial number is requested on every tick while live view is
                    ' checked, together with supply, poti, comparator, ADC and status values.
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP123_ICM_OnBoard_ADC_ScaledAndAvrgValues", "")      'OnBoard_ADC_ReadOutValues
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")

                End If

            Case tabpg_InterlockConfiguration.Name

                bTheModuleSerialNumbersHaveBeenRead = False

                ' This tab's live-view checkbox belongs to the embedded interlock list control
                ' rather than to the form.
                If InterlocklistControl.pbchk_LiveView_Checked Then

                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")

                End If

            Case tabpg_ControllerConfiguration.Name

                If chk_ControllerLiveView.Checked Then

                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Controller_3_Values", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_UdCorrection_0_Values", "")

                End If

                ' Runs even when controller live view is unchecked: the first tick after entering
                ' the tab queues the serial number read, and the flag then suppresses repeats
                ' until another tab clears it.
                If bTheModuleSerialNumbersHaveBeenRead Then

                Else

                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                    bTheModuleSerialNumbersHaveBeenRead = True

                End If

            Case tabpg_WaterFlowConfiguration.Name

                bTheModuleSerialNumbersHaveBeenRead = False

                If (Not Me.WindowState = FormWindowState.Minimized And chk_WaterFlowLiveView.Checked) Then
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")

                End If

            Case Else

                ' Tabs not listed poll nothing and only clear the serial-number flag.
                bTheModuleSerialNumbersHaveBeenRead = False

        End Select


    End Sub

#End Region

End Class
End Namespace
