' A one-second timer drives the live view of a four-channel internal scope. The first tick builds
' the graph and its traces. Later ticks act only while this control's tab is shown and its form is
' active. They then enable or disable the scope controls based on whether the device is open.
' While capturing is checked, they advance a five-state capture cycle: arm the trigger, poll its
' status, request the header and data stream, and wait for the download count before redrawing.
' iScopeState, iProgressBarValue and the two readback values carry the cycle from one tick to the
' next.
Imports Power_Config_Advanced.mod_Variables
Imports ACU_Controls
Imports System.Math
Imports Power_Config_Advanced.mod_File_IO
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.Busmode


Imports ShowMessage.ShowMessage


Namespace Power_Config_Advanced
Partial Public Class uc_MFUintScope_4ch
    Inherits System.Windows.Forms.UserControl

#Region "Attributes"

    'Scope relevant variables

#End Region '######################################################################################################################################

    Private Sub Timer1s_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1s.Tick
        ' The flag is set before drawing, so this initial build happens once per control instance.
        If Not bGraphGenerated Then
            bGraphGenerated = True
            GenerateGraph()
            ZGC_FillMeasurementTraces()
        End If

        Try
            ' This expects the control to sit on a TabPage inside a TabControl; any failed
            ' conversion or missing parent ends in the Catch below.
            Dim TabPg As TabPage = Me.Parent
            Dim tbc_TabControl As TabControl = TabPg.Parent


            ' VB's And does not short-circuit, so all four conditions are evaluated on every tick,
            ' including the module attribute bit test.
            If sParentName = tbc_TabControl.SelectedTab.Name And Not ParentForm.WindowState = FormWindowState.Minimized And GetActiveWindow() = ParentForm.Handle And CBool(FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then

                ' The graph is rebuilt once after the user comes back from another tab or window,
                ' as flagged in the Else branch below.
                If bReturnFromOtherTabPageToThisOne Then
                    GenerateGraph()
                    ZGC_FillMeasurementTraces()
                    bReturnFromOtherTabPageToThisOne = False
                End If

                'Scope enable/disable
                If Not ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile Then
                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    chk_StartStopInternalScope.Enabled = False
                    cbo_ScopeTriggerChannel.Enabled = False
                    cbo_ScopeTriggerType.Enabled = False
                    tba_ScopeTriggerPositionSlider.Enabled = False
                    tbo_ScopeTriggerLevel.Enabled = False
                    chk_ScopeAnalogChannel_1_Active.Enabled = False
                    chk_ScopeAnalogChannel_2_Active.Enabled = False
                    chk_ScopeAnalogChannel_3_Active.Enabled = False
                    chk_ScopeAnalogChannel_4_Active.Enabled = False
                    If Not bAtLeastOneDigitalChannelIsActive Then chk_ScopeAnalogChannel_4_Active.Enabled = False
                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                Else
                    ' While a file is loading, neither branch runs, so the controls keep whatever
                    ' Enabled state they last had.
                    If ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile Then
                        chk_StartStopInternalScope.Enabled = True
                        cbo_ScopeTriggerChannel.Enabled = True
                        cbo_ScopeTriggerType.Enabled = True
                        tba_ScopeTriggerPositionSlider.Enabled = True
                        tbo_ScopeTriggerLevel.Enabled = True
                        chk_ScopeAnalogChannel_1_Active.Enabled = True
                        chk_ScopeAnalogChannel_2_Active.Enabled = True
                        chk_ScopeAnalogChannel_3_Active.Enabled = True
                        chk_ScopeAnalogChannel_4_Active.Enabled = True
                        If Not bAtLeastOneDigitalChannelIsActive Then chk_ScopeAnalogChannel_4_Active.Enabled = True

                        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        If chk_StartStopInternalScope.Checked Then
                            ' The bar shows the value stored on the previous tick, so it lags the
                            ' text by one tick. For example, the tick in state 0 still shows 0
                            ' with "Scope started", and the next tick shows 20.
                            If iProgressBarValue > 0 Then
                                MyOwnProgressBar.Value = iProgressBarValue
                            Else
                                MyOwnProgressBar.Value = 0
                            End If
                            ' Each tick runs at most one state, so a full capture takes at least
                            ' five ticks, plus however long states 2 and 4 wait.
                            Select Case iScopeState
                                Case 0
                                    MyOwnProgressBar.Text = "Scope started"
                                    iProgressBarValue = 20

                                    iScopeState = 1

                                Case 1
                                    EnableDisableTrigger(True)
                                    MyOwnProgressBar.Text = "Waiting for trigger"
                                    iProgressBarValue = 40
                                    ' The status is cleared when the trigger is armed, so a result
                                    ' left over from an earlier capture cannot satisfy state 2.
                                    iReadBackTriggerStatus = 0

                                    iScopeState = 2

                                Case 2
                                    ' A trigger readout request is queued on every tick spent
                                    ' here. The state advances only when iReadBackTriggerStatus
                                    ' equals ciTriggerStatus_WaitingForReadOutData, a value this
                                    ' method never assigns.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP117_intScopeTriggerReadOut", "")
                                    If iReadBackTriggerStatus = ciTriggerStatus_WaitingForReadOutData Then
                                        MyOwnProgressBar.Text = "Scope was triggered"
                                        iProgressBarValue = 60
                                        iScopeState = 3
                                    End If

                                Case 3
                                    MyOwnProgressBar.Text = "Starting download"
                                    iProgressBarValue = 80
                                    ' The counter is reset before the header and data stream reads
                                    ' are queued, so state 4 counts only values from this
                                    ' download.
                                    lNmbOfDownloadedValues = 0
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP230_SW_intScopeHeaderReadOut", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP245_SW_intScopeDataStreamReadOut", "")

                                    iScopeState = 4

                                Case 4
                                    ' The cycle stays in this state on every tick until the count
                                    ' reaches clNmbOfValues. It then disarms the trigger, redraws
                                    ' the traces and returns to state 0 to capture again.
                                    If lNmbOfDownloadedValues >= clNmbOfValues Then
                                        EnableDisableTrigger(False)
                                        MyOwnProgressBar.Text = "Download done"
                                        iProgressBarValue = 100
                                        ZGC_FillMeasurementTraces()
                                        lNmbOfDownloadedValues = 0
                                        iScopeState = 0
                                        Exit Select
                                    End If

                            End Select
                            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        Else
                            ' Unchecking resets the cycle to state 0, so the next start begins at
                            ' "Scope started".
                            MyOwnProgressBar.Text = "Oscilloscope capturing disabled"
                            iProgressBarValue = 0
                            MyOwnProgressBar.Value = 0
                            iScopeState = 0
                        End If
                    End If
                End If

            Else
                ' This flag is set whenever the tab is hidden, the window is minimized or
                ' inactive, or the module does not match, so the graph is redrawn on return.
                bReturnFromOtherTabPageToThisOne = True
            End If

        Catch ex As Exception
            ' The timer is disabled around the message so no further tick fires until ShowMsg
            ' returns.
            Timer1s.Enabled = False
            ShowMsg(ex, "uc_MFUintScope_4ch - Timer.Tick", ShowMessage.ShowMsgImage.Error_)
            Timer1s.Enabled = True
        End Try


    End Sub

    ''' <summary>
    ''' Delegate type for handlers that take the sender and an ACU_Controls.USICommunication
    ''' argument.
    ''' </summary>
    Friend Delegate Sub evt_WriteIntoUSBSendBufferEventHandler(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)

End Class
End Namespace
