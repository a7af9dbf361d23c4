Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_GPIBInterface
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub _
        InitializeComponent()
        Me.tc_TabControl = New System.Windows.Forms.TabControl()
        Me.tp_SettingsMeasurements = New System.Windows.Forms.TabPage()
        Me.tbo_DeviceAddress_8 = New System.Windows.Forms.TextBox()
        Me.tbo_DeviceAddress_7 = New System.Windows.Forms.TextBox()
        Me.tbo_DeviceAddress_6 = New System.Windows.Forms.TextBox()
        Me.tbo_DeviceAddress_5 = New System.Windows.Forms.TextBox()
        Me.tbo_DeviceAddress_4 = New System.Windows.Forms.TextBox()
        Me.tbo_DeviceAddress_3 = New System.Windows.Forms.TextBox()
        Me.tbo_DeviceAddress_2 = New System.Windows.Forms.TextBox()
        Me.tbo_DeviceAddress_1 = New System.Windows.Forms.TextBox()
        Me.lbl_Unit_Headline = New System.Windows.Forms.Label()
        Me.tbo_NumberOfDecimalPositions_8 = New System.Windows.Forms.TextBox()
        Me.tbo_NumberOfDecimalPositions_7 = New System.Windows.Forms.TextBox()
        Me.tbo_NumberOfDecimalPositions_6 = New System.Windows.Forms.TextBox()
        Me.tbo_NumberOfDecimalPositions_5 = New System.Windows.Forms.TextBox()
        Me.tbo_NumberOfDecimalPositions_4 = New System.Windows.Forms.TextBox()
        Me.tbo_NumberOfDecimalPositions_3 = New System.Windows.Forms.TextBox()
        Me.tbo_NumberOfDecimalPositions_2 = New System.Windows.Forms.TextBox()
        Me.tbo_Unit_8 = New System.Windows.Forms.TextBox()
        Me.tbo_Unit_7 = New System.Windows.Forms.TextBox()
        Me.tbo_Unit_6 = New System.Windows.Forms.TextBox()
        Me.tbo_Unit_5 = New System.Windows.Forms.TextBox()
        Me.tbo_Unit_4 = New System.Windows.Forms.TextBox()
        Me.tbo_Unit_3 = New System.Windows.Forms.TextBox()
        Me.tbo_Unit_2 = New System.Windows.Forms.TextBox()
        Me.tbo_Unit_1 = New System.Windows.Forms.TextBox()
        Me.tbo_NumberOfDecimalPositions_1 = New System.Windows.Forms.TextBox()
        Me.lbl_ForDevelopmentPurposesOnly = New System.Windows.Forms.Label()
        Me.lbl_DeviceResults_Headline = New System.Windows.Forms.Label()
        Me.tbo_NumberOfDecimalPositions_Headline = New System.Windows.Forms.Label()
        Me.lbl_MeasuredValues_Headline = New System.Windows.Forms.Label()
        Me.lbl_DeviceResult_8 = New System.Windows.Forms.Label()
        Me.lbl_Settings_Headline = New System.Windows.Forms.Label()
        Me.lbl_DeviceResult_7 = New System.Windows.Forms.Label()
        Me.lbl_ChannelName_Headline = New System.Windows.Forms.Label()
        Me.lbl_DeviceResult_6 = New System.Windows.Forms.Label()
        Me.lbl_DeviceAddress_Headline = New System.Windows.Forms.Label()
        Me.lbl_DeviceResult_5 = New System.Windows.Forms.Label()
        Me.lbl_DeviceTypeSelection_Headline = New System.Windows.Forms.Label()
        Me.lbl_DeviceResult_4 = New System.Windows.Forms.Label()
        Me.cbo_DeviceTypeSelection_8 = New System.Windows.Forms.ComboBox()
        Me.lbl_DeviceResult_3 = New System.Windows.Forms.Label()
        Me.cbo_DeviceTypeSelection_7 = New System.Windows.Forms.ComboBox()
        Me.lbl_DeviceResult_2 = New System.Windows.Forms.Label()
        Me.cbo_DeviceTypeSelection_6 = New System.Windows.Forms.ComboBox()
        Me.lbl_DeviceResult_1 = New System.Windows.Forms.Label()
        Me.cbo_DeviceTypeSelection_5 = New System.Windows.Forms.ComboBox()
        Me.cbo_DeviceTypeSelection_4 = New System.Windows.Forms.ComboBox()
        Me.cbo_DeviceTypeSelection_3 = New System.Windows.Forms.ComboBox()
        Me.cbo_DeviceTypeSelection_2 = New System.Windows.Forms.ComboBox()
        Me.cbo_DeviceTypeSelection_1 = New System.Windows.Forms.ComboBox()
        Me.chk_ChannelEnable_8 = New System.Windows.Forms.CheckBox()
        Me.chk_ChannelEnable_7 = New System.Windows.Forms.CheckBox()
        Me.chk_ChannelEnable_6 = New System.Windows.Forms.CheckBox()
        Me.chk_ChannelEnable_5 = New System.Windows.Forms.CheckBox()
        Me.chk_ChannelEnable_4 = New System.Windows.Forms.CheckBox()
        Me.chk_ChannelEnable_3 = New System.Windows.Forms.CheckBox()
        Me.chk_ChannelEnable_2 = New System.Windows.Forms.CheckBox()
        Me.chk_ChannelEnable_1 = New System.Windows.Forms.CheckBox()
        Me.tbo_ChannelName_8 = New System.Windows.Forms.TextBox()
        Me.tbo_ChannelName_7 = New System.Windows.Forms.TextBox()
        Me.tbo_ChannelName_6 = New System.Windows.Forms.TextBox()
        Me.tbo_ChannelName_5 = New System.Windows.Forms.TextBox()
        Me.tbo_ChannelName_4 = New System.Windows.Forms.TextBox()
        Me.tbo_ChannelName_3 = New System.Windows.Forms.TextBox()
        Me.tbo_ChannelName_2 = New System.Windows.Forms.TextBox()
        Me.tbo_ChannelName_1 = New System.Windows.Forms.TextBox()
        Me.lbl_MeasuredValues_Rect = New System.Windows.Forms.Label()
        Me.lbl_Settings_Rect = New System.Windows.Forms.Label()
        Me.tp_DataLogger = New System.Windows.Forms.TabPage()
        Me.UserControl_DataLogger = New Power_Config_Advanced.uc_DataLogger()
        Me.msp_MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewXGPBFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadXGPBFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveXGPBFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsXGPBFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ss_StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.tssl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tc_TabControl.SuspendLayout()
        Me.tp_SettingsMeasurements.SuspendLayout()
        Me.tp_DataLogger.SuspendLayout()
        Me.msp_MenuStrip.SuspendLayout()
        Me.ss_StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc_TabControl
        '
        Me.tc_TabControl.Controls.Add(Me.tp_SettingsMeasurements)
        Me.tc_TabControl.Controls.Add(Me.tp_DataLogger)
        Me.tc_TabControl.Location = New System.Drawing.Point(12, 28)
        Me.tc_TabControl.Name = "tc_TabControl"
        Me.tc_TabControl.SelectedIndex = 0
        Me.tc_TabControl.Size = New System.Drawing.Size(897, 614)
        Me.tc_TabControl.TabIndex = 81
        '
        'tp_SettingsMeasurements
        '
        Me.tp_SettingsMeasurements.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_DeviceAddress_8)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_DeviceAddress_7)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_DeviceAddress_6)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_DeviceAddress_5)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_DeviceAddress_4)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_DeviceAddress_3)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_DeviceAddress_2)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_DeviceAddress_1)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_Unit_Headline)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_NumberOfDecimalPositions_8)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_NumberOfDecimalPositions_7)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_NumberOfDecimalPositions_6)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_NumberOfDecimalPositions_5)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_NumberOfDecimalPositions_4)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_NumberOfDecimalPositions_3)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_NumberOfDecimalPositions_2)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_Unit_8)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_Unit_7)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_Unit_6)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_Unit_5)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_Unit_4)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_Unit_3)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_Unit_2)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_Unit_1)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_NumberOfDecimalPositions_1)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_ForDevelopmentPurposesOnly)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceResults_Headline)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_NumberOfDecimalPositions_Headline)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_MeasuredValues_Headline)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceResult_8)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_Settings_Headline)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceResult_7)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_ChannelName_Headline)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceResult_6)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceAddress_Headline)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceResult_5)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceTypeSelection_Headline)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceResult_4)
        Me.tp_SettingsMeasurements.Controls.Add(Me.cbo_DeviceTypeSelection_8)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceResult_3)
        Me.tp_SettingsMeasurements.Controls.Add(Me.cbo_DeviceTypeSelection_7)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceResult_2)
        Me.tp_SettingsMeasurements.Controls.Add(Me.cbo_DeviceTypeSelection_6)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_DeviceResult_1)
        Me.tp_SettingsMeasurements.Controls.Add(Me.cbo_DeviceTypeSelection_5)
        Me.tp_SettingsMeasurements.Controls.Add(Me.cbo_DeviceTypeSelection_4)
        Me.tp_SettingsMeasurements.Controls.Add(Me.cbo_DeviceTypeSelection_3)
        Me.tp_SettingsMeasurements.Controls.Add(Me.cbo_DeviceTypeSelection_2)
        Me.tp_SettingsMeasurements.Controls.Add(Me.cbo_DeviceTypeSelection_1)
        Me.tp_SettingsMeasurements.Controls.Add(Me.chk_ChannelEnable_8)
        Me.tp_SettingsMeasurements.Controls.Add(Me.chk_ChannelEnable_7)
        Me.tp_SettingsMeasurements.Controls.Add(Me.chk_ChannelEnable_6)
        Me.tp_SettingsMeasurements.Controls.Add(Me.chk_ChannelEnable_5)
        Me.tp_SettingsMeasurements.Controls.Add(Me.chk_ChannelEnable_4)
        Me.tp_SettingsMeasurements.Controls.Add(Me.chk_ChannelEnable_3)
        Me.tp_SettingsMeasurements.Controls.Add(Me.chk_ChannelEnable_2)
        Me.tp_SettingsMeasurements.Controls.Add(Me.chk_ChannelEnable_1)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_ChannelName_8)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_ChannelName_7)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_ChannelName_6)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_ChannelName_5)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_ChannelName_4)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_ChannelName_3)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_ChannelName_2)
        Me.tp_SettingsMeasurements.Controls.Add(Me.tbo_ChannelName_1)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_MeasuredValues_Rect)
        Me.tp_SettingsMeasurements.Controls.Add(Me.lbl_Settings_Rect)
        Me.tp_SettingsMeasurements.Location = New System.Drawing.Point(4, 22)
        Me.tp_SettingsMeasurements.Name = "tp_SettingsMeasurements"
        Me.tp_SettingsMeasurements.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_SettingsMeasurements.Size = New System.Drawing.Size(889, 588)
        Me.tp_SettingsMeasurements.TabIndex = 0
        Me.tp_SettingsMeasurements.Text = "Settings/Measurements"
        '
        'tbo_DeviceAddress_8
        '
        Me.tbo_DeviceAddress_8.Location = New System.Drawing.Point(453, 222)
        Me.tbo_DeviceAddress_8.Name = "tbo_DeviceAddress_8"
        Me.tbo_DeviceAddress_8.Size = New System.Drawing.Size(40, 20)
        Me.tbo_DeviceAddress_8.TabIndex = 677
        '
        'tbo_DeviceAddress_7
        '
        Me.tbo_DeviceAddress_7.Location = New System.Drawing.Point(453, 196)
        Me.tbo_DeviceAddress_7.Name = "tbo_DeviceAddress_7"
        Me.tbo_DeviceAddress_7.Size = New System.Drawing.Size(40, 20)
        Me.tbo_DeviceAddress_7.TabIndex = 677
        '
        'tbo_DeviceAddress_6
        '
        Me.tbo_DeviceAddress_6.Location = New System.Drawing.Point(453, 170)
        Me.tbo_DeviceAddress_6.Name = "tbo_DeviceAddress_6"
        Me.tbo_DeviceAddress_6.Size = New System.Drawing.Size(40, 20)
        Me.tbo_DeviceAddress_6.TabIndex = 677
        '
        'tbo_DeviceAddress_5
        '
        Me.tbo_DeviceAddress_5.Location = New System.Drawing.Point(453, 144)
        Me.tbo_DeviceAddress_5.Name = "tbo_DeviceAddress_5"
        Me.tbo_DeviceAddress_5.Size = New System.Drawing.Size(40, 20)
        Me.tbo_DeviceAddress_5.TabIndex = 677
        '
        'tbo_DeviceAddress_4
        '
        Me.tbo_DeviceAddress_4.Location = New System.Drawing.Point(453, 118)
        Me.tbo_DeviceAddress_4.Name = "tbo_DeviceAddress_4"
        Me.tbo_DeviceAddress_4.Size = New System.Drawing.Size(40, 20)
        Me.tbo_DeviceAddress_4.TabIndex = 677
        '
        'tbo_DeviceAddress_3
        '
        Me.tbo_DeviceAddress_3.Location = New System.Drawing.Point(453, 92)
        Me.tbo_DeviceAddress_3.Name = "tbo_DeviceAddress_3"
        Me.tbo_DeviceAddress_3.Size = New System.Drawing.Size(40, 20)
        Me.tbo_DeviceAddress_3.TabIndex = 677
        '
        'tbo_DeviceAddress_2
        '
        Me.tbo_DeviceAddress_2.Location = New System.Drawing.Point(453, 66)
        Me.tbo_DeviceAddress_2.Name = "tbo_DeviceAddress_2"
        Me.tbo_DeviceAddress_2.Size = New System.Drawing.Size(40, 20)
        Me.tbo_DeviceAddress_2.TabIndex = 677
        '
        'tbo_DeviceAddress_1
        '
        Me.tbo_DeviceAddress_1.Location = New System.Drawing.Point(453, 40)
        Me.tbo_DeviceAddress_1.Name = "tbo_DeviceAddress_1"
        Me.tbo_DeviceAddress_1.Size = New System.Drawing.Size(40, 20)
        Me.tbo_DeviceAddress_1.TabIndex = 677
        '
        'lbl_Unit_Headline
        '
        Me.lbl_Unit_Headline.AutoSize = True
        Me.lbl_Unit_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Unit_Headline.Location = New System.Drawing.Point(695, 24)
        Me.lbl_Unit_Headline.Name = "lbl_Unit_Headline"
        Me.lbl_Unit_Headline.Size = New System.Drawing.Size(26, 13)
        Me.lbl_Unit_Headline.TabIndex = 676
        Me.lbl_Unit_Headline.Text = "Unit"
        '
        'tbo_NumberOfDecimalPositions_8
        '
        Me.tbo_NumberOfDecimalPositions_8.Location = New System.Drawing.Point(724, 222)
        Me.tbo_NumberOfDecimalPositions_8.Name = "tbo_NumberOfDecimalPositions_8"
        Me.tbo_NumberOfDecimalPositions_8.Size = New System.Drawing.Size(20, 20)
        Me.tbo_NumberOfDecimalPositions_8.TabIndex = 675
        Me.tbo_NumberOfDecimalPositions_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_NumberOfDecimalPositions_7
        '
        Me.tbo_NumberOfDecimalPositions_7.Location = New System.Drawing.Point(724, 196)
        Me.tbo_NumberOfDecimalPositions_7.Name = "tbo_NumberOfDecimalPositions_7"
        Me.tbo_NumberOfDecimalPositions_7.Size = New System.Drawing.Size(20, 20)
        Me.tbo_NumberOfDecimalPositions_7.TabIndex = 675
        Me.tbo_NumberOfDecimalPositions_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_NumberOfDecimalPositions_6
        '
        Me.tbo_NumberOfDecimalPositions_6.Location = New System.Drawing.Point(724, 170)
        Me.tbo_NumberOfDecimalPositions_6.Name = "tbo_NumberOfDecimalPositions_6"
        Me.tbo_NumberOfDecimalPositions_6.Size = New System.Drawing.Size(20, 20)
        Me.tbo_NumberOfDecimalPositions_6.TabIndex = 675
        Me.tbo_NumberOfDecimalPositions_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_NumberOfDecimalPositions_5
        '
        Me.tbo_NumberOfDecimalPositions_5.Location = New System.Drawing.Point(724, 144)
        Me.tbo_NumberOfDecimalPositions_5.Name = "tbo_NumberOfDecimalPositions_5"
        Me.tbo_NumberOfDecimalPositions_5.Size = New System.Drawing.Size(20, 20)
        Me.tbo_NumberOfDecimalPositions_5.TabIndex = 675
        Me.tbo_NumberOfDecimalPositions_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_NumberOfDecimalPositions_4
        '
        Me.tbo_NumberOfDecimalPositions_4.Location = New System.Drawing.Point(724, 118)
        Me.tbo_NumberOfDecimalPositions_4.Name = "tbo_NumberOfDecimalPositions_4"
        Me.tbo_NumberOfDecimalPositions_4.Size = New System.Drawing.Size(20, 20)
        Me.tbo_NumberOfDecimalPositions_4.TabIndex = 675
        Me.tbo_NumberOfDecimalPositions_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_NumberOfDecimalPositions_3
        '
        Me.tbo_NumberOfDecimalPositions_3.Location = New System.Drawing.Point(724, 92)
        Me.tbo_NumberOfDecimalPositions_3.Name = "tbo_NumberOfDecimalPositions_3"
        Me.tbo_NumberOfDecimalPositions_3.Size = New System.Drawing.Size(20, 20)
        Me.tbo_NumberOfDecimalPositions_3.TabIndex = 675
        Me.tbo_NumberOfDecimalPositions_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_NumberOfDecimalPositions_2
        '
        Me.tbo_NumberOfDecimalPositions_2.Location = New System.Drawing.Point(724, 66)
        Me.tbo_NumberOfDecimalPositions_2.Name = "tbo_NumberOfDecimalPositions_2"
        Me.tbo_NumberOfDecimalPositions_2.Size = New System.Drawing.Size(20, 20)
        Me.tbo_NumberOfDecimalPositions_2.TabIndex = 675
        Me.tbo_NumberOfDecimalPositions_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_Unit_8
        '
        Me.tbo_Unit_8.Location = New System.Drawing.Point(698, 222)
        Me.tbo_Unit_8.Name = "tbo_Unit_8"
        Me.tbo_Unit_8.Size = New System.Drawing.Size(20, 20)
        Me.tbo_Unit_8.TabIndex = 675
        Me.tbo_Unit_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_Unit_7
        '
        Me.tbo_Unit_7.Location = New System.Drawing.Point(698, 196)
        Me.tbo_Unit_7.Name = "tbo_Unit_7"
        Me.tbo_Unit_7.Size = New System.Drawing.Size(20, 20)
        Me.tbo_Unit_7.TabIndex = 675
        Me.tbo_Unit_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_Unit_6
        '
        Me.tbo_Unit_6.Location = New System.Drawing.Point(698, 170)
        Me.tbo_Unit_6.Name = "tbo_Unit_6"
        Me.tbo_Unit_6.Size = New System.Drawing.Size(20, 20)
        Me.tbo_Unit_6.TabIndex = 675
        Me.tbo_Unit_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_Unit_5
        '
        Me.tbo_Unit_5.Location = New System.Drawing.Point(698, 144)
        Me.tbo_Unit_5.Name = "tbo_Unit_5"
        Me.tbo_Unit_5.Size = New System.Drawing.Size(20, 20)
        Me.tbo_Unit_5.TabIndex = 675
        Me.tbo_Unit_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_Unit_4
        '
        Me.tbo_Unit_4.Location = New System.Drawing.Point(698, 118)
        Me.tbo_Unit_4.Name = "tbo_Unit_4"
        Me.tbo_Unit_4.Size = New System.Drawing.Size(20, 20)
        Me.tbo_Unit_4.TabIndex = 675
        Me.tbo_Unit_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_Unit_3
        '
        Me.tbo_Unit_3.Location = New System.Drawing.Point(698, 92)
        Me.tbo_Unit_3.Name = "tbo_Unit_3"
        Me.tbo_Unit_3.Size = New System.Drawing.Size(20, 20)
        Me.tbo_Unit_3.TabIndex = 675
        Me.tbo_Unit_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_Unit_2
        '
        Me.tbo_Unit_2.Location = New System.Drawing.Point(698, 66)
        Me.tbo_Unit_2.Name = "tbo_Unit_2"
        Me.tbo_Unit_2.Size = New System.Drawing.Size(20, 20)
        Me.tbo_Unit_2.TabIndex = 675
        Me.tbo_Unit_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_Unit_1
        '
        Me.tbo_Unit_1.Location = New System.Drawing.Point(698, 40)
        Me.tbo_Unit_1.Name = "tbo_Unit_1"
        Me.tbo_Unit_1.Size = New System.Drawing.Size(20, 20)
        Me.tbo_Unit_1.TabIndex = 675
        Me.tbo_Unit_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_NumberOfDecimalPositions_1
        '
        Me.tbo_NumberOfDecimalPositions_1.Location = New System.Drawing.Point(724, 40)
        Me.tbo_NumberOfDecimalPositions_1.Name = "tbo_NumberOfDecimalPositions_1"
        Me.tbo_NumberOfDecimalPositions_1.Size = New System.Drawing.Size(20, 20)
        Me.tbo_NumberOfDecimalPositions_1.TabIndex = 675
        Me.tbo_NumberOfDecimalPositions_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ForDevelopmentPurposesOnly
        '
        Me.lbl_ForDevelopmentPurposesOnly.BackColor = System.Drawing.Color.White
        Me.lbl_ForDevelopmentPurposesOnly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ForDevelopmentPurposesOnly.Location = New System.Drawing.Point(586, 260)
        Me.lbl_ForDevelopmentPurposesOnly.Name = "lbl_ForDevelopmentPurposesOnly"
        Me.lbl_ForDevelopmentPurposesOnly.Size = New System.Drawing.Size(297, 20)
        Me.lbl_ForDevelopmentPurposesOnly.TabIndex = 83
        Me.lbl_ForDevelopmentPurposesOnly.Visible = False
        '
        'lbl_DeviceResults_Headline
        '
        Me.lbl_DeviceResults_Headline.AutoSize = True
        Me.lbl_DeviceResults_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DeviceResults_Headline.Location = New System.Drawing.Point(589, 25)
        Me.lbl_DeviceResults_Headline.Name = "lbl_DeviceResults_Headline"
        Me.lbl_DeviceResults_Headline.Size = New System.Drawing.Size(37, 13)
        Me.lbl_DeviceResults_Headline.TabIndex = 673
        Me.lbl_DeviceResults_Headline.Text = "Result"
        '
        'tbo_NumberOfDecimalPositions_Headline
        '
        Me.tbo_NumberOfDecimalPositions_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_NumberOfDecimalPositions_Headline.Location = New System.Drawing.Point(721, 12)
        Me.tbo_NumberOfDecimalPositions_Headline.Name = "tbo_NumberOfDecimalPositions_Headline"
        Me.tbo_NumberOfDecimalPositions_Headline.Size = New System.Drawing.Size(87, 26)
        Me.tbo_NumberOfDecimalPositions_Headline.TabIndex = 673
        Me.tbo_NumberOfDecimalPositions_Headline.Text = "Number of decimal positions"
        '
        'lbl_MeasuredValues_Headline
        '
        Me.lbl_MeasuredValues_Headline.AutoSize = True
        Me.lbl_MeasuredValues_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MeasuredValues_Headline.Location = New System.Drawing.Point(589, 3)
        Me.lbl_MeasuredValues_Headline.Name = "lbl_MeasuredValues_Headline"
        Me.lbl_MeasuredValues_Headline.Size = New System.Drawing.Size(103, 13)
        Me.lbl_MeasuredValues_Headline.TabIndex = 673
        Me.lbl_MeasuredValues_Headline.Text = "Measured values"
        '
        'lbl_DeviceResult_8
        '
        Me.lbl_DeviceResult_8.BackColor = System.Drawing.Color.White
        Me.lbl_DeviceResult_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DeviceResult_8.Location = New System.Drawing.Point(592, 222)
        Me.lbl_DeviceResult_8.Name = "lbl_DeviceResult_8"
        Me.lbl_DeviceResult_8.Size = New System.Drawing.Size(100, 20)
        Me.lbl_DeviceResult_8.TabIndex = 83
        Me.lbl_DeviceResult_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Settings_Headline
        '
        Me.lbl_Settings_Headline.AutoSize = True
        Me.lbl_Settings_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Settings_Headline.Location = New System.Drawing.Point(8, 3)
        Me.lbl_Settings_Headline.Name = "lbl_Settings_Headline"
        Me.lbl_Settings_Headline.Size = New System.Drawing.Size(109, 13)
        Me.lbl_Settings_Headline.TabIndex = 673
        Me.lbl_Settings_Headline.Text = "Set value settings"
        '
        'lbl_DeviceResult_7
        '
        Me.lbl_DeviceResult_7.BackColor = System.Drawing.Color.White
        Me.lbl_DeviceResult_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DeviceResult_7.Location = New System.Drawing.Point(592, 196)
        Me.lbl_DeviceResult_7.Name = "lbl_DeviceResult_7"
        Me.lbl_DeviceResult_7.Size = New System.Drawing.Size(100, 20)
        Me.lbl_DeviceResult_7.TabIndex = 83
        Me.lbl_DeviceResult_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ChannelName_Headline
        '
        Me.lbl_ChannelName_Headline.AutoSize = True
        Me.lbl_ChannelName_Headline.Location = New System.Drawing.Point(8, 24)
        Me.lbl_ChannelName_Headline.Name = "lbl_ChannelName_Headline"
        Me.lbl_ChannelName_Headline.Size = New System.Drawing.Size(75, 13)
        Me.lbl_ChannelName_Headline.TabIndex = 54
        Me.lbl_ChannelName_Headline.Text = "Channel name"
        '
        'lbl_DeviceResult_6
        '
        Me.lbl_DeviceResult_6.BackColor = System.Drawing.Color.White
        Me.lbl_DeviceResult_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DeviceResult_6.Location = New System.Drawing.Point(592, 170)
        Me.lbl_DeviceResult_6.Name = "lbl_DeviceResult_6"
        Me.lbl_DeviceResult_6.Size = New System.Drawing.Size(100, 20)
        Me.lbl_DeviceResult_6.TabIndex = 83
        Me.lbl_DeviceResult_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_DeviceAddress_Headline
        '
        Me.lbl_DeviceAddress_Headline.AutoSize = True
        Me.lbl_DeviceAddress_Headline.Location = New System.Drawing.Point(451, 24)
        Me.lbl_DeviceAddress_Headline.Name = "lbl_DeviceAddress_Headline"
        Me.lbl_DeviceAddress_Headline.Size = New System.Drawing.Size(45, 13)
        Me.lbl_DeviceAddress_Headline.TabIndex = 52
        Me.lbl_DeviceAddress_Headline.Text = "Address"
        '
        'lbl_DeviceResult_5
        '
        Me.lbl_DeviceResult_5.BackColor = System.Drawing.Color.White
        Me.lbl_DeviceResult_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DeviceResult_5.Location = New System.Drawing.Point(592, 144)
        Me.lbl_DeviceResult_5.Name = "lbl_DeviceResult_5"
        Me.lbl_DeviceResult_5.Size = New System.Drawing.Size(100, 20)
        Me.lbl_DeviceResult_5.TabIndex = 83
        Me.lbl_DeviceResult_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_DeviceTypeSelection_Headline
        '
        Me.lbl_DeviceTypeSelection_Headline.AutoSize = True
        Me.lbl_DeviceTypeSelection_Headline.Location = New System.Drawing.Point(285, 24)
        Me.lbl_DeviceTypeSelection_Headline.Name = "lbl_DeviceTypeSelection_Headline"
        Me.lbl_DeviceTypeSelection_Headline.Size = New System.Drawing.Size(64, 13)
        Me.lbl_DeviceTypeSelection_Headline.TabIndex = 51
        Me.lbl_DeviceTypeSelection_Headline.Text = "Device type"
        '
        'lbl_DeviceResult_4
        '
        Me.lbl_DeviceResult_4.BackColor = System.Drawing.Color.White
        Me.lbl_DeviceResult_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DeviceResult_4.Location = New System.Drawing.Point(592, 118)
        Me.lbl_DeviceResult_4.Name = "lbl_DeviceResult_4"
        Me.lbl_DeviceResult_4.Size = New System.Drawing.Size(100, 20)
        Me.lbl_DeviceResult_4.TabIndex = 83
        Me.lbl_DeviceResult_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_DeviceTypeSelection_8
        '
        Me.cbo_DeviceTypeSelection_8.FormattingEnabled = True
        Me.cbo_DeviceTypeSelection_8.Items.AddRange(New Object() {"Keithley Multimeter 2001", "Keithley Multimeter 2002", "Agilent Multimeter 3440A", "Agilent Multimeter 3458A"})
        Me.cbo_DeviceTypeSelection_8.Location = New System.Drawing.Point(288, 222)
        Me.cbo_DeviceTypeSelection_8.Name = "cbo_DeviceTypeSelection_8"
        Me.cbo_DeviceTypeSelection_8.Size = New System.Drawing.Size(160, 21)
        Me.cbo_DeviceTypeSelection_8.TabIndex = 42
        '
        'lbl_DeviceResult_3
        '
        Me.lbl_DeviceResult_3.BackColor = System.Drawing.Color.White
        Me.lbl_DeviceResult_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DeviceResult_3.Location = New System.Drawing.Point(592, 92)
        Me.lbl_DeviceResult_3.Name = "lbl_DeviceResult_3"
        Me.lbl_DeviceResult_3.Size = New System.Drawing.Size(100, 20)
        Me.lbl_DeviceResult_3.TabIndex = 83
        Me.lbl_DeviceResult_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_DeviceTypeSelection_7
        '
        Me.cbo_DeviceTypeSelection_7.FormattingEnabled = True
        Me.cbo_DeviceTypeSelection_7.Items.AddRange(New Object() {"Keithley Multimeter 2001", "Keithley Multimeter 2002", "Agilent Multimeter 3440A", "Agilent Multimeter 3458A"})
        Me.cbo_DeviceTypeSelection_7.Location = New System.Drawing.Point(288, 196)
        Me.cbo_DeviceTypeSelection_7.Name = "cbo_DeviceTypeSelection_7"
        Me.cbo_DeviceTypeSelection_7.Size = New System.Drawing.Size(160, 21)
        Me.cbo_DeviceTypeSelection_7.TabIndex = 43
        '
        'lbl_DeviceResult_2
        '
        Me.lbl_DeviceResult_2.BackColor = System.Drawing.Color.White
        Me.lbl_DeviceResult_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DeviceResult_2.Location = New System.Drawing.Point(592, 66)
        Me.lbl_DeviceResult_2.Name = "lbl_DeviceResult_2"
        Me.lbl_DeviceResult_2.Size = New System.Drawing.Size(100, 20)
        Me.lbl_DeviceResult_2.TabIndex = 83
        Me.lbl_DeviceResult_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_DeviceTypeSelection_6
        '
        Me.cbo_DeviceTypeSelection_6.FormattingEnabled = True
        Me.cbo_DeviceTypeSelection_6.Items.AddRange(New Object() {"Keithley Multimeter 2001", "Keithley Multimeter 2002", "Agilent Multimeter 3440A", "Agilent Multimeter 3458A"})
        Me.cbo_DeviceTypeSelection_6.Location = New System.Drawing.Point(288, 170)
        Me.cbo_DeviceTypeSelection_6.Name = "cbo_DeviceTypeSelection_6"
        Me.cbo_DeviceTypeSelection_6.Size = New System.Drawing.Size(160, 21)
        Me.cbo_DeviceTypeSelection_6.TabIndex = 44
        '
        'lbl_DeviceResult_1
        '
        Me.lbl_DeviceResult_1.BackColor = System.Drawing.Color.White
        Me.lbl_DeviceResult_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DeviceResult_1.Location = New System.Drawing.Point(592, 40)
        Me.lbl_DeviceResult_1.Name = "lbl_DeviceResult_1"
        Me.lbl_DeviceResult_1.Size = New System.Drawing.Size(100, 20)
        Me.lbl_DeviceResult_1.TabIndex = 83
        Me.lbl_DeviceResult_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_DeviceTypeSelection_5
        '
        Me.cbo_DeviceTypeSelection_5.FormattingEnabled = True
        Me.cbo_DeviceTypeSelection_5.Items.AddRange(New Object() {"Keithley Multimeter 2001", "Keithley Multimeter 2002", "Agilent Multimeter 3440A", "Agilent Multimeter 3458A"})
        Me.cbo_DeviceTypeSelection_5.Location = New System.Drawing.Point(288, 144)
        Me.cbo_DeviceTypeSelection_5.Name = "cbo_DeviceTypeSelection_5"
        Me.cbo_DeviceTypeSelection_5.Size = New System.Drawing.Size(160, 21)
        Me.cbo_DeviceTypeSelection_5.TabIndex = 49
        '
        'cbo_DeviceTypeSelection_4
        '
        Me.cbo_DeviceTypeSelection_4.FormattingEnabled = True
        Me.cbo_DeviceTypeSelection_4.Items.AddRange(New Object() {"Keithley Multimeter 2001", "Keithley Multimeter 2002", "Agilent Multimeter 3440A", "Agilent Multimeter 3458A"})
        Me.cbo_DeviceTypeSelection_4.Location = New System.Drawing.Point(288, 118)
        Me.cbo_DeviceTypeSelection_4.Name = "cbo_DeviceTypeSelection_4"
        Me.cbo_DeviceTypeSelection_4.Size = New System.Drawing.Size(160, 21)
        Me.cbo_DeviceTypeSelection_4.TabIndex = 46
        '
        'cbo_DeviceTypeSelection_3
        '
        Me.cbo_DeviceTypeSelection_3.FormattingEnabled = True
        Me.cbo_DeviceTypeSelection_3.Items.AddRange(New Object() {"Keithley Multimeter 2001", "Keithley Multimeter 2002", "Agilent Multimeter 3440A", "Agilent Multimeter 3458A"})
        Me.cbo_DeviceTypeSelection_3.Location = New System.Drawing.Point(288, 92)
        Me.cbo_DeviceTypeSelection_3.Name = "cbo_DeviceTypeSelection_3"
        Me.cbo_DeviceTypeSelection_3.Size = New System.Drawing.Size(160, 21)
        Me.cbo_DeviceTypeSelection_3.TabIndex = 45
        '
        'cbo_DeviceTypeSelection_2
        '
        Me.cbo_DeviceTypeSelection_2.FormattingEnabled = True
        Me.cbo_DeviceTypeSelection_2.Items.AddRange(New Object() {"Keithley Multimeter 2001", "Keithley Multimeter 2002", "Agilent Multimeter 3440A", "Agilent Multimeter 3458A"})
        Me.cbo_DeviceTypeSelection_2.Location = New System.Drawing.Point(288, 66)
        Me.cbo_DeviceTypeSelection_2.Name = "cbo_DeviceTypeSelection_2"
        Me.cbo_DeviceTypeSelection_2.Size = New System.Drawing.Size(160, 21)
        Me.cbo_DeviceTypeSelection_2.TabIndex = 47
        '
        'cbo_DeviceTypeSelection_1
        '
        Me.cbo_DeviceTypeSelection_1.FormattingEnabled = True
        Me.cbo_DeviceTypeSelection_1.Items.AddRange(New Object() {"Keithley Multimeter 2001", "Keithley Multimeter 2002", "Agilent Multimeter 3440A", "Agilent Multimeter 3458A"})
        Me.cbo_DeviceTypeSelection_1.Location = New System.Drawing.Point(288, 40)
        Me.cbo_DeviceTypeSelection_1.Name = "cbo_DeviceTypeSelection_1"
        Me.cbo_DeviceTypeSelection_1.Size = New System.Drawing.Size(160, 21)
        Me.cbo_DeviceTypeSelection_1.TabIndex = 48
        '
        'chk_ChannelEnable_8
        '
        Me.chk_ChannelEnable_8.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ChannelEnable_8.Location = New System.Drawing.Point(499, 222)
        Me.chk_ChannelEnable_8.Name = "chk_ChannelEnable_8"
        Me.chk_ChannelEnable_8.Size = New System.Drawing.Size(72, 21)
        Me.chk_ChannelEnable_8.TabIndex = 41
        Me.chk_ChannelEnable_8.Text = "Disabled"
        Me.chk_ChannelEnable_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ChannelEnable_8.UseVisualStyleBackColor = True
        '
        'chk_ChannelEnable_7
        '
        Me.chk_ChannelEnable_7.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ChannelEnable_7.Location = New System.Drawing.Point(499, 196)
        Me.chk_ChannelEnable_7.Name = "chk_ChannelEnable_7"
        Me.chk_ChannelEnable_7.Size = New System.Drawing.Size(72, 21)
        Me.chk_ChannelEnable_7.TabIndex = 40
        Me.chk_ChannelEnable_7.Text = "Disabled"
        Me.chk_ChannelEnable_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ChannelEnable_7.UseVisualStyleBackColor = True
        '
        'chk_ChannelEnable_6
        '
        Me.chk_ChannelEnable_6.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ChannelEnable_6.Location = New System.Drawing.Point(499, 170)
        Me.chk_ChannelEnable_6.Name = "chk_ChannelEnable_6"
        Me.chk_ChannelEnable_6.Size = New System.Drawing.Size(72, 21)
        Me.chk_ChannelEnable_6.TabIndex = 39
        Me.chk_ChannelEnable_6.Text = "Disabled"
        Me.chk_ChannelEnable_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ChannelEnable_6.UseVisualStyleBackColor = True
        '
        'chk_ChannelEnable_5
        '
        Me.chk_ChannelEnable_5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ChannelEnable_5.Location = New System.Drawing.Point(499, 144)
        Me.chk_ChannelEnable_5.Name = "chk_ChannelEnable_5"
        Me.chk_ChannelEnable_5.Size = New System.Drawing.Size(72, 21)
        Me.chk_ChannelEnable_5.TabIndex = 38
        Me.chk_ChannelEnable_5.Text = "Disabled"
        Me.chk_ChannelEnable_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ChannelEnable_5.UseVisualStyleBackColor = True
        '
        'chk_ChannelEnable_4
        '
        Me.chk_ChannelEnable_4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ChannelEnable_4.Location = New System.Drawing.Point(499, 118)
        Me.chk_ChannelEnable_4.Name = "chk_ChannelEnable_4"
        Me.chk_ChannelEnable_4.Size = New System.Drawing.Size(72, 21)
        Me.chk_ChannelEnable_4.TabIndex = 37
        Me.chk_ChannelEnable_4.Text = "Disabled"
        Me.chk_ChannelEnable_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ChannelEnable_4.UseVisualStyleBackColor = True
        '
        'chk_ChannelEnable_3
        '
        Me.chk_ChannelEnable_3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ChannelEnable_3.Location = New System.Drawing.Point(499, 92)
        Me.chk_ChannelEnable_3.Name = "chk_ChannelEnable_3"
        Me.chk_ChannelEnable_3.Size = New System.Drawing.Size(72, 21)
        Me.chk_ChannelEnable_3.TabIndex = 36
        Me.chk_ChannelEnable_3.Text = "Disabled"
        Me.chk_ChannelEnable_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ChannelEnable_3.UseVisualStyleBackColor = True
        '
        'chk_ChannelEnable_2
        '
        Me.chk_ChannelEnable_2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ChannelEnable_2.Location = New System.Drawing.Point(499, 66)
        Me.chk_ChannelEnable_2.Name = "chk_ChannelEnable_2"
        Me.chk_ChannelEnable_2.Size = New System.Drawing.Size(72, 21)
        Me.chk_ChannelEnable_2.TabIndex = 35
        Me.chk_ChannelEnable_2.Text = "Disabled"
        Me.chk_ChannelEnable_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ChannelEnable_2.UseVisualStyleBackColor = True
        '
        'chk_ChannelEnable_1
        '
        Me.chk_ChannelEnable_1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ChannelEnable_1.Location = New System.Drawing.Point(499, 41)
        Me.chk_ChannelEnable_1.Name = "chk_ChannelEnable_1"
        Me.chk_ChannelEnable_1.Size = New System.Drawing.Size(72, 21)
        Me.chk_ChannelEnable_1.TabIndex = 34
        Me.chk_ChannelEnable_1.Text = "Disabled"
        Me.chk_ChannelEnable_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ChannelEnable_1.UseVisualStyleBackColor = True
        '
        'tbo_ChannelName_8
        '
        Me.tbo_ChannelName_8.Location = New System.Drawing.Point(10, 222)
        Me.tbo_ChannelName_8.Name = "tbo_ChannelName_8"
        Me.tbo_ChannelName_8.Size = New System.Drawing.Size(272, 20)
        Me.tbo_ChannelName_8.TabIndex = 33
        Me.tbo_ChannelName_8.Text = "GPIB CH 8"
        '
        'tbo_ChannelName_7
        '
        Me.tbo_ChannelName_7.Location = New System.Drawing.Point(10, 196)
        Me.tbo_ChannelName_7.Name = "tbo_ChannelName_7"
        Me.tbo_ChannelName_7.Size = New System.Drawing.Size(272, 20)
        Me.tbo_ChannelName_7.TabIndex = 32
        Me.tbo_ChannelName_7.Text = "GPIB CH 7"
        '
        'tbo_ChannelName_6
        '
        Me.tbo_ChannelName_6.Location = New System.Drawing.Point(10, 170)
        Me.tbo_ChannelName_6.Name = "tbo_ChannelName_6"
        Me.tbo_ChannelName_6.Size = New System.Drawing.Size(272, 20)
        Me.tbo_ChannelName_6.TabIndex = 18
        Me.tbo_ChannelName_6.Text = "GPIB CH 6"
        '
        'tbo_ChannelName_5
        '
        Me.tbo_ChannelName_5.Location = New System.Drawing.Point(10, 144)
        Me.tbo_ChannelName_5.Name = "tbo_ChannelName_5"
        Me.tbo_ChannelName_5.Size = New System.Drawing.Size(272, 20)
        Me.tbo_ChannelName_5.TabIndex = 20
        Me.tbo_ChannelName_5.Text = "GPIB CH 5"
        '
        'tbo_ChannelName_4
        '
        Me.tbo_ChannelName_4.Location = New System.Drawing.Point(10, 118)
        Me.tbo_ChannelName_4.Name = "tbo_ChannelName_4"
        Me.tbo_ChannelName_4.Size = New System.Drawing.Size(272, 20)
        Me.tbo_ChannelName_4.TabIndex = 22
        Me.tbo_ChannelName_4.Text = "GPIB CH 4"
        '
        'tbo_ChannelName_3
        '
        Me.tbo_ChannelName_3.Location = New System.Drawing.Point(10, 92)
        Me.tbo_ChannelName_3.Name = "tbo_ChannelName_3"
        Me.tbo_ChannelName_3.Size = New System.Drawing.Size(272, 20)
        Me.tbo_ChannelName_3.TabIndex = 24
        Me.tbo_ChannelName_3.Text = "GPIB CH 3"
        '
        'tbo_ChannelName_2
        '
        Me.tbo_ChannelName_2.Location = New System.Drawing.Point(10, 66)
        Me.tbo_ChannelName_2.Name = "tbo_ChannelName_2"
        Me.tbo_ChannelName_2.Size = New System.Drawing.Size(272, 20)
        Me.tbo_ChannelName_2.TabIndex = 25
        Me.tbo_ChannelName_2.Text = "GPIB CH 2"
        '
        'tbo_ChannelName_1
        '
        Me.tbo_ChannelName_1.Location = New System.Drawing.Point(10, 40)
        Me.tbo_ChannelName_1.Name = "tbo_ChannelName_1"
        Me.tbo_ChannelName_1.Size = New System.Drawing.Size(272, 20)
        Me.tbo_ChannelName_1.TabIndex = 27
        Me.tbo_ChannelName_1.Text = "GPIB CH 1"
        '
        'lbl_MeasuredValues_Rect
        '
        Me.lbl_MeasuredValues_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_MeasuredValues_Rect.Location = New System.Drawing.Point(586, 10)
        Me.lbl_MeasuredValues_Rect.Name = "lbl_MeasuredValues_Rect"
        Me.lbl_MeasuredValues_Rect.Size = New System.Drawing.Size(297, 240)
        Me.lbl_MeasuredValues_Rect.TabIndex = 674
        '
        'lbl_Settings_Rect
        '
        Me.lbl_Settings_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Settings_Rect.Location = New System.Drawing.Point(5, 10)
        Me.lbl_Settings_Rect.Name = "lbl_Settings_Rect"
        Me.lbl_Settings_Rect.Size = New System.Drawing.Size(575, 240)
        Me.lbl_Settings_Rect.TabIndex = 674
        '
        'tp_DataLogger
        '
        Me.tp_DataLogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tp_DataLogger.Controls.Add(Me.UserControl_DataLogger)
        Me.tp_DataLogger.Location = New System.Drawing.Point(4, 22)
        Me.tp_DataLogger.Name = "tp_DataLogger"
        Me.tp_DataLogger.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_DataLogger.Size = New System.Drawing.Size(889, 588)
        Me.tp_DataLogger.TabIndex = 1
        Me.tp_DataLogger.Text = "Data logger"
        '
        'UserControl_DataLogger
        '
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(3, 3)
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.UserControl_DataLogger.Size = New System.Drawing.Size(585, 584)
        Me.UserControl_DataLogger.TabIndex = 81
        '
        'msp_MenuStrip
        '
        Me.msp_MenuStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.msp_MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.msp_MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.msp_MenuStrip.Name = "msp_MenuStrip"
        Me.msp_MenuStrip.Size = New System.Drawing.Size(917, 24)
        Me.msp_MenuStrip.TabIndex = 82
        Me.msp_MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewXGPBFile, Me.LoadXGPBFile, Me.SaveXGPBFile, Me.SaveAsXGPBFile})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewXGPBFile
        '
        Me.NewXGPBFile.Name = "NewXGPBFile"
        Me.NewXGPBFile.Size = New System.Drawing.Size(175, 22)
        Me.NewXGPBFile.Text = "&New .xgpb file"
        '
        'LoadXGPBFile
        '
        Me.LoadXGPBFile.Name = "LoadXGPBFile"
        Me.LoadXGPBFile.Size = New System.Drawing.Size(175, 22)
        Me.LoadXGPBFile.Text = "&Load .xgpb file"
        '
        'SaveXGPBFile
        '
        Me.SaveXGPBFile.Name = "SaveXGPBFile"
        Me.SaveXGPBFile.Size = New System.Drawing.Size(175, 22)
        Me.SaveXGPBFile.Text = "&Save .xgpb file"
        '
        'SaveAsXGPBFile
        '
        Me.SaveAsXGPBFile.Name = "SaveAsXGPBFile"
        Me.SaveAsXGPBFile.Size = New System.Drawing.Size(175, 22)
        Me.SaveAsXGPBFile.Text = "S&ave .xgpb file as ..."
        '
        'ss_StatusStrip
        '
        Me.ss_StatusStrip.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ss_StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssl})
        Me.ss_StatusStrip.Location = New System.Drawing.Point(0, 644)
        Me.ss_StatusStrip.Name = "ss_StatusStrip"
        Me.ss_StatusStrip.Size = New System.Drawing.Size(917, 22)
        Me.ss_StatusStrip.SizingGrip = False
        Me.ss_StatusStrip.Stretch = False
        Me.ss_StatusStrip.TabIndex = 678
        '
        'tssl
        '
        Me.tssl.Name = "tssl"
        Me.tssl.Size = New System.Drawing.Size(114, 17)
        Me.tssl.Text = "ToolStripStatusLabel"
        '
        'frm_GPIBInterface
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(917, 666)
        Me.Controls.Add(Me.ss_StatusStrip)
        Me.Controls.Add(Me.msp_MenuStrip)
        Me.Controls.Add(Me.tc_TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_GPIBInterface"
        Me.Text = "GPIB Interface"
        Me.tc_TabControl.ResumeLayout(False)
        Me.tp_SettingsMeasurements.ResumeLayout(False)
        Me.tp_SettingsMeasurements.PerformLayout()
        Me.tp_DataLogger.ResumeLayout(False)
        Me.msp_MenuStrip.ResumeLayout(False)
        Me.msp_MenuStrip.PerformLayout()
        Me.ss_StatusStrip.ResumeLayout(False)
        Me.ss_StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tc_TabControl As TabControl
    Friend WithEvents tp_SettingsMeasurements As TabPage
    Friend WithEvents tp_DataLogger As TabPage
    Friend WithEvents lbl_ChannelName_Headline As Label
    Friend WithEvents lbl_DeviceAddress_Headline As Label
    Friend WithEvents lbl_DeviceTypeSelection_Headline As Label
    Friend WithEvents cbo_DeviceTypeSelection_8 As ComboBox
    Friend WithEvents cbo_DeviceTypeSelection_7 As ComboBox
    Friend WithEvents cbo_DeviceTypeSelection_6 As ComboBox
    Friend WithEvents cbo_DeviceTypeSelection_5 As ComboBox
    Friend WithEvents cbo_DeviceTypeSelection_4 As ComboBox
    Friend WithEvents cbo_DeviceTypeSelection_3 As ComboBox
    Friend WithEvents cbo_DeviceTypeSelection_2 As ComboBox
    Friend WithEvents cbo_DeviceTypeSelection_1 As ComboBox
    Friend WithEvents chk_ChannelEnable_8 As CheckBox
    Friend WithEvents chk_ChannelEnable_7 As CheckBox
    Friend WithEvents chk_ChannelEnable_6 As CheckBox
    Friend WithEvents chk_ChannelEnable_5 As CheckBox
    Friend WithEvents chk_ChannelEnable_4 As CheckBox
    Friend WithEvents chk_ChannelEnable_3 As CheckBox
    Friend WithEvents chk_ChannelEnable_2 As CheckBox
    Friend WithEvents chk_ChannelEnable_1 As CheckBox
    Friend WithEvents tbo_ChannelName_8 As TextBox
    Friend WithEvents tbo_ChannelName_7 As TextBox
    Friend WithEvents tbo_ChannelName_6 As TextBox
    Friend WithEvents tbo_ChannelName_5 As TextBox
    Friend WithEvents tbo_ChannelName_4 As TextBox
    Friend WithEvents tbo_ChannelName_3 As TextBox
    Friend WithEvents tbo_ChannelName_2 As TextBox
    Friend WithEvents tbo_ChannelName_1 As TextBox
    Friend WithEvents UserControl_DataLogger As uc_DataLogger
    Friend WithEvents lbl_Settings_Headline As Label
    Friend WithEvents lbl_Settings_Rect As Label
    Friend WithEvents lbl_MeasuredValues_Headline As Label
    Friend WithEvents lbl_MeasuredValues_Rect As Label
    Friend WithEvents msp_MenuStrip As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewXGPBFile As ToolStripMenuItem
    Friend WithEvents LoadXGPBFile As ToolStripMenuItem
    Friend WithEvents SaveXGPBFile As ToolStripMenuItem
    Friend WithEvents SaveAsXGPBFile As ToolStripMenuItem
    Friend WithEvents lbl_ForDevelopmentPurposesOnly As Label
    Friend WithEvents lbl_DeviceResult_8 As Label
    Friend WithEvents lbl_DeviceResult_7 As Label
    Friend WithEvents lbl_DeviceResult_6 As Label
    Friend WithEvents lbl_DeviceResult_5 As Label
    Friend WithEvents lbl_DeviceResult_4 As Label
    Friend WithEvents lbl_DeviceResult_3 As Label
    Friend WithEvents lbl_DeviceResult_2 As Label
    Friend WithEvents lbl_DeviceResult_1 As Label
    Friend WithEvents tbo_NumberOfDecimalPositions_8 As TextBox
    Friend WithEvents tbo_NumberOfDecimalPositions_7 As TextBox
    Friend WithEvents tbo_NumberOfDecimalPositions_6 As TextBox
    Friend WithEvents tbo_NumberOfDecimalPositions_5 As TextBox
    Friend WithEvents tbo_NumberOfDecimalPositions_4 As TextBox
    Friend WithEvents tbo_NumberOfDecimalPositions_3 As TextBox
    Friend WithEvents tbo_NumberOfDecimalPositions_2 As TextBox
    Friend WithEvents tbo_NumberOfDecimalPositions_1 As TextBox
    Friend WithEvents lbl_DeviceResults_Headline As Label
    Friend WithEvents tbo_NumberOfDecimalPositions_Headline As Label
    Friend WithEvents lbl_Unit_Headline As Label
    Friend WithEvents tbo_Unit_1 As TextBox
    Friend WithEvents tbo_Unit_8 As TextBox
    Friend WithEvents tbo_Unit_7 As TextBox
    Friend WithEvents tbo_Unit_6 As TextBox
    Friend WithEvents tbo_Unit_5 As TextBox
    Friend WithEvents tbo_Unit_4 As TextBox
    Friend WithEvents tbo_Unit_3 As TextBox
    Friend WithEvents tbo_Unit_2 As TextBox
    Friend WithEvents ss_StatusStrip As StatusStrip
    Friend WithEvents tssl As ToolStripStatusLabel
    Friend WithEvents tbo_DeviceAddress_8 As TextBox
    Friend WithEvents tbo_DeviceAddress_7 As TextBox
    Friend WithEvents tbo_DeviceAddress_6 As TextBox
    Friend WithEvents tbo_DeviceAddress_5 As TextBox
    Friend WithEvents tbo_DeviceAddress_4 As TextBox
    Friend WithEvents tbo_DeviceAddress_3 As TextBox
    Friend WithEvents tbo_DeviceAddress_2 As TextBox
    Friend WithEvents tbo_DeviceAddress_1 As TextBox
End Class
End Namespace
