Namespace Power_Config_Advanced
Partial Class uc_MFUintScope
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.lbl_intScopeTFTSettings = New System.Windows.Forms.Label()
        Me.lbl_ScopeTiggerSettings = New System.Windows.Forms.Label()
        Me.lbl_intScopeTriggerSettings = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannelsOffset = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannels = New System.Windows.Forms.Label()
        Me.lbl_intScopeAnalogChannelsSettings = New System.Windows.Forms.Label()
        Me.lbl_ScopeDigitalChannels = New System.Windows.Forms.Label()
        Me.lbl_intScopeDigitalChannelsSettings = New System.Windows.Forms.Label()
        Me.chk_Delta_I_AverrageActive = New System.Windows.Forms.CheckBox()
        Me.tba_Delta_I_AverrageValueSlider = New System.Windows.Forms.TrackBar()
        Me.cbo_ScopeTFT_Y_Scaling = New System.Windows.Forms.ComboBox()
        Me.lbl_ScopeTFT_Y_Scaling = New System.Windows.Forms.Label()
        Me.chk_Scope_ShowScopeOnTFT_Active = New System.Windows.Forms.CheckBox()
        Me.lbl_ScopeTFTChannel_3 = New System.Windows.Forms.Label()
        Me.lbl_ScopeTFTChannel_2 = New System.Windows.Forms.Label()
        Me.lbl_ScopeTFTChannel_1 = New System.Windows.Forms.Label()
        Me.cbo_ScopeTFTChannel_3_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeTFTChannel_2_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeTFTChannel_1_Mux = New System.Windows.Forms.ComboBox()
        Me.lbl_ScopeAnalogChannel_3 = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_2 = New System.Windows.Forms.Label()
        Me.lbl_ScopeDigitalChannel_4_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeDigitalChannel_3_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeDigitalChannel_2_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeDigitalChannel_1_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_8_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_7_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_6_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_5_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_4_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_3_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_2_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_1_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_1 = New System.Windows.Forms.Label()
        Me.tbo_ScopeDigitalChannel_4_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_8_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeDigitalChannel_3_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_7_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeDigitalChannel_2_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_6_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_4_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_3_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_2_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeDigitalChannel_1_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_1_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_5_Offset = New System.Windows.Forms.TextBox()
        Me.Degaussing_OFF_VAL_VLabel = New System.Windows.Forms.Label()
        Me.tba_ScopeTriggerPositionSlider = New System.Windows.Forms.TrackBar()
        Me.chk_StartStopInternalScope = New System.Windows.Forms.CheckBox()
        Me.lbl_ScopeTriggerType = New System.Windows.Forms.Label()
        Me.lbl_ScopeTriggerChannel = New System.Windows.Forms.Label()
        Me.lbl_ScopeTriggerSampleTime = New System.Windows.Forms.Label()
        Me.zgc_ScopeWindow = New ZedGraph.ZedGraphControl()
        Me.cbo_ScopeTriggerChannel = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeTriggerType = New System.Windows.Forms.ComboBox()
        Me.tbo_ScopeTriggerLevel = New System.Windows.Forms.TextBox()
        Me.cbo_ScopeDigitalChannel_4_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeDigitalChannel_3_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeAnalogChannel_8_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeDigitalChannel_2_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeAnalogChannel_7_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeDigitalChannel_1_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeAnalogChannel_6_Mux = New System.Windows.Forms.ComboBox()
        Me.chk_ScopeDigitalChannel_4_Active = New System.Windows.Forms.CheckBox()
        Me.cbo_ScopeAnalogChannel_5_Mux = New System.Windows.Forms.ComboBox()
        Me.chk_ScopeDigitalChannel_3_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeAnalogChannel_8_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeDigitalChannel_2_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeAnalogChannel_7_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeDigitalChannel_1_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeAnalogChannel_6_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeAnalogChannel_5_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeAnalogChannel_4_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeAnalogChannel_3_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeAnalogChannel_2_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeAnalogChannel_1_Active = New System.Windows.Forms.CheckBox()
        Me.lbl_ScopeTriggerPosition = New System.Windows.Forms.Label()
        Me.lbl_ScopeTriggerLevel = New System.Windows.Forms.Label()
        Me.Timer1s = New System.Windows.Forms.Timer(Me.components)
        Me.cbo_SampleTime = New System.Windows.Forms.ComboBox()
        Me.lbl_TriggerPosition = New System.Windows.Forms.Label()
        Me.MyOwnProgressBar = New Power_Config_Advanced.MyOwnProgressBar()
        Me.lbl_TriggerPositionDescription = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_TimerNotRuning = New System.Windows.Forms.Label()
        CType(Me.tba_Delta_I_AverrageValueSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tba_ScopeTriggerPositionSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.DarkGray
        Me.Label122.Enabled = False
        Me.Label122.Location = New System.Drawing.Point(816, 584)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(240, 1)
        Me.Label122.TabIndex = 418
        '
        'lbl_intScopeTFTSettings
        '
        Me.lbl_intScopeTFTSettings.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_intScopeTFTSettings.Enabled = False
        Me.lbl_intScopeTFTSettings.Location = New System.Drawing.Point(816, 463)
        Me.lbl_intScopeTFTSettings.Name = "lbl_intScopeTFTSettings"
        Me.lbl_intScopeTFTSettings.Size = New System.Drawing.Size(240, 1)
        Me.lbl_intScopeTFTSettings.TabIndex = 417
        '
        'lbl_ScopeTiggerSettings
        '
        Me.lbl_ScopeTiggerSettings.AutoSize = True
        Me.lbl_ScopeTiggerSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lbl_ScopeTiggerSettings.Location = New System.Drawing.Point(928, 329)
        Me.lbl_ScopeTiggerSettings.Name = "lbl_ScopeTiggerSettings"
        Me.lbl_ScopeTiggerSettings.Size = New System.Drawing.Size(81, 13)
        Me.lbl_ScopeTiggerSettings.TabIndex = 409
        Me.lbl_ScopeTiggerSettings.Text = "Trigger Settings"
        '
        'lbl_intScopeTriggerSettings
        '
        Me.lbl_intScopeTriggerSettings.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_intScopeTriggerSettings.Enabled = False
        Me.lbl_intScopeTriggerSettings.Location = New System.Drawing.Point(816, 337)
        Me.lbl_intScopeTriggerSettings.Name = "lbl_intScopeTriggerSettings"
        Me.lbl_intScopeTriggerSettings.Size = New System.Drawing.Size(240, 1)
        Me.lbl_intScopeTriggerSettings.TabIndex = 416
        '
        'lbl_ScopeAnalogChannelsOffset
        '
        Me.lbl_ScopeAnalogChannelsOffset.AutoSize = True
        Me.lbl_ScopeAnalogChannelsOffset.Location = New System.Drawing.Point(874, -2)
        Me.lbl_ScopeAnalogChannelsOffset.Name = "lbl_ScopeAnalogChannelsOffset"
        Me.lbl_ScopeAnalogChannelsOffset.Size = New System.Drawing.Size(35, 13)
        Me.lbl_ScopeAnalogChannelsOffset.TabIndex = 411
        Me.lbl_ScopeAnalogChannelsOffset.Text = "Offset"
        '
        'lbl_ScopeAnalogChannels
        '
        Me.lbl_ScopeAnalogChannels.AutoSize = True
        Me.lbl_ScopeAnalogChannels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.lbl_ScopeAnalogChannels.Location = New System.Drawing.Point(928, -2)
        Me.lbl_ScopeAnalogChannels.Name = "lbl_ScopeAnalogChannels"
        Me.lbl_ScopeAnalogChannels.Size = New System.Drawing.Size(87, 13)
        Me.lbl_ScopeAnalogChannels.TabIndex = 408
        Me.lbl_ScopeAnalogChannels.Text = "Analog Channels"
        '
        'lbl_intScopeAnalogChannelsSettings
        '
        Me.lbl_intScopeAnalogChannelsSettings.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_intScopeAnalogChannelsSettings.Enabled = False
        Me.lbl_intScopeAnalogChannelsSettings.Location = New System.Drawing.Point(819, 4)
        Me.lbl_intScopeAnalogChannelsSettings.Name = "lbl_intScopeAnalogChannelsSettings"
        Me.lbl_intScopeAnalogChannelsSettings.Size = New System.Drawing.Size(240, 1)
        Me.lbl_intScopeAnalogChannelsSettings.TabIndex = 415
        '
        'lbl_ScopeDigitalChannels
        '
        Me.lbl_ScopeDigitalChannels.AutoSize = True
        Me.lbl_ScopeDigitalChannels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.lbl_ScopeDigitalChannels.Location = New System.Drawing.Point(928, 221)
        Me.lbl_ScopeDigitalChannels.Name = "lbl_ScopeDigitalChannels"
        Me.lbl_ScopeDigitalChannels.Size = New System.Drawing.Size(83, 13)
        Me.lbl_ScopeDigitalChannels.TabIndex = 410
        Me.lbl_ScopeDigitalChannels.Text = "Digital Channels"
        '
        'lbl_intScopeDigitalChannelsSettings
        '
        Me.lbl_intScopeDigitalChannelsSettings.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_intScopeDigitalChannelsSettings.Enabled = False
        Me.lbl_intScopeDigitalChannelsSettings.Location = New System.Drawing.Point(816, 228)
        Me.lbl_intScopeDigitalChannelsSettings.Name = "lbl_intScopeDigitalChannelsSettings"
        Me.lbl_intScopeDigitalChannelsSettings.Size = New System.Drawing.Size(240, 1)
        Me.lbl_intScopeDigitalChannelsSettings.TabIndex = 23
        '
        'chk_Delta_I_AverrageActive
        '
        Me.chk_Delta_I_AverrageActive.AutoSize = True
        Me.chk_Delta_I_AverrageActive.Location = New System.Drawing.Point(822, 83)
        Me.chk_Delta_I_AverrageActive.Name = "chk_Delta_I_AverrageActive"
        Me.chk_Delta_I_AverrageActive.Size = New System.Drawing.Size(86, 17)
        Me.chk_Delta_I_AverrageActive.TabIndex = 7
        Me.chk_Delta_I_AverrageActive.Text = "Averrage: x1"
        Me.chk_Delta_I_AverrageActive.UseVisualStyleBackColor = True
        '
        'tba_Delta_I_AverrageValueSlider
        '
        Me.tba_Delta_I_AverrageValueSlider.AutoSize = False
        Me.tba_Delta_I_AverrageValueSlider.LargeChange = 50
        Me.tba_Delta_I_AverrageValueSlider.Location = New System.Drawing.Point(928, 82)
        Me.tba_Delta_I_AverrageValueSlider.Maximum = 150
        Me.tba_Delta_I_AverrageValueSlider.Minimum = 1
        Me.tba_Delta_I_AverrageValueSlider.Name = "tba_Delta_I_AverrageValueSlider"
        Me.tba_Delta_I_AverrageValueSlider.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tba_Delta_I_AverrageValueSlider.Size = New System.Drawing.Size(123, 20)
        Me.tba_Delta_I_AverrageValueSlider.TabIndex = 8
        Me.tba_Delta_I_AverrageValueSlider.TickFrequency = 10
        Me.tba_Delta_I_AverrageValueSlider.Value = 1
        '
        'cbo_ScopeTFT_Y_Scaling
        '
        Me.cbo_ScopeTFT_Y_Scaling.DropDownWidth = 210
        Me.cbo_ScopeTFT_Y_Scaling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeTFT_Y_Scaling.FormattingEnabled = True
        Me.cbo_ScopeTFT_Y_Scaling.ItemHeight = 13
        Me.cbo_ScopeTFT_Y_Scaling.Items.AddRange(New Object() {"1-fold", "2-fold", "4-fold", "8-fold", "16-fold", "32-fold (unipolar only)"})
        Me.cbo_ScopeTFT_Y_Scaling.Location = New System.Drawing.Point(928, 556)
        Me.cbo_ScopeTFT_Y_Scaling.Name = "cbo_ScopeTFT_Y_Scaling"
        Me.cbo_ScopeTFT_Y_Scaling.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTFT_Y_Scaling.TabIndex = 48
        '
        'lbl_ScopeTFT_Y_Scaling
        '
        Me.lbl_ScopeTFT_Y_Scaling.AutoSize = True
        Me.lbl_ScopeTFT_Y_Scaling.Location = New System.Drawing.Point(819, 559)
        Me.lbl_ScopeTFT_Y_Scaling.Name = "lbl_ScopeTFT_Y_Scaling"
        Me.lbl_ScopeTFT_Y_Scaling.Size = New System.Drawing.Size(78, 13)
        Me.lbl_ScopeTFT_Y_Scaling.TabIndex = 47
        Me.lbl_ScopeTFT_Y_Scaling.Text = "TFT Y Scaling:"
        '
        'chk_Scope_ShowScopeOnTFT_Active
        '
        Me.chk_Scope_ShowScopeOnTFT_Active.AutoSize = True
        Me.chk_Scope_ShowScopeOnTFT_Active.Location = New System.Drawing.Point(822, 468)
        Me.chk_Scope_ShowScopeOnTFT_Active.Name = "chk_Scope_ShowScopeOnTFT_Active"
        Me.chk_Scope_ShowScopeOnTFT_Active.Size = New System.Drawing.Size(142, 17)
        Me.chk_Scope_ShowScopeOnTFT_Active.TabIndex = 40
        Me.chk_Scope_ShowScopeOnTFT_Active.Text = "Show int. Scope on TFT"
        Me.chk_Scope_ShowScopeOnTFT_Active.UseVisualStyleBackColor = True
        '
        'lbl_ScopeTFTChannel_3
        '
        Me.lbl_ScopeTFTChannel_3.AutoSize = True
        Me.lbl_ScopeTFTChannel_3.Location = New System.Drawing.Point(819, 536)
        Me.lbl_ScopeTFTChannel_3.Name = "lbl_ScopeTFTChannel_3"
        Me.lbl_ScopeTFTChannel_3.Size = New System.Drawing.Size(81, 13)
        Me.lbl_ScopeTFTChannel_3.TabIndex = 45
        Me.lbl_ScopeTFTChannel_3.Text = "TFT Channel 3:"
        '
        'lbl_ScopeTFTChannel_2
        '
        Me.lbl_ScopeTFTChannel_2.AutoSize = True
        Me.lbl_ScopeTFTChannel_2.Location = New System.Drawing.Point(819, 513)
        Me.lbl_ScopeTFTChannel_2.Name = "lbl_ScopeTFTChannel_2"
        Me.lbl_ScopeTFTChannel_2.Size = New System.Drawing.Size(81, 13)
        Me.lbl_ScopeTFTChannel_2.TabIndex = 43
        Me.lbl_ScopeTFTChannel_2.Text = "TFT Channel 2:"
        '
        'lbl_ScopeTFTChannel_1
        '
        Me.lbl_ScopeTFTChannel_1.AutoSize = True
        Me.lbl_ScopeTFTChannel_1.Location = New System.Drawing.Point(819, 490)
        Me.lbl_ScopeTFTChannel_1.Name = "lbl_ScopeTFTChannel_1"
        Me.lbl_ScopeTFTChannel_1.Size = New System.Drawing.Size(81, 13)
        Me.lbl_ScopeTFTChannel_1.TabIndex = 41
        Me.lbl_ScopeTFTChannel_1.Text = "TFT Channel 1:"
        '
        'cbo_ScopeTFTChannel_3_Mux
        '
        Me.cbo_ScopeTFTChannel_3_Mux.DropDownWidth = 210
        Me.cbo_ScopeTFTChannel_3_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeTFTChannel_3_Mux.FormattingEnabled = True
        Me.cbo_ScopeTFTChannel_3_Mux.ItemHeight = 13
        Me.cbo_ScopeTFTChannel_3_Mux.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4", "Channel 5", "Channel 6", "Channel 7", "Channel 8"})
        Me.cbo_ScopeTFTChannel_3_Mux.Location = New System.Drawing.Point(928, 533)
        Me.cbo_ScopeTFTChannel_3_Mux.Name = "cbo_ScopeTFTChannel_3_Mux"
        Me.cbo_ScopeTFTChannel_3_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTFTChannel_3_Mux.TabIndex = 46
        '
        'cbo_ScopeTFTChannel_2_Mux
        '
        Me.cbo_ScopeTFTChannel_2_Mux.DropDownWidth = 210
        Me.cbo_ScopeTFTChannel_2_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeTFTChannel_2_Mux.FormattingEnabled = True
        Me.cbo_ScopeTFTChannel_2_Mux.ItemHeight = 13
        Me.cbo_ScopeTFTChannel_2_Mux.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4", "Channel 5", "Channel 6", "Channel 7", "Channel 8"})
        Me.cbo_ScopeTFTChannel_2_Mux.Location = New System.Drawing.Point(928, 510)
        Me.cbo_ScopeTFTChannel_2_Mux.Name = "cbo_ScopeTFTChannel_2_Mux"
        Me.cbo_ScopeTFTChannel_2_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTFTChannel_2_Mux.TabIndex = 44
        '
        'cbo_ScopeTFTChannel_1_Mux
        '
        Me.cbo_ScopeTFTChannel_1_Mux.DropDownWidth = 120
        Me.cbo_ScopeTFTChannel_1_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeTFTChannel_1_Mux.FormattingEnabled = True
        Me.cbo_ScopeTFTChannel_1_Mux.ItemHeight = 13
        Me.cbo_ScopeTFTChannel_1_Mux.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4", "Channel 5", "Channel 6", "Channel 7", "Channel 8"})
        Me.cbo_ScopeTFTChannel_1_Mux.Location = New System.Drawing.Point(928, 487)
        Me.cbo_ScopeTFTChannel_1_Mux.Name = "cbo_ScopeTFTChannel_1_Mux"
        Me.cbo_ScopeTFTChannel_1_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTFTChannel_1_Mux.TabIndex = 42
        '
        'lbl_ScopeAnalogChannel_3
        '
        Me.lbl_ScopeAnalogChannel_3.AutoSize = True
        Me.lbl_ScopeAnalogChannel_3.Location = New System.Drawing.Point(928, 63)
        Me.lbl_ScopeAnalogChannel_3.Name = "lbl_ScopeAnalogChannel_3"
        Me.lbl_ScopeAnalogChannel_3.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ScopeAnalogChannel_3.TabIndex = 392
        Me.lbl_ScopeAnalogChannel_3.Text = "Delta I"
        '
        'lbl_ScopeAnalogChannel_2
        '
        Me.lbl_ScopeAnalogChannel_2.AutoSize = True
        Me.lbl_ScopeAnalogChannel_2.Location = New System.Drawing.Point(928, 40)
        Me.lbl_ScopeAnalogChannel_2.Name = "lbl_ScopeAnalogChannel_2"
        Me.lbl_ScopeAnalogChannel_2.Size = New System.Drawing.Size(106, 13)
        Me.lbl_ScopeAnalogChannel_2.TabIndex = 395
        Me.lbl_ScopeAnalogChannel_2.Text = "Contr. 1 Actual value"
        '
        'lbl_ScopeDigitalChannel_4_Offset_V
        '
        Me.lbl_ScopeDigitalChannel_4_Offset_V.AutoSize = True
        Me.lbl_ScopeDigitalChannel_4_Offset_V.Location = New System.Drawing.Point(909, 308)
        Me.lbl_ScopeDigitalChannel_4_Offset_V.Name = "lbl_ScopeDigitalChannel_4_Offset_V"
        Me.lbl_ScopeDigitalChannel_4_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeDigitalChannel_4_Offset_V.TabIndex = 394
        Me.lbl_ScopeDigitalChannel_4_Offset_V.Text = "V"
        '
        'lbl_ScopeDigitalChannel_3_Offset_V
        '
        Me.lbl_ScopeDigitalChannel_3_Offset_V.AutoSize = True
        Me.lbl_ScopeDigitalChannel_3_Offset_V.Location = New System.Drawing.Point(909, 285)
        Me.lbl_ScopeDigitalChannel_3_Offset_V.Name = "lbl_ScopeDigitalChannel_3_Offset_V"
        Me.lbl_ScopeDigitalChannel_3_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeDigitalChannel_3_Offset_V.TabIndex = 389
        Me.lbl_ScopeDigitalChannel_3_Offset_V.Text = "V"
        '
        'lbl_ScopeDigitalChannel_2_Offset_V
        '
        Me.lbl_ScopeDigitalChannel_2_Offset_V.AutoSize = True
        Me.lbl_ScopeDigitalChannel_2_Offset_V.Location = New System.Drawing.Point(909, 262)
        Me.lbl_ScopeDigitalChannel_2_Offset_V.Name = "lbl_ScopeDigitalChannel_2_Offset_V"
        Me.lbl_ScopeDigitalChannel_2_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeDigitalChannel_2_Offset_V.TabIndex = 388
        Me.lbl_ScopeDigitalChannel_2_Offset_V.Text = "V"
        '
        'lbl_ScopeDigitalChannel_1_Offset_V
        '
        Me.lbl_ScopeDigitalChannel_1_Offset_V.AutoSize = True
        Me.lbl_ScopeDigitalChannel_1_Offset_V.Location = New System.Drawing.Point(909, 239)
        Me.lbl_ScopeDigitalChannel_1_Offset_V.Name = "lbl_ScopeDigitalChannel_1_Offset_V"
        Me.lbl_ScopeDigitalChannel_1_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeDigitalChannel_1_Offset_V.TabIndex = 391
        Me.lbl_ScopeDigitalChannel_1_Offset_V.Text = "V"
        '
        'lbl_ScopeAnalogChannel_8_Offset_V
        '
        Me.lbl_ScopeAnalogChannel_8_Offset_V.AutoSize = True
        Me.lbl_ScopeAnalogChannel_8_Offset_V.Location = New System.Drawing.Point(909, 201)
        Me.lbl_ScopeAnalogChannel_8_Offset_V.Name = "lbl_ScopeAnalogChannel_8_Offset_V"
        Me.lbl_ScopeAnalogChannel_8_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeAnalogChannel_8_Offset_V.TabIndex = 390
        Me.lbl_ScopeAnalogChannel_8_Offset_V.Text = "V"
        '
        'lbl_ScopeAnalogChannel_7_Offset_V
        '
        Me.lbl_ScopeAnalogChannel_7_Offset_V.AutoSize = True
        Me.lbl_ScopeAnalogChannel_7_Offset_V.Location = New System.Drawing.Point(909, 178)
        Me.lbl_ScopeAnalogChannel_7_Offset_V.Name = "lbl_ScopeAnalogChannel_7_Offset_V"
        Me.lbl_ScopeAnalogChannel_7_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeAnalogChannel_7_Offset_V.TabIndex = 405
        Me.lbl_ScopeAnalogChannel_7_Offset_V.Text = "V"
        '
        'lbl_ScopeAnalogChannel_6_Offset_V
        '
        Me.lbl_ScopeAnalogChannel_6_Offset_V.AutoSize = True
        Me.lbl_ScopeAnalogChannel_6_Offset_V.Location = New System.Drawing.Point(909, 155)
        Me.lbl_ScopeAnalogChannel_6_Offset_V.Name = "lbl_ScopeAnalogChannel_6_Offset_V"
        Me.lbl_ScopeAnalogChannel_6_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeAnalogChannel_6_Offset_V.TabIndex = 404
        Me.lbl_ScopeAnalogChannel_6_Offset_V.Text = "V"
        '
        'lbl_ScopeAnalogChannel_5_Offset_V
        '
        Me.lbl_ScopeAnalogChannel_5_Offset_V.AutoSize = True
        Me.lbl_ScopeAnalogChannel_5_Offset_V.Location = New System.Drawing.Point(909, 132)
        Me.lbl_ScopeAnalogChannel_5_Offset_V.Name = "lbl_ScopeAnalogChannel_5_Offset_V"
        Me.lbl_ScopeAnalogChannel_5_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeAnalogChannel_5_Offset_V.TabIndex = 407
        Me.lbl_ScopeAnalogChannel_5_Offset_V.Text = "V"
        '
        'lbl_ScopeAnalogChannel_4_Offset_V
        '
        Me.lbl_ScopeAnalogChannel_4_Offset_V.AutoSize = True
        Me.lbl_ScopeAnalogChannel_4_Offset_V.Location = New System.Drawing.Point(909, 109)
        Me.lbl_ScopeAnalogChannel_4_Offset_V.Name = "lbl_ScopeAnalogChannel_4_Offset_V"
        Me.lbl_ScopeAnalogChannel_4_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeAnalogChannel_4_Offset_V.TabIndex = 406
        Me.lbl_ScopeAnalogChannel_4_Offset_V.Text = "V"
        '
        'lbl_ScopeAnalogChannel_3_Offset_V
        '
        Me.lbl_ScopeAnalogChannel_3_Offset_V.AutoSize = True
        Me.lbl_ScopeAnalogChannel_3_Offset_V.Location = New System.Drawing.Point(909, 63)
        Me.lbl_ScopeAnalogChannel_3_Offset_V.Name = "lbl_ScopeAnalogChannel_3_Offset_V"
        Me.lbl_ScopeAnalogChannel_3_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeAnalogChannel_3_Offset_V.TabIndex = 397
        Me.lbl_ScopeAnalogChannel_3_Offset_V.Text = "V"
        '
        'lbl_ScopeAnalogChannel_2_Offset_V
        '
        Me.lbl_ScopeAnalogChannel_2_Offset_V.AutoSize = True
        Me.lbl_ScopeAnalogChannel_2_Offset_V.Location = New System.Drawing.Point(909, 39)
        Me.lbl_ScopeAnalogChannel_2_Offset_V.Name = "lbl_ScopeAnalogChannel_2_Offset_V"
        Me.lbl_ScopeAnalogChannel_2_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeAnalogChannel_2_Offset_V.TabIndex = 396
        Me.lbl_ScopeAnalogChannel_2_Offset_V.Text = "V"
        '
        'lbl_ScopeAnalogChannel_1_Offset_V
        '
        Me.lbl_ScopeAnalogChannel_1_Offset_V.AutoSize = True
        Me.lbl_ScopeAnalogChannel_1_Offset_V.Location = New System.Drawing.Point(909, 17)
        Me.lbl_ScopeAnalogChannel_1_Offset_V.Name = "lbl_ScopeAnalogChannel_1_Offset_V"
        Me.lbl_ScopeAnalogChannel_1_Offset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ScopeAnalogChannel_1_Offset_V.TabIndex = 403
        Me.lbl_ScopeAnalogChannel_1_Offset_V.Text = "V"
        '
        'lbl_ScopeAnalogChannel_1
        '
        Me.lbl_ScopeAnalogChannel_1.AutoSize = True
        Me.lbl_ScopeAnalogChannel_1.Location = New System.Drawing.Point(928, 17)
        Me.lbl_ScopeAnalogChannel_1.Name = "lbl_ScopeAnalogChannel_1"
        Me.lbl_ScopeAnalogChannel_1.Size = New System.Drawing.Size(93, 13)
        Me.lbl_ScopeAnalogChannel_1.TabIndex = 401
        Me.lbl_ScopeAnalogChannel_1.Text = "Contr. 1 Set Value"
        '
        'tbo_ScopeDigitalChannel_4_Offset
        '
        Me.tbo_ScopeDigitalChannel_4_Offset.Location = New System.Drawing.Point(872, 305)
        Me.tbo_ScopeDigitalChannel_4_Offset.Name = "tbo_ScopeDigitalChannel_4_Offset"
        Me.tbo_ScopeDigitalChannel_4_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeDigitalChannel_4_Offset.TabIndex = 33
        Me.tbo_ScopeDigitalChannel_4_Offset.Text = "-14,0"
        Me.tbo_ScopeDigitalChannel_4_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeAnalogChannel_8_Offset
        '
        Me.tbo_ScopeAnalogChannel_8_Offset.Location = New System.Drawing.Point(872, 198)
        Me.tbo_ScopeAnalogChannel_8_Offset.Name = "tbo_ScopeAnalogChannel_8_Offset"
        Me.tbo_ScopeAnalogChannel_8_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeAnalogChannel_8_Offset.TabIndex = 21
        Me.tbo_ScopeAnalogChannel_8_Offset.Text = "0,0"
        Me.tbo_ScopeAnalogChannel_8_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeDigitalChannel_3_Offset
        '
        Me.tbo_ScopeDigitalChannel_3_Offset.Location = New System.Drawing.Point(872, 282)
        Me.tbo_ScopeDigitalChannel_3_Offset.Name = "tbo_ScopeDigitalChannel_3_Offset"
        Me.tbo_ScopeDigitalChannel_3_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeDigitalChannel_3_Offset.TabIndex = 30
        Me.tbo_ScopeDigitalChannel_3_Offset.Text = "-13,0"
        Me.tbo_ScopeDigitalChannel_3_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeAnalogChannel_7_Offset
        '
        Me.tbo_ScopeAnalogChannel_7_Offset.Location = New System.Drawing.Point(872, 175)
        Me.tbo_ScopeAnalogChannel_7_Offset.Name = "tbo_ScopeAnalogChannel_7_Offset"
        Me.tbo_ScopeAnalogChannel_7_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeAnalogChannel_7_Offset.TabIndex = 18
        Me.tbo_ScopeAnalogChannel_7_Offset.Text = "0,0"
        Me.tbo_ScopeAnalogChannel_7_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeDigitalChannel_2_Offset
        '
        Me.tbo_ScopeDigitalChannel_2_Offset.Location = New System.Drawing.Point(872, 259)
        Me.tbo_ScopeDigitalChannel_2_Offset.Name = "tbo_ScopeDigitalChannel_2_Offset"
        Me.tbo_ScopeDigitalChannel_2_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeDigitalChannel_2_Offset.TabIndex = 27
        Me.tbo_ScopeDigitalChannel_2_Offset.Text = "-12,0"
        Me.tbo_ScopeDigitalChannel_2_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeAnalogChannel_6_Offset
        '
        Me.tbo_ScopeAnalogChannel_6_Offset.Location = New System.Drawing.Point(872, 152)
        Me.tbo_ScopeAnalogChannel_6_Offset.Name = "tbo_ScopeAnalogChannel_6_Offset"
        Me.tbo_ScopeAnalogChannel_6_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeAnalogChannel_6_Offset.TabIndex = 15
        Me.tbo_ScopeAnalogChannel_6_Offset.Text = "0,0"
        Me.tbo_ScopeAnalogChannel_6_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeAnalogChannel_4_Offset
        '
        Me.tbo_ScopeAnalogChannel_4_Offset.Location = New System.Drawing.Point(872, 106)
        Me.tbo_ScopeAnalogChannel_4_Offset.Name = "tbo_ScopeAnalogChannel_4_Offset"
        Me.tbo_ScopeAnalogChannel_4_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeAnalogChannel_4_Offset.TabIndex = 10
        Me.tbo_ScopeAnalogChannel_4_Offset.Text = "0,0"
        Me.tbo_ScopeAnalogChannel_4_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeAnalogChannel_3_Offset
        '
        Me.tbo_ScopeAnalogChannel_3_Offset.Location = New System.Drawing.Point(872, 60)
        Me.tbo_ScopeAnalogChannel_3_Offset.Name = "tbo_ScopeAnalogChannel_3_Offset"
        Me.tbo_ScopeAnalogChannel_3_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeAnalogChannel_3_Offset.TabIndex = 5
        Me.tbo_ScopeAnalogChannel_3_Offset.Text = "0,0"
        Me.tbo_ScopeAnalogChannel_3_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeAnalogChannel_2_Offset
        '
        Me.tbo_ScopeAnalogChannel_2_Offset.Location = New System.Drawing.Point(872, 37)
        Me.tbo_ScopeAnalogChannel_2_Offset.Name = "tbo_ScopeAnalogChannel_2_Offset"
        Me.tbo_ScopeAnalogChannel_2_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeAnalogChannel_2_Offset.TabIndex = 3
        Me.tbo_ScopeAnalogChannel_2_Offset.Text = "0,0"
        Me.tbo_ScopeAnalogChannel_2_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeDigitalChannel_1_Offset
        '
        Me.tbo_ScopeDigitalChannel_1_Offset.Location = New System.Drawing.Point(872, 236)
        Me.tbo_ScopeDigitalChannel_1_Offset.Name = "tbo_ScopeDigitalChannel_1_Offset"
        Me.tbo_ScopeDigitalChannel_1_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeDigitalChannel_1_Offset.TabIndex = 24
        Me.tbo_ScopeDigitalChannel_1_Offset.Text = "-11,0"
        Me.tbo_ScopeDigitalChannel_1_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeAnalogChannel_1_Offset
        '
        Me.tbo_ScopeAnalogChannel_1_Offset.Location = New System.Drawing.Point(872, 14)
        Me.tbo_ScopeAnalogChannel_1_Offset.Name = "tbo_ScopeAnalogChannel_1_Offset"
        Me.tbo_ScopeAnalogChannel_1_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeAnalogChannel_1_Offset.TabIndex = 1
        Me.tbo_ScopeAnalogChannel_1_Offset.Text = "0,0"
        Me.tbo_ScopeAnalogChannel_1_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeAnalogChannel_5_Offset
        '
        Me.tbo_ScopeAnalogChannel_5_Offset.Location = New System.Drawing.Point(872, 129)
        Me.tbo_ScopeAnalogChannel_5_Offset.Name = "tbo_ScopeAnalogChannel_5_Offset"
        Me.tbo_ScopeAnalogChannel_5_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeAnalogChannel_5_Offset.TabIndex = 12
        Me.tbo_ScopeAnalogChannel_5_Offset.Text = "0,0"
        Me.tbo_ScopeAnalogChannel_5_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Degaussing_OFF_VAL_VLabel
        '
        Me.Degaussing_OFF_VAL_VLabel.AutoSize = True
        Me.Degaussing_OFF_VAL_VLabel.Location = New System.Drawing.Point(1037, 395)
        Me.Degaussing_OFF_VAL_VLabel.Name = "Degaussing_OFF_VAL_VLabel"
        Me.Degaussing_OFF_VAL_VLabel.Size = New System.Drawing.Size(14, 13)
        Me.Degaussing_OFF_VAL_VLabel.TabIndex = 375
        Me.Degaussing_OFF_VAL_VLabel.Text = "V"
        '
        'tba_ScopeTriggerPositionSlider
        '
        Me.tba_ScopeTriggerPositionSlider.AutoSize = False
        Me.tba_ScopeTriggerPositionSlider.LargeChange = 50
        Me.tba_ScopeTriggerPositionSlider.Location = New System.Drawing.Point(872, 415)
        Me.tba_ScopeTriggerPositionSlider.Maximum = 499
        Me.tba_ScopeTriggerPositionSlider.Name = "tba_ScopeTriggerPositionSlider"
        Me.tba_ScopeTriggerPositionSlider.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tba_ScopeTriggerPositionSlider.Size = New System.Drawing.Size(179, 20)
        Me.tba_ScopeTriggerPositionSlider.SmallChange = 10
        Me.tba_ScopeTriggerPositionSlider.TabIndex = 38
        Me.tba_ScopeTriggerPositionSlider.TickFrequency = 50
        Me.tba_ScopeTriggerPositionSlider.Value = 100
        '
        'chk_StartStopInternalScope
        '
        Me.chk_StartStopInternalScope.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_StartStopInternalScope.BackColor = System.Drawing.Color.LightCoral
        Me.chk_StartStopInternalScope.Location = New System.Drawing.Point(818, 588)
        Me.chk_StartStopInternalScope.Name = "chk_StartStopInternalScope"
        Me.chk_StartStopInternalScope.Size = New System.Drawing.Size(236, 41)
        Me.chk_StartStopInternalScope.TabIndex = 49
        Me.chk_StartStopInternalScope.Text = "Oscilloscope capturing disabled"
        Me.chk_StartStopInternalScope.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_StartStopInternalScope.UseVisualStyleBackColor = False
        '
        'lbl_ScopeTriggerType
        '
        Me.lbl_ScopeTriggerType.AutoSize = True
        Me.lbl_ScopeTriggerType.Location = New System.Drawing.Point(819, 349)
        Me.lbl_ScopeTriggerType.Name = "lbl_ScopeTriggerType"
        Me.lbl_ScopeTriggerType.Size = New System.Drawing.Size(34, 13)
        Me.lbl_ScopeTriggerType.TabIndex = 372
        Me.lbl_ScopeTriggerType.Text = "Type:"
        '
        'lbl_ScopeTriggerChannel
        '
        Me.lbl_ScopeTriggerChannel.AutoSize = True
        Me.lbl_ScopeTriggerChannel.Location = New System.Drawing.Point(819, 372)
        Me.lbl_ScopeTriggerChannel.Name = "lbl_ScopeTriggerChannel"
        Me.lbl_ScopeTriggerChannel.Size = New System.Drawing.Size(49, 13)
        Me.lbl_ScopeTriggerChannel.TabIndex = 369
        Me.lbl_ScopeTriggerChannel.Text = "Channel:"
        '
        'lbl_ScopeTriggerSampleTime
        '
        Me.lbl_ScopeTriggerSampleTime.AutoSize = True
        Me.lbl_ScopeTriggerSampleTime.Location = New System.Drawing.Point(819, 441)
        Me.lbl_ScopeTriggerSampleTime.Name = "lbl_ScopeTriggerSampleTime"
        Me.lbl_ScopeTriggerSampleTime.Size = New System.Drawing.Size(67, 13)
        Me.lbl_ScopeTriggerSampleTime.TabIndex = 366
        Me.lbl_ScopeTriggerSampleTime.Text = "Sample time:"
        '
        'zgc_ScopeWindow
        '
        Me.zgc_ScopeWindow.BackColor = System.Drawing.Color.Silver
        Me.zgc_ScopeWindow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.zgc_ScopeWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.zgc_ScopeWindow.Location = New System.Drawing.Point(3, 3)
        Me.zgc_ScopeWindow.Name = "zgc_ScopeWindow"
        Me.zgc_ScopeWindow.ScrollGrace = 0R
        Me.zgc_ScopeWindow.ScrollMaxX = 0R
        Me.zgc_ScopeWindow.ScrollMaxY = 0R
        Me.zgc_ScopeWindow.ScrollMaxY2 = 0R
        Me.zgc_ScopeWindow.ScrollMinX = 0R
        Me.zgc_ScopeWindow.ScrollMinY = 0R
        Me.zgc_ScopeWindow.ScrollMinY2 = 0R
        Me.zgc_ScopeWindow.Size = New System.Drawing.Size(810, 594)
        Me.zgc_ScopeWindow.TabIndex = 335
        '
        'cbo_ScopeTriggerChannel
        '
        Me.cbo_ScopeTriggerChannel.FormattingEnabled = True
        Me.cbo_ScopeTriggerChannel.ItemHeight = 13
        Me.cbo_ScopeTriggerChannel.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4", "Channel 5", "Channel 6", "Channel 7", "Channel 8", "EXT. Trigger"})
        Me.cbo_ScopeTriggerChannel.Location = New System.Drawing.Point(928, 369)
        Me.cbo_ScopeTriggerChannel.Name = "cbo_ScopeTriggerChannel"
        Me.cbo_ScopeTriggerChannel.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTriggerChannel.TabIndex = 36
        '
        'cbo_ScopeTriggerType
        '
        Me.cbo_ScopeTriggerType.ItemHeight = 13
        Me.cbo_ScopeTriggerType.Items.AddRange(New Object() {"Val. rising edge", "Value = Level", "Val. falling edge", "Port rising edge", "Port falling edge"})
        Me.cbo_ScopeTriggerType.Location = New System.Drawing.Point(928, 346)
        Me.cbo_ScopeTriggerType.Name = "cbo_ScopeTriggerType"
        Me.cbo_ScopeTriggerType.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTriggerType.TabIndex = 35
        '
        'tbo_ScopeTriggerLevel
        '
        Me.tbo_ScopeTriggerLevel.Location = New System.Drawing.Point(928, 392)
        Me.tbo_ScopeTriggerLevel.Name = "tbo_ScopeTriggerLevel"
        Me.tbo_ScopeTriggerLevel.Size = New System.Drawing.Size(106, 20)
        Me.tbo_ScopeTriggerLevel.TabIndex = 37
        Me.tbo_ScopeTriggerLevel.Text = "0,0"
        Me.tbo_ScopeTriggerLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbo_ScopeDigitalChannel_4_Mux
        '
        Me.cbo_ScopeDigitalChannel_4_Mux.DropDownWidth = 210
        Me.cbo_ScopeDigitalChannel_4_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeDigitalChannel_4_Mux.FormattingEnabled = True
        Me.cbo_ScopeDigitalChannel_4_Mux.ItemHeight = 13
        Me.cbo_ScopeDigitalChannel_4_Mux.Items.AddRange(New Object() {"OFF", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI"})
        Me.cbo_ScopeDigitalChannel_4_Mux.Location = New System.Drawing.Point(928, 305)
        Me.cbo_ScopeDigitalChannel_4_Mux.Name = "cbo_ScopeDigitalChannel_4_Mux"
        Me.cbo_ScopeDigitalChannel_4_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeDigitalChannel_4_Mux.TabIndex = 34
        '
        'cbo_ScopeDigitalChannel_3_Mux
        '
        Me.cbo_ScopeDigitalChannel_3_Mux.DropDownWidth = 210
        Me.cbo_ScopeDigitalChannel_3_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeDigitalChannel_3_Mux.FormattingEnabled = True
        Me.cbo_ScopeDigitalChannel_3_Mux.ItemHeight = 13
        Me.cbo_ScopeDigitalChannel_3_Mux.Items.AddRange(New Object() {"Disabled", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI"})
        Me.cbo_ScopeDigitalChannel_3_Mux.Location = New System.Drawing.Point(928, 282)
        Me.cbo_ScopeDigitalChannel_3_Mux.Name = "cbo_ScopeDigitalChannel_3_Mux"
        Me.cbo_ScopeDigitalChannel_3_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeDigitalChannel_3_Mux.TabIndex = 31
        '
        'cbo_ScopeAnalogChannel_8_Mux
        '
        Me.cbo_ScopeAnalogChannel_8_Mux.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ScopeAnalogChannel_8_Mux.DropDownWidth = 210
        Me.cbo_ScopeAnalogChannel_8_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeAnalogChannel_8_Mux.FormattingEnabled = True
        Me.cbo_ScopeAnalogChannel_8_Mux.ItemHeight = 13
        Me.cbo_ScopeAnalogChannel_8_Mux.Items.AddRange(New Object() {"Disabled", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI"})
        Me.cbo_ScopeAnalogChannel_8_Mux.Location = New System.Drawing.Point(928, 198)
        Me.cbo_ScopeAnalogChannel_8_Mux.Name = "cbo_ScopeAnalogChannel_8_Mux"
        Me.cbo_ScopeAnalogChannel_8_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeAnalogChannel_8_Mux.TabIndex = 22
        '
        'cbo_ScopeDigitalChannel_2_Mux
        '
        Me.cbo_ScopeDigitalChannel_2_Mux.DropDownWidth = 210
        Me.cbo_ScopeDigitalChannel_2_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeDigitalChannel_2_Mux.FormattingEnabled = True
        Me.cbo_ScopeDigitalChannel_2_Mux.ItemHeight = 13
        Me.cbo_ScopeDigitalChannel_2_Mux.Items.AddRange(New Object() {"Disabled", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI", "STWERT_V5V6"})
        Me.cbo_ScopeDigitalChannel_2_Mux.Location = New System.Drawing.Point(928, 259)
        Me.cbo_ScopeDigitalChannel_2_Mux.Name = "cbo_ScopeDigitalChannel_2_Mux"
        Me.cbo_ScopeDigitalChannel_2_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeDigitalChannel_2_Mux.TabIndex = 28
        '
        'cbo_ScopeAnalogChannel_7_Mux
        '
        Me.cbo_ScopeAnalogChannel_7_Mux.DropDownWidth = 210
        Me.cbo_ScopeAnalogChannel_7_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeAnalogChannel_7_Mux.FormattingEnabled = True
        Me.cbo_ScopeAnalogChannel_7_Mux.ItemHeight = 13
        Me.cbo_ScopeAnalogChannel_7_Mux.Items.AddRange(New Object() {"Disabled", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI"})
        Me.cbo_ScopeAnalogChannel_7_Mux.Location = New System.Drawing.Point(928, 175)
        Me.cbo_ScopeAnalogChannel_7_Mux.Name = "cbo_ScopeAnalogChannel_7_Mux"
        Me.cbo_ScopeAnalogChannel_7_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeAnalogChannel_7_Mux.TabIndex = 19
        '
        'cbo_ScopeDigitalChannel_1_Mux
        '
        Me.cbo_ScopeDigitalChannel_1_Mux.DropDownWidth = 210
        Me.cbo_ScopeDigitalChannel_1_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeDigitalChannel_1_Mux.FormattingEnabled = True
        Me.cbo_ScopeDigitalChannel_1_Mux.ItemHeight = 13
        Me.cbo_ScopeDigitalChannel_1_Mux.Items.AddRange(New Object() {"Disabled", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI", "STWERT_V5V6"})
        Me.cbo_ScopeDigitalChannel_1_Mux.Location = New System.Drawing.Point(928, 236)
        Me.cbo_ScopeDigitalChannel_1_Mux.Name = "cbo_ScopeDigitalChannel_1_Mux"
        Me.cbo_ScopeDigitalChannel_1_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeDigitalChannel_1_Mux.TabIndex = 25
        '
        'cbo_ScopeAnalogChannel_6_Mux
        '
        Me.cbo_ScopeAnalogChannel_6_Mux.DropDownWidth = 210
        Me.cbo_ScopeAnalogChannel_6_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeAnalogChannel_6_Mux.FormattingEnabled = True
        Me.cbo_ScopeAnalogChannel_6_Mux.ItemHeight = 13
        Me.cbo_ScopeAnalogChannel_6_Mux.Items.AddRange(New Object() {"Disabled", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI", "STWERT_V5V6"})
        Me.cbo_ScopeAnalogChannel_6_Mux.Location = New System.Drawing.Point(928, 152)
        Me.cbo_ScopeAnalogChannel_6_Mux.Name = "cbo_ScopeAnalogChannel_6_Mux"
        Me.cbo_ScopeAnalogChannel_6_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeAnalogChannel_6_Mux.TabIndex = 16
        '
        'chk_ScopeDigitalChannel_4_Active
        '
        Me.chk_ScopeDigitalChannel_4_Active.AutoSize = True
        Me.chk_ScopeDigitalChannel_4_Active.Location = New System.Drawing.Point(822, 307)
        Me.chk_ScopeDigitalChannel_4_Active.Name = "chk_ScopeDigitalChannel_4_Active"
        Me.chk_ScopeDigitalChannel_4_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeDigitalChannel_4_Active.TabIndex = 32
        Me.chk_ScopeDigitalChannel_4_Active.Text = "CH 4:"
        Me.chk_ScopeDigitalChannel_4_Active.UseVisualStyleBackColor = True
        '
        'cbo_ScopeAnalogChannel_5_Mux
        '
        Me.cbo_ScopeAnalogChannel_5_Mux.DropDownWidth = 210
        Me.cbo_ScopeAnalogChannel_5_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.cbo_ScopeAnalogChannel_5_Mux.FormattingEnabled = True
        Me.cbo_ScopeAnalogChannel_5_Mux.ItemHeight = 13
        Me.cbo_ScopeAnalogChannel_5_Mux.Items.AddRange(New Object() {"Disabled", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI", "STWERT_V5V6"})
        Me.cbo_ScopeAnalogChannel_5_Mux.Location = New System.Drawing.Point(928, 129)
        Me.cbo_ScopeAnalogChannel_5_Mux.Name = "cbo_ScopeAnalogChannel_5_Mux"
        Me.cbo_ScopeAnalogChannel_5_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeAnalogChannel_5_Mux.TabIndex = 13
        '
        'chk_ScopeDigitalChannel_3_Active
        '
        Me.chk_ScopeDigitalChannel_3_Active.AutoSize = True
        Me.chk_ScopeDigitalChannel_3_Active.Location = New System.Drawing.Point(822, 284)
        Me.chk_ScopeDigitalChannel_3_Active.Name = "chk_ScopeDigitalChannel_3_Active"
        Me.chk_ScopeDigitalChannel_3_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeDigitalChannel_3_Active.TabIndex = 29
        Me.chk_ScopeDigitalChannel_3_Active.Text = "CH 3:"
        Me.chk_ScopeDigitalChannel_3_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeAnalogChannel_8_Active
        '
        Me.chk_ScopeAnalogChannel_8_Active.AutoSize = True
        Me.chk_ScopeAnalogChannel_8_Active.Location = New System.Drawing.Point(822, 200)
        Me.chk_ScopeAnalogChannel_8_Active.Name = "chk_ScopeAnalogChannel_8_Active"
        Me.chk_ScopeAnalogChannel_8_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeAnalogChannel_8_Active.TabIndex = 20
        Me.chk_ScopeAnalogChannel_8_Active.Text = "CH 8:"
        Me.chk_ScopeAnalogChannel_8_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeDigitalChannel_2_Active
        '
        Me.chk_ScopeDigitalChannel_2_Active.AutoSize = True
        Me.chk_ScopeDigitalChannel_2_Active.Location = New System.Drawing.Point(822, 261)
        Me.chk_ScopeDigitalChannel_2_Active.Name = "chk_ScopeDigitalChannel_2_Active"
        Me.chk_ScopeDigitalChannel_2_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeDigitalChannel_2_Active.TabIndex = 26
        Me.chk_ScopeDigitalChannel_2_Active.Text = "CH 2:"
        Me.chk_ScopeDigitalChannel_2_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeAnalogChannel_7_Active
        '
        Me.chk_ScopeAnalogChannel_7_Active.AutoSize = True
        Me.chk_ScopeAnalogChannel_7_Active.Location = New System.Drawing.Point(822, 177)
        Me.chk_ScopeAnalogChannel_7_Active.Name = "chk_ScopeAnalogChannel_7_Active"
        Me.chk_ScopeAnalogChannel_7_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeAnalogChannel_7_Active.TabIndex = 17
        Me.chk_ScopeAnalogChannel_7_Active.Text = "CH 7:"
        Me.chk_ScopeAnalogChannel_7_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeDigitalChannel_1_Active
        '
        Me.chk_ScopeDigitalChannel_1_Active.AutoSize = True
        Me.chk_ScopeDigitalChannel_1_Active.Location = New System.Drawing.Point(822, 238)
        Me.chk_ScopeDigitalChannel_1_Active.Name = "chk_ScopeDigitalChannel_1_Active"
        Me.chk_ScopeDigitalChannel_1_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeDigitalChannel_1_Active.TabIndex = 338
        Me.chk_ScopeDigitalChannel_1_Active.Text = "CH 1:"
        Me.chk_ScopeDigitalChannel_1_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeAnalogChannel_6_Active
        '
        Me.chk_ScopeAnalogChannel_6_Active.AutoSize = True
        Me.chk_ScopeAnalogChannel_6_Active.Location = New System.Drawing.Point(822, 154)
        Me.chk_ScopeAnalogChannel_6_Active.Name = "chk_ScopeAnalogChannel_6_Active"
        Me.chk_ScopeAnalogChannel_6_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeAnalogChannel_6_Active.TabIndex = 14
        Me.chk_ScopeAnalogChannel_6_Active.Text = "CH 6:"
        Me.chk_ScopeAnalogChannel_6_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeAnalogChannel_5_Active
        '
        Me.chk_ScopeAnalogChannel_5_Active.AutoSize = True
        Me.chk_ScopeAnalogChannel_5_Active.Location = New System.Drawing.Point(822, 131)
        Me.chk_ScopeAnalogChannel_5_Active.Name = "chk_ScopeAnalogChannel_5_Active"
        Me.chk_ScopeAnalogChannel_5_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeAnalogChannel_5_Active.TabIndex = 11
        Me.chk_ScopeAnalogChannel_5_Active.Text = "CH 5:"
        Me.chk_ScopeAnalogChannel_5_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeAnalogChannel_4_Active
        '
        Me.chk_ScopeAnalogChannel_4_Active.AutoSize = True
        Me.chk_ScopeAnalogChannel_4_Active.Location = New System.Drawing.Point(822, 108)
        Me.chk_ScopeAnalogChannel_4_Active.Name = "chk_ScopeAnalogChannel_4_Active"
        Me.chk_ScopeAnalogChannel_4_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeAnalogChannel_4_Active.TabIndex = 9
        Me.chk_ScopeAnalogChannel_4_Active.Text = "CH 4:"
        Me.chk_ScopeAnalogChannel_4_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeAnalogChannel_3_Delta_I_BandAktive
        '
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.AutoSize = True
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Checked = True
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Location = New System.Drawing.Point(970, 62)
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Name = "chk_ScopeAnalogChannel_3_Delta_I_BandAktive"
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Size = New System.Drawing.Size(83, 17)
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.TabIndex = 6
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Text = "Band active"
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.UseVisualStyleBackColor = True
        '
        'chk_ScopeAnalogChannel_3_Active
        '
        Me.chk_ScopeAnalogChannel_3_Active.AutoSize = True
        Me.chk_ScopeAnalogChannel_3_Active.Location = New System.Drawing.Point(822, 62)
        Me.chk_ScopeAnalogChannel_3_Active.Name = "chk_ScopeAnalogChannel_3_Active"
        Me.chk_ScopeAnalogChannel_3_Active.Size = New System.Drawing.Size(56, 17)
        Me.chk_ScopeAnalogChannel_3_Active.TabIndex = 4
        Me.chk_ScopeAnalogChannel_3_Active.Text = "CH 3: "
        Me.chk_ScopeAnalogChannel_3_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeAnalogChannel_2_Active
        '
        Me.chk_ScopeAnalogChannel_2_Active.AutoSize = True
        Me.chk_ScopeAnalogChannel_2_Active.Location = New System.Drawing.Point(822, 39)
        Me.chk_ScopeAnalogChannel_2_Active.Name = "chk_ScopeAnalogChannel_2_Active"
        Me.chk_ScopeAnalogChannel_2_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeAnalogChannel_2_Active.TabIndex = 2
        Me.chk_ScopeAnalogChannel_2_Active.Text = "CH 2:"
        Me.chk_ScopeAnalogChannel_2_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeAnalogChannel_1_Active
        '
        Me.chk_ScopeAnalogChannel_1_Active.AutoSize = True
        Me.chk_ScopeAnalogChannel_1_Active.Location = New System.Drawing.Point(822, 16)
        Me.chk_ScopeAnalogChannel_1_Active.Name = "chk_ScopeAnalogChannel_1_Active"
        Me.chk_ScopeAnalogChannel_1_Active.Size = New System.Drawing.Size(56, 17)
        Me.chk_ScopeAnalogChannel_1_Active.TabIndex = 0
        Me.chk_ScopeAnalogChannel_1_Active.Text = "CH 1: "
        Me.chk_ScopeAnalogChannel_1_Active.UseVisualStyleBackColor = True
        '
        'lbl_ScopeTriggerPosition
        '
        Me.lbl_ScopeTriggerPosition.AutoSize = True
        Me.lbl_ScopeTriggerPosition.Location = New System.Drawing.Point(819, 419)
        Me.lbl_ScopeTriggerPosition.Name = "lbl_ScopeTriggerPosition"
        Me.lbl_ScopeTriggerPosition.Size = New System.Drawing.Size(47, 13)
        Me.lbl_ScopeTriggerPosition.TabIndex = 373
        Me.lbl_ScopeTriggerPosition.Text = "Position:"
        '
        'lbl_ScopeTriggerLevel
        '
        Me.lbl_ScopeTriggerLevel.AutoSize = True
        Me.lbl_ScopeTriggerLevel.Location = New System.Drawing.Point(819, 395)
        Me.lbl_ScopeTriggerLevel.Name = "lbl_ScopeTriggerLevel"
        Me.lbl_ScopeTriggerLevel.Size = New System.Drawing.Size(36, 13)
        Me.lbl_ScopeTriggerLevel.TabIndex = 371
        Me.lbl_ScopeTriggerLevel.Text = "Level:"
        '
        'Timer1s
        '
        Me.Timer1s.Interval = 1000
        '
        'cbo_SampleTime
        '
        Me.cbo_SampleTime.FormattingEnabled = True
        Me.cbo_SampleTime.ItemHeight = 13
        Me.cbo_SampleTime.Location = New System.Drawing.Point(892, 438)
        Me.cbo_SampleTime.Name = "cbo_SampleTime"
        Me.cbo_SampleTime.Size = New System.Drawing.Size(159, 21)
        Me.cbo_SampleTime.TabIndex = 39
        Me.cbo_SampleTime.Text = "SampleTime"
        '
        'lbl_TriggerPosition
        '
        Me.lbl_TriggerPosition.AutoSize = True
        Me.lbl_TriggerPosition.BackColor = System.Drawing.Color.White
        Me.lbl_TriggerPosition.Location = New System.Drawing.Point(754, 581)
        Me.lbl_TriggerPosition.Name = "lbl_TriggerPosition"
        Me.lbl_TriggerPosition.Size = New System.Drawing.Size(56, 13)
        Me.lbl_TriggerPosition.TabIndex = 421
        Me.lbl_TriggerPosition.Text = "ns us ms s"
        '
        'MyOwnProgressBar
        '
        Me.MyOwnProgressBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.MyOwnProgressBar.FontBackColor = System.Drawing.SystemColors.HighlightText
        Me.MyOwnProgressBar.FontForeColor = System.Drawing.SystemColors.WindowText
        Me.MyOwnProgressBar.GradientColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MyOwnProgressBar.Location = New System.Drawing.Point(3, 603)
        Me.MyOwnProgressBar.Name = "MyOwnProgressBar"
        Me.MyOwnProgressBar.Size = New System.Drawing.Size(810, 26)
        Me.MyOwnProgressBar.TabIndex = 420
        Me.MyOwnProgressBar.Text = "MyOwnProgressBar"
        '
        'lbl_TriggerPositionDescription
        '
        Me.lbl_TriggerPositionDescription.AutoSize = True
        Me.lbl_TriggerPositionDescription.BackColor = System.Drawing.Color.White
        Me.lbl_TriggerPositionDescription.Location = New System.Drawing.Point(674, 581)
        Me.lbl_TriggerPositionDescription.Name = "lbl_TriggerPositionDescription"
        Me.lbl_TriggerPositionDescription.Size = New System.Drawing.Size(80, 13)
        Me.lbl_TriggerPositionDescription.TabIndex = 421
        Me.lbl_TriggerPositionDescription.Text = "Trigger Position"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(929, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 395
        Me.Label1.Text = "Contr. 1 PI Output"
        '
        'lbl_TimerNotRuning
        '
        Me.lbl_TimerNotRuning.AutoSize = True
        Me.lbl_TimerNotRuning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(CByte(0), Byte))
        Me.lbl_TimerNotRuning.ForeColor = System.Drawing.Color.Red
        Me.lbl_TimerNotRuning.Location = New System.Drawing.Point(668, 4)
        Me.lbl_TimerNotRuning.Name = "lbl_TimerNotRuning"
        Me.lbl_TimerNotRuning.Size = New System.Drawing.Size(142, 16)
        Me.lbl_TimerNotRuning.TabIndex = 582
        Me.lbl_TimerNotRuning.Text = "Timer NOT running!"
        '
        'uc_MFUintScope
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_TimerNotRuning)
        Me.Controls.Add(Me.lbl_TriggerPositionDescription)
        Me.Controls.Add(Me.lbl_TriggerPosition)
        Me.Controls.Add(Me.MyOwnProgressBar)
        Me.Controls.Add(Me.Label122)
        Me.Controls.Add(Me.lbl_intScopeTFTSettings)
        Me.Controls.Add(Me.lbl_ScopeTiggerSettings)
        Me.Controls.Add(Me.lbl_intScopeTriggerSettings)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannelsOffset)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannels)
        Me.Controls.Add(Me.lbl_intScopeAnalogChannelsSettings)
        Me.Controls.Add(Me.lbl_ScopeDigitalChannels)
        Me.Controls.Add(Me.lbl_intScopeDigitalChannelsSettings)
        Me.Controls.Add(Me.chk_Delta_I_AverrageActive)
        Me.Controls.Add(Me.tba_Delta_I_AverrageValueSlider)
        Me.Controls.Add(Me.cbo_ScopeTFT_Y_Scaling)
        Me.Controls.Add(Me.lbl_ScopeTFT_Y_Scaling)
        Me.Controls.Add(Me.chk_Scope_ShowScopeOnTFT_Active)
        Me.Controls.Add(Me.lbl_ScopeTFTChannel_3)
        Me.Controls.Add(Me.lbl_ScopeTFTChannel_2)
        Me.Controls.Add(Me.lbl_ScopeTFTChannel_1)
        Me.Controls.Add(Me.cbo_ScopeTFTChannel_3_Mux)
        Me.Controls.Add(Me.cbo_ScopeTFTChannel_2_Mux)
        Me.Controls.Add(Me.cbo_ScopeTFTChannel_1_Mux)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_2)
        Me.Controls.Add(Me.lbl_ScopeDigitalChannel_4_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeDigitalChannel_3_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeDigitalChannel_2_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeDigitalChannel_1_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_8_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_7_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_6_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_5_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_4_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_3_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_2_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_1_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_1)
        Me.Controls.Add(Me.tbo_ScopeDigitalChannel_4_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_8_Offset)
        Me.Controls.Add(Me.tbo_ScopeDigitalChannel_3_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_7_Offset)
        Me.Controls.Add(Me.tbo_ScopeDigitalChannel_2_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_6_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_4_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_3_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_2_Offset)
        Me.Controls.Add(Me.tbo_ScopeDigitalChannel_1_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_1_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_5_Offset)
        Me.Controls.Add(Me.Degaussing_OFF_VAL_VLabel)
        Me.Controls.Add(Me.tba_ScopeTriggerPositionSlider)
        Me.Controls.Add(Me.chk_StartStopInternalScope)
        Me.Controls.Add(Me.cbo_SampleTime)
        Me.Controls.Add(Me.lbl_ScopeTriggerType)
        Me.Controls.Add(Me.lbl_ScopeTriggerChannel)
        Me.Controls.Add(Me.lbl_ScopeTriggerSampleTime)
        Me.Controls.Add(Me.zgc_ScopeWindow)
        Me.Controls.Add(Me.cbo_ScopeTriggerChannel)
        Me.Controls.Add(Me.cbo_ScopeTriggerType)
        Me.Controls.Add(Me.tbo_ScopeTriggerLevel)
        Me.Controls.Add(Me.cbo_ScopeDigitalChannel_4_Mux)
        Me.Controls.Add(Me.cbo_ScopeDigitalChannel_3_Mux)
        Me.Controls.Add(Me.cbo_ScopeAnalogChannel_8_Mux)
        Me.Controls.Add(Me.cbo_ScopeDigitalChannel_2_Mux)
        Me.Controls.Add(Me.cbo_ScopeAnalogChannel_7_Mux)
        Me.Controls.Add(Me.cbo_ScopeDigitalChannel_1_Mux)
        Me.Controls.Add(Me.cbo_ScopeAnalogChannel_6_Mux)
        Me.Controls.Add(Me.chk_ScopeDigitalChannel_4_Active)
        Me.Controls.Add(Me.cbo_ScopeAnalogChannel_5_Mux)
        Me.Controls.Add(Me.chk_ScopeDigitalChannel_3_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_8_Active)
        Me.Controls.Add(Me.chk_ScopeDigitalChannel_2_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_7_Active)
        Me.Controls.Add(Me.chk_ScopeDigitalChannel_1_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_6_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_5_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_4_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_3_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_2_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_1_Active)
        Me.Controls.Add(Me.lbl_ScopeTriggerPosition)
        Me.Controls.Add(Me.lbl_ScopeTriggerLevel)
        Me.Name = "uc_MFUintScope"
        Me.Size = New System.Drawing.Size(1055, 632)
        CType(Me.tba_Delta_I_AverrageValueSlider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tba_ScopeTriggerPositionSlider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
End Namespace
