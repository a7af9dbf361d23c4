' Draws the four-channel scope traces and a trigger marker on a ZedGraph pane, queues write
' commands that carry the scope and TFT settings into the USB send buffer, and decodes the scope
' replies. Replies come in through EvaluateResponseOfReadFSPxx_Event, which filters them by USI
' and module number and passes each one to one of three decoders. The FSP230 decoder re-selects
' the sample time to match what the device reports, then clears the pane and redraws it, because
' DrawGraph only adds curves. EnableDisableTrigger sets sFSP116_TriggerConfiguration, which
' fFSP116_WriteConfiguration appends to its payload, so the trigger state should be set before the
' configuration is written.
Imports System.Text.RegularExpressions
Imports ZedGraph
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Public Class uc_MFUintScope_4ch
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Appends one curve per active channel to the pane, then sets fixed axis scales from the
    ''' selected sample time and adds a red vertical trigger line. Existing curves are not removed
    ''' here, so a caller that redraws must clear CurveList and GraphObjList first, as
    ''' Decode_FSP230_Reply does. Nothing is changed until both loaded flags are set.
    ''' </summary>
    Private Sub DrawGraph(ByVal zgc_ScopeWindow As ZedGraphControl)

        Dim zgp As GraphPane = zgc_ScopeWindow.GraphPane

        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then

            If chk_ScopeAnalogChannel_1_Active.Checked Then
                ' AddCurve appends to the pane's CurveList, and the first argument becomes the
                ' legend entry, so the legend shows the channel number and the signal chosen for
                ' it.
                Dim myCurve1 As LineItem = zgp.AddCurve("CH1:" + lbl_CH1_Selected.Text, ppl_AnalogCh1, Color.Blue, SymbolType.None)
                myCurve1.Line.Width = 2
            End If

            If chk_ScopeAnalogChannel_2_Active.Checked Then
                Dim myCurve1 As LineItem = zgp.AddCurve("CH2:" + lbl_CH2_Selected.Text, ppl_AnalogCh2, Color.Red, SymbolType.None)
                myCurve1.Line.Width = 2
            End If


            If chk_ScopeAnalogChannel_3_Active.Checked Then
                If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
                    Dim myParentForm As Form = Me.ParentForm
                    ' The multiplier is read by name from a combo box on the parent form's
                    ' configuration tab, and it appears only in the legend text.
                    Dim iDifferenceMultiplier As Integer = mod_Functions_FindDifferenceMultiplierControlComboBoxAndReturnItsSelectedValue(myParentForm, "TabControllerConfiguration", "DifferenceMultiplierControl1")
                    Dim myCurve1 As LineItem = zgp.AddCurve("CH3:" + lbl_CH3_Selected.Text + " " + iDifferenceMultiplier.ToString, ppl_AnalogCh3, Color.Green, SymbolType.None)
                    myCurve1.Line.Width = 2

                    ' For the two controller difference signals, an upper and a lower band curve
                    ' are added with a half-transparent white fill (alpha 150), together with an
                    ' average curve.
                    If lbl_CH3_Selected.Text = "Controller_1_Difference" Or lbl_CH3_Selected.Text = "Controller_2_Difference" Then
                        Dim myCurve2 = zgp.AddCurve("Delta I MAX", ppl_DeltaIpos, Color.SteelBlue, SymbolType.None)
                        myCurve2.Line.Width = 2
                        myCurve2.Line.Fill = New Fill(Color.FromArgb(150, 255, 255, 255))
                        Dim myCurve3 = zgp.AddCurve("Delta I NEG", ppl_DeltaIneg, Color.SteelBlue, SymbolType.None)
                        myCurve3.Line.Width = 2
                        myCurve3.Line.Fill = New Fill(Color.FromArgb(150, 255, 255, 255))
                        ' The legend shows the averaging count taken from the slider. This curve
                        ' keeps ZedGraph's default line width.
                        Dim myCurve4 = zgp.AddCurve("Average " & tba_Delta_I_AverrageValueSlider.Value & " times over Delta I " + iDifferenceMultiplier.ToString, ppl_Average, Color.Red, SymbolType.None)
                    End If
                End If
            End If

            If chk_ScopeAnalogChannel_4_Active.Checked Then
                ' When channel 4 carries status bits, its analog trace is replaced by four digital
                ' traces, each named after the text of its mux combo box.
                If lbl_CH4_Selected.Text = "Controller_Status_Bits" Then
                    Dim myCurve5 = zgp.AddCurve("CH4D1: " + cbo_ScopeDigitalChannel_1_Mux.Text, ppl_DigitalCh1, Color.DodgerBlue, SymbolType.None)
                    myCurve5.Line.Width = 2
                    Dim myCurve6 = zgp.AddCurve("CH4D2: " + cbo_ScopeDigitalChannel_2_Mux.Text, ppl_DigitalCh2, Color.Red, SymbolType.None)
                    myCurve6.Line.Width = 2
                    Dim myCurve7 = zgp.AddCurve("CH4D3: " + cbo_ScopeDigitalChannel_3_Mux.Text, ppl_DigitalCh3, Color.Lime, SymbolType.None)
                    myCurve7.Line.Width = 2
                    Dim myCurve8 = zgp.AddCurve("CH4D4: " + cbo_ScopeDigitalChannel_4_Mux.Text, ppl_DigitalCh4, Color.Cyan, SymbolType.None)
                    myCurve8.Line.Width = 2

                Else
                    Dim myCurve4 As LineItem = zgp.AddCurve("CH4:" + lbl_CH4_Selected.Text, ppl_AnalogCh4, Color.Indigo, SymbolType.None)
                    myCurve4.Line.Width = 2
                End If
            End If


            zgp.Title.IsVisible = False          ' Do not show graph titel

            zgp.YAxis.Title.IsVisible = False
            zgp.YAxis.Title.FontSpec.Size = 8
            zgp.YAxis.Title.FontSpec.IsBold = False
            zgp.YAxis.MajorGrid.IsZeroLine = True
            zgp.YAxis.MajorGrid.IsVisible = True
            zgp.YAxis.MajorGrid.DashOff = 0
            zgp.YAxis.MajorGrid.Color = Color.Gray
            ' The Y range is fixed at ±11 with a major step of 2, so eleven grid lines span the
            ' pane, and tick labels are formatted with a volt suffix.
            zgp.YAxis.Scale.Max = 11
            zgp.YAxis.Scale.Min = -11
            zgp.YAxis.Scale.FontSpec.Size = 8
            zgp.YAxis.Scale.Format = "0.00V"
            zgp.YAxis.Scale.MajorStepAuto = False
            zgp.YAxis.Scale.MajorStep = 2
            zgp.YAxis.Scale.MinorStepAuto = False
            zgp.YAxis.Scale.MinorStep = 0
            zgp.YAxis.MajorGrid.IsVisible = True
            ' These assignments come after the earlier DashOff of 0 and override it, so the Y grid
            ' ends up with a dash of 1 and a gap of 1.
            zgp.YAxis.MajorGrid.DashOn = 1
            zgp.YAxis.MajorGrid.DashOff = 1


            zgp.XAxis.Title.IsVisible = False
            zgp.XAxis.Title.FontSpec.Size = 8
            zgp.XAxis.Title.FontSpec.IsBold = True
            zgp.XAxis.MajorGrid.IsVisible = True
            zgp.XAxis.MajorGrid.DashOff = 0
            zgp.XAxis.MajorGrid.Color = Color.Gray
            zgp.XAxis.Scale.Min = 0

            Dim sTimeBaseScalingUnit As String = cbo_SampleTime.SelectedItem
            ' Every non-digit is stripped from the selected item, so "20ms" gives 20. An item with
            ' no digits leaves an empty string, which Convert.ToInt32 rejects with a
            ' FormatException.
            Dim iTimeBaseScalingTime As Integer = Convert.ToInt32(Regex.Replace(sTimeBaseScalingUnit, "[^0-9]+", ""))
            Dim iXAxisMaxValueMultiplier As Integer = iTimeBaseScalingTime * 10
            Dim sXAxisScalingUnit As String = ""


            zgp.XAxis.Scale.Max = iXAxisMaxValueMultiplier
            Dim dZGPXAxisMax As Double
            dZGPXAxisMax = zgp.XAxis.Scale.Max
            ' "us" and "ms" are tested before "s" because both contain the letter s. Otherwise
            ' every unit would be formatted as seconds.
            If sTimeBaseScalingUnit.Contains("us") Then
                zgp.XAxis.Scale.Format = "0.0us"
                sXAxisScalingUnit = "us"
            ElseIf sTimeBaseScalingUnit.Contains("ms") Then
                zgp.XAxis.Scale.Format = "0.0ms"
                sXAxisScalingUnit = "ms"
            ElseIf sTimeBaseScalingUnit.Contains("s") Then
                zgp.XAxis.Scale.Format = "0.0s"
                sXAxisScalingUnit = "s"
            End If


            zgp.XAxis.Scale.MajorStepAuto = False
            zgp.XAxis.Scale.MajorStep = zgp.XAxis.Scale.Max / 10
            zgp.XAxis.Scale.MinorStepAuto = False
            zgp.XAxis.Scale.MinorStep = 0
            zgp.XAxis.MajorGrid.IsVisible = True
            zgp.XAxis.MajorGrid.DashOn = 1
            zgp.XAxis.MajorGrid.DashOff = 1

            zgp.Legend.Position = LegendPos.BottomFlushLeft
            zgp.Legend.FontSpec.Size = 8
            zgp.Legend.FontSpec.IsBold = True
            zgp.Legend.Fill.IsVisible = False                   ' Do not show the legend background
            zgp.Legend.Border.IsVisible = False

            zgp.Chart.Fill = New Fill(Color.LightGray)          ' Set the background color of my graph to light gray to create a chart border

            Dim dTriggerPosition As Double = 0                                     ' Position of the trace on the screen
            ' The pane width is spread over 500 samples. A maximum of 200 gives a step of 0.4 per
            ' sample.
            Dim dTraceStep As Double = iXAxisMaxValueMultiplier / 500               ' 500 data points are read from the scope

            ' Only microsecond bases under 50 (that is, a selected time below 5) multiply the
            ' position by an extra 10. For "2us" the maximum is 20 and the step is 0.04, so a
            ' slider value of 100 gives 100 × 0.04 × 10 = 40. For "20ms", the same slider value
            ' gives 100 × 0.4 = 40.
            If sTimeBaseScalingUnit.Contains("us") And iXAxisMaxValueMultiplier < 50 Then
                dTriggerPosition = tba_ScopeTriggerPositionSlider.Value * dTraceStep * 10
            Else
                dTriggerPosition = tba_ScopeTriggerPositionSlider.Value * dTraceStep
            End If


            Dim plTriggerLine As PointPairList = New PointPairList()
            Dim myCurve As LineItem = New LineItem("Trigger")
            ' The trigger line is drawn as two points at the same X, running from the top to the
            ' bottom of the fixed Y range.
            plTriggerLine.Add(dTriggerPosition, zgp.YAxis.Scale.Max)
            plTriggerLine.Add(dTriggerPosition, zgp.YAxis.Scale.Min)

            myCurve = zgp.AddCurve(" ", plTriggerLine, Color.Red, SymbolType.None)
            ' The trigger curve's label is hidden so that it gets no legend entry.
            myCurve.Label.IsVisible = False
            ' The label shows the position negated and with its unit. A position of 40 in ms shows
            ' "-40ms".
            lbl_TriggerPosition.Text = -dTriggerPosition & sXAxisScalingUnit
            ' dZGPXAxisMax was captured right after the maximum was set. A trigger position beyond
            ' the right edge of the pane is flagged with the changed color, and any other position
            ' restores the slider's fixed ARGB color.
            If dTriggerPosition > dZGPXAxisMax Then
                tba_ScopeTriggerPositionSlider.BackColor = ProjectWideConstants.cColorBackChanged
            Else
                tba_ScopeTriggerPositionSlider.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
            End If

            zgc_ScopeWindow.IsShowHScrollBar = False
            zgc_ScopeWindow.IsShowVScrollBar = False
            zgc_ScopeWindow.IsAutoScrollRange = True
            zgc_ScopeWindow.IsEnableHPan = True
            zgc_ScopeWindow.IsEnableHZoom = True
            zgc_ScopeWindow.IsEnableVPan = True
            zgc_ScopeWindow.IsEnableVZoom = True


            ' AxisChange recalculates the axis layout for the new scales and curves. Invalidate
            ' then schedules the repaint.
            zgc_ScopeWindow.AxisChange()
            zgc_ScopeWindow.Invalidate()                   ' Update --> draw with new values
        End If
    End Sub

    ''' <summary>
    ''' Sets or clears bit 1 of "FSP116_intScopeSettings" through the helper, and records the
    ''' matching trigger state in sFSP116_TriggerConfiguration for the next
    ''' fFSP116_WriteConfiguration. Nothing happens unless both controls are loaded, the device is
    ''' open and no file is loading. Return Nothing converts to False for a Boolean, so the result
    ''' is False in every case.
    ''' </summary>
    Private Function EnableDisableTrigger(ByVal bEnableTrigger As Boolean) As Boolean

        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            If ProjectWideVariables.bFT_DeviceOpen Then
                If Not ProjectWideVariables.bCurrentlyLoadingFile Then
                    If bEnableTrigger Then
                        mod_General_FSP_BitManipulation(0, 0, "FSP116_intScopeSettings", 1, True)                      'Set the trigger bit
                        sFSP116_TriggerConfiguration = ciTriggerStatusConfiguration_WaitingForTriggerEvent
                    Else
                        mod_General_FSP_BitManipulation(0, 0, "FSP116_intScopeSettings", 1, False)                      'Remove the trigger bit
                        sFSP116_TriggerConfiguration = ciTriggerStatusConfiguration_TriggerIdle
                    End If
                End If
            End If
        End If

        Return Nothing

    End Function


    Private Sub InitializeAllControlsToDefaults()

        ' The trigger combo boxes go back to their first item and their backgrounds are marked as
        ' unchanged.
        cbo_ScopeTriggerChannel.SelectedIndex = 0
        cbo_ScopeTriggerChannel.BackColor = ProjectWideConstants.cColorBackUnchanged

        cbo_ScopeTriggerType.SelectedIndex = 0
        cbo_ScopeTriggerType.BackColor = ProjectWideConstants.cColorBackUnchanged

        ' Setting the index does not raise SelectedIndexChanged when the index is already 6, so
        ' the handler is called directly to run its update either way. The handler must therefore
        ' accept Nothing for the sender and the event args.
        cbo_SampleTime.SelectedIndex = 6
        cbo_SampleTime.BackColor = ProjectWideConstants.cColorBackUnchanged
        cbo_SampleTime_SelectedIndexChanged(Nothing, Nothing)


        cbo_ScopeDigitalChannel_1_Mux.SelectedIndex = 0                        ' Clear all values
        cbo_ScopeDigitalChannel_2_Mux.SelectedIndex = 0
        cbo_ScopeDigitalChannel_3_Mux.SelectedIndex = 0
        cbo_ScopeDigitalChannel_4_Mux.SelectedIndex = 0

        ' The digital mux combo boxes start disabled and cleared, while all four analog channels
        ' start active and all digital channels inactive.
        cbo_ScopeDigitalChannel_1_Mux.Enabled = False
        cbo_ScopeDigitalChannel_2_Mux.Enabled = False
        cbo_ScopeDigitalChannel_3_Mux.Enabled = False
        cbo_ScopeDigitalChannel_4_Mux.Enabled = False

        chk_ScopeAnalogChannel_1_Active.Checked = True
        chk_ScopeAnalogChannel_2_Active.Checked = True
        chk_ScopeAnalogChannel_3_Active.Checked = True
        chk_ScopeAnalogChannel_4_Active.Checked = True

        chk_ScopeDigitalChannel_1_Active.Checked = False
        chk_ScopeDigitalChannel_2_Active.Checked = False
        chk_ScopeDigitalChannel_3_Active.Checked = False
        chk_ScopeDigitalChannel_4_Active.Checked = False

        iProgressBarValue = 0

    End Sub

    Private Sub CheckIfDigitalChannelsAreActive()

        ' The flag becomes True if any one of the four digital channel checkboxes is checked.
        If chk_ScopeDigitalChannel_1_Active.Checked = True Or chk_ScopeDigitalChannel_2_Active.Checked = True Or chk_ScopeDigitalChannel_3_Active.Checked = True Or chk_ScopeDigitalChannel_4_Active.Checked = True Then
            bAtLeastOneDigitalChannelIsActive = True
        Else
            bAtLeastOneDigitalChannelIsActive = False
        End If

    End Sub

    ''' <summary>
    ''' Queues a write of the TFT scope settings. And binds tighter than Or, so the condition reads
    ''' (loaded And open And Not loading) Or generating the text file, which means the command is
    ''' queued while the text file is generated even when the device is closed.
    ''' </summary>
    Friend Sub fFSP114_WriteTFTSettings()
        ' * Description: This function generates a WR-command to FSP114, containing the current scope TFT setting.
        ' *
        ' *-----------------------------------------------------------------------------------*
        ' * Date                     Changes
        ' * 29.06.2012               No Changes
        ' *-----------------------------------------------------------------------------------*

        If bParentFormCompletelyLoaded And ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile Or ProjectWideVariables.bGeneratingPARATextFile Then
            'NR05.03 BEGIN
            Dim lConfiguration As Long = mod_Functions_GenerateBitValue(0, Not chk_Scope_ShowScopeOnTFT_Active.Checked)
            ' The payload order is fixed: first the configuration word built from bit 0 and the
            ' inverted show-on-TFT checkbox, then the mux indices for channels 3, 2 and 1 in that
            ' reverse order, then the Y scaling index.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP114_intScopeTFTSettings", mod_Convert_LongToHexString(lConfiguration, 2) & _
                                              mod_Convert_LongToHexString(cbo_ScopeTFTChannel_3_Mux.SelectedIndex, 1) & _
                                              mod_Convert_LongToHexString(cbo_ScopeTFTChannel_2_Mux.SelectedIndex, 1) & _
                                              mod_Convert_LongToHexString(cbo_ScopeTFTChannel_1_Mux.SelectedIndex, 1) & _
                                              mod_Convert_LongToHexString(cbo_ScopeTFT_Y_Scaling.SelectedIndex, 1))
            'NR05.03 END
        End If
    End Sub


    ''' <summary>
    ''' Queues a write of the main scope settings, using the same precedence as fFSP114, so the
    ''' command is also queued while the text file is generated.
    ''' </summary>
    Friend Sub fFSP116_WriteConfiguration()
        ' * Description: This function generates a WR-command to FSP116, containing the current scope settings.
        ' *
        ' *-----------------------------------------------------------------------------------*
        ' * Date                     Changes
        ' * 06.07.2014               Added FSP116 stuff on 121
        ' *-----------------------------------------------------------------------------------*


        If bParentFormCompletelyLoaded And ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile Or ProjectWideVariables.bGeneratingPARATextFile Then
            ' The fields are concatenated in this order: trigger level converted within the ±11
            ' bounds that match the graph's Y range, time unit, time value, trigger slider
            ' position, a literal "0", trigger channel index, trigger type index, and last the
            ' trigger state string set by EnableDisableTrigger.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP116_intScopeSettings", _
                                              mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ScopeTriggerLevel.Text), 4, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                              mod_Convert_LongToHexString(iUserDefinedTimeBaseScalingUnit, 2) & _
                                              mod_Convert_LongToHexString(lUserDefinedTimeBaseScalingTime, 4) & _
                                              mod_Convert_LongToHexString(tba_ScopeTriggerPositionSlider.Value, 4) & "0" & _
                                              mod_Convert_LongToHexString(cbo_ScopeTriggerChannel.SelectedIndex, 1) & _
                                              mod_Convert_LongToHexString(cbo_ScopeTriggerType.SelectedIndex, 1) & sFSP116_TriggerConfiguration)
        End If

    End Sub


    Private Sub Decode_FSP117_Reply(ByVal sDataToBeDecoded As String)
        ' * Description: This sub decodes FSP117 - Reply into display
        ' *
        ' *-----------------------------------------------------------------------------------*
        ' * Date                     Changes
        ' * 31.07.2013               Replace Semaphor with Event
        ' *-----------------------------------------------------------------------------------*
        iReadBackTriggerStatus = Convert.ToInt32(Convert.ToInt64(sDataToBeDecoded.Substring(1, 1), 16))
        ' The trigger status is the single hex digit at index 1, and the address is the two hex
        ' digits at indexes 6 and 7, so "FF" gives 255. A reply shorter than 8 characters makes
        ' Substring throw, and the event handler's Catch reports it.
        lReadBackTriggerAddress = Convert.ToInt64(Convert.ToInt64(sDataToBeDecoded.Substring(6, 2), 16))

    End Sub

    Public Sub Decode_FSP230_Reply(ByVal sDataToBeDecoded As String)
        ' * Description: This sub decodes both FSP230 - Reply into display
        ' *
        ' *-----------------------------------------------------------------------------------*
        ' * Date                     Changes
        ' * 07.07.2014               Added FSP116 stuff on 121
        ' *-----------------------------------------------------------------------------------*

        lConfiguredAndReadBackTimeScalingUnit = Convert.ToInt64(Convert.ToInt64(sDataToBeDecoded.Substring(0, 2), 16))
        ' The unit is read from the first two hex characters and the time from the next four. The
        ' combo box is re-selected only when either value differs from the user-defined setting.
        lConfiguredAndReadBackTimeBaseScalingTime = Convert.ToInt64(Convert.ToInt64(sDataToBeDecoded.Substring(2, 4), 16))

        If lUserDefinedTimeBaseScalingTime <> lConfiguredAndReadBackTimeBaseScalingTime Or lConfiguredAndReadBackTimeScalingUnit <> iUserDefinedTimeBaseScalingUnit Then

            ' Each reported unit and time pair maps to one sample-time index, so unit 1 with time
            ' 20 selects index 9. Any pair that is not listed, including an unknown unit, falls
            ' back to index 2, and unit 0 with time 0 or 1 also selects index 2.
            Select Case lConfiguredAndReadBackTimeScalingUnit
                Case 0
                    Select Case lConfiguredAndReadBackTimeBaseScalingTime
                        Case 0, 1
                            cbo_SampleTime.SelectedIndex = 2
                        Case 2
                            cbo_SampleTime.SelectedIndex = 3
                        Case 4
                            cbo_SampleTime.SelectedIndex = 4
                        Case Else
                            cbo_SampleTime.SelectedIndex = 2
                    End Select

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
                            cbo_SampleTime.SelectedIndex = 2
                    End Select

                Case 3
                    Select Case lConfiguredAndReadBackTimeBaseScalingTime
                        Case 1
                            cbo_SampleTime.SelectedIndex = 23
                        Case 2
                            cbo_SampleTime.SelectedIndex = 24
                        Case 4
                            cbo_SampleTime.SelectedIndex = 25
                        Case Else
                            cbo_SampleTime.SelectedIndex = 2
                    End Select

            End Select


            ' Both lists are cleared before DrawGraph because it only appends curves, and the old
            ' traces would otherwise stay in the pane.
            zgc.GraphPane.CurveList.Clear()
            zgc.GraphPane.GraphObjList.Clear()

            DrawGraph(zgc)

        End If

    End Sub

    ''' <summary>
    ''' Splits the stream into 12-character blocks, and each block holds four 3-hex-digit samples.
    ''' The first field goes to channel 3 and the last to channel 0. Leftover characters shorter
    ''' than a block are dropped.
    ''' </summary>
    Private Sub Decode_FSP245_Reply(ByVal sDataToBeDecoded As String)
        ' * Description: This sub decodes the FSP245 Reply. It writes the read values into an array
        ' *
        ' *-----------------------------------------------------------------------------------*
        ' * Date                     Changes
        ' * 06.07.2014               Added FSP120 stuff on 121
        ' *-----------------------------------------------------------------------------------*

        Dim lActualValue As Long
        Dim sValueToDecode As String

        ' The sample index restarts at 0 on each call, so each reply is written from the start of
        ' the array, while lNmbOfDownloadedValues keeps growing across calls.
        lActualValue = 0

        ' The condition reads as "length is at least 12", so the loop ends cleanly on a trailing
        ' partial block.
        While Not sDataToBeDecoded.Length < 12                                               ' Sometimes the carret return is missing.

            sValueToDecode = sDataToBeDecoded.Substring(0, 12)

            ' Appending "00000" shifts the 12-bit value into the top bits of a 32-bit word.
            ' Convert.ToInt32 reads base-16 text as two's complement, so "7FF" gives 0x7FF00000
            ' (positive) and "FFF" gives 0xFFF00000 = -1048576.
            lChannelData(3, lActualValue) = Convert.ToInt32(sValueToDecode.Substring(0, 3) & "00000", 16)        ' Decoding the first value
            lChannelData(2, lActualValue) = Convert.ToInt32(sValueToDecode.Substring(3, 3) & "00000", 16)        ' Decoding the second value
            lChannelData(1, lActualValue) = Convert.ToInt32(sValueToDecode.Substring(6, 3) & "00000", 16)        ' Decoding the third value
            lChannelData(0, lActualValue) = Convert.ToInt32(sValueToDecode.Substring(9, 3) & "00000", 16)        ' Decoding the forth value
            lActualValue = lActualValue + 1
            lNmbOfDownloadedValues += 1                                                         ' Increment the counter that counts how many values were effectivly downloaded.

            sDataToBeDecoded = sDataToBeDecoded.Substring(12, sDataToBeDecoded.Length - 12)

        End While

    End Sub

    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        ' * Description: This Sub receives a semaphor from plugin_USBCommunication, when ever a reply from the USB is received.
        ' *              It consequently decides if the reply is for one of his subs.
        ' *              --> if the reply is not for any of his subs, he does not react
        ' *
        ' *-----------------------------------------------------------------------------------*
        ' * Date                     Changes
        ' * 31.07.2013               Replace Semaphor with Event
        ' *-----------------------------------------------------------------------------------*

        Try
            With e
                ' And binds tighter than Or, so a reply is accepted when the control has a parent
                ' and either the USI and module numbers match its own, or both are 0 and the FSP
                ' is 230 or 245. FSP117 replies therefore reach the decoder only on the control's
                ' own address.
                If Me.Parent IsNot Nothing And .iUSINr = iParentUSINr And .iModuleNr = iParentModuleNr _
                Or Me.Parent IsNot Nothing And .iUSINr = 0 And .iModuleNr = 0 And .iFSP = 230 _
                Or Me.Parent IsNot Nothing And .iUSINr = 0 And .iModuleNr = 0 And .iFSP = 245 Then           ' Check only the correct channel... If received signal is for me = Same position in grid (MDI child)

                    ' Each case is compared against the number converted from the FSP name, and
                    ' reply numbers that match no case are ignored.
                    Select Case .iFSP
                        Case mod_Convert_FSPStringIntoInteger("FSP117_intScopeTriggerReadOut")      ' Address modules only
                            Decode_FSP117_Reply(.sData)                                             ' Call Decode USI_FSP117_Reply sub

                        Case mod_Convert_FSPStringIntoInteger("FSP230_SW_intScopeHeaderReadOut")   ' Address WatchDog = 0/Slot = 0
                            Decode_FSP230_Reply(.sData)                                             ' Call Decode FSP230_Reply sub

                        Case mod_Convert_FSPStringIntoInteger("FSP245_SW_intScopeDataStreamReadOut")
                            Decode_FSP245_Reply(.sData)                                             ' Call Decode FSP245_Reply sub
                    End Select
                End If
            End With


        Catch ex As Exception
            ' Any exception thrown by a decoder, such as a Substring on a short reply, is shown to
            ' the user here and does not propagate back to the raiser of the event.
            ShowMsg(ex, "uc_MFUintScope_4ch - EvaluateResponseOfReadFSPxx_Event", ShowMsgImage.Err)
        End Try
    End Sub


End Class

End Namespace
