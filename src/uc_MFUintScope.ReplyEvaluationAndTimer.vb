' Runs the internal oscilloscope page: it sends the trigger and time base settings as an FSP116
' write, and decodes the FSP117 trigger, FSP230 header and FSP245 data replies into shared fields.
' Timer1s_Tick drives a state machine on iScopeState that moves at most one step per tick: arm the
' trigger, poll FSP117, request FSP230 and FSP245, then wait for clNmbOfValues decoded samples
' before redrawing. The decoders and the timer share state only through fields such as
' iReadBackTriggerStatus, lNmbOfDownloadedValues and lChannelData. Each tick therefore acts on
' whatever replies have been decoded by then.
Imports ZedGraph
Imports ShowMessage
Imports Power_Config_Advanced.mod_Variables.ProjectWideVariables


Namespace Power_Config_Advanced
Partial Public Class uc_MFUintScope
    Inherits System.Windows.Forms.UserControl

    'Form independent variables

    Private Const ciBitOffset As Integer = 20
    ''' <summary>
    ''' Number of samples a capture waits for. Tick state 4 finishes only once
    ''' lNmbOfDownloadedValues reaches 500, and the FSP245 decoder adds one to that counter for each
    ''' 24-character record it decodes.
    ''' </summary>
    Private Const clNmbOfValues As Long = 500

#Region "Methods"

    ''' <summary>
    ''' Builds one FSP116 hex payload from the current control values and queues it as a "WR"
    ''' command in the USB send buffer.
    ''' </summary>
    Friend Sub FSP116_WriteConfiguration()
        'Write the settings only if the user control is completely loaded and the device is open,
        'or if the commands are written into the PARA textfile
        If bParentFormCompletelyLoaded = True And bFT_DeviceOpen = True And bCurrentlyLoadingFile = False Or bGeneratingPARATextFile = True Then
            ' The payload concatenates, in this order: the trigger level text converted within -11
            ' to 11, the scaling unit, the scaling time, the trigger position slider, a literal
            ' "0", the trigger channel index, the trigger type index, then
            ' sFSP116_TriggerConfiguration. The second argument of each converter call is the
            ' width passed for that field.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP116_intScopeSettings", _
                                              mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ScopeTriggerLevel.Text), 4, 11.0#, -11.0#, 32, 5.122274161577754E-09) & _
                                              mod_Convert_LongToHexString(iUserDefinedTimeBaseScalingUnit, 2) & _
                                              mod_Convert_LongToHexString(lUserDefinedTimeBaseScalingTime, 4) & _
                                              mod_Convert_LongToHexString(tba_ScopeTriggerPositionSlider.Value, 4) & _
                                              "0" & _
                                              mod_Convert_LongToHexString(cbo_ScopeTriggerChannel.SelectedIndex, 1) & _
                                              mod_Convert_LongToHexString(cbo_ScopeTriggerType.SelectedIndex, 1) & _
                                              sFSP116_TriggerConfiguration)
        End If

    End Sub

    Friend Sub intScope_Decode_FSP117_Reply(ByVal sDataToBeDecoded As String)
        ' Takes the trigger address from the three hex characters at offset 10 (0 to 4095) and the
        ' status from the single hex character at offset 6 (0 to 15). The tick handler's state 2
        ' compares this status with ciTriggerStatus_WaitingForReadOutData.
        lReadBackTriggerAddress = Convert.ToInt64(sDataToBeDecoded.Substring(0 + 10, 3), 16)
        iReadBackTriggerStatus = Convert.ToInt32(sDataToBeDecoded.Substring(0 + 6, 1), 16)

    End Sub

    Friend Sub intScope_Decode_FSP230_Reply(ByVal sDataToBeDecoded As String)

        ' Reads the unit from two hex characters at offset 5 and the time from four hex characters
        ' at offset 7 (0 to 65535). Both fields are stored even when the combobox below is left
        ' untouched.
        lConfiguredAndReadBackTimeScalingUnit = Convert.ToInt64(sDataToBeDecoded.Substring(0 + 5, 2), 16)
        lConfiguredAndReadBackTimeBaseScalingTime = Convert.ToInt64(sDataToBeDecoded.Substring(0 + 7, 4), 16)
        'Retrieve the time scaling parameters from the MFU (offline measurement) and write the proper entry into the cbo_SampleTime combobox.

        'Check if the time settings are really different
        If (lUserDefinedTimeBaseScalingTime <> lConfiguredAndReadBackTimeBaseScalingTime) Or _
           (lConfiguredAndReadBackTimeScalingUnit <> iUserDefinedTimeBaseScalingUnit) Then
            ' Maps the read-back (unit, time) pair to a cbo_SampleTime index. For example, unit 1
            ' with time 20 selects index 9, and unit 2 with time 1 selects index 14. Unlisted
            ' times fall back to index 2. A unit above 3 changes no selection, but the graph is
            ' still cleared and redrawn.
            Select Case lConfiguredAndReadBackTimeScalingUnit
                Case 0
                    Select Case lConfiguredAndReadBackTimeBaseScalingTime
                        ' Times 0 and 1 share index 2, which is also the fallback for every unit.
                        Case 0, 1
                            cbo_SampleTime.SelectedIndex = 2
                        Case 2
                            cbo_SampleTime.SelectedIndex = 3
                        Case 4
                            cbo_SampleTime.SelectedIndex = 4
                        Case Else
                            'By default return to the SMPT_X10
                            cbo_SampleTime.SelectedIndex = 2
                    End Select

                ' Units 1 and 2 accept the same nine times (1, 2, 4, 10, 20, 40, 100, 200, 400),
                ' mapped in order to indices 5-13 and 14-22.
                Case 1
                    Select Case lConfiguredAndReadBackTimeBaseScalingTime
                        Case 1
                            cbo_SampleTime.SelectedIndex = 5
                        Case 2
                            cbo_SampleTime.SelectedIndex = 6
                        Case 4
                            cbo_SampleTime.SelectedIndex = 7
                        Case 10
                            cbo_SampleTime.SelectedIndex = 8
                        Case 20
                            cbo_SampleTime.SelectedIndex = 9
                        Case 40
                            cbo_SampleTime.SelectedIndex = 10
                        Case 100
                            cbo_SampleTime.SelectedIndex = 11
                        Case 200
                            cbo_SampleTime.SelectedIndex = 12
                        Case 400
                            cbo_SampleTime.SelectedIndex = 13
                        Case Else
                            'By default take the SMPT_1M
                            cbo_SampleTime.SelectedIndex = 2
                    End Select

                Case 2
                    Select Case lConfiguredAndReadBackTimeBaseScalingTime
                        Case 1
                            cbo_SampleTime.SelectedIndex = 14
                        Case 2
                            cbo_SampleTime.SelectedIndex = 15
                        Case 4
                            cbo_SampleTime.SelectedIndex = 16
                        Case 10
                            cbo_SampleTime.SelectedIndex = 17
                        Case 20
                            cbo_SampleTime.SelectedIndex = 18
                        Case 40
                            cbo_SampleTime.SelectedIndex = 19
                        Case 100
                            cbo_SampleTime.SelectedIndex = 20
                        Case 200
                            cbo_SampleTime.SelectedIndex = 21
                        Case 400
                            cbo_SampleTime.SelectedIndex = 22
                        Case Else
                            'By default take the SMPT_1S
                            cbo_SampleTime.SelectedIndex = 2
                    End Select

                ' Unit 3 accepts only times 1, 2 and 4, mapped to indices 23-25.
                Case 3
                    Select Case lConfiguredAndReadBackTimeBaseScalingTime
                        Case 1
                            cbo_SampleTime.SelectedIndex = 23
                        Case 2
                            cbo_SampleTime.SelectedIndex = 24
                        Case 4
                            cbo_SampleTime.SelectedIndex = 25
                        Case Else
                            'By default take the SMPT_1S
                            cbo_SampleTime.SelectedIndex = 2
                    End Select
            End Select


            'Clear all pervious plotted curves
            zgc_ScopeWindow.GraphPane.CurveList.Clear()
            'Remove all ponts and lines from the graph curves
            zgc_ScopeWindow.GraphPane.GraphObjList.Clear()

            'Draw a new graph and assign the results to the correct axes.
            ZGC_DrawGraphic(zgc_ScopeWindow)

        End If

    End Sub

    Friend Sub intScope_Decode_FSP245_Reply(ByVal sDataToBeDecoded As String)
        Dim iChannelNr As Long
        Dim sRecalculatedDataToBeDecoded As String
        iChannelNr = 0
        ' Drops the first 5 and the last 3 characters of the reply; Length - 8 is the length left
        ' after both cuts. Only the record data remains.
        sDataToBeDecoded = sDataToBeDecoded.Substring(0 + 5, sDataToBeDecoded.Length - 8)

        ' Each pass consumes one 24-character record of eight 3-hex-digit groups. A remainder
        ' shorter than 12 characters ends the loop.
        Do Until sDataToBeDecoded.Length < 12

            'Recalculate the Actual values
            sRecalculatedDataToBeDecoded = sDataToBeDecoded.Substring(0, 3 * 8)
            ' Appending "00000" shifts each 12-bit group left by 20 bits, the same amount as
            ' ciBitOffset. For example, "001" becomes &H00100000 = 1048576. Groups from "800"
            ' upward exceed Int32.MaxValue as 8 hex digits, so Convert.ToInt32 returns them as
            ' negative two's-complement values ("800" gives -2147483648).
            lChannelData(7, iChannelNr) = Convert.ToInt32(sRecalculatedDataToBeDecoded.Substring(0 * 3, 3) & "00000", 16)
            ' Groups are stored in reverse order: the first group of a record goes to row 7 and
            ' the last to row 0.
            lChannelData(6, iChannelNr) = Convert.ToInt32(sRecalculatedDataToBeDecoded.Substring(1 * 3, 3) & "00000", 16)
            lChannelData(5, iChannelNr) = Convert.ToInt32(sRecalculatedDataToBeDecoded.Substring(2 * 3, 3) & "00000", 16)
            lChannelData(4, iChannelNr) = Convert.ToInt32(sRecalculatedDataToBeDecoded.Substring(3 * 3, 3) & "00000", 16)
            lChannelData(3, iChannelNr) = Convert.ToInt32(sRecalculatedDataToBeDecoded.Substring(4 * 3, 3) & "00000", 16)
            lChannelData(2, iChannelNr) = Convert.ToInt32(sRecalculatedDataToBeDecoded.Substring(5 * 3, 3) & "00000", 16)
            lChannelData(1, iChannelNr) = Convert.ToInt32(sRecalculatedDataToBeDecoded.Substring(6 * 3, 3) & "00000", 16)
            lChannelData(0, iChannelNr) = Convert.ToInt32(sRecalculatedDataToBeDecoded.Substring(7 * 3, 3) & "00000", 16)

            ' Removes the record just decoded, so the next pass reads the following 24 characters.
            sDataToBeDecoded = sDataToBeDecoded.Substring(0 + 3 * 8, sDataToBeDecoded.Length - (3 * 8))
            'Increment the channel and the local counter
            iChannelNr = iChannelNr + 1
            ' The column index restarts at 0 on every call, but this counter is not reset here. It
            ' accumulates across replies until tick state 3 or state 4 clears it.
            lNmbOfDownloadedValues = lNmbOfDownloadedValues + 1
        Loop

    End Sub

    Private Sub Timer1s_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1s.Tick
        Dim tbTabControl As TabControl
        Dim tpTabPage As TabPage

        ' Builds the graph and its traces once, on the first tick.
        If bGraphGenerated = False Then
            bGraphGenerated = True
            ZGC_Generate()
            ZGC_FillMeasurementTraces()
        End If

        'First check if the form is not beeing closed.
        Try
            ' If the control is not hosted directly in a TabPage inside a TabControl, the cast or
            ' the Parent access throws, and the Catch below handles it.
            tpTabPage = CType(Me.Parent, System.Windows.Forms.TabPage)
            ' The state machine and the enabling of controls run only when all four hold: this
            ' page is the selected tab, the parent form is not minimized, it is the active window,
            ' and the module's attributes carry bMIA_ConnectedAndDefinedModuleDoMatch. Otherwise
            ' the redraw flag is set for later.
            tbTabControl = CType(tpTabPage.Parent, System.Windows.Forms.TabControl)

            'Check if this tabpage is selected
            If sParentName = tbTabControl.SelectedTab.Name And _
                Me.ParentForm.WindowState <> System.Windows.Forms.FormWindowState.Minimized And _
                GetActiveWindow() = Me.ParentForm.Handle And _
                Convert.ToBoolean(FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then

                'Used for updating the tracebar. Needed if e.g. one goes only to 
                'the configuration into an other IB tab and back to the scope tab.
                If bReturnFromOtherTabPageToThisOne = True Then
                    'Redraw the tracebar
                    ZGC_Generate()
                    ZGC_FillMeasurementTraces()
                    ' Cleared after the redraw, so the graph is rebuilt only once per return to
                    ' this page.
                    bReturnFromOtherTabPageToThisOne = False
                End If

                'If no USB connection is open and no file is being loaded, disable the controls.
                If (bFT_DeviceOpen = False And bCurrentlyLoadingFile = False) Then
                    '****** Protected area against unwanted event triggering
                    chk_StartStopInternalScope.Enabled = False
                    cbo_ScopeTriggerChannel.Enabled = False
                    cbo_ScopeTriggerType.Enabled = False
                    tba_ScopeTriggerPositionSlider.Enabled = False
                    tbo_ScopeTriggerLevel.Enabled = False

                    chk_ScopeAnalogChannel_1_Active.Enabled = False
                    chk_ScopeAnalogChannel_2_Active.Enabled = False
                    chk_ScopeAnalogChannel_3_Active.Enabled = False
                    chk_ScopeAnalogChannel_4_Active.Enabled = False
                    chk_ScopeAnalogChannel_5_Active.Enabled = False
                    chk_ScopeAnalogChannel_6_Active.Enabled = False
                    chk_ScopeAnalogChannel_7_Active.Enabled = False

                    cbo_ScopeAnalogChannel_5_Mux.Enabled = False
                    cbo_ScopeAnalogChannel_6_Mux.Enabled = False
                    cbo_ScopeAnalogChannel_7_Mux.Enabled = False

                    ' Channel 8's controls are left as they are while any digital channel is
                    ' active.
                    If bAtLeastOneDigitalChannelIsActive = False Then
                        cbo_ScopeAnalogChannel_8_Mux.Enabled = False
                        chk_ScopeAnalogChannel_8_Active.Enabled = False
                    End If

                Else
                    ' While a file is loading, neither branch runs. The controls keep their
                    ' previous state and iScopeState does not advance.
                    If bFT_DeviceOpen = True And bCurrentlyLoadingFile = False Then
                        '****** Enable selected controls
                        chk_StartStopInternalScope.Enabled = True
                        cbo_ScopeTriggerChannel.Enabled = True
                        cbo_ScopeTriggerType.Enabled = True
                        tba_ScopeTriggerPositionSlider.Enabled = True
                        tbo_ScopeTriggerLevel.Enabled = True

                        chk_ScopeAnalogChannel_1_Active.Enabled = True
                        chk_ScopeAnalogChannel_2_Active.Enabled = True
                        chk_ScopeAnalogChannel_3_Active.Enabled = True
                        chk_ScopeAnalogChannel_4_Active.Enabled = True
                        chk_ScopeAnalogChannel_5_Active.Enabled = True
                        chk_ScopeAnalogChannel_6_Active.Enabled = True
                        chk_ScopeAnalogChannel_7_Active.Enabled = True

                        cbo_ScopeAnalogChannel_5_Mux.Enabled = True
                        cbo_ScopeAnalogChannel_6_Mux.Enabled = True
                        cbo_ScopeAnalogChannel_7_Mux.Enabled = True

                        If bAtLeastOneDigitalChannelIsActive = False Then
                            cbo_ScopeAnalogChannel_8_Mux.Enabled = True
                            chk_ScopeAnalogChannel_8_Active.Enabled = True
                        End If

                        ' Unchecking the box resets iScopeState to 0, so each new start begins a
                        ' fresh capture from state 0.
                        If chk_StartStopInternalScope.Checked = True Then
                            'Save the progress bar state is necessary the progress bar state may is dymamically changed (e.g. overwritten)

                            If (iProgressBarValue > 0) Then
                                ' The bar shows the value stored on the previous tick, because the
                                ' state below updates iProgressBarValue only after this line. For
                                ' example, a tick in state 0 sets 20, and 20 appears on the next
                                ' tick.
                                MyOwnProgressBar.Value = iProgressBarValue
                            Else
                                MyOwnProgressBar.Value = 0
                            End If

                            ' Each tick runs exactly one state. States 2 and 4 repeat on later
                            ' ticks until their condition is met.
                            Select Case iScopeState
                                Case 0
                                    MyOwnProgressBar.Text = "Scope started"
                                    iProgressBarValue = 20
                                    iScopeState = 1
                                Case 1
                                    EnableDisableTrigger(True)
                                    MyOwnProgressBar.Text = "Waiting for trigger"
                                    iProgressBarValue = 40
                                    ' Clears the status so that a value left from an earlier
                                    ' capture cannot move state 2 on before a new FSP117 reply has
                                    ' been decoded.
                                    iReadBackTriggerStatus = 0
                                    iScopeState = 2
                                Case 2
                                    ' Queues a new FSP117 read on every tick in this state. The
                                    ' comparison below sees the status from whatever reply the
                                    ' decoder has processed so far.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP117_intScopeTriggerReadOut", "")
                                    If iReadBackTriggerStatus = ciTriggerStatus_WaitingForReadOutData Then
                                        MyOwnProgressBar.Text = "Scope was triggered"
                                        iProgressBarValue = 60
                                        iScopeState = 3
                                    End If
                                Case 3
                                    MyOwnProgressBar.Text = "Starting download"
                                    iProgressBarValue = 80
                                    'Reset the download counter
                                    lNmbOfDownloadedValues = 0
                                    ' The FSP230 header is requested before the data stream; its
                                    ' decoder may change cbo_SampleTime and redraw the graph.
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP230_SW_intScopeHeaderReadOut", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP245_SW_intScopeDataStreamReadOut", "")
                                    iScopeState = 4
                                Case 4
                                    ' Once 500 or more records have been counted, the trigger is
                                    ' disabled and the traces are refilled from the downloaded
                                    ' data.
                                    If lNmbOfDownloadedValues >= clNmbOfValues Then
                                        EnableDisableTrigger(False)
                                        MyOwnProgressBar.Text = "Download done"
                                        iProgressBarValue = 100
                                        'When the scope is finished reloading the data and display it
                                        ZGC_FillMeasurementTraces()
                                        ' Resets the counter and returns to state 0, so the next
                                        ' tick starts a new capture while the box stays checked.
                                        lNmbOfDownloadedValues = 0
                                        iScopeState = 0
                                    End If
                            End Select

                        Else
                            ' Besides setting the text, zeroes both the stored progress value and
                            ' the bar itself.
                            MyOwnProgressBar.Text = "Oscilloscope capturing disabled"
                            iProgressBarValue = 0
                            MyOwnProgressBar.Value = 0
                            iScopeState = 0
                        End If
                    End If
                End If

            Else
                'Set flag for redrawing the graph if changed back to this tabpage
                bReturnFromOtherTabPageToThisOne = True
            End If

        Catch ex As Exception
            ' The timer is stopped while the message is shown so that no further ticks run in the
            ' meantime, then restarted. A persistent error therefore shows again on a later tick.
            Timer1s.Enabled = False
            ShowMsg(ex, "uc_MFUintScope - Timer.Tick", ShowMsgImage.Warning)
            Timer1s.Enabled = True

        End Try


    End Sub


#End Region


End Class
End Namespace
