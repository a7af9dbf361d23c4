' Turns stored 24-bit ADC calibration samples into a histogram on a ZedGraph control, and handles
' FSP read replies for this user control. GenerateADCCalibrationResultGraph picks one of five
' sample lists and scales each raw value to volts by cdLTC2380LSB_24Bits22V. It then counts equal
' values and draws bars plus average, min, max, spread and a standard deviation taken from
' CalcStdDdev. ADCConfiguration_SetGet_TimeBaseANDAverageDetermination packs the time base,
' averaging and two flag checkboxes into a ten-character hex string, using the same layout that
' EvaluateResponseOfReadFSPxx_Event unpacks back into those controls. The event handler decodes
' each reply by FSP number into fields and labels shared with the rest of the class.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.IO.Ports
Imports Microsoft.VisualBasic.FileIO.FileSystem

Imports ZedGraph
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl

#Region "--> Class variables"


#End Region

#Region "--> Form Routines + Graphing"

    ''' <summary>
    ''' Creates the Zed Graph Calibration - meassure data.
    ''' </summary>
    ''' <param name="HistogramType"></param>
    ''' <remarks>
    ''' 0 = Offset BEFORE calibration
    ''' 1 = Gain BEFORE calibration
    ''' 2 = Offset AFTER calibration
    ''' 3 = Gain AFTER calibration
    ''' 4 = Measured values
    ''' </remarks>
    Private Sub GenerateADCCalibrationResultGraph(ByVal HistogramType As Integer)
        ' Any exception ends in the catch and is reported as a missing measurement for the
        ' selection, including an index past the end of a sample list holding fewer than
        ' iExpectedDataFromDataStorageModul entries.
        Try
            Dim lst_dDataToShowInDisagram As New List(Of Double)
            ' dMax starts at -11 and dMin at 11, so the first scaled value replaces both as long
            ' as values lie within ±11 V.
            Dim dMax As Double = -11
            Dim dMin As Double = 11
            Dim lst_TmyCount As New List(Of TmyCount)
            Dim PointPairList As New PointPairList
            Dim iIndexOfDataFound As Integer
            Dim MyDataToCount As Double
            Dim dAverageValue As Double = 0

            lst_dDataToShowInDisagram.Clear()
            lst_TmyCount.Clear()

            ' With one or zero expected samples nothing is drawn, and the graph keeps its previous
            ' content.
            If iExpectedDataFromDataStorageModul > 1 Then
                For i As Integer = 0 To iExpectedDataFromDataStorageModul - 1 Step 1
                    ' HistogramType picks the source list in the order given in the remarks; each
                    ' raw count times the 24-bit LSB size gives volts.
                    Select Case HistogramType
                        Case 0
                            lst_dDataToShowInDisagram.Add(Convert.ToDouble(Me.lst_lADCOffsetBEFORECalibration(i) * cdLTC2380LSB_24Bits22V))
                        Case 1
                            lst_dDataToShowInDisagram.Add(Convert.ToDouble(Me.lst_lADCGainBEFORECalibration(i) * cdLTC2380LSB_24Bits22V))
                        Case 2
                            lst_dDataToShowInDisagram.Add(Convert.ToDouble(Me.lst_lADCOffsetAFTERCalibration(i) * cdLTC2380LSB_24Bits22V))
                        Case 3
                            lst_dDataToShowInDisagram.Add(Convert.ToDouble(Me.lst_lADCGainAFTERCalibration(i) * cdLTC2380LSB_24Bits22V))
                        Case 4
                            lst_dDataToShowInDisagram.Add(Convert.ToDouble(Me.lst_lADCMeassuredValues(i) * cdLTC2380LSB_24Bits22V))
                    End Select
                Next i

                For i As Integer = 0 To lst_dDataToShowInDisagram.Count - 1 Step 1
                    'repeat   until - Searchrange: First To Last  Startindex: 0
                    '-----------------------------------------------------------------------
                    'FindIndex searches for an index to an element (i) that matches a condition defined 
                    'by the delegate Match, returns the index of the element or -1 if no element is found
                    MyDataToCount = lst_dDataToShowInDisagram(i)
                    ' Matching uses exact Double equality, so each bar stands for one distinct
                    ' scaled value; equal raw counts always scale to the same Double and share a
                    ' bar.
                    iIndexOfDataFound = lst_TmyCount.FindIndex(Function(b) b.dItem = MyDataToCount)
                    If iIndexOfDataFound < 0 Then ' if not found
                        Dim tmpVar As New TmyCount
                        tmpVar.dItem = MyDataToCount
                        tmpVar.iNmbOfItems = 1
                        lst_TmyCount.Add(tmpVar) 'repeat...until create list
                    Else '#####################################################################

                        ' The entry is read, incremented and written back, so the new count is
                        ' kept even if TmyCount is a value type whose copy would otherwise be
                        ' discarded.
                        Dim Item As TmyCount = lst_TmyCount.Item(iIndexOfDataFound)
                        Item.iNmbOfItems = Item.iNmbOfItems + 1 ' increment  amount of data found
                        lst_TmyCount.Item(iIndexOfDataFound) = Item

                    End If


                    ' Only the last entry is checked, yet the extremes are still found because
                    ' every distinct value was checked in the pass that appended it as the last
                    ' entry.
                    If dMax < lst_TmyCount(lst_TmyCount.Count - 1).dItem Then   'Figure out the max. meassured value
                        dMax = lst_TmyCount(lst_TmyCount.Count - 1).dItem
                    End If
                    If dMin > lst_TmyCount(lst_TmyCount.Count - 1).dItem Then   'Figure out the min. meassured value
                        dMin = lst_TmyCount(lst_TmyCount.Count - 1).dItem
                    End If
                Next i


                ' Clearing curves and text objects first keeps bars and labels of the previous
                ' histogram off the new one.
                Me.zgc_CalibrationZedGraphControl.GraphPane.CurveList.Clear()
                Me.zgc_CalibrationZedGraphControl.GraphPane.GraphObjList.Clear()
                'Add USI Information
                PointPairList.Clear()
                For iCountValuesFound As Integer = 0 To lst_TmyCount.Count - 1 Step 1
                    ' Values occurring fewer times than the threshold box get no bar but still
                    ' count toward min, max, average and deviation; with threshold 3, a value seen
                    ' twice is not drawn.
                    If lst_TmyCount(iCountValuesFound).iNmbOfItems >= mod_Convert_StringToInteger(Me.tbo_DontShowBarsWithLessThanXValues.Text) Then
                        PointPairList.Add(lst_TmyCount(iCountValuesFound).dItem, lst_TmyCount(iCountValuesFound).iNmbOfItems)
                    End If
                Next iCountValuesFound

                'Draw ADC Calibration Bar Graphic
                Dim myPane1 As GraphPane = Me.zgc_CalibrationZedGraphControl.GraphPane
                Dim myBar1 As BarItem = myPane1.AddBar("Number of values", PointPairList, Color.Red)
                Select Case HistogramType
                    Case 0
                        myPane1.Title.Text = "Offset BEFORE calibration"
                    Case 1
                        myPane1.Title.Text = "Gain BEFORE calibration"
                    Case 2
                        myPane1.Title.Text = "Offset AFTER calibration"
                    Case 3
                        myPane1.Title.Text = "Gain AFTER calibration"
                    Case 4
                        myPane1.Title.Text = "Measured values"
                End Select
                myPane1.XAxis.Title.Text = "Meassured voltage"

                myPane1.YAxis.Title.Text = "Number of values"


                myPane1.Chart.Fill = New Fill(Color.White)
                myPane1.YAxis.MajorGrid.IsZeroLine = True
                myPane1.XAxis.MajorGrid.IsZeroLine = True

                myPane1.XAxis.MajorGrid.IsVisible = True
                myPane1.YAxis.MajorGrid.IsVisible = True

                myPane1.XAxis.MajorGrid.Color = Color.White
                myPane1.YAxis.MajorGrid.Color = Color.White

                ' Padding of 50 µV on each side keeps the outermost bars off the axis edges.
                myPane1.XAxis.Scale.Max = dMax + 0.00005
                myPane1.XAxis.Scale.Min = dMin - 0.00005

                ' Puts each bar's count above it with no decimals.
                BarItem.CreateBarLabels(myPane1, False, "f0")

                'Created labels with statistical information and add it to me ZedGraph 
                'Calc average value
                For iCountValuesFound As Integer = 0 To lst_dDataToShowInDisagram.Count - 1 Step 1
                    dAverageValue = dAverageValue + lst_dDataToShowInDisagram(iCountValuesFound)
                Next iCountValuesFound
                ' Divides by the expected sample count, which equals the list length for the five
                ' histogram types because one value is added per index.
                dAverageValue = dAverageValue / Convert.ToDouble(iExpectedDataFromDataStorageModul)

                'Statistic in Histogram
                Dim RepTypeTextObj As New TextObj("Average value: " + dAverageValue.ToString("00.000000") + "V", 0.01, 0.05, CoordType.ChartFraction)

                RepTypeTextObj.Location.AlignH = AlignH.Left  'left justify the text
                RepTypeTextObj.Location.AlignV = AlignV.Bottom     'bottom align the text
                RepTypeTextObj.FontSpec.Border.IsVisible = False
                RepTypeTextObj.FontSpec.Fill = New Fill(Color.White)
                myPane1.GraphObjList.Add(RepTypeTextObj)

                Dim MinTextObj As New TextObj("Min. value: " + dMin.ToString("00.000000") + "V", 0.01, 0.09, CoordType.ChartFraction)

                MinTextObj.Location.AlignH = AlignH.Left  'left justify the text
                MinTextObj.Location.AlignV = AlignV.Bottom     'bottom align the text
                MinTextObj.FontSpec.Border.IsVisible = False
                MinTextObj.FontSpec.Fill = New Fill(Color.White)
                myPane1.GraphObjList.Add(MinTextObj)

                Dim MaxTextObj As New TextObj("Max. value: " + dMax.ToString("00.000000") + "V", 0.01, 0.13, CoordType.ChartFraction)

                MaxTextObj.Location.AlignH = AlignH.Left  'left justify the text
                MaxTextObj.Location.AlignV = AlignV.Bottom     'bottom align the text
                MaxTextObj.FontSpec.Border.IsVisible = False
                MaxTextObj.FontSpec.Fill = New Fill(Color.White)
                myPane1.GraphObjList.Add(MaxTextObj)

                ' Shows the spread both in whole microvolts and in LSB steps, so a spread of
                ' exactly three LSB reads "3.0 24 bits lsb".
                Dim DiffTextObj As New TextObj("Difference: " + ((dMax - dMin) * 1000000).ToString("00") + "µV " + ((dMax - dMin) / cdLTC2380LSB_24Bits22V).ToString("0.0") + " 24 bits lsb", 0.01, 0.17, CoordType.ChartFraction)

                DiffTextObj.Location.AlignH = AlignH.Left  'left justify the text
                DiffTextObj.Location.AlignV = AlignV.Bottom     'bottom align the text
                DiffTextObj.FontSpec.Border.IsVisible = False
                DiffTextObj.FontSpec.Fill = New Fill(Color.White)
                myPane1.GraphObjList.Add(DiffTextObj)

                Dim dStdDev As Double = Me.CalcStdDdev(lst_dDataToShowInDisagram)
                Dim sStdDevUnit As String = "V"
                ' Picks a readable unit: 0.0000025 V becomes 2.5 µV, 0.05 V becomes 50 mV, and one
                ' volt or more stays in V.
                If dStdDev < 0.001 Then
                    dStdDev *= 1000000
                    sStdDevUnit = "µV"
                ElseIf dStdDev < 1 Then
                    dStdDev *= 1000
                    sStdDevUnit = "mV"
                End If

                Dim StdDDTextObj As New TextObj("Standard deviation: " + dStdDev.ToString("00.000000") + sStdDevUnit, 0.497, 0.09, CoordType.ChartFraction)

                StdDDTextObj.Location.AlignH = AlignH.Left  'left justify the text
                StdDDTextObj.Location.AlignV = AlignV.Bottom     'bottom align the text
                StdDDTextObj.FontSpec.Border.IsVisible = False
                StdDDTextObj.FontSpec.Fill = New Fill(Color.White)
                myPane1.GraphObjList.Add(StdDDTextObj)


                'Update Axis
                Me.zgc_CalibrationZedGraphControl.AxisChange()
                'Update screen
                Me.zgc_CalibrationZedGraphControl.Invalidate()

                ' Keeps the selector box in step with the histogram actually drawn.
                Me.cbo_SelectDisplayedHistogramType.SelectedIndex = HistogramType


            End If 'Data in Data storage module found?

        Catch ex As Exception
            ShowMsg("No measurement has yet been carried out for the selection made.", ShowMessage.ShowMsgImage.Padlock)
        End Try


    End Sub

    ''' <summary>
    ''' Set or call the FSP233.
    ''' </summary>
    ''' <returns>Return = String with FSP233 content</returns>
    Private Function ADCConfiguration_SetGet_TimeBaseANDAverageDetermination() As String
        Dim lExtTimeBasePeriod As Long
        Dim lChipAveragingDetermination As Long
        Dim lConfigurationFlags As Long

        ' Running these handlers first puts the text boxes into their post-edit state before their
        ' text is parsed; Convert.ToInt64 throws on non-numeric text and nothing here catches it.
        Me.tbo_xxx_MouseClick(Me, Nothing)
        Me.tbo_ExtTimeBasePeriod_Leave(Me, System.EventArgs.Empty)
        Me.tbo_ChipAveragingDetermination_Leave(Me, System.EventArgs.Empty)

        lExtTimeBasePeriod = Convert.ToInt64(Me.tbo_ExtTimeBasePeriod.Text)
        lChipAveragingDetermination = Convert.ToInt64(Me.tbo_ChipAveragingDetermination.Text)
        lConfigurationFlags = 0
        ' &H20 is bit 5, which is bit 1 of the high hex digit, and 1 is bit 0; both checked gives
        ' &H21, the same bits the reply handler reads from characters 8 and 9.
        If Me.chk_UseExtTimeBaseEnabled.Checked = True Then lConfigurationFlags = lConfigurationFlags + &H20
        If Me.chk_Use16TimesFirmwareAveraging.Checked = True Then lConfigurationFlags = lConfigurationFlags + 1

        ' Layout: four hex characters of time base period, four of averaging, two of flags,
        ' matching the offsets parsed in the reply handler.
        Return mod_Convert_LongToHexString(lExtTimeBasePeriod, 4) + mod_Convert_LongToHexString(lChipAveragingDetermination, 4) + mod_Convert_LongToHexString(lConfigurationFlags, 2)


    End Function

    ''' <summary>
    ''' Computes the standard deviation of a list of double "data".
    ''' </summary>
    ''' <param name="data">List of double with data.</param>
    ''' <returns>Computed standard deviation. If "data" is empty, the function returns Double.NaN.</returns>
    Public Function CalcStdDdev(ByVal data As List(Of Double)) As Double
        ' Population standard deviation, dividing by N rather than N-1; for {1, 3} the mean is 2,
        ' squared distances sum to 2, 2/2 = 1, result 1. An empty list gives 0/0, so NaN.
        Dim avg As Double = 0.0
        For Each item As Double In data
            avg += item
        Next
        avg = avg / data.Count
        Dim sigma As Double = 0.0
        For Each item As Double In data
            Dim a As Double = item - avg
            sigma += a * a
        Next
        Return Math.Sqrt(sigma / data.Count)
    End Function

    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        Try

            ' Accepts replies for this control's USI and module, plus replies addressed with USI 0
            ' and module 0 for FSP 1 or 225; nothing is handled while the control has no parent.
            ' And/Or evaluate every operand.
            If (((Not Me.Parent Is Nothing) And (e.iUSINr = Me.iParentUSINr) And (e.iModuleNr = Me.iParentModuleNr)) Or
                ((Not Me.Parent Is Nothing) And (e.iUSINr = 0) And (e.iModuleNr = 0) And (e.iFSP = 1)) Or
                ((Not Me.Parent Is Nothing) And (e.iUSINr = 0) And (e.iModuleNr = 0) And (e.iFSP = 225))) Then
                Dim dReceivedValue As Double

                ' Cases are tried in order and the first match wins; several case values are
                ' computed at run time from FSP name strings.
                Select Case e.iFSP
                    Case 1
                        Me.sMFU_FSP001_ModuleStatus_Data = e.sData
                    Case 17
                        Me.sFSP017_DataStorageStatus_Data = e.sData
                    Case 18
                        Me.sFSP018_DataStorageCfg_Data = e.sData
                    Case mod_Convert_FSPStringIntoInteger(sFSPxxx_FSPImageStatus)
                        ' Bit 0 of the second hex digit of the reply is the image-ready flag.
                        Me.bFSPxxx_FSPImageStatus_Bit0_FSPImgReady = mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt64(e.sData.Substring(1, 1), 16), 0) 'Check if Bit 0 =1 (0 = invalid; 1 = ready)

                    Case mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_ADCConfiguration)
                        ' Characters 0–3 and 4–7 are read as unsigned hex into the text boxes, and
                        ' the scale is recomputed from them.
                        Me.tbo_ExtTimeBasePeriod.Text = Convert.ToUInt64(e.sData.Substring(0, 4), 16).ToString
                        Me.tbo_ChipAveragingDetermination.Text = Convert.ToUInt64(e.sData.Substring(4, 4), 16).ToString
                        Me.FSPxxx_OnChipADCScale_Calc()

                        ' Bit 1 of digit 8 is flag bit 5 (&H20), and bit 0 of digit 9 is flag bit
                        ' 0, mirroring the packing in
                        ' ADCConfiguration_SetGet_TimeBaseANDAverageDetermination.
                        Me.chk_UseExtTimeBaseEnabled.Checked = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt64(e.sData.Substring(8, 1), 16), 1))
                        Me.chk_Use16TimesFirmwareAveraging.Checked = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt64(e.sData.Substring(9, 1), 16), 0))


                    Case mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_ADCCalibrationGAIN)
                        ' Six hex digits are read as an unsigned 24-bit value and divided by
                        ' iGainResolution, so the shown gain is never negative.
                        dReceivedValue = CDbl(Convert.ToInt64(e.sData.Substring(0, 6), 16)) / CDbl(iGainResolution)
                        Me.lbl_ADCCalibrationGain.Text = dReceivedValue.ToString("00.000000")
                        Me.lbl_ADCCalibrationGain.BackColor = ProjectWideConstants.cColorBackUnchanged

                    Case mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_ADCCalibrationOFFSET)
                        ' Appending "00" puts the 24-bit value at the top of a 32-bit word, so its
                        ' sign bit becomes bit 31; "FFFFFF" becomes &HFFFFFF00, which is -256.
                        dReceivedValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                        Me.lbl_ADCCalibrationOffset.Text = dReceivedValue.ToString("00.000000") + "V"
                        Me.lbl_ADCCalibrationOffset.BackColor = ProjectWideConstants.cColorBackUnchanged

                    Case mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_ADCFAVResult)
                        ' Padding to 16 hex digits and an arithmetic shift right by 40
                        ' sign-extends the 24-bit reading; "FFFFFF" gives -1 and "7FFFFF" gives
                        ' 8388607 before scaling to volts.
                        Me.dMainADCValue = Convert.ToDouble((Convert.ToInt64(e.sData.Substring(0, 6) + "0000000000", 16) >> 40) * cdLTC2380LSB_24Bits22V)

                    Case mod_Convert_FSPStringIntoInteger("FSP225_SW_HighSpeedStream_Synchronized")
                        Me.sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = e.sData
                End Select

            End If
        Catch ex As Exception
            ' A short or non-hex reply fails in Substring or Convert and is reported here.
            ShowMsg(ex, "uc_ADCCalibration_24Bits - EvaluateResponseOfReadFSPxx_Event", ShowMessage.ShowMsgImage.StopHand)
        End Try

    End Sub

#End Region
End Class
End Namespace
