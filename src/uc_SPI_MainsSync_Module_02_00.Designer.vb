Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_SPI_MainsSync_Module_02_00
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandlers()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_SPI_MainsSync_Module_02_00))
        Me.lbl_SPIModuleID = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleID_HeadLine = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleSerialNumber_HeadLine = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleSerialNumber = New System.Windows.Forms.Label()
        Me.pb_ModuleImage = New System.Windows.Forms.PictureBox()
        Me.Timer750ms = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_SPIModuleVersion_HeadLine = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleVersion = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk_LiveView = New System.Windows.Forms.CheckBox()
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_SPIModuleID
        '
        Me.lbl_SPIModuleID.BackColor = System.Drawing.Color.White
        Me.lbl_SPIModuleID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SPIModuleID.Location = New System.Drawing.Point(18, 59)
        Me.lbl_SPIModuleID.Name = "lbl_SPIModuleID"
        Me.lbl_SPIModuleID.Size = New System.Drawing.Size(89, 23)
        Me.lbl_SPIModuleID.TabIndex = 627
        Me.lbl_SPIModuleID.Text = "Activate ""Refre"
        Me.lbl_SPIModuleID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SPIModuleID_HeadLine
        '
        Me.lbl_SPIModuleID_HeadLine.AutoSize = True
        Me.lbl_SPIModuleID_HeadLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SPIModuleID_HeadLine.Location = New System.Drawing.Point(15, 44)
        Me.lbl_SPIModuleID_HeadLine.Name = "lbl_SPIModuleID_HeadLine"
        Me.lbl_SPIModuleID_HeadLine.Size = New System.Drawing.Size(89, 13)
        Me.lbl_SPIModuleID_HeadLine.TabIndex = 622
        Me.lbl_SPIModuleID_HeadLine.Text = "SPI Module ID"
        '
        'lbl_SPIModuleSerialNumber_HeadLine
        '
        Me.lbl_SPIModuleSerialNumber_HeadLine.AutoSize = True
        Me.lbl_SPIModuleSerialNumber_HeadLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SPIModuleSerialNumber_HeadLine.Location = New System.Drawing.Point(15, 85)
        Me.lbl_SPIModuleSerialNumber_HeadLine.Name = "lbl_SPIModuleSerialNumber_HeadLine"
        Me.lbl_SPIModuleSerialNumber_HeadLine.Size = New System.Drawing.Size(155, 13)
        Me.lbl_SPIModuleSerialNumber_HeadLine.TabIndex = 622
        Me.lbl_SPIModuleSerialNumber_HeadLine.Text = "SPI Module Serial Number"
        '
        'lbl_SPIModuleSerialNumber
        '
        Me.lbl_SPIModuleSerialNumber.BackColor = System.Drawing.Color.White
        Me.lbl_SPIModuleSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SPIModuleSerialNumber.Location = New System.Drawing.Point(18, 100)
        Me.lbl_SPIModuleSerialNumber.Name = "lbl_SPIModuleSerialNumber"
        Me.lbl_SPIModuleSerialNumber.Size = New System.Drawing.Size(170, 23)
        Me.lbl_SPIModuleSerialNumber.TabIndex = 627
        Me.lbl_SPIModuleSerialNumber.Text = "...to see this values."
        Me.lbl_SPIModuleSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pb_ModuleImage
        '
        Me.pb_ModuleImage.ErrorImage = Nothing
        Me.pb_ModuleImage.Image = CType(resources.GetObject("pb_ModuleImage.Image"), System.Drawing.Image)
        Me.pb_ModuleImage.Location = New System.Drawing.Point(377, 38)
        Me.pb_ModuleImage.Name = "pb_ModuleImage"
        Me.pb_ModuleImage.Size = New System.Drawing.Size(401, 500)
        Me.pb_ModuleImage.TabIndex = 628
        Me.pb_ModuleImage.TabStop = False
        '
        'Timer750ms
        '
        Me.Timer750ms.Interval = 750
        '
        'lbl_SPIModuleVersion_HeadLine
        '
        Me.lbl_SPIModuleVersion_HeadLine.AutoSize = True
        Me.lbl_SPIModuleVersion_HeadLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SPIModuleVersion_HeadLine.Location = New System.Drawing.Point(116, 44)
        Me.lbl_SPIModuleVersion_HeadLine.Name = "lbl_SPIModuleVersion_HeadLine"
        Me.lbl_SPIModuleVersion_HeadLine.Size = New System.Drawing.Size(118, 13)
        Me.lbl_SPIModuleVersion_HeadLine.TabIndex = 622
        Me.lbl_SPIModuleVersion_HeadLine.Text = "SPI Module Version"
        '
        'lbl_SPIModuleVersion
        '
        Me.lbl_SPIModuleVersion.BackColor = System.Drawing.Color.White
        Me.lbl_SPIModuleVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SPIModuleVersion.Location = New System.Drawing.Point(119, 59)
        Me.lbl_SPIModuleVersion.Name = "lbl_SPIModuleVersion"
        Me.lbl_SPIModuleVersion.Size = New System.Drawing.Size(89, 23)
        Me.lbl_SPIModuleVersion.TabIndex = 627
        Me.lbl_SPIModuleVersion.Text = "shing Values""..."
        Me.lbl_SPIModuleVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 7000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        '
        'chk_LiveView
        '
        Me.chk_LiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_LiveView.Location = New System.Drawing.Point(849, 535)
        Me.chk_LiveView.Name = "chk_LiveView"
        Me.chk_LiveView.Size = New System.Drawing.Size(128, 49)
        Me.chk_LiveView.TabIndex = 629
        Me.chk_LiveView.Text = "Live View"
        Me.chk_LiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_LiveView.UseVisualStyleBackColor = True
        '
        'uc_SPI_MainsSync_Module_02_00
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chk_LiveView)
        Me.Controls.Add(Me.pb_ModuleImage)
        Me.Controls.Add(Me.lbl_SPIModuleSerialNumber)
        Me.Controls.Add(Me.lbl_SPIModuleVersion)
        Me.Controls.Add(Me.lbl_SPIModuleID)
        Me.Controls.Add(Me.lbl_SPIModuleSerialNumber_HeadLine)
        Me.Controls.Add(Me.lbl_SPIModuleVersion_HeadLine)
        Me.Controls.Add(Me.lbl_SPIModuleID_HeadLine)
        Me.Name = "uc_SPI_MainsSync_Module_02_00"
        Me.Size = New System.Drawing.Size(993, 600)
        CType(Me.pb_ModuleImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_SPIModuleID As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleID_HeadLine As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleSerialNumber_HeadLine As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents pb_ModuleImage As System.Windows.Forms.PictureBox
    Friend WithEvents Timer750ms As System.Windows.Forms.Timer
    Friend WithEvents lbl_SPIModuleVersion_HeadLine As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleVersion As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents chk_LiveView As System.Windows.Forms.CheckBox

End Class
End Namespace
