Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_DataLoggerNormalizeTool
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.lbl_DataTabularViewRect = New System.Windows.Forms.Label()
        Me.lbl_DataTabularView = New System.Windows.Forms.Label()
        Me.lbl_DataGraphicalViewRect = New System.Windows.Forms.Label()
        Me.lbl_DataGraphicalView = New System.Windows.Forms.Label()
        Me.tc_dgv = New System.Windows.Forms.TabControl()
        Me.chrt_Chart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lbl_YMax = New System.Windows.Forms.Label()
        Me.lbl_Ymin = New System.Windows.Forms.Label()
        Me.lbl_YMaxValue = New System.Windows.Forms.Label()
        Me.lbl_YminValue = New System.Windows.Forms.Label()
        Me.lbl_YInterval = New System.Windows.Forms.Label()
        Me.tbo_YInterval = New System.Windows.Forms.TextBox()
        Me.cbo_MathematicalSymbols = New System.Windows.Forms.ComboBox()
        CType(Me.chrt_Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_DataTabularViewRect
        '
        Me.lbl_DataTabularViewRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataTabularViewRect.Location = New System.Drawing.Point(3, 7)
        Me.lbl_DataTabularViewRect.Name = "lbl_DataTabularViewRect"
        Me.lbl_DataTabularViewRect.Size = New System.Drawing.Size(520, 715)
        Me.lbl_DataTabularViewRect.TabIndex = 57
        '
        'lbl_DataTabularView
        '
        Me.lbl_DataTabularView.AutoSize = True
        Me.lbl_DataTabularView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DataTabularView.Location = New System.Drawing.Point(6, 0)
        Me.lbl_DataTabularView.Name = "lbl_DataTabularView"
        Me.lbl_DataTabularView.Size = New System.Drawing.Size(115, 13)
        Me.lbl_DataTabularView.TabIndex = 58
        Me.lbl_DataTabularView.Text = "Data - tabular view"
        '
        'lbl_DataGraphicalViewRect
        '
        Me.lbl_DataGraphicalViewRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataGraphicalViewRect.Location = New System.Drawing.Point(529, 7)
        Me.lbl_DataGraphicalViewRect.Name = "lbl_DataGraphicalViewRect"
        Me.lbl_DataGraphicalViewRect.Size = New System.Drawing.Size(770, 715)
        Me.lbl_DataGraphicalViewRect.TabIndex = 57
        '
        'lbl_DataGraphicalView
        '
        Me.lbl_DataGraphicalView.AutoSize = True
        Me.lbl_DataGraphicalView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DataGraphicalView.Location = New System.Drawing.Point(532, 0)
        Me.lbl_DataGraphicalView.Name = "lbl_DataGraphicalView"
        Me.lbl_DataGraphicalView.Size = New System.Drawing.Size(128, 13)
        Me.lbl_DataGraphicalView.TabIndex = 58
        Me.lbl_DataGraphicalView.Text = "Data - graphical view"
        '
        'tc_dgv
        '
        Me.tc_dgv.Location = New System.Drawing.Point(6, 14)
        Me.tc_dgv.Name = "tc_dgv"
        Me.tc_dgv.SelectedIndex = 0
        Me.tc_dgv.Size = New System.Drawing.Size(515, 705)
        Me.tc_dgv.TabIndex = 682
        '
        'chrt_Chart
        '
        ChartArea1.AxisY.LabelStyle.Format = "0.000.000"
        ChartArea1.Name = "ChartArea1"
        Me.chrt_Chart.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.chrt_Chart.Legends.Add(Legend1)
        Me.chrt_Chart.Location = New System.Drawing.Point(532, 17)
        Me.chrt_Chart.Name = "chrt_Chart"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.chrt_Chart.Series.Add(Series1)
        Me.chrt_Chart.Size = New System.Drawing.Size(764, 680)
        Me.chrt_Chart.TabIndex = 683
        Me.chrt_Chart.Text = "Chart1"
        '
        'lbl_YMax
        '
        Me.lbl_YMax.AutoSize = True
        Me.lbl_YMax.Location = New System.Drawing.Point(532, 702)
        Me.lbl_YMax.Name = "lbl_YMax"
        Me.lbl_YMax.Size = New System.Drawing.Size(42, 13)
        Me.lbl_YMax.TabIndex = 684
        Me.lbl_YMax.Text = "Y-max.:"
        '
        'lbl_Ymin
        '
        Me.lbl_Ymin.AutoSize = True
        Me.lbl_Ymin.Location = New System.Drawing.Point(650, 702)
        Me.lbl_Ymin.Name = "lbl_Ymin"
        Me.lbl_Ymin.Size = New System.Drawing.Size(39, 13)
        Me.lbl_Ymin.TabIndex = 684
        Me.lbl_Ymin.Text = "Y-min.:"
        '
        'lbl_YMaxValue
        '
        Me.lbl_YMaxValue.BackColor = System.Drawing.Color.White
        Me.lbl_YMaxValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_YMaxValue.Location = New System.Drawing.Point(573, 699)
        Me.lbl_YMaxValue.Name = "lbl_YMaxValue"
        Me.lbl_YMaxValue.Size = New System.Drawing.Size(75, 20)
        Me.lbl_YMaxValue.TabIndex = 684
        Me.lbl_YMaxValue.Text = "0"
        Me.lbl_YMaxValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_YminValue
        '
        Me.lbl_YminValue.BackColor = System.Drawing.Color.White
        Me.lbl_YminValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_YminValue.Location = New System.Drawing.Point(688, 699)
        Me.lbl_YminValue.Name = "lbl_YminValue"
        Me.lbl_YminValue.Size = New System.Drawing.Size(75, 20)
        Me.lbl_YminValue.TabIndex = 684
        Me.lbl_YminValue.Text = "0"
        Me.lbl_YminValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_YInterval
        '
        Me.lbl_YInterval.AutoSize = True
        Me.lbl_YInterval.Location = New System.Drawing.Point(769, 703)
        Me.lbl_YInterval.Name = "lbl_YInterval"
        Me.lbl_YInterval.Size = New System.Drawing.Size(291, 13)
        Me.lbl_YInterval.TabIndex = 684
        Me.lbl_YInterval.Text = "Y-interval = (Y-max - Y-min) /                                                 )"
        '
        'tbo_YInterval
        '
        Me.tbo_YInterval.Location = New System.Drawing.Point(945, 699)
        Me.tbo_YInterval.Name = "tbo_YInterval"
        Me.tbo_YInterval.Size = New System.Drawing.Size(100, 20)
        Me.tbo_YInterval.TabIndex = 685
        Me.tbo_YInterval.Text = "1"
        Me.tbo_YInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo_MathematicalSymbols
        '
        Me.cbo_MathematicalSymbols.FormattingEnabled = True
        Me.cbo_MathematicalSymbols.Location = New System.Drawing.Point(900, 698)
        Me.cbo_MathematicalSymbols.Name = "cbo_MathematicalSymbols"
        Me.cbo_MathematicalSymbols.Size = New System.Drawing.Size(43, 21)
        Me.cbo_MathematicalSymbols.TabIndex = 686
        '
        'frm_DataLoggerNormalizeTool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1306, 727)
        Me.Controls.Add(Me.cbo_MathematicalSymbols)
        Me.Controls.Add(Me.tbo_YInterval)
        Me.Controls.Add(Me.lbl_YminValue)
        Me.Controls.Add(Me.lbl_YMaxValue)
        Me.Controls.Add(Me.lbl_YInterval)
        Me.Controls.Add(Me.lbl_Ymin)
        Me.Controls.Add(Me.lbl_YMax)
        Me.Controls.Add(Me.chrt_Chart)
        Me.Controls.Add(Me.tc_dgv)
        Me.Controls.Add(Me.lbl_DataGraphicalView)
        Me.Controls.Add(Me.lbl_DataTabularView)
        Me.Controls.Add(Me.lbl_DataGraphicalViewRect)
        Me.Controls.Add(Me.lbl_DataTabularViewRect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_DataLoggerNormalizeTool"
        Me.Text = "Data Logger Normalize Tool"
        CType(Me.chrt_Chart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents zgc_DataLogger As ZedGraph.ZedGraphControl
    Friend WithEvents lbl_DataTabularViewRect As System.Windows.Forms.Label
    Friend WithEvents lbl_DataTabularView As System.Windows.Forms.Label
    Friend WithEvents lbl_DataGraphicalViewRect As System.Windows.Forms.Label
    Friend WithEvents lbl_DataGraphicalView As System.Windows.Forms.Label
    Friend WithEvents tc_dgv As System.Windows.Forms.TabControl
    Friend WithEvents chrt_Chart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents lbl_YMax As System.Windows.Forms.Label
    Friend WithEvents lbl_Ymin As System.Windows.Forms.Label
    Friend WithEvents lbl_YMaxValue As System.Windows.Forms.Label
    Friend WithEvents lbl_YminValue As System.Windows.Forms.Label
    Friend WithEvents lbl_YInterval As System.Windows.Forms.Label
    Friend WithEvents tbo_YInterval As System.Windows.Forms.TextBox
    Friend WithEvents cbo_MathematicalSymbols As System.Windows.Forms.ComboBox
End Class
End Namespace
