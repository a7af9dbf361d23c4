Imports System.Text.RegularExpressions
Imports Power_Config_Advanced.clTFTConstants
Imports ZedGraph
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_Variables.ProjectWideVariables
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Disp
Imports Power_Config_Advanced.mod_General
Imports Power_Config_Advanced.ucCommunicationDiagnosisDATA


Namespace Power_Config_Advanced
Partial Public Class uc_MFUintScope
    Inherits System.Windows.Forms.UserControl


#Region "Functions/Subs concerning Scope"

    ''' <summary>
    ''' Fills the PointPairLists with the appropriate data
    ''' </summary>
    ''' <remarks>ZedGraph_FillMeasurementTraces</remarks>
    Private Sub ZGC_FillMeasurementTraces()

        ' isVariable holds the time (X) value of the current sample. dblBufferAverrage collects
        ' the channel 3 sum for one averaged point and starts at zero because Double locals
        ' default to 0.
        Dim isVariable As Double
        Dim iCounter As Integer
        Dim dblBufferAverrage As Double
        Dim dblAverrageValue As Double
        Dim iNumberOfSamplesToAverage As Integer

        ' Every list is emptied before refilling, so a channel that has been switched off since
        ' the last pass ends up with no points rather than stale ones.
        ScopeList1.Clear()
        ScopeList2.Clear()
        ScopeList3.Clear()
        ScopeList4.Clear()
        ScopeList5.Clear()
        ScopeList6.Clear()
        ScopeList7.Clear()
        ScopeList8.Clear()

        ScopeListDigital1.Clear()
        ScopeListDigital2.Clear()
        ScopeListDigital3.Clear()
        ScopeListDigital4.Clear()

        ScopeListAverage.Clear()

        ScopeListDeltaIPos.Clear()
        ScopeListDeltaINeg.Clear()

        ' Time is in us
        Dim strSampleTime As String = CStr(cbo_SampleTime.SelectedItem)
        ' The regex strips every non-digit, so only the number in the combo text is kept; "20ms"
        ' becomes 20, which times 10 gives 200. A text with no digits leaves an empty string, and
        ' Convert.ToInt32 then throws a FormatException.
        Dim iSampleTimeValue As Integer = Convert.ToInt32(Regex.Replace(strSampleTime, "[^0-9]+", ""))
        Dim iSampleTimeIn10us = iSampleTimeValue * 10 ' 10 Values because 4xprescaler

        ' The averaging window comes straight from the slider and is also the divisor used after
        ' the summing loop below.
        iNumberOfSamplesToAverage = tba_Delta_I_AverrageValueSlider.Value

        ' Calculate the time increment between samples
        Dim isTimeIncrement As Double
        ' Short "us" settings get a ten times larger step per sample. "2us" gives 20, which is
        ' below 50, so the step is 20/50 = 0.4 and the 500 points span 0 to 199.6. Every other
        ' setting divides by 500, so "20ms" gives 200/500 = 0.4 and fits the 0 to 200 axis that
        ' ZGC_DrawGraphic sets up.
        If strSampleTime.Contains("us") And iSampleTimeIn10us < 50 Then
            isTimeIncrement = (iSampleTimeIn10us / 50) ' Per 10 us
        Else
            isTimeIncrement = iSampleTimeIn10us / 500
        End If

        Dim ic As Short
        ' Exactly 500 points are produced per channel; ic is also the column index into
        ' lChannelData, whose first index (0 to 7) selects the channel.
        For ic = 0 To 499 ' Cycle through all points
            isVariable = ic * isTimeIncrement

            ' ScopeList1
            If chk_ScopeAnalogChannel_1_Active.Checked = True Then
                ' Each analog point is the raw sample times the scale factor that all analog
                ' channels share, plus the channel's offset text converted by
                ' mod_Convert_StringToDouble on every iteration, so the offset shifts the whole
                ' trace vertically.
                ScopeList1.Add(isVariable, lChannelData(0, ic) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_1_Offset.Text))
            End If

            ' ScopeList2
            If chk_ScopeAnalogChannel_2_Active.Checked = True Then
                ScopeList2.Add(isVariable, lChannelData(1, ic) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_2_Offset.Text))
            End If

            ' ScopeList3
            If chk_ScopeAnalogChannel_3_Active.Checked = True Then
                ScopeList3.Add(isVariable, lChannelData(2, ic) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text))

                ' ScopeListAverage
                If chk_Delta_I_AverrageActive.Checked = True Then
                    ' The average for point ic looks ahead over samples ic+1 to ic+N and leaves
                    ' out ic itself; with N = 3 at ic = 10 it uses samples 11, 12 and 13. Any
                    ' index past clNmbOfValues is replaced by sample ic, so near the end the
                    ' average leans toward the current value.
                    For iCounter = 1 To iNumberOfSamplesToAverage
                        If ic + iCounter <= clNmbOfValues Then
                            ' Calculate an average of the next samples
                            dblBufferAverrage += lChannelData(2, ic + iCounter) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text)
                        Else
                            ' Calculate an average of the current sample
                            dblBufferAverrage += lChannelData(2, ic) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text)
                        End If
                    Next
                    ' The sum is cleared after each point so the next point starts from zero;
                    ' because the divisor is the same slider value as the loop count, the window
                    ' and the divisor always match.
                    dblAverrageValue = dblBufferAverrage / iNumberOfSamplesToAverage
                    dblBufferAverrage = 0
                    ScopeListAverage.Add(isVariable, dblAverrageValue)
                End If

                ' ScopeListDeltaIPlus/Minus
                If chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Checked = True Then
                    ' The band is built only when the channel 3 offset converts to exactly zero;
                    ' the negative list is simply -1 times the positive one, so both lines mirror
                    ' each other about the zero line.
                    If mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text) = 0 Then
                        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
                            Dim frmParent As Form = Me.ParentForm
                            Dim dblAccuracyMultiplier As Integer
                            Dim strDblAccuracyBase As String
                            Dim dblAccuracyExponent As String
                            Dim strImaxPositive As String
                            Dim iCalculationMode As Integer

                            ' The accuracy inputs sit on other tabs of the parent form and are
                            ' looked up by tab and control name through the mod_Functions helpers
                            ' on every sample, so these strings must match the control names
                            ' there.
                            dblAccuracyMultiplier = mod_Functions_FindDifferenceMultiplierControlComboBoxAndReturnItsSelectedValue(frmParent, "TabControllerConfiguration", "DifferenceMultiplierControl1")
                            strDblAccuracyBase = mod_Functions_FindTextBoxAndReturnItsValue(frmParent, "TabPSUData", "tbo_AccuracyBase")
                            dblAccuracyExponent = mod_Functions_FindTextBoxAndReturnItsValue(frmParent, "TabPSUData", "tbo_AccuracyExponent")
                            strImaxPositive = mod_Functions_FindTextBoxAndReturnItsValue(frmParent, "TabPSUData", "tbo_ImaxPositive")
                            iCalculationMode = mod_Functions_FindComboBoxAndReturnItsIndex(frmParent, "TabPSUData", "cbo_AccuracyCalculation")

                            ' Index 1 makes the tolerance follow the channel 1 sample. A
                            ' multiplier of 10, base 5, exponent -3 and channel 1 at 8 give 10 × 5
                            ' × 0.001 × 8 / 10 = 0.04. Any other index uses a fixed width from
                            ' Imax: the same inputs with Imax 20 give 10 × 5 × 0.001 × 20 = 1.0, a
                            ' flat ±1.0 band.
                            If iCalculationMode = 1 Then
                                Dim dblToleranceValue As Double = (dblAccuracyMultiplier * mod_Convert_StringToDouble(strDblAccuracyBase) * 10 ^ mod_Convert_StringToDouble(dblAccuracyExponent) * lChannelData(0, ic) * 5.122274161577754E-09 / 10) + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text)
                                ScopeListDeltaIPos.Add(isVariable, dblToleranceValue)
                                ScopeListDeltaINeg.Add(isVariable, -1 * dblToleranceValue)
                            Else
                                Dim dblToleranceValue As Double = (dblAccuracyMultiplier * mod_Convert_StringToDouble(strDblAccuracyBase) * 10 ^ mod_Convert_StringToDouble(dblAccuracyExponent) * mod_Convert_StringToDouble(strImaxPositive)) + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text)
                                ScopeListDeltaIPos.Add(isVariable, dblToleranceValue)
                                ScopeListDeltaINeg.Add(isVariable, -1 * dblToleranceValue)
                            End If
                        End If
                    Else
                        ' This branch runs inside the per-sample loop, at the sample where a
                        ' non-zero channel 3 offset is seen. It shows the info message and then
                        ' overwrites the offset text with a zero value.
                        Dim strMessage As String
                        Dim MsgType As ShowMessage.ShowMsgImage
                        Dim strTitle As String
                        Dim strFont As String
                        Dim iSize As Integer

                        strMessage = "The tolerance " + """Delta I""" + " can only be displayed with 0,00V Offset."
                        MsgType = ShowMessage.ShowMsgImage.Info_16
                        strTitle = "Delta I"
                        strFont = "Microsoft Sans Serif"
                        iSize = 8

                        ShowMessage.ShowMessage.ShowMsg(strMessage, MsgType, strTitle, strFont, iSize)
                        ' Replace turns "0.00" into "0,00", so the reset value is always written
                        ' with a comma as the decimal separator.
                        tbo_ScopeAnalogChannel_3_Offset.Text = "0.00".Replace(".", ",")
                    End If
                End If
            End If

            ' ScopeList4
            If chk_ScopeAnalogChannel_4_Active.Checked = True Then
                ScopeList4.Add(isVariable, lChannelData(3, ic) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_4_Offset.Text))
            End If

            ' ScopeList5
            If chk_ScopeAnalogChannel_5_Active.Checked = True Then
                ScopeList5.Add(isVariable, lChannelData(4, ic) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_5_Offset.Text))
            End If

            ' ScopeList6
            If chk_ScopeAnalogChannel_6_Active.Checked = True Then
                ScopeList6.Add(isVariable, lChannelData(5, ic) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_6_Offset.Text))
            End If

            ' ScopeList7
            If chk_ScopeAnalogChannel_7_Active.Checked = True Then
                ScopeList7.Add(isVariable, lChannelData(6, ic) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_7_Offset.Text))
            End If

            ' ScopeList8
            If bAtLeastOneDigitalChannelIsActive = True Then
                ' ScopeListDigital[1|4]
                If chk_ScopeDigitalChannel_1_Active.Checked = True Then
                    ' Row 7 is decoded as bits only while bAtLeastOneDigitalChannelIsActive is set
                    ' by CheckIfDigitalChannelsAreActive. Otherwise it is scaled like an analog
                    ' channel into ScopeList8, whether or not the CH8 checkbox is ticked. The mux
                    ' index picks bit 11 - index + ciBitOffset, so index 0 tests the highest of
                    ' these bits and each later index tests one bit lower.
                    If (lChannelData(7, ic) And CLng(2 ^ (11 - cbo_ScopeDigitalChannel_1_Mux.SelectedIndex + ciBitOffset))) = 2 ^ (11 - cbo_ScopeDigitalChannel_1_Mux.SelectedIndex + ciBitOffset) Then
                        ' A set bit plots at offset + 0.5 and a clear bit at the offset itself, so
                        ' each digital line is a 0.5-high step, and different offsets can stack
                        ' the four lines.
                        ScopeListDigital1.Add(isVariable, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_1_Offset.Text) + 0.5)
                    Else
                        ScopeListDigital1.Add(isVariable, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_1_Offset.Text))
                    End If
                End If

                ' Channels 2 to 4 repeat the same bit test, each with its own mux combo and offset
                ' text box.
                If chk_ScopeDigitalChannel_2_Active.Checked = True Then
                    If (lChannelData(7, ic) And CLng(2 ^ (11 - cbo_ScopeDigitalChannel_2_Mux.SelectedIndex + ciBitOffset))) = 2 ^ (11 - cbo_ScopeDigitalChannel_2_Mux.SelectedIndex + ciBitOffset) Then
                        ScopeListDigital2.Add(isVariable, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_2_Offset.Text) + 0.5)
                    Else
                        ScopeListDigital2.Add(isVariable, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_2_Offset.Text))
                    End If
                End If

                If chk_ScopeDigitalChannel_3_Active.Checked = True Then
                    If (lChannelData(7, ic) And CLng(2 ^ (11 - cbo_ScopeDigitalChannel_3_Mux.SelectedIndex + ciBitOffset))) = 2 ^ (11 - cbo_ScopeDigitalChannel_3_Mux.SelectedIndex + ciBitOffset) Then
                        ScopeListDigital3.Add(isVariable, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_3_Offset.Text) + 0.5)
                    Else
                        ScopeListDigital3.Add(isVariable, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_3_Offset.Text))
                    End If
                End If

                If chk_ScopeDigitalChannel_4_Active.Checked = True Then
                    If (lChannelData(7, ic) And CLng(2 ^ (11 - cbo_ScopeDigitalChannel_4_Mux.SelectedIndex + ciBitOffset))) = 2 ^ (11 - cbo_ScopeDigitalChannel_4_Mux.SelectedIndex + ciBitOffset) Then
                        ScopeListDigital4.Add(isVariable, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_4_Offset.Text) + 0.5)
                    Else
                        ScopeListDigital4.Add(isVariable, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_4_Offset.Text))
                    End If
                End If
            Else
                ' ScopeList8
                ScopeList8.Add(isVariable, lChannelData(7, ic) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_8_Offset.Text))
            End If
        Next ic

        ' Now rescale and redraw all axes etc.
        zgc_ScopeWindow.AxisChange()
        zgc_ScopeWindow.Invalidate()
    End Sub


    ''' <summary>
    ''' Draws the appropriate Graphic depending on the settings
    ''' </summary>
    ''' <remarks>ZedGraph_DrawGraphic</remarks>
    Private Sub ZGC_DrawGraphic(ByVal zgc_ScopeWindow As ZedGraphControl)

        ' The pane comes from the control passed in. Nothing below runs until both the parent form
        ' and this control report that loading is complete.
        Dim myPane As GraphPane = zgc_ScopeWindow.GraphPane

        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' Initialize the objects
            Dim strTime As String
            Dim iSamples As Integer
            Dim iTime As Integer
            Dim strTimeValue As String
            Dim dXAxisMax As Double

            ' Each checked channel adds a new curve to the pane's curve list, using the point list
            ' of the same number that ZGC_FillMeasurementTraces fills.
            If chk_ScopeAnalogChannel_1_Active.Checked = True Then
                Dim myCurve As LineItem
                myCurve = myPane.AddCurve("CH1: Set Value", ScopeList1, Color.Blue, SymbolType.None)
                myCurve.Line.Width = 2
            End If

            If chk_ScopeAnalogChannel_2_Active.Checked = True Then
                Dim myCurve As LineItem
                myCurve = myPane.AddCurve("CH2: Actual Value", ScopeList2, Color.Red, SymbolType.None)
                myCurve.Line.Width = 2
            End If

            If chk_ScopeAnalogChannel_3_Active.Checked = True Then
                If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
                    Dim frmParent As Form = Me.ParentForm
                    Dim iDeltaIMultiplierValue As Integer = mod_Functions_FindDifferenceMultiplierControlComboBoxAndReturnItsSelectedValue(frmParent, "TabControllerConfiguration", "DifferenceMultiplierControl1")

                    Dim Myplot As LineItem = myPane.AddCurve("CH3: " + "Delta I x " + iDeltaIMultiplierValue.ToString, ScopeList3, Color.Green, SymbolType.None)
                    Myplot.Line.Width = 2

                    ' The two band curves are added whenever channel 3 is checked and get a
                    ' semi-transparent white fill (alpha 150). Their lists stay empty unless the
                    ' band checkbox was on with a zero offset during the fill.
                    Dim MyplotTolerancePos = myPane.AddCurve("Delta I MAX", ScopeListDeltaIPos, Color.SteelBlue, SymbolType.None)
                    MyplotTolerancePos.Line.Width = 2
                    MyplotTolerancePos.Line.Fill = New Fill(Color.FromArgb(150, 255, 255, 255))

                    Dim MyplotToleranceNeg = myPane.AddCurve("Delta I NEG", ScopeListDeltaINeg, Color.SteelBlue, SymbolType.None)
                    MyplotToleranceNeg.Line.Width = 2
                    MyplotToleranceNeg.Line.Fill = New Fill(Color.FromArgb(150, 255, 255, 255))

                    ' The average curve keeps ZedGraph's default line width, unlike the other
                    ' traces, and its legend repeats the slider value used as the averaging
                    ' window.
                    Dim MyplotAverrage = myPane.AddCurve("Average " + CStr(tba_Delta_I_AverrageValueSlider.Value) + " times over Delta I " + iDeltaIMultiplierValue.ToString, ScopeListAverage, Color.Red, SymbolType.None)
                End If
            End If

            If chk_ScopeAnalogChannel_4_Active.Checked = True Then
                Dim myCurve As LineItem
                myCurve = myPane.AddCurve("CH4:PI Controller", ScopeList4, Color.Indigo, SymbolType.None)
                myCurve.Line.Width = 2
            End If

            If chk_ScopeAnalogChannel_5_Active.Checked = True Then
                Dim myCurve As LineItem
                myCurve = myPane.AddCurve("CH5: " & cbo_ScopeAnalogChannel_5_Mux.Text & "", ScopeList5, Color.Lime, SymbolType.None)
                myCurve.Line.Width = 2
            End If

            If chk_ScopeAnalogChannel_6_Active.Checked = True Then
                Dim myCurve As LineItem
                myCurve = myPane.AddCurve("CH6: " & cbo_ScopeAnalogChannel_6_Mux.Text & "", ScopeList6, Color.Fuchsia, SymbolType.None)
                myCurve.Line.Width = 2
            End If

            If chk_ScopeAnalogChannel_7_Active.Checked = True Then
                Dim myCurve As LineItem
                myCurve = myPane.AddCurve("CH7: " & cbo_ScopeAnalogChannel_7_Mux.Text & "", ScopeList7, Color.Green, SymbolType.None)
                myCurve.Line.Width = 2
            End If


            If chk_ScopeAnalogChannel_8_Active.Checked = True Then
                ' The digital curves are chosen by the channel 8 mux text, but
                ' ZGC_FillMeasurementTraces fills them only while
                ' bAtLeastOneDigitalChannelIsActive is set, so changes to either condition have to
                ' be kept in step.
                If cbo_ScopeAnalogChannel_8_Mux.Text = "Controller_Status_Bits" Then
                    ' All four digital curves are added whenever that mux text is selected,
                    ' including unchecked channels, whose lists are left empty by the fill.
                    Dim MyplotD1 As LineItem = myPane.AddCurve("CH8D1: " & cbo_ScopeDigitalChannel_1_Mux.Text, ScopeListDigital1, Color.DodgerBlue, SymbolType.None)
                    MyplotD1.Line.Width = 2

                    Dim MyplotD2 As LineItem = myPane.AddCurve("CH8D2: " & cbo_ScopeDigitalChannel_2_Mux.Text, ScopeListDigital2, Color.Red, SymbolType.None)
                    MyplotD2.Line.Width = 2

                    Dim MyplotD3 As LineItem = myPane.AddCurve("CH8D3: " & cbo_ScopeDigitalChannel_3_Mux.Text, ScopeListDigital3, Color.Lime, SymbolType.None)
                    MyplotD3.Line.Width = 2

                    Dim MyplotD4 As LineItem = myPane.AddCurve("CH8D4: " & cbo_ScopeDigitalChannel_4_Mux.Text, ScopeListDigital4, Color.Cyan, SymbolType.None)
                    MyplotD4.Line.Width = 2
                Else
                    Dim Myplot As LineItem = myPane.AddCurve("CH8: " & cbo_ScopeAnalogChannel_8_Mux.Text & "", ScopeList8, Color.DodgerBlue, SymbolType.None)
                    Myplot.Line.Width = 2
                End If
            End If

            ' Format the Window
            myPane.Title.IsVisible = False
            myPane.YAxis.Title.IsVisible = False
            myPane.YAxis.Title.FontSpec.Size = 8
            myPane.YAxis.Title.FontSpec.IsBold = False
            myPane.YAxis.MajorGrid.IsZeroLine = True
            myPane.YAxis.MajorGrid.IsVisible = True
            myPane.YAxis.MajorGrid.DashOff = 0
            myPane.YAxis.MajorGrid.Color = Color.Gray
            ' The Y range is fixed at -11 to 11, with a major step of 2 and no minor step, so
            ' offsets must keep traces inside that band for them to be visible before zooming.
            myPane.YAxis.Scale.Max = 11
            myPane.YAxis.Scale.Min = -11
            myPane.YAxis.Scale.FontSpec.Size = 8
            myPane.YAxis.Scale.Format = "0.00V"
            myPane.YAxis.Scale.MajorStepAuto = False
            myPane.YAxis.Scale.MajorStep = 2
            myPane.YAxis.Scale.MinorStepAuto = False
            myPane.YAxis.Scale.MinorStep = 0
            myPane.YAxis.MajorGrid.IsVisible = True
            myPane.YAxis.MajorGrid.DashOn = 1
            myPane.YAxis.MajorGrid.DashOff = 1

            myPane.XAxis.Title.IsVisible = False
            myPane.XAxis.Title.FontSpec.Size = 8
            myPane.XAxis.Title.FontSpec.IsBold = True
            myPane.XAxis.MajorGrid.IsVisible = True
            myPane.XAxis.MajorGrid.DashOff = 0
            myPane.XAxis.MajorGrid.Color = Color.Gray
            myPane.XAxis.Scale.Min = 0

            ' Time is in us
            strTime = CStr(cbo_SampleTime.SelectedItem)
            ' This uses the same digit extraction as the fill: "20ms" gives 20 and an X axis
            ' maximum of 200.
            iSamples = Convert.ToInt32(Regex.Replace(strTime, "[^0-9]+", ""))
            iTime = iSamples * 10 ' 10 Values because 4xprescaler
            strTimeValue = ""

            myPane.XAxis.Scale.Max = iTime
            dXAxisMax = myPane.XAxis.Scale.Max

            ' The tests go from the specific suffixes to the plain "s" because "us" and "ms" both
            ' contain "s". A text with none of them keeps the previous format and leaves the
            ' trigger label without a unit.
            If strTime.Contains("us") Then
                myPane.XAxis.Scale.Format = "0.0us"
                strTimeValue = "us"
            ElseIf strTime.Contains("ms") Then
                myPane.XAxis.Scale.Format = "0.0ms"
                strTimeValue = "ms"
            ElseIf strTime.Contains("s") Then
                myPane.XAxis.Scale.Format = "0.0s"
                strTimeValue = "s"
            End If

            myPane.XAxis.Scale.MajorStepAuto = False
            ' This gives ten major divisions: a maximum of 200 gives a step of 20.
            myPane.XAxis.Scale.MajorStep = myPane.XAxis.Scale.Max / 10
            myPane.XAxis.Scale.MinorStepAuto = False
            myPane.XAxis.Scale.MinorStep = 0
            myPane.XAxis.MajorGrid.IsVisible = True
            myPane.XAxis.MajorGrid.DashOn = 1
            myPane.XAxis.MajorGrid.DashOff = 1

            myPane.Legend.Position = LegendPos.BottomFlushLeft
            myPane.Legend.FontSpec.Size = 8
            myPane.Legend.FontSpec.IsBold = True
            myPane.Legend.Fill.IsVisible = False
            myPane.Legend.Border.IsVisible = False

            myPane.Chart.Fill = New Fill(Color.LightGray)

            ' Add the Trigger Line at the correct position
            Dim dblTriggerPosition As Double = 0
            Dim dblTimeIncrement As Double

            ' The slider is converted to time using the axis maximum spread over 500 samples. For
            ' short "us" settings it is scaled by 10 to match the larger per-sample step used in
            ' the fill. With "2us", iTime 20 gives 0.04 per step, so slider value 100 gives 100 ×
            ' 0.04 × 10 = 40.
            dblTimeIncrement = iTime / 500 ' (us).
            If strTime.Contains("us") And iTime < 50 Then
                dblTriggerPosition = tba_ScopeTriggerPositionSlider.Value * dblTimeIncrement * 10
            Else
                dblTriggerPosition = tba_ScopeTriggerPositionSlider.Value * dblTimeIncrement
            End If

            ' The marker is a two-point vertical line at the trigger time, running from the Y
            ' maximum to the Y minimum. Its blank label and hidden legend entry keep it out of the
            ' legend.
            Dim TriggerPointList As New PointPairList
            Dim TriggerLine As New LineItem("Trigger")

            ' Add a couple of points to the list to create the trigger line
            TriggerPointList.Add(dblTriggerPosition, myPane.YAxis.Scale.Max)
            TriggerPointList.Add(dblTriggerPosition, myPane.YAxis.Scale.Min)

            ' Add a curve with the trigger points, set the label to " ", draw the line red.
            TriggerLine = myPane.AddCurve(" ", TriggerPointList, Color.Red, SymbolType.None)
            TriggerLine.Label.IsVisible = False

            ' The label shows the position negated and followed by the unit from the format
            ' branch, so 40 with "us" reads "-40us".
            lbl_TriggerPosition.Text = CStr(-dblTriggerPosition) & strTimeValue

            ' A trigger beyond the X axis maximum turns the slider background to
            ' cColorBackChanged; with "2us" and slider value 100, the position 40 exceeds the
            ' maximum of 20.
            If dblTriggerPosition > dXAxisMax Then
                tba_ScopeTriggerPositionSlider.BackColor = cColorBackChanged
            Else
                tba_ScopeTriggerPositionSlider.BackColor = Color.FromArgb(255, 211, 225, 250)
            End If

            ' Make sure the scroll bars are not displayed
            zgc_ScopeWindow.IsShowHScrollBar = False
            zgc_ScopeWindow.IsShowVScrollBar = False

            zgc_ScopeWindow.IsAutoScrollRange = True

            ' Allow horizontal and vertical pan and zoom by the user
            zgc_ScopeWindow.IsEnableHPan = True
            zgc_ScopeWindow.IsEnableHZoom = True
            zgc_ScopeWindow.IsEnableVPan = True
            zgc_ScopeWindow.IsEnableVZoom = True

            ' AxisChange recalculates the scales after the curves and axis settings have changed,
            ' and Invalidate then schedules the repaint.
            zgc_ScopeWindow.AxisChange()

            ' Make sure the Graph gets redrawn
            zgc_ScopeWindow.Invalidate()
        End If
    End Sub


    ''' <summary>
    ''' Enables/Disables the trigger at the MFU board
    ''' </summary>
    ''' <remarks>Trigger fnx</remarks>
    Private Function EnableDisableTrigger(ByVal bEnableTrigger As Boolean) As Boolean
        ' All four flags must allow it, otherwise the call does nothing and
        ' sFSP116_TriggerConfiguration keeps its old value. VB's And evaluates every operand here.
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded And bFT_DeviceOpen And Not bCurrentlyLoadingFile Then
            ' Trigger ON
            If bEnableTrigger = True Then
                ' This will create the byte with only this Bit = 1 and which will read MONOSTABLE = 010000xx (with 1, 2 depending on how many control bits are there) _
                ' This is because when scope is triggered the Trigger bit will go automatically to 0!!!
                mod_General_FSP_BitManipulation(0, 0, "FSP116_intScopeSettings", 1, True)
                ' The state variable is set together with the bit write, so it records that the
                ' trigger is armed and waiting for an event.
                sFSP116_TriggerConfiguration = ciTriggerStatusConfiguration_WaitingForTriggerEvent
                ' Trigger OFF
            Else
                ' This will read only in the control bits = 0 if the trigger deactivated
                mod_General_FSP_BitManipulation(0, 0, "FSP116_intScopeSettings", 1, False)
                ' Clearing the same bit and setting the idle state mirrors the enable branch.
                sFSP116_TriggerConfiguration = ciTriggerStatusConfiguration_TriggerIdle
            End If
        End If
    End Function


    ''' <summary>
    ''' Resets all the controls I n the form to their default values
    ''' </summary>
    Private Sub InitializeAllControlsToDefaults()

        ' Each combo is reset and its background set to cColorBackUnchanged, so it no longer shows
        ' as edited.
        cbo_ScopeTriggerChannel.SelectedIndex = 0
        cbo_ScopeTriggerChannel.BackColor = cColorBackUnchanged

        cbo_ScopeTriggerType.SelectedIndex = 0
        cbo_ScopeTriggerType.BackColor = cColorBackUnchanged

        cbo_SampleTime.SelectedIndex = 6
        cbo_SampleTime.BackColor = cColorBackUnchanged
        ' The handler is called directly because assigning SelectedIndex raises
        ' SelectedIndexChanged only when the index actually changes. Since both arguments are
        ' Nothing, the handler must not rely on them.
        cbo_SampleTime_SelectedIndexChanged(Nothing, Nothing)

        cbo_ScopeAnalogChannel_5_Mux.SelectedIndex = 0

        cbo_ScopeAnalogChannel_6_Mux.SelectedIndex = 0

        cbo_ScopeAnalogChannel_7_Mux.SelectedIndex = 0

        cbo_ScopeAnalogChannel_8_Mux.SelectedIndex = 0

        cbo_ScopeDigitalChannel_1_Mux.SelectedIndex = 0

        cbo_ScopeDigitalChannel_2_Mux.SelectedIndex = 0

        cbo_ScopeDigitalChannel_3_Mux.SelectedIndex = 0

        cbo_ScopeDigitalChannel_4_Mux.SelectedIndex = 0

        ' After the reset every mux combo is disabled, and with channels 5 to 8 and all digital
        ' channels unchecked, only channels 1 to 4 stay active.
        cbo_ScopeAnalogChannel_5_Mux.Enabled = False
        cbo_ScopeAnalogChannel_6_Mux.Enabled = False
        cbo_ScopeAnalogChannel_7_Mux.Enabled = False
        cbo_ScopeAnalogChannel_8_Mux.Enabled = False

        cbo_ScopeDigitalChannel_1_Mux.Enabled = False
        cbo_ScopeDigitalChannel_2_Mux.Enabled = False
        cbo_ScopeDigitalChannel_3_Mux.Enabled = False
        cbo_ScopeDigitalChannel_4_Mux.Enabled = False

        chk_ScopeAnalogChannel_1_Active.Checked = True
        chk_ScopeAnalogChannel_2_Active.Checked = True
        chk_ScopeAnalogChannel_3_Active.Checked = True
        chk_ScopeAnalogChannel_4_Active.Checked = True

        chk_ScopeAnalogChannel_5_Active.Checked = False
        chk_ScopeAnalogChannel_6_Active.Checked = False
        chk_ScopeAnalogChannel_7_Active.Checked = False
        chk_ScopeAnalogChannel_8_Active.Checked = False

        chk_ScopeDigitalChannel_1_Active.Checked = False
        chk_ScopeDigitalChannel_2_Active.Checked = False
        chk_ScopeDigitalChannel_3_Active.Checked = False
        chk_ScopeDigitalChannel_4_Active.Checked = False

        iProgressBarValue = 0
    End Sub


    ''' <summary>
    ''' Checks if any of the digital channels are active
    ''' If they are, set CH8 to be Controller 2
    ''' If digital channels are inactive re-enable CH8
    ''' </summary>
    ''' <remarks>Checks if digital channels active</remarks>
    Private Sub CheckIfDigitalChannelsAreActive()

        ' If any of the digital channels are active, change the display properties
        If chk_ScopeDigitalChannel_1_Active.Checked = True Or chk_ScopeDigitalChannel_2_Active.Checked = True Or chk_ScopeDigitalChannel_3_Active.Checked = True Or chk_ScopeDigitalChannel_4_Active.Checked = True Then
            ' At least one digital channel is active
            bAtLeastOneDigitalChannelIsActive = True
            ' Set Analog Channel 8 as Controller 2, disable that control
            cbo_ScopeAnalogChannel_8_Mux.SelectedIndex = 15
            ' Channel 8 is forced to mux index 15, ticked and locked, because the digital traces
            ' are decoded from row 7, the same data row channel 8 uses. FSP115 is then written so
            ' the board's multiplexer matches the new selection.
            cbo_ScopeAnalogChannel_8_Mux.Enabled = False

            chk_ScopeAnalogChannel_8_Active.Checked = True
            chk_ScopeAnalogChannel_8_Active.Enabled = False

            FSP115_WriteChannelSourceSelectionMultiplexers()
        Else
            ' All digital channels are inactive
            bAtLeastOneDigitalChannelIsActive = False
            ' Enable disabled option
            cbo_ScopeAnalogChannel_8_Mux.Enabled = True
            ' With no digital channel left, channel 8 is unlocked but also unchecked, and FSP115
            ' is not rewritten in this branch.
            chk_ScopeAnalogChannel_8_Active.Checked = False
            chk_ScopeAnalogChannel_8_Active.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Writes the TFT Settings to the MFU
    ''' </summary>
    ''' <remarks>FSP114</remarks>
    Friend Sub FSP114_WriteTFTSettings()
        Dim lValue As Long = 0

        ' VB gives And a higher precedence than Or, so this reads (form loaded And device open And
        ' Not loading a file) Or generating the PARA text file; the last flag alone is enough to
        ' queue the write.
        If bParentFormCompletelyLoaded And bFT_DeviceOpen And Not bCurrentlyLoadingFile Or bGeneratingPARATextFile Then
            ' The flag field is built from bit position 0 and the inverted show-on-TFT checkbox
            ' through mod_Functions_GenerateBitValue.
            lValue = mod_Functions_GenerateBitValue(0, chk_Scope_ShowScopeOnTFT_Active.Checked = False)

            ' The payload is joined in a fixed order: the flag field, then the TFT channel 3, 2
            ' and 1 mux indexes, and last the Y scaling index, each converted to hex with the
            ' width given.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP114_intScopeTFTSettings", mod_Convert_LongToHexString(lValue, 2) & _
                                                                            mod_Convert_LongToHexString(cbo_ScopeTFTChannel_3_Mux.SelectedIndex, 1) & _
                                                                            mod_Convert_LongToHexString(cbo_ScopeTFTChannel_2_Mux.SelectedIndex, 1) & _
                                                                            mod_Convert_LongToHexString(cbo_ScopeTFTChannel_1_Mux.SelectedIndex, 1) & _
                                                                            mod_Convert_LongToHexString(cbo_ScopeTFT_Y_Scaling.SelectedIndex, 1))
        End If
    End Sub


    ''' <summary>
    ''' Writes the appropriate values in FSP115
    ''' </summary>
    ''' <remarks>FSP115</remarks>
    Private Sub FSP115_WriteChannelSourceSelectionMultiplexers()
        Dim lValue As Long

        If bParentFormCompletelyLoaded And bFT_DeviceOpen And Not bCurrentlyLoadingFile Or bGeneratingPARATextFile Then
            'First Multiplexer settings
            If cbo_ScopeAnalogChannel_5_Mux.SelectedIndex <= 15 Then lValue = cbo_ScopeAnalogChannel_5_Mux.SelectedIndex

            If cbo_ScopeAnalogChannel_6_Mux.SelectedIndex <= 15 Then lValue = lValue + CLng(cbo_ScopeAnalogChannel_6_Mux.SelectedIndex * 16 ^ 1)

            If cbo_ScopeAnalogChannel_7_Mux.SelectedIndex <= 15 Then lValue = lValue + CLng(cbo_ScopeAnalogChannel_7_Mux.SelectedIndex * 16 ^ 2)

            If cbo_ScopeAnalogChannel_8_Mux.SelectedIndex <= 15 Then lValue = lValue + CLng(cbo_ScopeAnalogChannel_8_Mux.SelectedIndex * 16 ^ 3)

            ' The loading-file test is repeated because the outer condition can pass through
            ' bGeneratingPARATextFile alone; in that case nothing is queued while a file is
            ' loading. The packed value is sent with "00" in front of it.
            If bCurrentlyLoadingFile = False Then mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP115_intScopeSourceSelectionMultiplexer", "00" & mod_Convert_LongToHexString(lValue, 4))
        End If
    End Sub

#End Region

End Class
End Namespace
