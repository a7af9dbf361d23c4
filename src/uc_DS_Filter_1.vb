' Receives raw measurement strings and labels from the data-storage side through two interface
' methods, decodes each string into a signed integer and a scaled voltage, and shows them as a
' histogram of how often each distinct value occurs. PrepareData must fill the two parallel value
' lists before GenerateADCCalibrationResultGraph reads them, and the Update button redraws from
' those same lists using the current minimum-count filter. The graph also carries text boxes with
' average, minimum, maximum, spread and standard deviation. A save button writes the raw and
' scaled lists, with the first label as a header, to a CSV file whose folder is kept in a
' project-wide variable.
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Public Class uc_DS_Filter_1
    Implements uc_DataStorage.Ilst_sMeassuredValues
    Implements uc_DataStorage.Ilst_sLabeling


#Region "Private variables"

    ''' <summary>
    ''' Labels handed in by lst_sLabeling; only the first entry is used, as the CSV header.
    ''' </summary>
    Dim lst_Labeling As New List(Of String)
    ''' <summary>
    ''' Raw decoded integers, kept index-aligned with lst_dMeassuredValues so the CSV export can
    ''' write both side by side.
    ''' </summary>
    Dim lst_lMeassuredValues As New List(Of Long)
    Dim lst_dMeassuredValues As New List(Of Double)

    ''' <summary>
    ''' Scale factor applied to every raw value; the scaled results are shown and exported with a V
    ''' suffix.
    ''' </summary>
    Dim dLSBSignificance As Double

#End Region

#Region "Public properties"

#End Region

#Region "Public methods"

#End Region

#Region "Public events"

    ''' <summary>
    ''' Entry point for new data: the lists are rebuilt first, then the graph is redrawn from them,
    ''' so the graph always reflects the latest call.
    ''' </summary>
    Public Sub lst_sMeassuredValues(ByVal lst As System.Collections.Generic.List(Of String)) Implements uc_DataStorage.Ilst_sMeassuredValues.lst_sMeassuredValues
        PrepareData(lst)
        GenerateADCCalibrationResultGraph()
    End Sub

    Public Sub lst_sLabeling(ByVal lst As System.Collections.Generic.List(Of String)) Implements uc_DataStorage.Ilst_sLabeling.lst_sLabeling
        ' Keeps a reference to the caller's list, not a copy, so later changes by the caller show
        ' up in the export header.
        lst_Labeling = lst
    End Sub

#End Region

#Region "Private properties"

    ''' <summary>
    ''' One histogram bucket: a distinct scaled value and how many times it occurred.
    ''' </summary>
    Structure TmyCount
        Dim dItem As Double
        Dim iNmbOfItems As Integer
    End Structure

#End Region

#Region "Private methods"

    ''' <summary>
    ''' Leaves dLSBSignificance at its default of zero and does not touch the position.
    ''' </summary>
    Friend Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Position and scale factor are applied after InitializeComponent so the designer defaults do
    ''' not overwrite them.
    ''' </summary>
    Friend Sub New(ByVal iconstructorPosLeft As Integer, ByVal iconstructorPosTop As Integer, Optional ByVal dconstructorLSBSignificance As Double = 0.0000013113021850585938)

        ' The InitializeComponent() call is required by the Windows Form Designer. 
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Left = iconstructorPosLeft
        Me.Top = iconstructorPosTop
        dLSBSignificance = dconstructorLSBSignificance

        ' Runs the Load handler directly so the control is brought to the front at construction;
        ' the Handles clause runs it again on the real Load event.
        Call LoadThisUserControl_Load(Me, System.EventArgs.Empty)

    End Sub

    Private Sub LoadThisUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BringToFront()
    End Sub

    Private Sub tbo_DontShowBarsWithLessThanXValues_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DontShowBarsWithLessThanXValues.Leave
        ' The check only runs once values are loaded, because the current value count is passed
        ' along with 0; the name suffix is the control name minus its first four characters.
        If lst_dMeassuredValues.Count > 0 Then
            tbo_DontShowBarsWithLessThanXValues.Text = mod_Strings_CheckAndFormatValue(tbo_DontShowBarsWithLessThanXValues.Text, lst_dMeassuredValues.Count, 0, "The number of values must not", "", "0", Me.Name & "-" & mod_Functions_StringRight(tbo_DontShowBarsWithLessThanXValues.Name, tbo_DontShowBarsWithLessThanXValues.Name.Length - 4), False)
        End If
    End Sub

    Private Sub btn_UpdateHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UpdateHistogram.Click
        GenerateADCCalibrationResultGraph()
    End Sub

    ''' <summary>
    ''' Both lists are cleared first, so each call replaces the previous data set rather than
    ''' appending to it.
    ''' </summary>
    Private Sub PrepareData(ByVal lst As List(Of String))
        Dim lMeassuredValue As Long

        lst_lMeassuredValues.Clear()
        lst_dMeassuredValues.Clear()

        For Each sMeassuredValue As String In lst
            ' Takes six hex digits after the first two characters and pads them with ten zeros so
            ' the 24-bit value fills the top of a 64-bit word; the arithmetic shift right by 40
            ' then brings it back down with its sign extended. E.g. "FFFFFF" gives -1, "800000"
            ' gives -8388608, "000010" gives 16. Strings shorter than eight characters make
            ' Substring throw.
            lMeassuredValue = Convert.ToInt64(sMeassuredValue.Substring(2, 6) & "0000000000", 16) >> 40
            lst_lMeassuredValues.Add(lMeassuredValue)
            lst_dMeassuredValues.Add(lMeassuredValue * dLSBSignificance)

        Next
    End Sub

    ''' <summary>
    ''' Builds the histogram in two passes: the first groups equal scaled values into buckets and
    ''' tracks the extremes, the second plots only the buckets that meet the minimum count from the
    ''' text box.
    ''' </summary>
    Private Sub GenerateADCCalibrationResultGraph()
        Try
            Dim dAverageMeassuredValueSum As Double = 0
            Dim dtempMeassuredValue As Double
            ' The extremes are seeded at 11 and -11, so any value inside that range replaces them
            ' on the first item.
            Dim dValueMin As Double = 11
            Dim dValueMax As Double = -11
            Dim lstValueCount As New List(Of TmyCount)
            Dim tempValueCount As TmyCount
            Dim tmpString As String
            Dim tmpdouble As Double
            Dim zp As New ZedGraph.PointPairList
            Dim iLSToffset As Integer

            lstValueCount.Clear()

            If lst_dMeassuredValues.Count > 0 Then
                For i As Integer = 0 To lst_dMeassuredValues.Count - 1
                    dtempMeassuredValue = lst_dMeassuredValues.Item(i)
                    ' Exact Double equality is used for grouping; equal raw integers times the
                    ' same factor yield equal doubles, so each raw value gets one bucket.
                    iLSToffset = lstValueCount.FindIndex(Function(c) c.dItem = dtempMeassuredValue)
                    If iLSToffset < 0 Then
                        'Add value
                        tempValueCount = New TmyCount With {.dItem = dtempMeassuredValue, .iNmbOfItems = 1}
                        lstValueCount.Add(tempValueCount)
                    Else
                        'Increment
                        tempValueCount = lstValueCount.Item(iLSToffset)
                        tempValueCount.iNmbOfItems += 1
                        lstValueCount.Item(iLSToffset) = tempValueCount
                    End If

                    ' Checking the last list entry still covers every distinct value, because each
                    ' one is the last entry right after it is added; for a repeated value the
                    ' check just re-tests an already seen bucket.
                    If dValueMax < lstValueCount.Item(lstValueCount.Count - 1).dItem Then _
                        dValueMax = lstValueCount.Item(lstValueCount.Count - 1).dItem
                    If dValueMin > lstValueCount.Item(lstValueCount.Count - 1).dItem Then _
                        dValueMin = lstValueCount.Item(lstValueCount.Count - 1).dItem

                Next

                ' Old curves and text objects are removed so that repeated redraws from the Update
                ' button do not stack bars and labels.
                zgc_ZedGraphControl.GraphPane.CurveList.Clear()
                zgc_ZedGraphControl.GraphPane.GraphObjList.Clear()
                zp.Clear()

                For i As Integer = 0 To lstValueCount.Count - 1

                    ' The threshold text is converted again on every bucket; buckets with fewer
                    ' occurrences than it are left out of the plot but still count for min, max
                    ' and average.
                    If lstValueCount.Item(i).iNmbOfItems < mod_Convert_StringToInteger(tbo_DontShowBarsWithLessThanXValues.Text) Then Continue For

                    zp.Add(lstValueCount.Item(i).dItem, lstValueCount.Item(i).iNmbOfItems)

                Next

                With zgc_ZedGraphControl.GraphPane
                    Dim myBar As ZedGraph.BarItem = .AddBar("Number of values", zp, Drawing.Color.Red)
                    .Title.Text = "Measured values"
                    .XAxis.Title.Text = "Meassured voltage"
                    .YAxis.Title.Text = "Number of values"
                    .Chart.Fill = New ZedGraph.Fill(System.Drawing.Color.White)

                    .YAxis.MajorGrid.IsZeroLine = True
                    .XAxis.MajorGrid.IsZeroLine = True
                    .XAxis.MajorGrid.IsVisible = True
                    .YAxis.MajorGrid.IsVisible = True

                    .XAxis.MajorGrid.Color = Drawing.Color.White
                    .YAxis.MajorGrid.Color = Drawing.Color.White

                    ' Pads the X range by 0.00005 on each side so the outermost bars are not drawn
                    ' on the axis edge.
                    .XAxis.Scale.Max = dValueMax + 0.00005
                    .XAxis.Scale.Min = dValueMin - 0.00005

                    ' Puts each bar's count above it as a whole number.
                    ZedGraph.BarItem.CreateBarLabels(zgc_ZedGraphControl.GraphPane, False, "f0")
                End With

                For i As Integer = 0 To lst_dMeassuredValues.Count - 1
                    dAverageMeassuredValueSum += lst_dMeassuredValues(i)
                Next
                ' The Count > 0 guard above keeps this division from being by zero.
                dAverageMeassuredValueSum = dAverageMeassuredValueSum / lst_dMeassuredValues.Count

                ' 1: Add the average value.
                Dim text1 As ZedGraph.TextObj
                text1 = New ZedGraph.TextObj("Average value: " & dAverageMeassuredValueSum.ToString("00.000000") & "V", 0.01, 0.05, ZedGraph.CoordType.ChartFraction)
                text1.Location.AlignH = ZedGraph.AlignH.Left
                text1.Location.AlignV = ZedGraph.AlignV.Bottom
                text1.FontSpec.Border.IsVisible = False
                text1.FontSpec.Fill = New ZedGraph.Fill(System.Drawing.Color.White)
                zgc_ZedGraphControl.GraphPane.GraphObjList.Add(text1)

                ' 2: Add the min. value.
                Dim textMin As ZedGraph.TextObj
                textMin = New ZedGraph.TextObj("Min. value: " & dValueMin.ToString("00.000000") & "V", 0.01, 0.09, ZedGraph.CoordType.ChartFraction)
                textMin.Location.AlignH = ZedGraph.AlignH.Left
                textMin.Location.AlignV = ZedGraph.AlignV.Bottom
                textMin.FontSpec.Border.IsVisible = False
                textMin.FontSpec.Fill = New ZedGraph.Fill(System.Drawing.Color.White)
                zgc_ZedGraphControl.GraphPane.GraphObjList.Add(textMin)

                ' 3: Add the max. value.
                Dim textMax As ZedGraph.TextObj
                textMax = New ZedGraph.TextObj("Max. value: " & dValueMax.ToString("00.000000") & "V", 0.01, 0.13, ZedGraph.CoordType.ChartFraction)
                textMax.Location.AlignH = ZedGraph.AlignH.Left
                textMax.Location.AlignV = ZedGraph.AlignV.Bottom
                textMax.FontSpec.Border.IsVisible = False
                textMax.FontSpec.Fill = New ZedGraph.Fill(System.Drawing.Color.White)
                zgc_ZedGraphControl.GraphPane.GraphObjList.Add(textMax)

                ' 4a: Add difference
                Dim textDiff As ZedGraph.TextObj
                ' Spread is shown twice: in microvolts rounded to whole numbers and as a multiple
                ' of the scale factor. With the default factor, raw values two apart give about
                ' 2.6 µV and 2.0 steps.
                textDiff = New ZedGraph.TextObj("Difference: " & ((dValueMax - dValueMin) * 1000000).ToString("00") & "µV " & ((dValueMax - dValueMin) / dLSBSignificance).ToString("0.0") & "24 bits lsb", 0.5, 0.05, ZedGraph.CoordType.ChartFraction)
                textDiff.Location.AlignH = ZedGraph.AlignH.Left
                textDiff.Location.AlignV = ZedGraph.AlignV.Bottom
                textDiff.FontSpec.Border.IsVisible = False
                textDiff.FontSpec.Fill = New ZedGraph.Fill(System.Drawing.Color.White)
                zgc_ZedGraphControl.GraphPane.GraphObjList.Add(textDiff)

                ' 4: Add the stdabw value.
                Dim text4 As ZedGraph.TextObj
                tmpdouble = CalcStdDdev(lst_dMeassuredValues)
                tmpString = "V"
                ' Picks a unit so the number stays readable: below 0.001 V it is shown in µV,
                ' below 1 V in mV, otherwise in V. E.g. 0.0000025 becomes 2.5 µV and 0.05 becomes
                ' 50 mV.
                If tmpdouble < 0.001 Then
                    tmpdouble = tmpdouble * 1000000
                    tmpString = "µV"
                ElseIf tmpdouble < 1 Then
                    tmpdouble = tmpdouble * 1000
                    tmpString = "mV"
                End If
                text4 = New ZedGraph.TextObj("Standard deviation: " & tmpdouble.ToString("00.000000") & tmpString, 0.497, 0.09, ZedGraph.CoordType.ChartFraction)
                text4.Location.AlignH = ZedGraph.AlignH.Left
                text4.Location.AlignV = ZedGraph.AlignV.Bottom
                text4.FontSpec.Border.IsVisible = False
                text4.FontSpec.Fill = New ZedGraph.Fill(System.Drawing.Color.White)
                zgc_ZedGraphControl.GraphPane.GraphObjList.Add(text4)

                ' AxisChange recalculates the axes after the scale and curves changed; Invalidate
                ' then triggers the repaint.
                zgc_ZedGraphControl.AxisChange()
                zgc_ZedGraphControl.Invalidate()

            End If

        Catch ex As Exception
            ' Any failure while building the graph clears the pane and shows the error.
            zgc_ZedGraphControl.GraphPane.CurveList.Clear()
            zgc_ZedGraphControl.GraphPane.GraphObjList.Clear()
            zgc_ZedGraphControl.Invalidate()
            ' Any exception from the steps above, including conversion of the threshold text, ends
            ' here after the pane has been cleared.
            Call ShowMsg(ex)
        End Try

    End Sub

    Private Sub chk_HideBarValues_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_HideBarValues.CheckedChanged
    End Sub

    ''' <summary>
    ''' Population standard deviation: squared distances from the mean are divided by N, not N-1.
    ''' E.g. {1, 3}: mean 2, squared sum 2, variance 1, result 1. An empty list gives 0/0, which is
    ''' NaN for Double.
    ''' </summary>
    Public Function CalcStdDdev(ByVal data As List(Of Double)) As Double
        Dim average As Double
        Dim var As Double
        Dim dif As Double
        Dim variance As Double
        Dim stdDev As Double

        average = 0
        For Each d As Double In data
            average += d
        Next
        average /= data.Count

        var = 0
        For Each d As Double In data
            dif = d - average
            var += dif * dif
        Next

        variance = var / (data.Count)
        stdDev = System.Math.Sqrt(variance)
        CalcStdDdev = stdDev
    End Function

    Private Sub btn_WriteMeasuredValuesIntoCSVFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteMeasuredValuesIntoCSVFile.Click
        Dim sfd As New SaveFileDialog()
        Dim sw As System.IO.StreamWriter = Nothing

        Try
            ' A default folder under the user's documents is created only when no folder has been
            ' remembered yet.
            If mod_Variables.ProjectWideVariables.sDataStorageValuesFile_Path = String.Empty Then
                'No path has been selected yet. Therefore a default one will be chosen now.
                mod_Variables.ProjectWideVariables.sDataStorageValuesFile_Path = Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
                mod_Variables.ProjectWideVariables.sDataStorageValuesFile_Path = System.IO.Path.Combine(mod_Variables.ProjectWideVariables.sDataStorageValuesFile_Path, "PowerConfigAdvanced\DataStorage")

                ' check whether the path already exists
                If Not IO.Directory.Exists(mod_Variables.ProjectWideVariables.sDataStorageValuesFile_Path) Then
                    IO.Directory.CreateDirectory(mod_Variables.ProjectWideVariables.sDataStorageValuesFile_Path)
                End If
            End If

            sfd.InitialDirectory = mod_Variables.ProjectWideVariables.sDataStorageValuesFile_Path
            ' The file name carries a timestamp, so the suggested name differs on each save.
            sfd.FileName = "DataStorage_" & mod_Functions_SuggestionForFileName() & "_" & Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".csv"
            sfd.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"

            If sfd.ShowDialog(Me) = DialogResult.OK Then

                'Append timestamp to filename if file exists and rename it
                If System.IO.File.Exists(sfd.FileName) = True Then
                    ' An existing file of the chosen name is kept by copying it to a timestamped
                    ' .xbak next to it before deleting it; the last four characters, taken as the
                    ' extension, are cut off first.
                    System.IO.File.Copy(sfd.FileName, sfd.FileName.Substring(0, sfd.FileName.Length - 4) & "_" & Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xbak")
                    System.IO.File.Delete(sfd.FileName)
                End If
                sw = System.IO.File.CreateText(sfd.FileName)

                ' Reads lst_Labeling(0), so at least one label must have been delivered; otherwise
                ' the index throws and the Catch shows the error.
                sw.Write("Export: " & lst_Labeling(0) & ";; LSB for voltage calculation: " & dLSBSignificance.ToString & vbNewLine)
                sw.Write("Number;(hex);(volt)" & vbNewLine)

                ' Writes one row per value, using the raw and scaled lists at the same index,
                ' which PrepareData keeps aligned.
                For i As Integer = 0 To lst_lMeassuredValues.Count - 1
                    sw.Write(i.ToString & ";")
                    sw.Write(mod_Convert_LongToHexString(lst_lMeassuredValues(i), 8) & "H;")
                    sw.Write(lst_dMeassuredValues(i).ToString("00.000000") & vbNewLine)
                Next
                sw.Flush()
                sw.Close()

                ' Remembers the folder actually chosen, so the next save dialog opens there.
                mod_Variables.ProjectWideVariables.sDataStorageValuesFile_Path = IO.Path.GetDirectoryName(sfd.FileName)

                Call ShowMsg("The data has been saved successfully.", ShowMsgImage.Information, "Data saved in file")
            End If

        Catch ex As Exception
            Call ShowMsg(ex)

        Finally
            ' Dispose in Finally releases the file even when writing fails part-way; after a
            ' successful Close it runs again on the already closed writer.
            If sw IsNot Nothing Then sw.Dispose()
        End Try

    End Sub

#End Region

#Region "Private events"

#End Region

End Class
End Namespace
