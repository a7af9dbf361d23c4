' A user control that turns measured-value strings into four channels of raw and voltage values
' and draws one histogram per tab. Each string carries two 16-bit hex fields, and successive
' strings alternate between the CH1/CH2 pair and the CH3/CH4 pair. lst_sMeassuredValues runs
' PrepareData, which fills the shared per-channel lists, and then
' GenerateADCCalibrationResultGraph, which reads those lists to draw the charts and the statistics
' text. lst_sLabeling supplies the channel names used for the tab captions and the CSV headers.
' The CSV export reads the same lists, so it writes whatever the last PrepareData call produced.
Namespace Power_Config_Advanced
Partial Friend Class uc_DS_Filter_2
    Implements uc_DataStorage.Ilst_sMeassuredValues
    Implements uc_DataStorage.Ilst_sLabeling

    ''' <summary>
    ''' Channel names in CH1..CH4 order. The list starts empty, and the CSV export reads entries 0
    ''' to 3, so lst_sLabeling must supply four names before an export can succeed.
    ''' </summary>
    Private lst_Labeling As New List(Of String)

    ''' <summary>
    ''' Raw signed 16-bit readings for CH1..CH4 at indexes 0 to 3. They are kept for the hex columns
    ''' of the CSV export.
    ''' </summary>
    Private lst_lMeassuredValuesCH() As List(Of Long) = {New List(Of Long), New List(Of Long), New List(Of Long), New List(Of Long)}
    ''' <summary>
    ''' Voltages for CH1..CH4 that match the raw list entry by entry: each is the raw value times
    ''' dLSBSignificance.
    ''' </summary>
    Private lst_dMeassuredValuesCH() As List(Of Double) = {New List(Of Double), New List(Of Double), New List(Of Double), New List(Of Double)}

    ''' <summary>
    ''' One histogram bin: a distinct voltage and how often it occurred. Because this is a value
    ''' type, a count is changed by copying the element, editing the copy and writing it back.
    ''' </summary>
    Public Structure TmyCount
        Dim dItem As Double
        Dim iNmbOfItems As Integer
    End Structure

    'The LSB significance is used to calculate the voltage from the binary values received. 
    'By default it is 1.25/4096.
    Dim dLSBSignificance As Double

    ''' <summary>
    ''' Entry point for new data: it replaces all four channels' values and then redraws every
    ''' chart.
    ''' </summary>
    Public Sub lst_sMeassuredValues(ByVal lst As System.Collections.Generic.List(Of String)) Implements uc_DataStorage.Ilst_sMeassuredValues.lst_sMeassuredValues
        PrepareData(lst)

        GenerateADCCalibrationResultGraph()
    End Sub

    ''' <summary>
    ''' Keeps the caller's list itself, so later changes to it show up in the export headers. Tab
    ''' captions change only when the list has exactly four names.
    ''' </summary>
    Public Sub lst_sLabeling(ByVal lst As System.Collections.Generic.List(Of String)) Implements uc_DataStorage.Ilst_sLabeling.lst_sLabeling

        lst_Labeling = lst
        LabelTabPages(lst)

    End Sub

    ''' <summary>
    ''' dLSBSignificance stays 0 here, so every voltage that PrepareData computes becomes 0.
    ''' </summary>
    Friend Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The default LSB value equals 1.25/4096. The position is set before the load handler is
    ''' called directly, so the control comes to the front right away; the Load event later runs the
    ''' same handler again.
    ''' </summary>
    Friend Sub New(ByVal iconstructorPosLeft As Integer, ByVal iconstructorPosTop As Integer, Optional ByVal dconstructorLSBSignificance As Double = 0.00030517578125)

        ' This call is required by the designer.
        InitializeComponent()

        Me.Left = iconstructorPosLeft
        Me.Top = iconstructorPosTop

        dLSBSignificance = dconstructorLSBSignificance

        LoadThisUserControl_Load(Me, EventArgs.Empty)

    End Sub

    Private Sub LoadThisUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BringToFront()

    End Sub

    Private Sub LabelTabPages(ByVal lst As System.Collections.Generic.List(Of String))
        ' Any count other than four leaves the tab captions unchanged, although lst_sLabeling has
        ' still stored the list.
        If lst.Count = 4 Then
            For iLS As Integer = 0 To lst.Count - 1
                Me.tc.TabPages(iLS).Text = lst(iLS)
            Next
        End If

    End Sub

    Private Sub tbo_DontShowBarsWithLessThanXValues_Leave(sender As Object, e As System.EventArgs) Handles tbo_DontShowBarsWithLessThanXValues.Leave

        ' Validation runs only when data exists, because the CH1 sample count is passed as the
        ' limit for the threshold.
        If lst_dMeassuredValuesCH(0).Count > 0 Then
            tbo_DontShowBarsWithLessThanXValues.Text = mod_Strings_CheckAndFormatValue(tbo_DontShowBarsWithLessThanXValues.Text, Convert.ToDouble(lst_dMeassuredValuesCH(0).Count), 0, "The number of values must not", "", "0", Name & "-" & mod_Functions_StringRight(tbo_DontShowBarsWithLessThanXValues.Name, tbo_DontShowBarsWithLessThanXValues.Name.Length - 4), False)

        End If

    End Sub

    ''' <summary>
    ''' Redraws from the stored lists with the current threshold text, without parsing any data
    ''' again.
    ''' </summary>
    Private Sub btn_UpdateHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UpdateHistogram.Click
        GenerateADCCalibrationResultGraph()

    End Sub

    ''' <summary>
    ''' Sorts the incoming list into the correct list, because the incoming elements are already ordered
    ''' </summary>
    ''' <param name="lst">Incoming data to be sorted.</param>
    ''' <remarks></remarks>
    Private Sub PrepareData(ByVal lst As System.Collections.Generic.List(Of String))

        ' The value is signed. Padding the four hex digits with twelve zeros puts them in the top
        ' 16 bits of an Int64, and the arithmetic right shift by 48 sign-extends them. "1A2B"
        ' gives 6699 (about 2.0444 V at 1.25/4096), while "FFFF" gives -1 and "8000" gives -32768.
        Dim lOneChannelsBinVal As Long

        ' Toggles with each string. The 1st, 3rd, 5th… strings feed CH1/CH2 and the 2nd, 4th… feed
        ' CH3/CH4, so with an odd string count CH1/CH2 hold one value more.
        Dim flg_2ChannelInOneString As Boolean = False

        ' Old data is dropped first, so each call shows only the latest list. Each string needs at
        ' least eight hex characters; otherwise Substring or Convert.ToInt64 throws and the lists
        ' are left partly filled.
        For iLC As Integer = 0 To lst_lMeassuredValuesCH.Count - 1
            lst_lMeassuredValuesCH(iLC).Clear()
            lst_dMeassuredValuesCH(iLC).Clear()
        Next

        For Each sValue As String In lst
            If flg_2ChannelInOneString = False Then
                flg_2ChannelInOneString = True

                'If the counter is even, add the translated value of ch1rep1 and ch2rep1
                'Right-shift the highest 16 bits in the Int64 value to extract them from the Int64 value
                lOneChannelsBinVal = Convert.ToInt64(sValue.Substring(0, 4) & "000000000000", 16) >> 48
                ' CH1 comes from characters 0–3 and CH2 from characters 4–7, and both are always
                ' appended together, so their lists always have equal length.
                lst_lMeassuredValuesCH(0).Add(lOneChannelsBinVal)
                lst_dMeassuredValuesCH(0).Add((lOneChannelsBinVal * dLSBSignificance))

                lOneChannelsBinVal = Convert.ToInt64(sValue.Substring(4, 4) & "000000000000", 16) >> 48
                lst_lMeassuredValuesCH(1).Add(lOneChannelsBinVal)
                lst_dMeassuredValuesCH(1).Add((lOneChannelsBinVal * dLSBSignificance))

            Else
                flg_2ChannelInOneString = False

                ' CH3 and CH4 use the same character positions as CH1 and CH2, taken from the next
                ' string.
                lOneChannelsBinVal = Convert.ToInt64(sValue.Substring(0, 4) & "000000000000", 16) >> 48
                lst_lMeassuredValuesCH(2).Add(lOneChannelsBinVal)
                lst_dMeassuredValuesCH(2).Add((lOneChannelsBinVal * dLSBSignificance))

                lOneChannelsBinVal = Convert.ToInt64(sValue.Substring(4, 4) & "000000000000", 16) >> 48
                lst_lMeassuredValuesCH(3).Add(lOneChannelsBinVal)
                lst_dMeassuredValuesCH(3).Add((lOneChannelsBinVal * dLSBSignificance))
            End If
        Next


    End Sub

    ''' <summary>
    ''' For each channel this builds a table of distinct values with counts and finds the min and
    ''' max. It draws bars for the values that meet the threshold, then overlays the average, min,
    ''' max, difference and standard deviation as text.
    ''' </summary>
    Private Sub GenerateADCCalibrationResultGraph()
        Try
            Dim dCurrentValue As Double

            Dim dReference_Max As Double
            Dim dReference_Min As Double

            Dim lstChanCount As New List(Of TmyCount)

            Dim idx As Integer

            Dim dAverageValue As Double

            Dim MyChart As ZedGraph.ZedGraphControl

            For iChan As Integer = 0 To 3

                lstChanCount.Clear()
                ' The seeds assume voltages within −11 to 11 V; any value in that range replaces
                ' them on the first comparison.
                dReference_Max = -11
                dReference_Min = 11
                dAverageValue = 0

                MyChart = New ZedGraph.ZedGraphControl
                ' Each tab must hold a chart named zgc_CH1..zgc_CH4. If the name is not found,
                ' MyChart is Nothing and the next chart call throws into the Catch.
                MyChart = tc.TabPages(iChan).Controls.Item("zgc_CH" & (iChan + 1).ToString("0"))

                ' A channel with no values keeps its previous chart.
                If lst_dMeassuredValuesCH(iChan).Count > 0 Then

                    'Count the values and calculate the minimum and maximum values
                    For ic As Integer = 0 To lst_dMeassuredValuesCH(iChan).Count - 1

                        dCurrentValue = lst_dMeassuredValuesCH(iChan)(ic)

                        'Is this value already counted?
                        idx = lstChanCount.FindIndex(Function(c As TmyCount) c.dItem = dCurrentValue)
                        ' Exact equality works because every voltage is a whole multiple of
                        ' dLSBSignificance. The search is linear, so the time grows with samples
                        ' times distinct values.
                        If idx < 0 Then
                            Dim myC As New TmyCount
                            myC.dItem = dCurrentValue
                            myC.iNmbOfItems = 1

                            lstChanCount.Add(myC)
                        Else
                            ' Copy, increment and write back. Changing lstChanCount(idx) directly
                            ' would only change a temporary copy of the structure.
                            Dim T As TmyCount = lstChanCount(idx)
                            T.iNmbOfItems += 1
                            lstChanCount(idx) = T
                        End If

                        ' These lines test the last bin, which is the current value only when it
                        ' was just added. Every distinct value is tested when first appended, so
                        ' the min and max still cover all values.
                        If dReference_Max < lstChanCount.Item(lstChanCount.Count - 1).dItem Then dReference_Max = lstChanCount.Item(lstChanCount.Count - 1).dItem
                        If dReference_Min > lstChanCount.Item(lstChanCount.Count - 1).dItem Then dReference_Min = lstChanCount.Item(lstChanCount.Count - 1).dItem
                    Next

                    '*** start: zedgraph***

                    'Clear chart; otherwise values will be added every time the graphic is regenerated
                    MyChart.GraphPane.CurveList.Clear()
                    ' Removing the old text objects stops the statistics labels from piling up on
                    ' each redraw.
                    MyChart.GraphPane.GraphObjList.Clear()

                    Dim BarList As New ZedGraph.PointPairList
                    BarList.Clear()

                    ' The threshold affects only the bars. With a threshold of 3, a value seen
                    ' twice gets no bar but still counts toward the min, max, average and
                    ' deviation.
                    For icc As Integer = 0 To lstChanCount.Count - 1
                        'Do not show values that occur less than set times (<num_DontShowBarsWithLessThanXValues> times)
                        If lstChanCount.Item(icc).iNmbOfItems >= mod_Convert_StringToInteger(tbo_DontShowBarsWithLessThanXValues.Text) Then

                            ' X is the voltage and Y is how often it occurred.
                            BarList.Add(lstChanCount.Item(icc).dItem, lstChanCount.Item(icc).iNmbOfItems)
                        End If
                    Next

                    Dim pane As New ZedGraph.GraphPane()

                    ' All later settings apply to the chart's own pane.
                    pane = MyChart.GraphPane

                    Dim bar As ZedGraph.BarItem = pane.AddBar("Number of values", BarList, Color.Red)
                    pane.Title.Text = "Measured values"
                    pane.XAxis.Title.Text = "Meassured voltage"
                    pane.YAxis.Title.Text = "Number of values"

                    pane.Chart.Fill = New ZedGraph.Fill(Color.White)

                    pane.YAxis.MajorGrid.IsZeroLine = True
                    pane.XAxis.MajorGrid.IsZeroLine = True

                    pane.XAxis.MajorGrid.IsVisible = True
                    pane.YAxis.MajorGrid.IsVisible = True

                    pane.XAxis.MajorGrid.Color = Color.Violet
                    pane.YAxis.MajorGrid.Color = Color.Violet

                    ' Adds a 50 µV margin on each side of the measured range.
                    pane.XAxis.Scale.Max = dReference_Max + 0.00005
                    pane.XAxis.Scale.Min = dReference_Min - 0.00005
                    ' Writes each bar's count above it as a whole number.
                    ZedGraph.BarItem.CreateBarLabels(pane, False, "f0")

                    'Calculate the average voltage
                    For ic As Integer = 0 To lst_dMeassuredValuesCH(iChan).Count - 1
                        dAverageValue += lst_dMeassuredValuesCH(iChan)(ic)
                    Next
                    ' The count is above zero here because of the check at the top of the channel
                    ' loop.
                    dAverageValue /= lst_dMeassuredValuesCH(iChan).Count

                    ' Positions are fractions of the chart area. The left column sits at x≈0.01
                    ' with y 0.05, 0.09 and 0.13, and the right column at x≈0.5.
                    Dim t1 As ZedGraph.TextObj = New ZedGraph.TextObj("Average value: " & dAverageValue.ToString("00.000000") & "V", 0.0097, 0.05, ZedGraph.CoordType.ChartFraction)
                    t1.Location.AlignH = ZedGraph.AlignH.Left
                    t1.Location.AlignV = ZedGraph.AlignV.Bottom
                    t1.FontSpec.Border.IsVisible = False
                    ' Set the Fill mode to a solid color
                    t1.FontSpec.Fill = New ZedGraph.Fill(Color.White)
                    ' Add the TextObj to the GraphObjList so it's actually drawn
                    pane.GraphObjList.Add(t1)

                    '1st lower part: minimum voltage
                    Dim t2 As ZedGraph.TextObj = New ZedGraph.TextObj("Min. value: " & dReference_Min.ToString("00.000000") & "V", 0.01, 0.09, ZedGraph.CoordType.ChartFraction)
                    t2.Location.AlignH = ZedGraph.AlignH.Left
                    t2.Location.AlignV = ZedGraph.AlignV.Bottom
                    t2.FontSpec.Border.IsVisible = False
                    ' Set the Fill mode to a solid color
                    t2.FontSpec.Fill = New ZedGraph.Fill(Color.White)
                    ' Add the TextObj to the GraphObjList so it's actually drawn
                    pane.GraphObjList.Add(t2)

                    '2 lower part: maximum voltage
                    Dim t3 As ZedGraph.TextObj = New ZedGraph.TextObj("Max. value: " & dReference_Max.ToString("00.000000") & "V", 0.01, 0.13, ZedGraph.CoordType.ChartFraction)
                    t3.Location.AlignH = ZedGraph.AlignH.Left
                    t3.Location.AlignV = ZedGraph.AlignV.Bottom
                    t3.FontSpec.Border.IsVisible = False
                    ' Set the Fill mode to a solid color
                    t3.FontSpec.Fill = New ZedGraph.Fill(Color.White)
                    ' Add the TextObj to the GraphObjList so it's actually drawn
                    pane.GraphObjList.Add(t3)

                    '3 lower part: difference
                    Dim t4 As ZedGraph.TextObj = New ZedGraph.TextObj("Difference: " & ((dReference_Max - dReference_Min) * 1000000).ToString("00") & "µV " & ((dReference_Max - dReference_Min) / dLSBSignificance).ToString("0.0") & "24 bits lsb", 0.5, 0.05, ZedGraph.CoordType.ChartFraction)
                    ' The range is shown in µV and in LSB steps. For raw values 6699 and 6701 at
                    ' 1.25/4096 the range is 0.0006103515625 V, so the text reads "610µV 2.0"
                    ' followed by "24 bits lsb".
                    t4.Location.AlignH = ZedGraph.AlignH.Left
                    t4.Location.AlignV = ZedGraph.AlignV.Bottom
                    t4.FontSpec.Border.IsVisible = False
                    ' Set the Fill mode to a solid color
                    t4.FontSpec.Fill = New ZedGraph.Fill(Color.White)
                    ' Add the TextObj to the GraphObjList so it's actually drawn
                    pane.GraphObjList.Add(t4)

                    '4 lower part: standard deviation
                    Dim dStdDev As Double
                    Dim sUnit As String

                    ' Takes the deviation over all samples of the channel, including those hidden
                    ' by the bar threshold.
                    dStdDev = CalcStdDdev(lst_dMeassuredValuesCH(iChan))
                    sUnit = "V"

                    ' Picks a readable unit: 0.00025 V becomes 250 µV, 0.05 V becomes 50 mV, and
                    ' values of 1 V and above stay in V.
                    If dStdDev < 0.001 Then
                        dStdDev *= 1000000
                        sUnit = "µV"
                    ElseIf dStdDev < 1 Then
                        dStdDev *= 1000
                        sUnit = "mV"
                    End If

                    Dim t5 As ZedGraph.TextObj = New ZedGraph.TextObj("Standard deviation: " & dStdDev.ToString("00.000000") & sUnit, 0.497, 0.09, ZedGraph.CoordType.ChartFraction)
                    t5.Location.AlignH = ZedGraph.AlignH.Left
                    t5.Location.AlignV = ZedGraph.AlignV.Bottom
                    t5.FontSpec.Border.IsVisible = False
                    ' Set the Fill mode to a solid color
                    t5.FontSpec.Fill = New ZedGraph.Fill(Color.White)
                    ' Add the TextObj to the GraphObjList so it's actually drawn
                    pane.GraphObjList.Add(t5)

                    ' AxisChange recalculates the axes for the new curve, and Invalidate makes the
                    ' control repaint.
                    MyChart.AxisChange()
                    MyChart.Invalidate()
                    '***end: zedgraph***

                End If

            Next

        Catch ex As Exception
            ' Any exception while building the charts ends the loop and shows its error message.
            ' Channels not yet drawn keep their old charts.
            ShowMessage.ShowMessage.ShowMsg(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Population standard deviation, dividing by N rather than N−1. For {1, 3} the mean is 2, the
    ''' squares sum to 2, and the result is √(2/2) = 1. An empty list gives 0/0, so the result is
    ''' NaN.
    ''' </summary>
    Public Function CalcStdDdev(ByVal data As List(Of Double)) As Double
        'Calculate mean
        Dim mean As Double = 0
        For Each d As Double In data
            mean += d
        Next
        mean /= data.Count

        'Sum squares
        Dim sumOfSquares As Double = 0
        Dim diff As Double
        For Each d As Double In data
            diff = d - mean
            sumOfSquares += diff * diff
        Next

        'Calculate standard deviation
        Return Math.Sqrt(sumOfSquares / data.Count)

    End Function

    Private Sub btn_WriteMeasuredValuesIntoCSVFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteMeasuredValuesIntoCSVFile.Click

        Dim SaveFD As New System.Windows.Forms.SaveFileDialog

        Try

            ' With no remembered folder, the export starts in
            ' Documents\PowerConfigAdvanced\DataStorage and creates that folder if needed.
            If ProjectWideVariables.sDataStorageValuesFile_Path = String.Empty Then
                ProjectWideVariables.sDataStorageValuesFile_Path = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
                ProjectWideVariables.sDataStorageValuesFile_Path = System.IO.Path.Combine(ProjectWideVariables.sDataStorageValuesFile_Path, "PowerConfigAdvanced\DataStorage")

                If IO.Directory.Exists(ProjectWideVariables.sDataStorageValuesFile_Path) = False Then
                    System.IO.Directory.CreateDirectory(ProjectWideVariables.sDataStorageValuesFile_Path)
                End If
            End If

            SaveFD.InitialDirectory = ProjectWideVariables.sDataStorageValuesFile_Path

            ' The suggested name is timestamped, so repeated exports do not collide by default.
            SaveFD.FileName = "DataStorage_" & mod_Functions_SuggestionForFileName() & "_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".csv"
            SaveFD.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"

            If SaveFD.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then

                ' An existing file is first copied to a timestamped .xbak file, replacing its last
                ' four characters, and then deleted. If the copy fails, for example because a
                ' backup from the same second exists, the target stays untouched.
                If System.IO.File.Exists(SaveFD.FileName) Then
                    System.IO.File.Copy(SaveFD.FileName, SaveFD.FileName.Substring(0, SaveFD.FileName.Length - 4) & "_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xbak")
                    System.IO.File.Delete(SaveFD.FileName)
                End If

                'Write the values currently shown in the histograms into a CSV file.
                Using myFile As IO.StreamWriter = IO.File.CreateText(SaveFD.FileName)

                ' The first line lists the four channel names and the LSB value used for the
                ' voltage columns.
                myFile.Write("Export: " & lst_Labeling(0) & ", " & lst_Labeling(1) & ", " & lst_Labeling(2) & ", " & lst_Labeling(3) & ";;LSB for voltage calculation: " & dLSBSignificance.ToString & vbCrLf)
                myFile.Write("Number;" & lst_Labeling(0) & " (hex);" & lst_Labeling(0) & " (volt);" & lst_Labeling(1) & " (hex);" & lst_Labeling(1) & " (volt);" & lst_Labeling(2) & " (hex);" & lst_Labeling(2) & " (volt);" & lst_Labeling(3) & " (hex);" & lst_Labeling(3) & " (volt);" & vbCrLf)

                ' The row count follows CH1. CH3 and CH4 may hold one value fewer; their fields
                ' stay empty in that row.
                For i As Integer = 0 To lst_lMeassuredValuesCH(0).Count - 1
                    ' The row number is zero-padded to six digits and followed by the CH1 hex and
                    ' voltage.
                    myFile.Write(i.ToString("000000") & ";")
                    myFile.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(0)(i), 8) & "H;")
                    myFile.Write(lst_dMeassuredValuesCH(0)(i).ToString("00.000000") & ";")

                    ' CH2 can be indexed with i without a check, because PrepareData always fills
                    ' CH1 and CH2 in pairs.
                    myFile.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(1)(i), 8) & "H;")
                    myFile.Write(lst_dMeassuredValuesCH(1)(i).ToString("00.000000") & ";")

                    ' CH3 and CH4 are also filled in pairs, so one bounds check covers both.
                    If i < lst_lMeassuredValuesCH(2).Count Then
                    myFile.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(2)(i), 8) & "H;")
                    myFile.Write(lst_dMeassuredValuesCH(2)(i).ToString("00.000000") & ";")

                    myFile.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(3)(i), 8) & "H;")
                    myFile.Write(lst_dMeassuredValuesCH(3)(i).ToString("00.000000") & vbCrLf)
                    Else
                        myFile.Write(";;;" & vbCrLf)
                    End If
                Next

                myFile.Flush()
                myFile.Close()
                End Using

                ' Remembers the chosen folder so the next export opens there.
                ProjectWideVariables.sDataStorageValuesFile_Path = IO.Path.GetDirectoryName(SaveFD.FileName)

                ShowMessage.ShowMessage.ShowMsg("The data has been saved successfully.", ShowMessage.ShowMsgImage.Info, "Data saved in file", "Microsoft Sans Serif", 8)

            End If

        Catch ex As Exception
            ' Missing channel names, IO errors and a failed backup copy all end up here. If the
            ' old file was already deleted, only its .xbak copy remains.
            ShowMessage.ShowMessage.ShowMsg(ex)

        End Try

    End Sub

End Class
End Namespace
