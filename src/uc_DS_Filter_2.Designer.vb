Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_DS_Filter_2
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.btn_UpdateHistogram = New System.Windows.Forms.Button()
        Me.tbo_DontShowBarsWithLessThanXValues = New System.Windows.Forms.TextBox()
        Me.lbl_DontShowBarsWithLessThanXValues = New System.Windows.Forms.Label()
        Me.btn_WriteMeasuredValuesIntoCSVFile = New System.Windows.Forms.Button()
        Me.zgc_CH1 = New ZedGraph.ZedGraphControl()
        Me.zgc_CH2 = New ZedGraph.ZedGraphControl()
        Me.zgc_CH3 = New ZedGraph.ZedGraphControl()
        Me.zgc_CH4 = New ZedGraph.ZedGraphControl()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tp1 = New System.Windows.Forms.TabPage()
        Me.tp2 = New System.Windows.Forms.TabPage()
        Me.tp3 = New System.Windows.Forms.TabPage()
        Me.tp4 = New System.Windows.Forms.TabPage()
        Me.chk_HideBarValues_CH1 = New System.Windows.Forms.CheckBox()
        Me.chk_HideBarValues_CH2 = New System.Windows.Forms.CheckBox()
        Me.chk_HideBarValues_CH3 = New System.Windows.Forms.CheckBox()
        Me.chk_HideBarValues_CH4 = New System.Windows.Forms.CheckBox()
        Me.tc.SuspendLayout()
        Me.tp1.SuspendLayout()
        Me.tp2.SuspendLayout()
        Me.tp3.SuspendLayout()
        Me.tp4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_UpdateHistogram
        '
        Me.btn_UpdateHistogram.Location = New System.Drawing.Point(4, 436)
        Me.btn_UpdateHistogram.Name = "btn_UpdateHistogram"
        Me.btn_UpdateHistogram.Size = New System.Drawing.Size(243, 24)
        Me.btn_UpdateHistogram.TabIndex = 566
        Me.btn_UpdateHistogram.Text = "Update histogram"
        Me.btn_UpdateHistogram.UseVisualStyleBackColor = True
        '
        'tbo_DontShowBarsWithLessThanXValues
        '
        Me.tbo_DontShowBarsWithLessThanXValues.Location = New System.Drawing.Point(152, 414)
        Me.tbo_DontShowBarsWithLessThanXValues.Name = "tbo_DontShowBarsWithLessThanXValues"
        Me.tbo_DontShowBarsWithLessThanXValues.Size = New System.Drawing.Size(57, 20)
        Me.tbo_DontShowBarsWithLessThanXValues.TabIndex = 562
        Me.tbo_DontShowBarsWithLessThanXValues.Text = "5"
        Me.tbo_DontShowBarsWithLessThanXValues.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_DontShowBarsWithLessThanXValues
        '
        Me.lbl_DontShowBarsWithLessThanXValues.AutoSize = True
        Me.lbl_DontShowBarsWithLessThanXValues.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_DontShowBarsWithLessThanXValues.Location = New System.Drawing.Point(1, 417)
        Me.lbl_DontShowBarsWithLessThanXValues.Name = "lbl_DontShowBarsWithLessThanXValues"
        Me.lbl_DontShowBarsWithLessThanXValues.Size = New System.Drawing.Size(250, 13)
        Me.lbl_DontShowBarsWithLessThanXValues.TabIndex = 565
        Me.lbl_DontShowBarsWithLessThanXValues.Text = "Don't show bars with less than                      values."
        '
        'btn_WriteMeasuredValuesIntoCSVFile
        '
        Me.btn_WriteMeasuredValuesIntoCSVFile.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_WriteMeasuredValuesIntoCSVFile.Location = New System.Drawing.Point(253, 414)
        Me.btn_WriteMeasuredValuesIntoCSVFile.Name = "btn_WriteMeasuredValuesIntoCSVFile"
        Me.btn_WriteMeasuredValuesIntoCSVFile.Size = New System.Drawing.Size(206, 47)
        Me.btn_WriteMeasuredValuesIntoCSVFile.TabIndex = 563
        Me.btn_WriteMeasuredValuesIntoCSVFile.Text = "Write the values ​​currently shown in the histograms into a CSV file"
        Me.btn_WriteMeasuredValuesIntoCSVFile.UseVisualStyleBackColor = True
        '
        'zgc_CH1
        '
        Me.zgc_CH1.Location = New System.Drawing.Point(0, 0)
        Me.zgc_CH1.Name = "zgc_CH1"
        Me.zgc_CH1.ScrollGrace = 0.0R
        Me.zgc_CH1.ScrollMaxX = 0.0R
        Me.zgc_CH1.ScrollMaxY = 0.0R
        Me.zgc_CH1.ScrollMaxY2 = 0.0R
        Me.zgc_CH1.ScrollMinX = 0.0R
        Me.zgc_CH1.ScrollMinY = 0.0R
        Me.zgc_CH1.ScrollMinY2 = 0.0R
        Me.zgc_CH1.Size = New System.Drawing.Size(452, 382)
        Me.zgc_CH1.TabIndex = 564
        '
        'zgc_CH2
        '
        Me.zgc_CH2.Location = New System.Drawing.Point(0, 0)
        Me.zgc_CH2.Name = "zgc_CH2"
        Me.zgc_CH2.ScrollGrace = 0.0R
        Me.zgc_CH2.ScrollMaxX = 0.0R
        Me.zgc_CH2.ScrollMaxY = 0.0R
        Me.zgc_CH2.ScrollMaxY2 = 0.0R
        Me.zgc_CH2.ScrollMinX = 0.0R
        Me.zgc_CH2.ScrollMinY = 0.0R
        Me.zgc_CH2.ScrollMinY2 = 0.0R
        Me.zgc_CH2.Size = New System.Drawing.Size(452, 382)
        Me.zgc_CH2.TabIndex = 564
        '
        'zgc_CH3
        '
        Me.zgc_CH3.Location = New System.Drawing.Point(0, 0)
        Me.zgc_CH3.Name = "zgc_CH3"
        Me.zgc_CH3.ScrollGrace = 0.0R
        Me.zgc_CH3.ScrollMaxX = 0.0R
        Me.zgc_CH3.ScrollMaxY = 0.0R
        Me.zgc_CH3.ScrollMaxY2 = 0.0R
        Me.zgc_CH3.ScrollMinX = 0.0R
        Me.zgc_CH3.ScrollMinY = 0.0R
        Me.zgc_CH3.ScrollMinY2 = 0.0R
        Me.zgc_CH3.Size = New System.Drawing.Size(452, 382)
        Me.zgc_CH3.TabIndex = 564
        '
        'zgc_CH4
        '
        Me.zgc_CH4.Location = New System.Drawing.Point(0, 0)
        Me.zgc_CH4.Name = "zgc_CH4"
        Me.zgc_CH4.ScrollGrace = 0.0R
        Me.zgc_CH4.ScrollMaxX = 0.0R
        Me.zgc_CH4.ScrollMaxY = 0.0R
        Me.zgc_CH4.ScrollMaxY2 = 0.0R
        Me.zgc_CH4.ScrollMinX = 0.0R
        Me.zgc_CH4.ScrollMinY = 0.0R
        Me.zgc_CH4.ScrollMinY2 = 0.0R
        Me.zgc_CH4.Size = New System.Drawing.Size(452, 382)
        Me.zgc_CH4.TabIndex = 564
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tp1)
        Me.tc.Controls.Add(Me.tp2)
        Me.tc.Controls.Add(Me.tp3)
        Me.tc.Controls.Add(Me.tp4)
        Me.tc.Location = New System.Drawing.Point(0, 0)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(460, 408)
        Me.tc.TabIndex = 567
        '
        'tp1
        '
        Me.tp1.Controls.Add(Me.chk_HideBarValues_CH1)
        Me.tp1.Controls.Add(Me.zgc_CH1)
        Me.tp1.Location = New System.Drawing.Point(4, 22)
        Me.tp1.Name = "tp1"
        Me.tp1.Padding = New System.Windows.Forms.Padding(3)
        Me.tp1.Size = New System.Drawing.Size(452, 382)
        Me.tp1.TabIndex = 0
        Me.tp1.Text = "tp1"
        Me.tp1.UseVisualStyleBackColor = True
        '
        'tp2
        '
        Me.tp2.Controls.Add(Me.chk_HideBarValues_CH2)
        Me.tp2.Controls.Add(Me.zgc_CH2)
        Me.tp2.Location = New System.Drawing.Point(4, 22)
        Me.tp2.Name = "tp2"
        Me.tp2.Padding = New System.Windows.Forms.Padding(3)
        Me.tp2.Size = New System.Drawing.Size(452, 382)
        Me.tp2.TabIndex = 1
        Me.tp2.Text = "tp2"
        Me.tp2.UseVisualStyleBackColor = True
        '
        'tp3
        '
        Me.tp3.Controls.Add(Me.chk_HideBarValues_CH3)
        Me.tp3.Controls.Add(Me.zgc_CH3)
        Me.tp3.Location = New System.Drawing.Point(4, 22)
        Me.tp3.Name = "tp3"
        Me.tp3.Size = New System.Drawing.Size(452, 382)
        Me.tp3.TabIndex = 2
        Me.tp3.Text = "tp3"
        Me.tp3.UseVisualStyleBackColor = True
        '
        'tp4
        '
        Me.tp4.Controls.Add(Me.chk_HideBarValues_CH4)
        Me.tp4.Controls.Add(Me.zgc_CH4)
        Me.tp4.Location = New System.Drawing.Point(4, 22)
        Me.tp4.Name = "tp4"
        Me.tp4.Size = New System.Drawing.Size(452, 382)
        Me.tp4.TabIndex = 3
        Me.tp4.Text = "tp4"
        Me.tp4.UseVisualStyleBackColor = True
        '
        'chk_HideBarValues_CH1
        '
        Me.chk_HideBarValues_CH1.AutoSize = True
        Me.chk_HideBarValues_CH1.BackColor = System.Drawing.SystemColors.Window
        Me.chk_HideBarValues_CH1.Location = New System.Drawing.Point(4, 364)
        Me.chk_HideBarValues_CH1.Name = "chk_HideBarValues_CH1"
        Me.chk_HideBarValues_CH1.Size = New System.Drawing.Size(100, 17)
        Me.chk_HideBarValues_CH1.TabIndex = 592
        Me.chk_HideBarValues_CH1.Text = "Hide bar values"
        Me.chk_HideBarValues_CH1.UseVisualStyleBackColor = False
        '
        'chk_HideBarValues_CH2
        '
        Me.chk_HideBarValues_CH2.AutoSize = True
        Me.chk_HideBarValues_CH2.BackColor = System.Drawing.SystemColors.Window
        Me.chk_HideBarValues_CH2.Location = New System.Drawing.Point(4, 364)
        Me.chk_HideBarValues_CH2.Name = "chk_HideBarValues_CH2"
        Me.chk_HideBarValues_CH2.Size = New System.Drawing.Size(100, 17)
        Me.chk_HideBarValues_CH2.TabIndex = 593
        Me.chk_HideBarValues_CH2.Text = "Hide bar values"
        Me.chk_HideBarValues_CH2.UseVisualStyleBackColor = False
        '
        'chk_HideBarValues_CH3
        '
        Me.chk_HideBarValues_CH3.AutoSize = True
        Me.chk_HideBarValues_CH3.BackColor = System.Drawing.SystemColors.Window
        Me.chk_HideBarValues_CH3.Location = New System.Drawing.Point(4, 364)
        Me.chk_HideBarValues_CH3.Name = "chk_HideBarValues_CH3"
        Me.chk_HideBarValues_CH3.Size = New System.Drawing.Size(100, 17)
        Me.chk_HideBarValues_CH3.TabIndex = 593
        Me.chk_HideBarValues_CH3.Text = "Hide bar values"
        Me.chk_HideBarValues_CH3.UseVisualStyleBackColor = False
        '
        'chk_HideBarValues_CH4
        '
        Me.chk_HideBarValues_CH4.AutoSize = True
        Me.chk_HideBarValues_CH4.BackColor = System.Drawing.SystemColors.Window
        Me.chk_HideBarValues_CH4.Location = New System.Drawing.Point(4, 364)
        Me.chk_HideBarValues_CH4.Name = "chk_HideBarValues_CH4"
        Me.chk_HideBarValues_CH4.Size = New System.Drawing.Size(100, 17)
        Me.chk_HideBarValues_CH4.TabIndex = 593
        Me.chk_HideBarValues_CH4.Text = "Hide bar values"
        Me.chk_HideBarValues_CH4.UseVisualStyleBackColor = False
        '
        'uc_DS_Filter_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.btn_UpdateHistogram)
        Me.Controls.Add(Me.tbo_DontShowBarsWithLessThanXValues)
        Me.Controls.Add(Me.lbl_DontShowBarsWithLessThanXValues)
        Me.Controls.Add(Me.btn_WriteMeasuredValuesIntoCSVFile)
        Me.Name = "uc_DS_Filter_2"
        Me.Size = New System.Drawing.Size(460, 460)
        Me.tc.ResumeLayout(False)
        Me.tp1.ResumeLayout(False)
        Me.tp1.PerformLayout()
        Me.tp2.ResumeLayout(False)
        Me.tp2.PerformLayout()
        Me.tp3.ResumeLayout(False)
        Me.tp3.PerformLayout()
        Me.tp4.ResumeLayout(False)
        Me.tp4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_UpdateHistogram As System.Windows.Forms.Button
    Friend WithEvents tbo_DontShowBarsWithLessThanXValues As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DontShowBarsWithLessThanXValues As System.Windows.Forms.Label
    Friend WithEvents btn_WriteMeasuredValuesIntoCSVFile As System.Windows.Forms.Button
    Friend WithEvents zgc_CH1 As ZedGraph.ZedGraphControl
    Friend WithEvents zgc_CH2 As ZedGraph.ZedGraphControl
    Friend WithEvents zgc_CH3 As ZedGraph.ZedGraphControl
    Friend WithEvents zgc_CH4 As ZedGraph.ZedGraphControl
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents tp1 As System.Windows.Forms.TabPage
    Friend WithEvents tp2 As System.Windows.Forms.TabPage
    Friend WithEvents tp3 As System.Windows.Forms.TabPage
    Friend WithEvents tp4 As System.Windows.Forms.TabPage
    Friend WithEvents chk_HideBarValues_CH1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_HideBarValues_CH2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_HideBarValues_CH3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_HideBarValues_CH4 As System.Windows.Forms.CheckBox

End Class
End Namespace
