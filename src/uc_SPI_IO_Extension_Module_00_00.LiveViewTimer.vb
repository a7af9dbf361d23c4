' Drives the live view from a timer tick. It first counts down a gap in ticks before sending the
' pending FSP097 output command. It then polls only when the control sits on the selected tab of
' the active, non-minimized parent window and the module's attribute bit 65536 is set. Polling
' raises events that queue six register reads per tick, or resets the labels when live view is
' unchecked.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Public Class uc_SPI_IO_Extension_Module_00_00
  Inherits System.Windows.Forms.UserControl
  Implements IMyTabPageWasSelected

  Friend Delegate Sub evt_uc_SPI_IO_Extension_UpdateInterlockSettingsEventHandler(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
  Friend Delegate Sub evt_uc_SendsResultOfModuleID_VersionComparisonEventHandler(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
  Friend Delegate Sub evt_uc_WriteWaterMeassurementSettingsEventHandler(ByVal sender As Object, ByVal e As EventArgs)
  Friend Delegate Sub evt_uc_WritesIntoUSBSendBufferEventHandler(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)

  Private Sub TimerXXXms_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerXXXms.Tick

    ' The gap counter counts ticks. With a value of 2, the first tick lowers it to 1 and the
    ' second tick sends the command and lowers it to 0.
    If iNmbOf100msForGapBetweenTwoCommandsForLoadSwitch > 0 Then
      If iNmbOf100msForGapBetweenTwoCommandsForLoadSwitch = 1 Then
        ' An interval of zero is not written back, so the timer keeps its current interval in that
        ' case.
        If iTimerInterval <> 0 Then
          TimerXXXms.Interval = iTimerInterval
        End If
        SendCommandToFSP097()
        iTimerIntervalsToSkip = 0
      End If
      iNmbOf100msForGapBetweenTwoCommandsForLoadSwitch -= 1
      ' The skip counter only decreases while a gap is pending, and polling below stays blocked
      ' until it reaches zero.
      If iTimerIntervalsToSkip <> 0 Then iTimerIntervalsToSkip -= 1
    End If


    If Me.Parent IsNot Nothing And Me.ParentForm IsNot Nothing And iTimerIntervalsToSkip = 0 Then
      ' This assumes the parent is a TabPage inside a TabControl; any other parent makes CType
      ' throw.
      Dim MyTabPage As TabPage = CType(Me.Parent, TabPage)
      Dim MyTabControl As TabControl = CType(MyTabPage.Parent, TabControl)

      If (Me.ParentForm.WindowState <> FormWindowState.Minimized) And _
         (GetActiveWindow() = Me.ParentForm.Handle) And _
         (sParentName = MyTabControl.SelectedTab.Name) And _
         CBool(FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And 65536) Then

        ' The warning is sent on every qualifying tick without an open device, but the reads below
        ' are still queued.
        If (ProjectWideVariables.bFT_DeviceOpen = False) Then
          RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 1, "WARNING: There is no connection to an MFU.", Nothing)))
        End If
        If chk_LiveView.Checked Then
          RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP106_ExtSPI_Status", ""), Nothing))
          RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP096_ExtSPI_ID", ""), Nothing))
          RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP086_SPI_Ext_Cfg", ""), Nothing))
          RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP097_ExtSPI_IO_Outputs", ""), Nothing))
          RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP098_ExtSPI_IO_Inputs", ""), Nothing))
          RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP100_WaterFlowValues", ""), Nothing))

        Else
          ' With live view off, no reads are queued and the labels are reset on each tick.
          InitLabels()
        End If
      End If
    End If

  End Sub

End Class
End Namespace
