' Stand-in for the chart control of System.Windows.Forms.DataVisualization (namespace
' System.Windows.Forms.DataVisualization.Charting): Mono's assembly of that name throws NotImplementedException, and no
' registry serves the chart for net48. It holds only the members that frm_DataLoggerNormalizeTool uses (the other src/
' files only import the namespace) and draws, with plain GDI+, each series' points as markers: the series' X and Y
' columns (XValueMember, YValueMembers) of the DataTable given as DataSource, the X by row order where IsXValueIndexed,
' in the first chart area with its Y axis' range, interval, grid and label format, and a legend of the series' names.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum LegendStyle
        Table = 2
    End Enum

    Public Enum LegendTableStyle
        Auto = 0
    End Enum

    Public Enum Docking
        Right = 1
    End Enum

    Public Enum ChartValueType
        Auto = 0
        [Double] = 1
    End Enum

    Public Enum SeriesChartType
        FastPoint = 1
    End Enum

    Public Enum MarkerStyle
        None = 0
        Triangle = 4
    End Enum

    ''' <summary>An element of the chart that its collections find by name.</summary>
    Public Class ChartNamedElement
        Public Property Name As String = String.Empty
    End Class

    ''' <summary>The chart areas, series, legends or titles of a chart, by index or name.</summary>
    Public Class ChartNamedElementCollection(Of T As {ChartNamedElement, New})
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal sName As String) As T
            Get
                For Each oElement As T In Me
                    If oElement.Name = sName Then Return oElement
                Next
                Throw New ArgumentException("A chart element with the name '" & sName & "' could not be found.")
            End Get
        End Property

        ''' <summary>The index of the element of that name, or -1.</summary>
        Public Overloads Function IndexOf(ByVal sName As String) As Integer
            For i As Integer = 0 To Count - 1
                If Me(i).Name = sName Then Return i
            Next
            Return -1
        End Function

        ''' <summary>Adds a new element of that name and returns it.</summary>
        Public Overloads Function Add(ByVal sName As String) As T
            ' Duplicate names are accepted here, and the lookup by name then finds the first of
            ' them; the library's collection throws an ArgumentException for a name already in
            ' use.
            Dim oElement As New T With {.Name = sName}
            Add(oElement)
            Return oElement
        End Function
    End Class

    Public Class LabelStyle
        Public Property Format As String = String.Empty
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
    End Class

    Public Class AxisScaleView
        Public Property Zoomable As Boolean = True
    End Class

    ''' <summary>An axis; Maximum and Minimum are NaN (taken from the data) until set, an Interval of 0 draws five steps.</summary>
    Public Class Axis
        Public Property Maximum As Double = Double.NaN
        Public Property Minimum As Double = Double.NaN
        Public Property Interval As Double
        Public Property LabelStyle As New LabelStyle
        Public Property MajorGrid As New Grid
        Public Property MinorGrid As New Grid With {.Enabled = False}
        Public Property ScaleView As New AxisScaleView
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property AxisY As New Axis
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Position As New ElementPosition
        Public Property LegendStyle As LegendStyle = LegendStyle.Table
        Public Property TableStyle As LegendTableStyle = LegendTableStyle.Auto
        Public Property Docking As Docking = Docking.Right
        Public Property BorderWidth As Integer = 1
        Public Property BorderColor As Color = Color.Empty
    End Class

    Public Class Title
        Inherits ChartNamedElement
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = String.Empty
        Public Property Legend As String = String.Empty
        Public Property IsXValueIndexed As Boolean
        Public Property XValueMember As String = String.Empty
        Public Property YValueMembers As String = String.Empty
        Public Property YValueType As ChartValueType = ChartValueType.Auto
        ''' <summary>
        ''' The library's Series defaults to a column chart. Here the default is FastPoint, and
        ''' OnPaint never reads ChartType, so every series is drawn as markers whatever type is set.
        ''' </summary>
        Public Property ChartType As SeriesChartType = SeriesChartType.FastPoint
        Public Property IsVisibleInLegend As Boolean = True
        Public Property MarkerStyle As MarkerStyle = MarkerStyle.None
        Public Property MarkerSize As Integer = 5
    End Class

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>The colours of the series, in their order.</summary>
        Private Shared ReadOnly aclrSeries() As Color = {Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65),
            Color.FromArgb(224, 64, 10), Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105),
            Color.FromArgb(255, 227, 130), Color.FromArgb(18, 156, 221), Color.FromArgb(202, 107, 75), Color.FromArgb(0, 92, 219)}
        Private oDataSource As Object

        Public ReadOnly Property ChartAreas As New ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Series As New ChartNamedElementCollection(Of Series)
        Public ReadOnly Property Legends As New ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Titles As New ChartNamedElementCollection(Of Title)

        ''' <summary>The DataTable whose columns the series name.</summary>
        Public Property DataSource As Object
            Get
                Return oDataSource
            End Get
            Set(ByVal value As Object)
                oDataSource = value
                Invalidate()
            End Set
        End Property

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Only a DataTable is drawn in this stub; any other DataSource leaves the control
            ' blank. The library also binds data views, data sets, readers and lists.
            Dim dtData As System.Data.DataTable = TryCast(oDataSource, System.Data.DataTable)
            If ChartAreas.Count = 0 Or dtData Is Nothing Then Return
            Dim g As Graphics = e.Graphics
            Dim lstSeries As New List(Of Series)
            For Each oSeries As Series In Series
                ' YValueMembers is taken as a single column name. A comma-separated list, which
                ' the library accepts for several Y values, matches no column, so that series is
                ' left out of the drawing and the legend.
                If dtData.Columns.Contains(oSeries.YValueMembers) Then lstSeries.Add(oSeries)
            Next

            ' ----- Legend at the right: a marker and the name of each series -----
            Dim rctPlot As New Rectangle(0, 0, ClientSize.Width, ClientSize.Height)
            If Legends.Count > 0 Then
                Dim iLineHeight As Integer = Font.Height + 4
                Dim iLegendWidth As Integer = 0
                ' IsVisibleInLegend is never read, so every drawn series is listed. The library
                ' leaves series with IsVisibleInLegend False out of the legend.
                For Each oSeries As Series In lstSeries
                    iLegendWidth = Math.Max(iLegendWidth, CInt(g.MeasureString(oSeries.Name, Font).Width) + 30)
                Next
                If iLegendWidth > 0 Then
                    Dim rctLegend As New Rectangle(ClientSize.Width - iLegendWidth - 8, 8, iLegendWidth, iLineHeight * lstSeries.Count + 4)
                    For i As Integer = 0 To lstSeries.Count - 1
                        DrawMarker(g, lstSeries(i), SeriesColor(i), rctLegend.Left + 12, rctLegend.Top + 2 + i * iLineHeight + iLineHeight \ 2)
                        g.DrawString(lstSeries(i).Name, Font, Brushes.Black, rctLegend.Left + 24, rctLegend.Top + 4 + i * iLineHeight)
                    Next
                    Using penBorder As New Pen(If(Legends(0).BorderColor.IsEmpty, Color.Black, Legends(0).BorderColor), Legends(0).BorderWidth)
                        g.DrawRectangle(penBorder, rctLegend)
                    End Using
                    rctPlot.Width = rctLegend.Left - 8
                End If
            End If

            ' ----- Y range: the axis' own, else the data's -----
            Dim oAxisY As Axis = ChartAreas(0).AxisY
            ' Every series is drawn in the first chart area with that area's Y axis, whatever its
            ' ChartArea property names; the library places each series in the area it names.
            Dim dMin As Double = Double.MaxValue, dMax As Double = Double.MinValue
            For Each oSeries As Series In lstSeries
                For Each drRow As System.Data.DataRow In dtData.Rows
                    If Not IsDBNull(drRow(oSeries.YValueMembers)) Then
                        dMin = Math.Min(dMin, Convert.ToDouble(drRow(oSeries.YValueMembers)))
                        dMax = Math.Max(dMax, Convert.ToDouble(drRow(oSeries.YValueMembers)))
                    End If
                Next
            Next
            If Not Double.IsNaN(oAxisY.Minimum) Then dMin = oAxisY.Minimum
            If Not Double.IsNaN(oAxisY.Maximum) Then dMax = oAxisY.Maximum
            ' Reached when no row has a Y value and the axis has no Minimum and Maximum set;
            ' nothing but the legend is drawn then, whereas the library still draws an empty area
            ' with its axes.
            If dMin > dMax Then Return
            If dMin = dMax Then
                dMin -= 1
                dMax += 1
            End If
            Dim dInterval As Double = If(oAxisY.Interval > 0 And (dMax - dMin) / oAxisY.Interval <= 100, oAxisY.Interval, (dMax - dMin) / 5)

            ' ----- Y labels and grid -----
            Dim lstSteps As New List(Of Double)
            For iStep As Integer = 0 To CInt(Math.Floor((dMax - dMin) / dInterval + 0.000001))
                lstSteps.Add(dMin + iStep * dInterval)
            Next
            Dim iLabelWidth As Integer = 0
            For Each dStep As Double In lstSteps
                iLabelWidth = Math.Max(iLabelWidth, CInt(g.MeasureString(dStep.ToString(oAxisY.LabelStyle.Format), Font).Width))
            Next
            rctPlot = Rectangle.FromLTRB(iLabelWidth + 12, Font.Height, rctPlot.Right, ClientSize.Height - 2 * Font.Height - 8)
            If rctPlot.Width < 10 Or rctPlot.Height < 10 Then Return
            Dim fnY As Func(Of Double, Single) = Function(dValue) CSng(rctPlot.Bottom - (dValue - dMin) / (dMax - dMin) * rctPlot.Height)
            For Each dStep As Double In lstSteps
                If oAxisY.MajorGrid.Enabled Then g.DrawLine(Pens.LightGray, rctPlot.Left, fnY(dStep), rctPlot.Right, fnY(dStep))
                Dim sLabel As String = dStep.ToString(oAxisY.LabelStyle.Format)
                g.DrawString(sLabel, Font, Brushes.Black, rctPlot.Left - 4 - g.MeasureString(sLabel, Font).Width, fnY(dStep) - Font.Height \ 2)
            Next

            ' ----- X: the row number where indexed, else the X column's value -----
            Dim lstX As New List(Of Double)
            For iRow As Integer = 0 To dtData.Rows.Count - 1
                ' All series share the first series' X column and its IsXValueIndexed setting; in
                ' the library each series binds its own X member.
                If lstSeries.Count > 0 AndAlso Not lstSeries(0).IsXValueIndexed AndAlso dtData.Columns.Contains(lstSeries(0).XValueMember) Then
                    lstX.Add(Convert.ToDouble(dtData.Rows(iRow)(lstSeries(0).XValueMember)))
                Else
                    lstX.Add(iRow + 1)
                End If
            Next
            If lstX.Count = 0 Then Return
            Dim dXMin As Double = Double.MaxValue, dXMax As Double = Double.MinValue
            For Each dX As Double In lstX
                dXMin = Math.Min(dXMin, dX - 0.5)
                dXMax = Math.Max(dXMax, dX + 0.5)
            Next
            Dim fnX As Func(Of Double, Single) = Function(dValue) CSng(rctPlot.Left + (dValue - dXMin) / (dXMax - dXMin) * rctPlot.Width)
            Dim iLabelEvery As Integer = Math.Max(1, lstX.Count \ 10)
            For iRow As Integer = 0 To lstX.Count - 1 Step iLabelEvery
                Dim sLabel As String = If(lstSeries.Count > 0 AndAlso dtData.Columns.Contains(lstSeries(0).XValueMember), dtData.Rows(iRow)(lstSeries(0).XValueMember).ToString(), lstX(iRow).ToString())
                g.DrawString(sLabel, Font, Brushes.Black, fnX(lstX(iRow)) - g.MeasureString(sLabel, Font).Width / 2, rctPlot.Bottom + 4)
            Next
            g.DrawRectangle(Pens.Black, rctPlot)

            ' ----- The points of each series -----
            For i As Integer = 0 To lstSeries.Count - 1
                For iRow As Integer = 0 To dtData.Rows.Count - 1
                    Dim oValue As Object = dtData.Rows(iRow)(lstSeries(i).YValueMembers)
                    If Not IsDBNull(oValue) Then
                        Dim dValue As Double = Convert.ToDouble(oValue)
                        If dValue >= dMin And dValue <= dMax Then DrawMarker(g, lstSeries(i), SeriesColor(i), fnX(lstX(iRow)), fnY(dValue))
                    End If
                Next
            Next
        End Sub

        Private Shared Function SeriesColor(ByVal iSeries As Integer) As Color
            Return aclrSeries(iSeries Mod aclrSeries.Length)
        End Function

        ''' <summary>The series' marker (a triangle, or a square for other styles) centred on x, y.</summary>
        Private Shared Sub DrawMarker(ByVal g As Graphics, ByVal oSeries As Series, ByVal clr As Color, ByVal x As Single, ByVal y As Single)
            Dim fHalf As Single = Math.Max(oSeries.MarkerSize, 2) / 2.0F
            Using brMarker As New SolidBrush(clr)
                If oSeries.MarkerStyle = MarkerStyle.Triangle Then
                    g.FillPolygon(brMarker, New PointF() {New PointF(x, y - fHalf), New PointF(x + fHalf, y + fHalf), New PointF(x - fHalf, y + fHalf)})
                Else
                    g.FillRectangle(brMarker, x - fHalf, y - fHalf, 2 * fHalf, 2 * fHalf)
                End If
            End Using
        End Sub

    End Class

End Namespace
