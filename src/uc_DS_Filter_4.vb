' Displays paired measurement records in a user control. A raw hex list is parsed into four
' channels, the voltage-source pair is shown in a grid, and the two measured channels are drawn as
' ZedGraph histograms. The host supplies data through the two implemented interfaces, and the
' labels must arrive first, because the grid columns, tab captions and CSV headers are taken from
' them. lst_sMeassuredValues runs PrepareData, PopulateDataGridView and
' GenerateADCCalibrationResultGraph in that order, and all three share the channel lists and the
' DataTable field. The threshold text box and update button redraw the histograms from the stored
' lists, and the CSV button writes all four channels to a semicolon-separated file.
Imports ZedGraph
Namespace Power_Config_Advanced
Class uc_DS_Filter_4

    Implements uc_DataStorage.Ilst_sMeassuredValues
    Implements uc_DataStorage.Ilst_sLabeling
    ''' <summary>
    ''' Labels set by lst_sLabeling. Indexes 0 and 1 name the grid columns, and the CSV export reads
    ''' indexes 0 to 3, so four entries are expected there.
    ''' </summary>
    Dim lst_Labeling As New List(Of String)
    ''' <summary>
    ''' Raw integer values per channel: index 0 is the voltage source, 1 its shadow value, 2 channel
    ''' 1 and 3 channel 2. PrepareData clears and refills all four on each call.
    ''' </summary>
    Dim lst_lMeassuredValuesCH() As List(Of Long) = {New List(Of Long), New List(Of Long), New List(Of Long), New List(Of Long)}
    ''' <summary>
    ''' Voltages scaled by dLSBSignificance. Only indexes 2 and 3 are filled, and the histograms and
    ''' the CSV volt columns read them.
    ''' </summary>
    Dim lst_dMeassuredValuesCH() As List(Of Double) = {New List(Of Double), New List(Of Double), New List(Of Double), New List(Of Double)}
    ''' <summary>
    ''' One histogram bin: a distinct measured voltage and how often it occurred. Being a structure,
    ''' a copy taken from a list must be written back after its count changes.
    ''' </summary>
    Structure TmyCount
        Dim dItem As Double
        Dim iNmbOfItems As Integer
    End Structure

    ''' <summary>
    ''' Backs the grid, with one row per voltage-source record holding its pair index, source value
    ''' and shadow value.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' Volts per raw count. The parameterless constructor leaves it at 0, so every scaled value
    ''' then becomes 0.
    ''' </summary>
    Private dLSBSignificance As Double

    ''' <summary>
    ''' Entry point for new data. The order matters: the grid binding expects the three columns that
    ''' InitDataTable builds inside PrepareData, and the graphs read the lists that PrepareData
    ''' fills.
    ''' </summary>
    Public Sub lst_sMeassuredValues(ByVal lst As List(Of String)) Implements uc_DataStorage.Ilst_sMeassuredValues.lst_sMeassuredValues
        PrepareData(lst)
        PopulateDataGridView()
        GenerateADCCalibrationResultGraph()
    End Sub

    ''' <summary>
    ''' Stores the labels for the grid, CSV export and tab captions. It has to be called before
    ''' lst_sMeassuredValues, because InitDataTable indexes into this list.
    ''' </summary>
    Public Sub lst_sLabeling(ByVal lst As List(Of String)) Implements uc_DataStorage.Ilst_sLabeling.lst_sLabeling
        lst_Labeling = lst
        LabelTabPages(lst)
    End Sub

    Friend Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.


    End Sub

    ''' <summary>
    ''' Positions the control and sets the scale factor. It then calls the load handler directly so
    ''' the threshold controls are hidden at once; running that handler again on the Load event only
    ''' repeats the same settings.
    ''' </summary>
    Friend Sub New(ByVal iconstructorPosLeft As Integer, _
                   ByVal iconstructorPosTop As Integer, _
                   Optional ByVal dconstructorLSBSignificance As Double = 0.000305175781250)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.Left = iconstructorPosLeft
        Me.Top = iconstructorPosTop
        Me.dLSBSignificance = dconstructorLSBSignificance
        LoadThisUserControl_Load(Me, System.EventArgs.Empty)
    End Sub


    Private Sub LoadThisUserControl_Load(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_DontShowBarsWithLessThanXValues.Visible = False
        tbo_DontShowBarsWithLessThanXValues.Visible = False
        btn_UpdateHistogram.Visible = False
        Me.BringToFront()
    End Sub
    Private Sub tc_SelectedIndexChanged(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        ' Tabs 1 and 2 hold the channel histograms, so only they show the minimum-count filter and
        ' its redraw button.
        If tc.SelectedIndex = 1 Or tc.SelectedIndex = 2 Then
            lbl_DontShowBarsWithLessThanXValues.Visible = True
            tbo_DontShowBarsWithLessThanXValues.Visible = True
            tbo_DontShowBarsWithLessThanXValues.BringToFront()
            btn_UpdateHistogram.Visible = True
        Else
            lbl_DontShowBarsWithLessThanXValues.Visible = False
            tbo_DontShowBarsWithLessThanXValues.Visible = False
            btn_UpdateHistogram.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the grid schema from scratch. It needs at least two labels, since the value columns
    ''' take their names from lst_Labeling(0) and lst_Labeling(1).
    ''' </summary>
    Private Sub InitDataTable()

        dt.Columns.Clear()
        dt.Rows.Clear()
        dt.Columns.Add("Nr.", GetType(Integer))
        dt.Columns.Add(lst_Labeling(0), GetType(Long))
        dt.Columns.Add(lst_Labeling(1), GetType(Long))
    End Sub
    ''' <summary>
    ''' Binds after PrepareData has built three columns, which the fixed indexes 0 to 2 assume. The
    ''' X format shows the long values in hex, so 4660 appears as 1234.
    ''' </summary>
    Private Sub PopulateDataGridView()
        With dgv
            .DataSource = dt
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(1).DefaultCellStyle.Format = "X"
            .Columns(2).DefaultCellStyle.Format = "X"
        End With
    End Sub
    ''' <summary>
    ''' Captions are set only when there are exactly four labels. The first tab names source and
    ''' shadow together, and each of the others names one channel.
    ''' </summary>
    Private Sub LabelTabPages(ByVal lst As List(Of String))
        If lst.Count = 4 Then
            tc.TabPages(0).Text = lst(0) & ", " & lst(1)
            tc.TabPages(1).Text = lst(2)
            tc.TabPages(2).Text = lst(3)
        End If
    End Sub

    ''' <summary>
    ''' Checks the typed minimum count when focus leaves the box, passing the number of channel-1
    ''' values and 0 as the numeric arguments. Nothing is checked while no channel-1 data is loaded.
    ''' </summary>
    Private Sub tbo_DontShowBarsWithLessThanXValues_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DontShowBarsWithLessThanXValues.Leave
        If lst_dMeassuredValuesCH(2).Count > 0 Then


            tbo_DontShowBarsWithLessThanXValues.Text = mod_Strings_CheckAndFormatValue(tbo_DontShowBarsWithLessThanXValues.Text _
                                                                                        , CDbl(lst_dMeassuredValuesCH(2).Count) _
                                                                                        , 0 _
                                                                                        , "The number of values must not" _
                                                                                        , "" _
                                                                                        , "0" _
                                                                                        , Me.Name & "-" & mod_Functions_StringRight(tbo_DontShowBarsWithLessThanXValues.Name, tbo_DontShowBarsWithLessThanXValues.Name.Length - 4) _
                                                                                        , False)

        End If
    End Sub

    ''' <summary>
    ''' Redraws both histograms so that a changed minimum count in the text box takes effect.
    ''' </summary>
    Private Sub btn_UpdateHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UpdateHistogram.Click
        GenerateADCCalibrationResultGraph()
    End Sub


    ''' <summary>
    ''' Lines are consumed in pairs. The first line of a pair holds the source and shadow values,
    ''' and the second holds the two channel values, each as four hex digits at offsets 0 and 4.
    ''' Every line needs at least eight characters, and all lists are cleared first so that a new
    ''' call replaces the old data.
    ''' </summary>
    Private Sub PrepareData(ByVal lst As List(Of String))
        '
        ' One line -> Voltage source value | Voltage source shadow value
        ' Next line -> CH1 value | CH2 value
        '
        Dim lValue As Long
        ' Toggles between the two line kinds, so the list must start with a source line.
        Dim bNextIsShadowForThisLine As Boolean = False

        InitDataTable()
        For ich = 0 To lst_lMeassuredValuesCH.Count() - 1
            lst_lMeassuredValuesCH(ich).Clear()
            lst_dMeassuredValuesCH(ich).Clear()
        Next
        For Each sLine As String In lst
            If Not bNextIsShadowForThisLine Then

                bNextIsShadowForThisLine = True

                ' read voltage source
                lValue = Convert.ToInt64(sLine.Substring(0, 4), 16)
                ' Source and shadow are parsed as unsigned 16-bit values, so FFFF gives 65535.
                lst_lMeassuredValuesCH(0).Add(lValue)
                ' read voltage source shadow
                lValue = Convert.ToInt64(sLine.Substring(4, 4), 16)
                lst_lMeassuredValuesCH(1).Add(lValue)

            Else
                ' read ch1
                bNextIsShadowForThisLine = False
                ' Appending twelve zeros places the four digits in the top 16 bits of a 64-bit
                ' value, which Convert.ToInt64 reads as two's complement. The arithmetic shift
                ' right by 48 then sign-extends it: FFFF gives -1, 8000 gives -32768 and 7FFF
                ' gives 32767.
                lValue = Convert.ToInt64(sLine.Substring(0, 4) & "000000000000", 16) >> 48
                lst_lMeassuredValuesCH(2).Add(lValue)
                ' Scaled to volts. With the default factor, 7FFF gives 32767 × 0.000305175781250 ≈
                ' 9.99969 V and 8000 gives -10 V.
                lst_dMeassuredValuesCH(2).Add(lValue * dLSBSignificance)

                ' read ch2
                lValue = Convert.ToInt64(sLine.Substring(4, 4) & "000000000000", 16) >> 48
                lst_lMeassuredValuesCH(3).Add(lValue)

                lst_dMeassuredValuesCH(3).Add(lValue * dLSBSignificance)

            End If
        Next
        ' Only source and shadow values go into the grid, and the row number is the zero-based
        ' pair index.
        For k = 0 To lst_lMeassuredValuesCH(0).Count() - 1
            dt.Rows.Add(k, lst_lMeassuredValuesCH(0)(k), lst_lMeassuredValuesCH(1)(k))
        Next
    End Sub

    ''' <summary>
    ''' Draws a histogram for channel lists 2 and 3 on tabs 1 and 2. Any exception is shown in a
    ''' message box and ends the loop, so a failure on the first channel leaves the second undrawn.
    ''' </summary>
    Private Sub GenerateADCCalibrationResultGraph()
        Try
            Dim dmyValue As Double
            Dim structMyCounts As New List(Of TmyCount)
            Dim dVoltageMax As Double
            Dim dVoltageMin As Double
            Dim iTabpage As Integer

            For i = 2 To 3
                iTabpage = i - 1
                structMyCounts.Clear()
                ' Starts outside the range any scaled value reaches with the default factor (-10
                ' to about 9.9997 V), so the first value replaces both limits.
                dVoltageMax = -11
                dVoltageMin = 11
                Dim dDataSourceUC_SumMeasuredValue As Double = 0

                Dim zgc_Messkurve As New ZedGraphControl
                ' Looks up zgc_CH3 or zgc_CH4 on the tab page. A missing name yields Nothing, and
                ' the resulting exception goes to the Catch.
                zgc_Messkurve = CType(tc.TabPages(iTabpage).Controls("zgc_CH" & (i + 1).ToString("0")), ZedGraph.ZedGraphControl)

                ' An empty channel is skipped, which leaves its graph as previously drawn and
                ' avoids dividing by a zero count below.
                If lst_dMeassuredValuesCH(i).Count > 0 Then
                    For ilst = 0 To lst_dMeassuredValuesCH(i).Count() - 1
                        '
                        ' In order to find and count the items, a new structure is needed.
                        ' The structure "TmyCount" holds values for a specific value and stores
                        ' the no. of occurencies of this value.
                        '
                        ' Now read the next value into the count structure immediately.
                        ' Create a logical structure to hold the value and nmb of previous readings
                        '
                        dmyValue = lst_dMeassuredValuesCH(i)(ilst)
                        ' Linear search for an existing bin with exactly this value. Equal raw
                        ' counts give equal doubles, because each comes from the same
                        ' multiplication.
                        Dim index As Integer = structMyCounts.FindIndex(Function(c As TmyCount) c.dItem = dmyValue)

                        If index < 0 Then
                            ' item not in list yet...
                            Dim data As New TmyCount
                            data.dItem = dmyValue
                            data.iNmbOfItems = 1
                            structMyCounts.Add(data)
                        Else
                            '...items already in list, update count
                            Dim data As TmyCount = structMyCounts.Item(index)
                            data.iNmbOfItems = data.iNmbOfItems + 1
                            structMyCounts.Item(index) = data
                        End If

                        ' check max. and min. per (change of) voltage source value
                        If dVoltageMax < structMyCounts(structMyCounts.Count - 1).dItem Then
                            ' Only the most recently appended bin is compared. Each distinct value
                            ' is compared in the iteration that appends it, so the extremes still
                            ' cover every value; later iterations just recheck the same bin.
                            dVoltageMax = structMyCounts(structMyCounts.Count - 1).dItem
                        End If
                        If dVoltageMin > (structMyCounts(structMyCounts.Count - 1).dItem) Then
                            dVoltageMin = (structMyCounts(structMyCounts.Count - 1).dItem)
                        End If
                    Next
                    '
                    ' Create histogram
                    '
                    With zgc_Messkurve
                        ' Clears earlier bars and text objects so a redraw replaces the previous
                        ' histogram instead of adding to it.
                        .GraphPane.CurveList.Clear()
                        .GraphPane.GraphObjList.Clear()

                        Dim list As New PointPairList

                        list.Clear()
                        For iCounter = 0 To structMyCounts.Count - 1
                            ' Bars below the typed minimum count are left out: with 3, a voltage
                            ' seen twice is not drawn. The min, max and average labels still
                            ' include such values.
                            If structMyCounts(iCounter).iNmbOfItems >= mod_Convert_StringToInteger(tbo_DontShowBarsWithLessThanXValues.Text) Then
                                list.Add(structMyCounts(iCounter).dItem, structMyCounts(iCounter).iNmbOfItems)
                            End If
                        Next
                        Dim pane As New GraphPane

                        pane = .GraphPane
                        Dim myCurve As BarItem

                        myCurve = pane.AddBar("Number of values", list, Color.Red)

                        pane.Title.Text = "Measured values"
                        pane.XAxis.Title.Text = "Meassured voltage"
                        pane.YAxis.Title.Text = "Number of values"
                        pane.Chart.Fill = New Fill(Color.White)
                        ' zero lines
                        pane.YAxis.MajorGrid.IsZeroLine = True
                        pane.XAxis.MajorGrid.IsZeroLine = True
                        ' Major grid lines
                        pane.XAxis.MajorGrid.IsVisible = True
                        pane.YAxis.MajorGrid.IsVisible = True
                        pane.XAxis.MajorGrid.Color = Color.Violet
                        pane.YAxis.MajorGrid.Color = Color.Violet
                        ' Pads the axis by 0.00005 on each side of the observed extremes.
                        pane.XAxis.Scale.Max = dVoltageMax + 0.00005
                        pane.XAxis.Scale.Min = dVoltageMin - 0.00005
                        ' Replace the default bar centered labels with custom ones
                        BarItem.CreateBarLabels(pane, False, "f0")

                        For iCounter = 0 To lst_dMeassuredValuesCH(i).Count - 1
                            dDataSourceUC_SumMeasuredValue += lst_dMeassuredValuesCH(i)(iCounter) ' Die Summe aller ADC-Messwerte fuer einen gemittelten Messwert
                        Next
                        ' Mean of every value of this channel, including those hidden by the
                        ' filter. The count is above zero here because of the check above.
                        dDataSourceUC_SumMeasuredValue /= CDbl(lst_dMeassuredValuesCH(i).Count) ' aktuellen Messwert mitteln
                        '
                        ' Labeling
                        '
                        Dim t_left As String


                        t_left = "Average value: " & dDataSourceUC_SumMeasuredValue.ToString("00.000000") & "V"
                        ' Chart-fraction coordinates: x = 0.01 sits near the left edge, and y
                        ' steps by 0.04 from 0.05, stacking average, min, max and difference
                        ' downward from the top.
                        Dim t1 As New TextObj(t_left, 0.01, 0.05, CoordType.ChartFraction)

                        t1.Location.AlignH = AlignH.Left
                        t1.Location.AlignV = AlignV.Bottom
                        t1.FontSpec.Border.IsVisible = False
                        t1.FontSpec.Fill = New Fill(Color.White)
                        pane.GraphObjList.Add(t1)
                        t_left = "Min. value: " & dVoltageMin.ToString("00.000000") & "V"
                        Dim t2 As New TextObj(t_left, 0.01, 0.09, CoordType.ChartFraction)

                        t2.Location.AlignH = AlignH.Left
                        t2.Location.AlignV = AlignV.Bottom
                        t2.FontSpec.Border.IsVisible = False
                        t2.FontSpec.Fill = New Fill(Color.White)
                        pane.GraphObjList.Add(t2)

                        t_left = "Max. value: " & dVoltageMax.ToString("00.000000") & "V"
                        Dim t3 As New TextObj(t_left, 0.01, 0.13, CoordType.ChartFraction)
                        ' AlignH specifies how the Location.X value is interpreted.
                        ' In this example, the X value represents the left side of the text based on a scale
                        ' where 0.0F is the left side of the ChartRect and 1.0F is the right side of the ChartRect.
                        t3.Location.AlignH = AlignH.Left
                        ' AlignV specifies how the Location.Y value is interpreted.
                        ' In this example, the Y value represents the bottom side of the text based on a scale
                        ' where 0.0F is the top side of the ChartRect and 1.0F is the bottom side of the ChartRect.
                        t3.Location.AlignV = AlignV.Bottom
                        t3.FontSpec.Border.IsVisible = False
                        t3.FontSpec.Fill = New Fill(Color.White)
                        pane.GraphObjList.Add(t3)

                        ' Shows the spread in microvolts and in counts. For example, max - min =
                        ' 0.00061035 V gives 610 µV and 2.0 with the default factor.
                        t_left = "Difference: " & ((dVoltageMax - dVoltageMin) * 1000000).ToString("00") & "µV " & ((dVoltageMax - dVoltageMin) / dLSBSignificance).ToString("0.0") & "24 bits lsb"
                        Dim t4 As New TextObj(t_left, 0.01, 0.17, CoordType.ChartFraction)

                        t4.Location.AlignH = AlignH.Left
                        t4.Location.AlignV = AlignV.Bottom
                        t4.FontSpec.Border.IsVisible = False
                        t4.FontSpec.Fill = New Fill(Color.White)
                        pane.GraphObjList.Add(t4)

                        ' Recomputes the axis layout for the new data and repaints the control.
                        .AxisChange()
                        .Invalidate()
                    End With
                End If
            Next

        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Writes a header line, column titles and one row per record. It reads all four labels and
    ''' walks every channel list by the length of list 0, so the lists need equal counts, as
    ''' PrepareData produces for an even number of lines.
    ''' </summary>
    Private Sub btn_WriteMeasuredValuesIntoCSVFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteMeasuredValuesIntoCSVFile.Click
        Dim saveFileDialog1 As New System.Windows.Forms.SaveFileDialog()

        Try

            ' The first export defaults to a DataStorage folder under My Documents and creates it
            ' if needed; after a successful save, the last used folder is kept instead.
            If ProjectWideVariables.sDataStorageValuesFile_Path = String.Empty Then
                ProjectWideVariables.sDataStorageValuesFile_Path = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                ProjectWideVariables.sDataStorageValuesFile_Path = System.IO.Path.Combine(ProjectWideVariables.sDataStorageValuesFile_Path, "PowerConfigAdvanced\DataStorage")
                If System.IO.Directory.Exists(ProjectWideVariables.sDataStorageValuesFile_Path) = False Then
                    System.IO.Directory.CreateDirectory(ProjectWideVariables.sDataStorageValuesFile_Path)
                End If
            End If
            saveFileDialog1.InitialDirectory = ProjectWideVariables.sDataStorageValuesFile_Path


            saveFileDialog1.FileName = "DataStorage_" & mod_Functions_SuggestionForFileName() & "_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".csv"
            saveFileDialog1.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"

            Dim sw As System.IO.StreamWriter

            If (saveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
                ' An existing file of that name is copied to a timestamped .xbak beside it and
                ' then deleted, so the export never appends to it. The name cut drops the last
                ' four characters, such as .csv.
                If (System.IO.File.Exists(saveFileDialog1.FileName.ToString())) Then
                    System.IO.File.Copy(saveFileDialog1.FileName, saveFileDialog1.FileName.Substring(0, saveFileDialog1.FileName.Length - 4) & "_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xbak")
                    System.IO.File.Delete(saveFileDialog1.FileName)
                End If
                sw = System.IO.File.CreateText(saveFileDialog1.FileName)
                ' The Finally closes the writer even if writing fails, and the outer Catch then
                ' reports the error.
                Try

                ' The header records the scale factor, so the volt columns can be traced back to
                ' the raw counts.
                sw.Write("Export: " & lst_Labeling(0) & ", " & lst_Labeling(1) & ", " & lst_Labeling(2) & ", " & lst_Labeling(3) & ";" _
                         & ";LSB for voltage calculation: " & dLSBSignificance.ToString & vbCrLf)

                sw.Write("Number;" & lst_Labeling(0) & " (hex);" & lst_Labeling(0) & " (dec);" _
                                   & lst_Labeling(1) & " (hex);" & lst_Labeling(1) & " (dec);" _
                                   & lst_Labeling(2) & " (hex);" & lst_Labeling(2) & " (volt);" _
                                   & lst_Labeling(3) & " (hex);" & lst_Labeling(3) & " (volt);" & vbCrLf)
                For i = 0 To lst_lMeassuredValuesCH(0).Count() - 1
                    ' Each row gives a six-digit row number, then hex (with an H suffix) and
                    ' decimal for source and shadow, and hex and volts for each channel.
                    sw.Write(i.ToString("000000") & ";")
                    sw.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(0)(i), 8) & "H;")
                    sw.Write(lst_lMeassuredValuesCH(0)(i).ToString("D") & ";")
                    sw.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(1)(i), 8) & "H;")
                    sw.Write(lst_lMeassuredValuesCH(1)(i).ToString("D") & ";")

                    sw.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(2)(i), 8) & "H;")
                    sw.Write(lst_dMeassuredValuesCH(2)(i).ToString("00.000000") & ";")
                    sw.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(3)(i), 8) & "H;")
                    sw.Write(lst_dMeassuredValuesCH(3)(i).ToString("00.000000") & vbCrLf)
                Next

                sw.Flush()
                Finally
                sw.Close()
                End Try

                ' Remembers the chosen folder as the starting point for the next export dialog.
                ProjectWideVariables.sDataStorageValuesFile_Path = System.IO.Path.GetDirectoryName(saveFileDialog1.FileName)
                ShowMessage.ShowMessage.ShowMsg("The data has been saved successfully.", ShowMessage.ShowMsgImage.OK, "Data saved in file", "Microsoft Sans Serif", 8)
            End If
        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex)
        End Try
    End Sub
End Class
End Namespace
