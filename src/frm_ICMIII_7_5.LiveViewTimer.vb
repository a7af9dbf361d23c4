' Periodically queues read requests for the ICM-III module shown on this form, picking the FSP
' values from the selected tab and its live-view setting. Each tick first mirrors a project-wide
' flag onto the read button, then polls only while the device is open, no MFU flash programming
' runs and no parameters are being written into the USB send buffer. A skip counter kept across
' ticks thins out polling as the send buffer fills. The two private helpers turn a reference value
' into an upper or lower limit, by percent or by millivolts.
#Region " Option Statements "

Option Explicit On
Option Strict On
Option Infer On

#End Region

#Region " Imports "

Imports System.Drawing.Drawing2D
Imports System.IO.Ports
Imports ACU_Controls

#End Region

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_5
   Inherits System.Windows.Forms.Form
   Implements Iplst_AllInterlockTexts
   Implements IpsModuleName
   Implements Ichk_AddConfigurationToParameters
   Implements ISendModuleConfiguration
   Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
   Implements IInterlockNotPending
   Implements IInterlockNotMemorized

#Region " Controls "

#End Region

#Region " Friend vaiables / Constants "


#End Region

#Region " Private Variables / constants "


   ' used to poll data not so often

   ' Set when the serial numbers have already been read.

#End Region

#Region " Friend Functions / Methods "

#Region " Calculation the tolerance of the accuracy "

   ''' <summary>
   ''' Calculates the bigger or smaller value
   ''' </summary>
   ''' <param name="dInput">Input value</param>
   ''' <param name="dAccuracyInPercent">A percent value</param>
   ''' <param name="bSmallerBigger">True = reducing dInput by dAccuracyInPercent, false = increacing dInput by dAccuracyInPercent</param>
   Private Function dCalcTresholdInPercentValue(dInput As Double, dAccuracyInPercent As Double, bSmallerBigger As Boolean) As Double
      ' Scales dInput by the percentage; dInput 10 with dAccuracyInPercent 5 gives 10.5 when
      ' bSmallerBigger is False and 9.5 when True, and a negative dInput swaps which result is
      ' larger.
      If Not bSmallerBigger Then
         Return (dInput + (dInput * (dAccuracyInPercent / 100)))
      Else
         Return (dInput - (dInput * (dAccuracyInPercent / 100)))
      End If
   End Function

   ''' <summary>
   ''' Shifts Input by AccuracyInmV divided by 1000, up when SmallerBigger is False and down when
   ''' True; Input 5.0 with AccuracyInmV 20 gives 5.02 or 4.98.
   ''' </summary>
   Private Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
      If Not SmallerBigger Then
         Return (Input + AccuracyInmV / 1000)
      Else
         Return (Input + ((AccuracyInmV / 1000) * -1))
      End If
   End Function

#End Region

#End Region

#Region "Timer"

   ''' <summary>
   ''' Polls the data to the ICM-III
   ''' </summary>
   Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles TimerXXXms.Tick

      ' Runs before any polling condition, so the button follows the shared flag even while the
      ' device is closed or busy.
      btn_ReadOnBoardADCUserOffsetGain.Visible = ProjectWideVariables.bReadButtonVisible

      ' VB And does not short-circuit, so all three flags are read; no read requests are added
      ' during flashing or while parameters are being placed in the send buffer.
      If (ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer) Then
         ' With a fill of 3 percent the counter goes 0, 1, 2, 3 over three skipped ticks and the
         ' fourth tick polls; with 0 every tick polls, so a fuller buffer means fewer new
         ' requests.
         If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
            ' Reset comes before the window and module checks, so a tick that passes the throttle
            ' but fails those checks still restarts the count.
            iSkipTimerExecutionCounter = 0
            ' only read data if the Window is not minimized and focused
            ' and only poll data if the module is connected (the state is "1")
            If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean((FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000)) Then

               ' Each queued request is an "RD" for this form's USI and module position; every tab
               ' except the controller tab clears the serial-number flag.
               Select Case tabctl_FunctionalityCollection.SelectedTab.Name
                  Case tabpg_EnvironmentData.Name
                     bTheModuleSerialNumbersHaveBeenRead = False
                     If chk_EnvironmentLiveView.Checked Then

                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP123_ICM_OnBoard_ADC_ScaledAndAvrgValues", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                     End If


                  Case tabpg_InterlockConfiguration.Name
                     bTheModuleSerialNumbersHaveBeenRead = False

                     If InterlocklistControl.pbchk_LiveView_Checked Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")  ' SLOW status
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")

                     End If

                  Case tabpg_ControllerConfiguration.Name
                     If chk_ControllerLiveView.Checked Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Controller_3_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_UdCorrection_90_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_UdCorrection_0_Values", "")
                     End If

                     ' only read the serial number here once
                     If Not bTheModuleSerialNumbersHaveBeenRead Then
                        ' Queued whether or not controller live view is checked, once per visit,
                        ' because the flag is set here and only the other tabs clear it.
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                        bTheModuleSerialNumbersHaveBeenRead = True
                     End If

                  Case tabpg_WaterFlowConfiguration.Name
                     bTheModuleSerialNumbersHaveBeenRead = False

                     If (Not Me.WindowState = FormWindowState.Minimized) Then
                        If chk_WaterFlowLiveView.Checked Then
                           mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                     End If

                  Case Else
                     bTheModuleSerialNumbersHaveBeenRead = False
               End Select
            End If
         Else
            ' Counts only while the outer device conditions hold, so ticks with the device closed,
            ' flashing or parameter writing leave the counter unchanged.
            iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1

         End If


      End If


   End Sub

#End Region

End Class
End Namespace
