Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_DS_Filter_3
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
        Me.btn_WriteMeasuredValuesIntoCSVFile = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_WriteMeasuredValuesIntoCSVFile
        '
        Me.btn_WriteMeasuredValuesIntoCSVFile.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_WriteMeasuredValuesIntoCSVFile.Location = New System.Drawing.Point(253, 414)
        Me.btn_WriteMeasuredValuesIntoCSVFile.Name = "btn_WriteMeasuredValuesIntoCSVFile"
        Me.btn_WriteMeasuredValuesIntoCSVFile.Size = New System.Drawing.Size(206, 47)
        Me.btn_WriteMeasuredValuesIntoCSVFile.TabIndex = 563
        Me.btn_WriteMeasuredValuesIntoCSVFile.Text = "Write the values ​​currently shown in the data grid into a CSV file"
        Me.btn_WriteMeasuredValuesIntoCSVFile.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeColumns = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(0, 0)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(460, 410)
        Me.dgv.TabIndex = 564
        '
        'uc_DS_Filter_3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.btn_WriteMeasuredValuesIntoCSVFile)
        Me.Name = "uc_DS_Filter_3"
        Me.Size = New System.Drawing.Size(460, 460)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_WriteMeasuredValuesIntoCSVFile As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
End Class
End Namespace
