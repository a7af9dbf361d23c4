Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_SerialCom_2x
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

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
        Me.lbl_SerialCom_Rect_1 = New System.Windows.Forms.Label()
        Me.lbl_SerialCom_Headline_1 = New System.Windows.Forms.Label()
        Me.lbl_SerialCom_Headline_2 = New System.Windows.Forms.Label()
        Me.lbl_SerialCom_Rect_2 = New System.Windows.Forms.Label()
        Me.Timer_XXXms = New System.Windows.Forms.Timer(Me.components)
        Me.sc_SerialCom2 = New ACU_Controls.SerialCom()
        Me.sc_SerialCom1 = New ACU_Controls.SerialCom()
        Me.chk_DebugDisable = New System.Windows.Forms.CheckBox()
        Me.btn_WriteConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_TimerNotRuning = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_SerialCom_Rect_1
        '
        Me.lbl_SerialCom_Rect_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SerialCom_Rect_1.Location = New System.Drawing.Point(0, 7)
        Me.lbl_SerialCom_Rect_1.Name = "lbl_SerialCom_Rect_1"
        Me.lbl_SerialCom_Rect_1.Size = New System.Drawing.Size(412, 250)
        Me.lbl_SerialCom_Rect_1.TabIndex = 1
        '
        'lbl_SerialCom_Headline_1
        '
        Me.lbl_SerialCom_Headline_1.AutoSize = True
        Me.lbl_SerialCom_Headline_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SerialCom_Headline_1.Location = New System.Drawing.Point(5, 0)
        Me.lbl_SerialCom_Headline_1.Name = "lbl_SerialCom_Headline_1"
        Me.lbl_SerialCom_Headline_1.Size = New System.Drawing.Size(81, 13)
        Me.lbl_SerialCom_Headline_1.TabIndex = 2
        Me.lbl_SerialCom_Headline_1.Text = "Serial com. 1"
        '
        'lbl_SerialCom_Headline_2
        '
        Me.lbl_SerialCom_Headline_2.AutoSize = True
        Me.lbl_SerialCom_Headline_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SerialCom_Headline_2.Location = New System.Drawing.Point(421, 0)
        Me.lbl_SerialCom_Headline_2.Name = "lbl_SerialCom_Headline_2"
        Me.lbl_SerialCom_Headline_2.Size = New System.Drawing.Size(81, 13)
        Me.lbl_SerialCom_Headline_2.TabIndex = 4
        Me.lbl_SerialCom_Headline_2.Text = "Serial com. 2"
        '
        'lbl_SerialCom_Rect_2
        '
        Me.lbl_SerialCom_Rect_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SerialCom_Rect_2.Location = New System.Drawing.Point(416, 7)
        Me.lbl_SerialCom_Rect_2.Name = "lbl_SerialCom_Rect_2"
        Me.lbl_SerialCom_Rect_2.Size = New System.Drawing.Size(412, 250)
        Me.lbl_SerialCom_Rect_2.TabIndex = 3
        '
        'Timer_XXXms
        '
        Me.Timer_XXXms.Interval = 600
        '
        'sc_SerialCom2
        '
        Me.sc_SerialCom2.Location = New System.Drawing.Point(417, 16)
        Me.sc_SerialCom2.Name = "sc_SerialCom2"
        Me.sc_SerialCom2.pbchk_ErrGenCfg = False
        Me.sc_SerialCom2.pbchk_ErrGenCfg_Visible = True
        Me.sc_SerialCom2.pbchk_Status = False
        Me.sc_SerialCom2.pbchk_Status_Visible = True
        Me.sc_SerialCom2.pbMco_SerialComRcvdVisible = True
        Me.sc_SerialCom2.pbUserChangedControlSettings = False
        Me.sc_SerialCom2.pdtbo_BitLength = 4.0R
        Me.sc_SerialCom2.piMco_SerialComSendMuxSelectedIndex = 0
        Me.sc_SerialCom2.piMco_SerialComRcvdMuxSelectedIndex = 0
        Me.sc_SerialCom2.piParentModuleNr = -1
        Me.sc_SerialCom2.piParentUSINr = -1
        Me.sc_SerialCom2.psControlName = "SerialComx"
        Me.sc_SerialCom2.psDataFrom_FSPXXX_SerialCom_X_Status = ""
        Me.sc_SerialCom2.psFSPXXX_SerialCom_X_ErrorGenCfg = ""
        Me.sc_SerialCom2.psMco_SerialComSendMuxSelectedItem = "Multiplexer disabled"
        Me.sc_SerialCom2.psMco_SerialComRcvdMuxSelectedItem = "Multiplexer disabled"
        Me.sc_SerialCom2.Size = New System.Drawing.Size(410, 240)
        Me.sc_SerialCom2.TabIndex = 0
        '
        'sc_SerialCom1
        '
        Me.sc_SerialCom1.Location = New System.Drawing.Point(1, 16)
        Me.sc_SerialCom1.Name = "sc_SerialCom1"
        Me.sc_SerialCom1.pbchk_ErrGenCfg = True
        Me.sc_SerialCom1.pbchk_ErrGenCfg_Visible = True
        Me.sc_SerialCom1.pbchk_Status = True
        Me.sc_SerialCom1.pbchk_Status_Visible = True
        Me.sc_SerialCom1.pbMco_SerialComRcvdVisible = True
        Me.sc_SerialCom1.pbUserChangedControlSettings = False
        Me.sc_SerialCom1.pdtbo_BitLength = 4.0R
        Me.sc_SerialCom1.piMco_SerialComSendMuxSelectedIndex = 0
        Me.sc_SerialCom1.piMco_SerialComRcvdMuxSelectedIndex = 0
        Me.sc_SerialCom1.piParentModuleNr = -1
        Me.sc_SerialCom1.piParentUSINr = -1
        Me.sc_SerialCom1.psControlName = "SerialComx"
        Me.sc_SerialCom1.psDataFrom_FSPXXX_SerialCom_X_Status = ""
        Me.sc_SerialCom1.psFSPXXX_SerialCom_X_ErrorGenCfg = ""
        Me.sc_SerialCom1.psMco_SerialComSendMuxSelectedItem = "Multiplexer disabled"
        Me.sc_SerialCom1.psMco_SerialComRcvdMuxSelectedItem = "Multiplexer disabled"
        Me.sc_SerialCom1.Size = New System.Drawing.Size(410, 240)
        Me.sc_SerialCom1.TabIndex = 0
        '
        'chk_DebugDisable
        '
        Me.chk_DebugDisable.AutoSize = True
        Me.chk_DebugDisable.Location = New System.Drawing.Point(0, 259)
        Me.chk_DebugDisable.Name = "chk_DebugDisable"
        Me.chk_DebugDisable.Size = New System.Drawing.Size(94, 17)
        Me.chk_DebugDisable.TabIndex = 9
        Me.chk_DebugDisable.Text = "Debug disable"
        Me.chk_DebugDisable.UseVisualStyleBackColor = True
        '
        'btn_WriteConfigurationIntoModuleRAM
        '
        Me.btn_WriteConfigurationIntoModuleRAM.Location = New System.Drawing.Point(638, 259)
        Me.btn_WriteConfigurationIntoModuleRAM.Name = "btn_WriteConfigurationIntoModuleRAM"
        Me.btn_WriteConfigurationIntoModuleRAM.Size = New System.Drawing.Size(190, 44)
        Me.btn_WriteConfigurationIntoModuleRAM.TabIndex = 10
        Me.btn_WriteConfigurationIntoModuleRAM.Text = "Write configuration into MFU RAM"
        Me.btn_WriteConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        '
        'lbl_TimerNotRuning
        '
        Me.lbl_TimerNotRuning.AutoSize = True
        Me.lbl_TimerNotRuning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimerNotRuning.ForeColor = System.Drawing.Color.Red
        Me.lbl_TimerNotRuning.Location = New System.Drawing.Point(490, 283)
        Me.lbl_TimerNotRuning.Name = "lbl_TimerNotRuning"
        Me.lbl_TimerNotRuning.Size = New System.Drawing.Size(142, 16)
        Me.lbl_TimerNotRuning.TabIndex = 582
        Me.lbl_TimerNotRuning.Text = "Timer NOT running!"
        '
        'uc_SerialCom_2x
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_TimerNotRuning)
        Me.Controls.Add(Me.btn_WriteConfigurationIntoModuleRAM)
        Me.Controls.Add(Me.chk_DebugDisable)
        Me.Controls.Add(Me.sc_SerialCom2)
        Me.Controls.Add(Me.lbl_SerialCom_Headline_2)
        Me.Controls.Add(Me.lbl_SerialCom_Rect_2)
        Me.Controls.Add(Me.lbl_SerialCom_Headline_1)
        Me.Controls.Add(Me.sc_SerialCom1)
        Me.Controls.Add(Me.lbl_SerialCom_Rect_1)
        Me.Name = "uc_SerialCom_2x"
        Me.Size = New System.Drawing.Size(828, 306)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sc_SerialCom1 As ACU_Controls.SerialCom
    Friend WithEvents sc_SerialCom2 As ACU_Controls.SerialCom
    Friend WithEvents lbl_SerialCom_Rect_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialCom_Headline_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialCom_Headline_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialCom_Rect_2 As System.Windows.Forms.Label
    Friend WithEvents Timer_XXXms As System.Windows.Forms.Timer
    Friend WithEvents chk_DebugDisable As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_TimerNotRuning As System.Windows.Forms.Label

End Class
End Namespace
