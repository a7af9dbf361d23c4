' Normalizes a list of data-logger tables and shows each one in its own grid tab, then plots all
' normalized columns together as point series on one chart. Assigning the property runs the whole
' pipeline: NormalizeData fills column 2 of each table from column 1, PopulateDataGridView binds a
' copy of the table to a new tab, and PopulateChart merges the normalized columns into one table
' for the chart. The Y-axis range comes from the overall minimum and maximum of the plotted
' columns, which are kept as text in two labels. CalcChartInterval reads those labels and divides
' or multiplies the range by the interval text box value, depending on the operator combo box. A
' flag set in Shown keeps the text box and combo box handlers idle until the form is visible.
Imports System.Windows.Forms.DataVisualization.Charting
Imports ACU_Controls

Namespace Power_Config_Advanced
Friend Class frm_DataLoggerNormalizeTool

#Region "Variables and properties"

    ''' <summary>
    ''' Set to True only in Shown. Setting SelectedIndex in Load raises SelectedIndexChanged, and
    ''' this flag stops that early event from recalculating the chart.
    ''' </summary>
    Private bFormCompletelyLoaded As Boolean = False
    ''' <summary>
    ''' The same name is used to create the chart area and to look it up later. The interval handler
    ''' checks that this area exists before it changes the axis.
    ''' </summary>
    Private AreaName As String = "MeineArea"

    ''' <summary>
    ''' Assigning the list runs normalization and display at once, and the getter returns Nothing,
    ''' so the form does not keep the list. The caller's table objects are changed in place: column
    ''' 2 is overwritten and column 1 is renamed to the tab text.
    ''' </summary>
    Friend Property plst_clsDataTableForDataLoggerDataNormalization As List(Of cls_DataTableForDataLoggerDataNormalization)
        Get
            Return Nothing
        End Get
        Set(ByVal _lst_dt As List(Of cls_DataTableForDataLoggerDataNormalization))
            NormalizeAndPopulateDataGridViewAndChart(_lst_dt)
        End Set
    End Property

#End Region

#Region "Form handling"

    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbo_MathematicalSymbols.Items.Clear()
        cbo_MathematicalSymbols.Items.Add("/")
        cbo_MathematicalSymbols.Items.Add("*")
        cbo_MathematicalSymbols.SelectedIndex = 0
    End Sub

    Private Sub FormShownForTheFirstTime_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Only a close by the user disposes the form explicitly. The other listed reasons fall through
    ''' with no extra action.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                MyBase.Dispose()
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

#End Region

#Region "Methods and events"

#Region "Methods"

    ''' <summary>
    ''' For i = 0, the table is normalized, its copy is shown in tab "seg_0", and the original's
    ''' column 1 is then renamed "seg_0". PopulateChart later uses that name as the series name. The
    ''' grid keeps the old header because it is bound to the copy.
    ''' </summary>
    Private Sub NormalizeAndPopulateDataGridViewAndChart(ByVal lst_clsDataTableForDataLoggerDataNormalization As List(Of cls_DataTableForDataLoggerDataNormalization))
        Try
            ' Clearing the tabs first means the search in PopulateDataGridView finds no earlier
            ' grid, so every call builds a new tab.
            tc_dgv.TabPages.Clear()
            For i = 0 To lst_clsDataTableForDataLoggerDataNormalization.Count - 1
                lst_clsDataTableForDataLoggerDataNormalization(i).dt = NormalizeData(lst_clsDataTableForDataLoggerDataNormalization(i).dt)
                Dim sText As String = PopulateDataGridView(i, lst_clsDataTableForDataLoggerDataNormalization(i).sFormatting, lst_clsDataTableForDataLoggerDataNormalization(i).dt.Copy, "No data")
                lst_clsDataTableForDataLoggerDataNormalization(i).dt.Columns(1).ColumnName = sText
            Next
            PopulateChart(lst_clsDataTableForDataLoggerDataNormalization)
        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "frm_DataLoggerNormalizeTool - NormalizeAndPopulateDataGridViewAndChart()", ShowMessage.ShowMsgImage.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a Double column named after the last column of dtToAdd and copies that column's
    ''' values row by row, matching rows by index. If dtToAdd has fewer rows, the exception is shown
    ''' and dt is returned with the new column only partly filled.
    ''' </summary>
    Private Function AddColumn(ByVal dt As DataTable, ByVal dtToAdd As DataTable) As DataTable
        Try
            Dim iNewDatacolumn As Integer = dt.Columns.Count
            Dim iCol As Integer = dtToAdd.Columns.Count - 1
            dt.Columns.Add(dtToAdd.Columns(iCol).ColumnName, GetType(Double))
            ' Assigning Nothing to a Double gives 0.
            Dim dNewDataRowVal As Double = Nothing
            For iNewDataRow As Integer = 0 To dt.Rows.Count - 1
                dNewDataRowVal = Convert.ToDouble(dtToAdd.Rows(iNewDataRow)(iCol))
                dt.Rows(iNewDataRow)(iNewDatacolumn) = dNewDataRowVal
            Next
        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "frm_DataLoggerNormalizeTool - AddColumn()", ShowMessage.ShowMsgImage.Critical)
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Two passes over the table: the first finds the high and low of column 1, and the second
    ''' writes column 1 divided by a reference into column 2. An empty table passes through
    ''' unchanged.
    ''' </summary>
    Private Function NormalizeData(ByVal dt As DataTable) As DataTable
        Try
            Dim dHigh As Double = Double.MinValue
            Dim dLow As Double = Double.MaxValue
            Dim dRowValue As Double = Nothing

            For Each oDataRow As DataRow In dt.Rows
                dRowValue = Convert.ToDouble(oDataRow(1))
                If dHigh < dRowValue Then
                    dHigh = dRowValue
                End If
                If dLow > dRowValue Then
                    dLow = dRowValue
                End If
            Next

            For i = 0 To dt.Rows.Count - 1
                ' The reference value depends on the range. Values 2, 5, 10 give 0.2, 0.5, 1.
                ' Values -4, -2, 0 (low -4, high 0) are divided by the low and give 1, 0.5, 0. A
                ' column of all zeros is copied unchanged.
                If dLow = 0 And dHigh <> 0 Then
                    dRowValue = Convert.ToDouble(dt.Rows(i)(1)) / dHigh
                ElseIf dLow <> 0 And dHigh = 0 Then
                    dRowValue = Convert.ToDouble(dt.Rows(i)(1)) / dLow
                Else
                    ' When neither case above applies, the table is divided by the high, even if
                    ' the low is negative. For example, -5 and 10 give -0.5 and 1.
                    If dHigh = 0 Then
                        dRowValue = Convert.ToDouble(dt.Rows(i)(1))
                    Else
                        dRowValue = Convert.ToDouble(dt.Rows(i)(1)) / dHigh
                    End If
                End If
                dt.Rows(i)(2) = dRowValue
            Next
        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "frm_DataLoggerNormalizeTool - NormalizeData()", ShowMessage.ShowMsgImage.Critical)
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Returns the text of the new tab, such as "seg_3". If a grid named "dgv_seg_3" is already
    ''' found, no tab is built and the empty default text of the unused TabPage is returned.
    ''' </summary>
    Private Function PopulateDataGridView(ByVal iTabPage As Integer, ByVal sFormatting As String, _
                                          ByVal dt As DataTable, _
                                          Optional ByVal slblText As String = "No data") As String
        Dim tpData As New TabPage
        Dim lblText As New Label
        Dim dgv As New DataGridView
        Dim sTabPageName As String = "seg_" & iTabPage.ToString
        Dim tempTable As New DataTable
        Try
            ' Only looks at top-level controls of the form. The name test uses Contains, so for i
            ' = 1 a tab named "tp_seg_10" also matches.
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is TabControl Then
                    If ctrl.Name = "tc_dgv" Then
                        For Each ctrltp As Control In ctrl.Controls
                            If TypeOf ctrltp Is TabPage Then
                                If Convert.ToBoolean(ctrltp.Name.Contains(sTabPageName)) Then
                                    For Each ctrlin As Control In ctrltp.Controls
                                        If TypeOf ctrlin Is DataGridView Then
                                            dgv = DirectCast(ctrlin, DataGridView)
                                        End If
                                    Next ctrlin
                                End If
                            End If
                        Next ctrltp
                    End If
                End If
            Next ctrl

            If Not dgv.Name = "dgv_" & sTabPageName Then
                tpData.Name = "tp_" & sTabPageName
                tpData.Text = sTabPageName
                tc_dgv.TabPages.Add(tpData)

                tpData.Controls.Add(dgv)

                With dgv
                    .Name = "dgv_" & sTabPageName
                    .Location = New System.Drawing.Point(0, 0)
                    .Size = New System.Drawing.Size(tc_dgv.Width - 10, tc_dgv.Height - 30)

                    .RowHeadersVisible = False
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .AllowUserToResizeRows = False
                    .ShowEditingIcon = False
                    .ReadOnly = True
                    .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize

                    ' The formatting below addresses columns 0 to 2, so the bound table needs at
                    ' least three columns. Otherwise the exception is caught and shown after the
                    ' tab is already added.
                    .DataSource = dt

                    .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                    .Columns(1).DefaultCellStyle.Format = sFormatting
                    .Columns(2).DefaultCellStyle.Format = sFormatting
                End With
            End If
        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "frm_DataLoggerNormalizeTool - PopulateDataGridView()", ShowMessage.ShowMsgImage.Critical)
        End Try
        Return tpData.Text
    End Function

    ''' <summary>
    ''' Builds one table for the chart: column 0 of the first table, then one normalized column per
    ''' list entry, named "seg_0", "seg_1" and so on. The longest format string among the entries is
    ''' used for the axis labels. An empty list fails at index 0 and is reported through the catch.
    ''' </summary>
    Private Sub PopulateChart(ByVal _lst As List(Of cls_DataTableForDataLoggerDataNormalization))
        Try
            'Clear the Series so when populating more than once it will not “layer” itself. 

            Dim dt As New DataTable
            Dim sFormattingMax As String = _lst(0).sFormatting
            dt = _lst(0).dt.Copy
            ' Removing the raw column shifts the normalized column from index 2 to index 1. That
            ' column then takes the name "seg_0" that the original table's column 1 was given.
            dt.Columns.RemoveAt(1)
            dt.Columns(1).ColumnName = _lst(0).dt.Columns(1).ColumnName
            For i = 1 To _lst.Count - 1
                ' AddColumn takes the last column of each table, which is the normalized column
                ' when the table has three columns.
                dt = AddColumn(dt, _lst(i).dt)
                dt.Columns(i + 1).ColumnName = _lst(i).dt.Columns(1).ColumnName
                If sFormattingMax.Length < _lst(i).sFormatting.Length Then sFormattingMax = _lst(i).sFormatting
            Next

            ' This checks the number of rows, which are the measurement points, not the number of
            ' tables. A single row shows the message instead of a chart.
            If dt.Rows.Count > 1 Then
                chrt_Chart.DataSource = dt
                Dim sTitle As String = "chrt_Titel"
                Dim sLegend As String = "chrt_MyLegend"

                chrt_Chart.ChartAreas.Clear()
                chrt_Chart.Titles.Clear()
                chrt_Chart.Series.Clear()
                chrt_Chart.Legends.Clear()

                chrt_Chart.ChartAreas.Add(AreaName)

                Dim dMaxAll As Double = Double.MinValue
                Dim dMinAll As Double = Double.MaxValue
                Dim dMax As Double
                For Each dc As DataColumn In dt.Columns
                    ' Columns whose name contains "Nr." are left out of the Y range. Every other
                    ' column, including column 0, is included.
                    If Not dc.ColumnName.Contains("Nr.") Then
                        dMax = Convert.ToDouble(dt.Compute("MAX([" & dc.ColumnName & "])", ""))
                        If dMax > dMaxAll Then
                            dMaxAll = dMax
                            ' The labels are the only store of the overall range.
                            ' CalcChartInterval parses them back, both there and when the interval
                            ' or operator changes later.
                            lbl_YMaxValue.Text = dMaxAll.ToString
                        End If
                        dMax = Convert.ToDouble(dt.Compute("MIN([" & dc.ColumnName & "])", ""))
                        If dMax < dMinAll Then
                            dMinAll = dMax
                            lbl_YminValue.Text = dMinAll.ToString
                        End If
                    End If
                Next

                ' Values specific to the Y axis view
                With chrt_Chart.ChartAreas(AreaName).AxisY
                    .Maximum = dMaxAll
                    .Minimum = dMinAll

                    ' For a range of -0.5 to 1 and a text box value of 5, "/" gives 0.3 and "*"
                    ' gives 7.5. An empty or non-numeric text box throws, and the catch reports it
                    ' after the axis limits are already set.
                    .Interval = CalcChartInterval()

                    .LabelStyle.Format = sFormattingMax

                    ' Extra scaling options for Y Axis
                    .MajorGrid.Enabled = True
                    .MinorGrid.Enabled = False

                    ' Zooming
                    .ScaleView.Zoomable = True
                End With

                chrt_Chart.Legends.Add(sLegend)
                chrt_Chart.Legends(0).Position.Auto = True
                With chrt_Chart.Legends(sLegend)
                    .LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Table
                    .TableStyle = System.Windows.Forms.DataVisualization.Charting.LegendTableStyle.Auto

                    .Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Right

                    .BorderWidth = 2
                    .BorderColor = System.Drawing.Color.Green
                End With

                ' Each series is named after its column and binds column 0 as X. IsXValueIndexed
                ' places the points at equal spacing by row index instead of by X value.
                For icol As Integer = 1 To dt.Columns.Count - 1 'The first column is for Time axis
                    chrt_Chart.Series.Add(dt.Columns(icol).ColumnName)
                    With chrt_Chart.Series(dt.Columns(icol).ColumnName)
                        .ChartArea = AreaName
                        .IsXValueIndexed = True
                        .XValueMember = dt.Columns(0).ColumnName
                        .YValueMembers = dt.Columns(icol).ColumnName
                        .YValueType = ChartValueType.Double
                        .ChartType = SeriesChartType.FastPoint
                        .IsVisibleInLegend = True
                        .MarkerStyle = MarkerStyle.Triangle
                        .MarkerSize = 10
                    End With
                Next
            Else
                ShowMessage.ShowMessage.ShowMsg("At least 2 data sets are required for the graphical representation.", "Take more than one measurement point and repeat normalizing the data.", ShowMessage.ShowMsgImage.Exclamation, _
                                    ShowMessage.ShowMsgButtons.OK, ShowMessage.ShowMsgDefaultButton.Button1, _
                                    "Too few data sets", "Microsoft Sans Serif", 8)
            End If

        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "frm_DataLoggerNormalizeTool - PopulateChart()", ShowMessage.ShowMsgImage.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Only values from 0.0001 to 1000 are applied, and only after the chart area exists. Other
    ''' input is ignored silently, and the axis keeps its last interval.
    ''' </summary>
    Private Sub tbo_YInterval_TextChanged(sender As Object, e As EventArgs) Handles tbo_YInterval.TextChanged
        If bFormCompletelyLoaded Then
            If Not tbo_YInterval.Text = String.Empty Then
                Dim dval As Double
                If Double.TryParse(tbo_YInterval.Text, dval) Then
                    If dval >= 0.0001 And dval <= 1000 Then
                        If chrt_Chart.ChartAreas.IndexOf(AreaName) >= 0 Then
                            chrt_Chart.ChartAreas(AreaName).AxisY.Interval = CalcChartInterval()
                            chrt_Chart.Invalidate() 'this repaints the chart to show the changes
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is "/" and index 1 is "*", as filled in Load. The label texts must still hold the
    ''' numbers written by PopulateChart.
    ''' </summary>
    Private Function CalcChartInterval() As Double
        If cbo_MathematicalSymbols.SelectedIndex = 0 Then
            Return (Convert.ToDouble(lbl_YMaxValue.Text) - Convert.ToDouble(lbl_YminValue.Text)) / Convert.ToDouble(tbo_YInterval.Text)
        Else
            Return (Convert.ToDouble(lbl_YMaxValue.Text) - Convert.ToDouble(lbl_YminValue.Text)) * Convert.ToDouble(tbo_YInterval.Text)
        End If
    End Function

    ''' <summary>
    ''' Reruns the text box handler so that a change of operator goes through the same range and
    ''' chart-area checks.
    ''' </summary>
    Private Sub cbo_MathematicalSymbols_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_MathematicalSymbols.SelectedIndexChanged
        If bFormCompletelyLoaded Then
            tbo_YInterval_TextChanged(Nothing, EventArgs.Empty)
        End If
    End Sub

#End Region

#End Region

End Class
End Namespace
