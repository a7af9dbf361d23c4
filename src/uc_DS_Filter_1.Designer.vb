Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_DS_Filter_1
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
        Me.components = New System.ComponentModel.Container
        Me.tbo_DontShowBarsWithLessThanXValues = New System.Windows.Forms.TextBox
        Me.lbl_DontShowBarsWithLessThanXValues = New System.Windows.Forms.Label
        Me.btn_WriteMeasuredValuesIntoCSVFile = New System.Windows.Forms.Button
        Me.zgc_ZedGraphControl = New ZedGraph.ZedGraphControl
        Me.btn_UpdateHistogram = New System.Windows.Forms.Button
        Me.chk_HideBarValues = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'tbo_DontShowBarsWithLessThanXValues
        '
        Me.tbo_DontShowBarsWithLessThanXValues.Location = New System.Drawing.Point(151, 414)
        Me.tbo_DontShowBarsWithLessThanXValues.Name = "tbo_DontShowBarsWithLessThanXValues"
        Me.tbo_DontShowBarsWithLessThanXValues.Size = New System.Drawing.Size(57, 20)
        Me.tbo_DontShowBarsWithLessThanXValues.TabIndex = 557
        Me.tbo_DontShowBarsWithLessThanXValues.Text = "5"
        Me.tbo_DontShowBarsWithLessThanXValues.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_DontShowBarsWithLessThanXValues
        '
        Me.lbl_DontShowBarsWithLessThanXValues.AutoSize = True
        Me.lbl_DontShowBarsWithLessThanXValues.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_DontShowBarsWithLessThanXValues.Location = New System.Drawing.Point(0, 417)
        Me.lbl_DontShowBarsWithLessThanXValues.Name = "lbl_DontShowBarsWithLessThanXValues"
        Me.lbl_DontShowBarsWithLessThanXValues.Size = New System.Drawing.Size(250, 13)
        Me.lbl_DontShowBarsWithLessThanXValues.TabIndex = 560
        Me.lbl_DontShowBarsWithLessThanXValues.Text = "Don't show bars with less than                      values."
        '
        'btn_WriteMeasuredValuesIntoCSVFile
        '
        Me.btn_WriteMeasuredValuesIntoCSVFile.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_WriteMeasuredValuesIntoCSVFile.Location = New System.Drawing.Point(252, 414)
        Me.btn_WriteMeasuredValuesIntoCSVFile.Name = "btn_WriteMeasuredValuesIntoCSVFile"
        Me.btn_WriteMeasuredValuesIntoCSVFile.Size = New System.Drawing.Size(206, 47)
        Me.btn_WriteMeasuredValuesIntoCSVFile.TabIndex = 558
        Me.btn_WriteMeasuredValuesIntoCSVFile.Text = "Write the values " & ChrW(&H200B) & ChrW(&H200B) & "currently shown in the histogram into a CSV file"
        Me.btn_WriteMeasuredValuesIntoCSVFile.UseVisualStyleBackColor = True
        '
        'zgc_ZedGraphControl
        '
        Me.zgc_ZedGraphControl.Location = New System.Drawing.Point(3, 0)
        Me.zgc_ZedGraphControl.Name = "zgc_ZedGraphControl"
        Me.zgc_ZedGraphControl.ScrollGrace = 0
        Me.zgc_ZedGraphControl.ScrollMaxX = 0
        Me.zgc_ZedGraphControl.ScrollMaxY = 0
        Me.zgc_ZedGraphControl.ScrollMaxY2 = 0
        Me.zgc_ZedGraphControl.ScrollMinX = 0
        Me.zgc_ZedGraphControl.ScrollMinY = 0
        Me.zgc_ZedGraphControl.ScrollMinY2 = 0
        Me.zgc_ZedGraphControl.Size = New System.Drawing.Size(455, 410)
        Me.zgc_ZedGraphControl.TabIndex = 559
        '
        'btn_UpdateHistogram
        '
        Me.btn_UpdateHistogram.Location = New System.Drawing.Point(3, 436)
        Me.btn_UpdateHistogram.Name = "btn_UpdateHistogram"
        Me.btn_UpdateHistogram.Size = New System.Drawing.Size(243, 24)
        Me.btn_UpdateHistogram.TabIndex = 561
        Me.btn_UpdateHistogram.Text = "Update histogram"
        Me.btn_UpdateHistogram.UseVisualStyleBackColor = True
        '
        'chk_HideBarValues
        '
        Me.chk_HideBarValues.AutoSize = True
        Me.chk_HideBarValues.BackColor = System.Drawing.SystemColors.Window
        Me.chk_HideBarValues.Location = New System.Drawing.Point(7, 392)
        Me.chk_HideBarValues.Name = "chk_HideBarValues"
        Me.chk_HideBarValues.Size = New System.Drawing.Size(100, 17)
        Me.chk_HideBarValues.TabIndex = 591
        Me.chk_HideBarValues.Text = "Hide bar values"
        Me.chk_HideBarValues.UseVisualStyleBackColor = False
        '
        'uc_DS_Filter_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chk_HideBarValues)
        Me.Controls.Add(Me.btn_UpdateHistogram)
        Me.Controls.Add(Me.tbo_DontShowBarsWithLessThanXValues)
        Me.Controls.Add(Me.lbl_DontShowBarsWithLessThanXValues)
        Me.Controls.Add(Me.btn_WriteMeasuredValuesIntoCSVFile)
        Me.Controls.Add(Me.zgc_ZedGraphControl)
        Me.Name = "uc_DS_Filter_1"
        Me.Size = New System.Drawing.Size(460, 460)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbo_DontShowBarsWithLessThanXValues As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DontShowBarsWithLessThanXValues As System.Windows.Forms.Label
    Friend WithEvents btn_WriteMeasuredValuesIntoCSVFile As System.Windows.Forms.Button
    Friend WithEvents zgc_ZedGraphControl As ZedGraph.ZedGraphControl
    Friend WithEvents btn_UpdateHistogram As System.Windows.Forms.Button
    Friend WithEvents chk_HideBarValues As System.Windows.Forms.CheckBox

End Class
End Namespace
