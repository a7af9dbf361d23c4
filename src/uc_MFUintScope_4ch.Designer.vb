Namespace Power_Config_Advanced
Partial Class uc_MFUintScope_4ch
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents lbl_intScopeTFTSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTriggerSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_intScopeTriggerSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannelsOffset As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_intScopeAnalogChannelsSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeDigitalChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_intScopeDigitalChannelsSettings As System.Windows.Forms.Label
    Friend WithEvents chk_Delta_I_AverrageActive As System.Windows.Forms.CheckBox
    Friend WithEvents tba_Delta_I_AverrageValueSlider As System.Windows.Forms.TrackBar
    Friend WithEvents cbo_ScopeTFT_Y_Scaling As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ScopeTFT_Y_Scaling As System.Windows.Forms.Label
    Friend WithEvents chk_Scope_ShowScopeOnTFT_Active As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ScopeTFTChannel_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTFTChannel_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTFTChannel_1 As System.Windows.Forms.Label
    Friend WithEvents cbo_ScopeTFTChannel_3_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeTFTChannel_2_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeTFTChannel_1_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ScopeDigitalChannel_4_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeDigitalChannel_3_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeDigitalChannel_2_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeDigitalChannel_1_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_4_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_3_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_2_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_1_Offset_V As System.Windows.Forms.Label
    Friend WithEvents tbo_ScopeDigitalChannel_4_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeDigitalChannel_3_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeDigitalChannel_2_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_4_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_3_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_2_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeDigitalChannel_1_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_1_Offset As System.Windows.Forms.TextBox
    Friend WithEvents Degaussing_OFF_VAL_VLabel As System.Windows.Forms.Label
    Friend WithEvents tba_ScopeTriggerPositionSlider As System.Windows.Forms.TrackBar
    Friend WithEvents chk_StartStopInternalScope As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ScopeTriggerType As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTriggerChannel As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTriggerSampleTime As System.Windows.Forms.Label
    Friend WithEvents zgc As ZedGraph.ZedGraphControl
    Friend WithEvents cbo_ScopeTriggerChannel As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeTriggerType As System.Windows.Forms.ComboBox
    Friend WithEvents tbo_ScopeTriggerLevel As System.Windows.Forms.TextBox
    Friend WithEvents cbo_ScopeDigitalChannel_4_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeDigitalChannel_3_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeDigitalChannel_2_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeDigitalChannel_1_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents chk_ScopeDigitalChannel_4_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeDigitalChannel_3_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeDigitalChannel_2_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeDigitalChannel_1_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_4_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_3_Delta_I_BandAktive As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_3_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_2_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_1_Active As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ScopeTriggerPosition As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTriggerLevel As System.Windows.Forms.Label
    Private WithEvents Timer1s As System.Windows.Forms.Timer
    Friend WithEvents cbo_SampleTime As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_TriggerPosition As System.Windows.Forms.Label
    Friend WithEvents MyOwnProgressBar As MyOwnProgressBar
    Friend WithEvents lbl_TriggerPositionDescription As System.Windows.Forms.Label
    Friend WithEvents lbl_intScopeDeltaSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeDelta As System.Windows.Forms.Label
    Friend WithEvents lbl_CH1_Selected As System.Windows.Forms.Label
    Friend WithEvents lbl_CH2_Selected As System.Windows.Forms.Label
    Friend WithEvents lbl_CH4_Selected As System.Windows.Forms.Label
    Friend WithEvents lbl_CH3_Selected As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogChannelsInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_Info_DigitalChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTFTSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_TimerNotRuning As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.lbl_intScopeTFTSettings = New System.Windows.Forms.Label()
        Me.lbl_ScopeTriggerSettings = New System.Windows.Forms.Label()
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
        Me.lbl_ScopeDigitalChannel_4_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeDigitalChannel_3_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeDigitalChannel_2_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeDigitalChannel_1_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_4_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_3_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_2_Offset_V = New System.Windows.Forms.Label()
        Me.lbl_ScopeAnalogChannel_1_Offset_V = New System.Windows.Forms.Label()
        Me.tbo_ScopeDigitalChannel_4_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeDigitalChannel_3_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeDigitalChannel_2_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_4_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_3_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_2_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeDigitalChannel_1_Offset = New System.Windows.Forms.TextBox()
        Me.tbo_ScopeAnalogChannel_1_Offset = New System.Windows.Forms.TextBox()
        Me.Degaussing_OFF_VAL_VLabel = New System.Windows.Forms.Label()
        Me.tba_ScopeTriggerPositionSlider = New System.Windows.Forms.TrackBar()
        Me.chk_StartStopInternalScope = New System.Windows.Forms.CheckBox()
        Me.lbl_ScopeTriggerType = New System.Windows.Forms.Label()
        Me.lbl_ScopeTriggerChannel = New System.Windows.Forms.Label()
        Me.lbl_ScopeTriggerSampleTime = New System.Windows.Forms.Label()
        Me.zgc = New ZedGraph.ZedGraphControl()
        Me.cbo_ScopeTriggerChannel = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeTriggerType = New System.Windows.Forms.ComboBox()
        Me.tbo_ScopeTriggerLevel = New System.Windows.Forms.TextBox()
        Me.cbo_ScopeDigitalChannel_4_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeDigitalChannel_3_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeDigitalChannel_2_Mux = New System.Windows.Forms.ComboBox()
        Me.cbo_ScopeDigitalChannel_1_Mux = New System.Windows.Forms.ComboBox()
        Me.chk_ScopeDigitalChannel_4_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeDigitalChannel_3_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeDigitalChannel_2_Active = New System.Windows.Forms.CheckBox()
        Me.chk_ScopeDigitalChannel_1_Active = New System.Windows.Forms.CheckBox()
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
        Me.lbl_TriggerPositionDescription = New System.Windows.Forms.Label()
        Me.lbl_intScopeDeltaSettings = New System.Windows.Forms.Label()
        Me.lbl_ScopeDelta = New System.Windows.Forms.Label()
        Me.lbl_CH1_Selected = New System.Windows.Forms.Label()
        Me.lbl_CH2_Selected = New System.Windows.Forms.Label()
        Me.lbl_CH4_Selected = New System.Windows.Forms.Label()
        Me.lbl_CH3_Selected = New System.Windows.Forms.Label()
        Me.lbl_AnalogChannelsInfo = New System.Windows.Forms.Label()
        Me.lbl_Info_DigitalChannels = New System.Windows.Forms.Label()
        Me.lbl_ScopeTFTSettings = New System.Windows.Forms.Label()
        Me.MyOwnProgressBar = New MyOwnProgressBar()
        Me.lbl_TimerNotRuning = New System.Windows.Forms.Label()
        CType(Me.tba_Delta_I_AverrageValueSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tba_ScopeTriggerPositionSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.DarkGray
        Me.Label122.Enabled = False
        Me.Label122.Location = New System.Drawing.Point(816, 586)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(240, 1)
        Me.Label122.TabIndex = 418
        '
        'lbl_intScopeTFTSettings
        '
        Me.lbl_intScopeTFTSettings.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_intScopeTFTSettings.Enabled = False
        Me.lbl_intScopeTFTSettings.Location = New System.Drawing.Point(816, 466)
        Me.lbl_intScopeTFTSettings.Name = "lbl_intScopeTFTSettings"
        Me.lbl_intScopeTFTSettings.Size = New System.Drawing.Size(240, 2)
        Me.lbl_intScopeTFTSettings.TabIndex = 417
        '
        'lbl_ScopeTriggerSettings
        '
        Me.lbl_ScopeTriggerSettings.AutoSize = True
        Me.lbl_ScopeTriggerSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScopeTriggerSettings.Location = New System.Drawing.Point(928, 329)
        Me.lbl_ScopeTriggerSettings.Name = "lbl_ScopeTriggerSettings"
        Me.lbl_ScopeTriggerSettings.Size = New System.Drawing.Size(85, 12)
        Me.lbl_ScopeTriggerSettings.TabIndex = 409
        Me.lbl_ScopeTriggerSettings.Text = "Trigger Settings"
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
        Me.lbl_ScopeAnalogChannelsOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScopeAnalogChannelsOffset.Location = New System.Drawing.Point(874, -2)
        Me.lbl_ScopeAnalogChannelsOffset.Name = "lbl_ScopeAnalogChannelsOffset"
        Me.lbl_ScopeAnalogChannelsOffset.Size = New System.Drawing.Size(37, 12)
        Me.lbl_ScopeAnalogChannelsOffset.TabIndex = 411
        Me.lbl_ScopeAnalogChannelsOffset.Text = "Offset"
        '
        'lbl_ScopeAnalogChannels
        '
        Me.lbl_ScopeAnalogChannels.AutoSize = True
        Me.lbl_ScopeAnalogChannels.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScopeAnalogChannels.Location = New System.Drawing.Point(928, -2)
        Me.lbl_ScopeAnalogChannels.Name = "lbl_ScopeAnalogChannels"
        Me.lbl_ScopeAnalogChannels.Size = New System.Drawing.Size(90, 12)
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
        Me.lbl_ScopeDigitalChannels.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScopeDigitalChannels.Location = New System.Drawing.Point(928, 220)
        Me.lbl_ScopeDigitalChannels.Name = "lbl_ScopeDigitalChannels"
        Me.lbl_ScopeDigitalChannels.Size = New System.Drawing.Size(114, 12)
        Me.lbl_ScopeDigitalChannels.TabIndex = 410
        Me.lbl_ScopeDigitalChannels.Text = "Controller Status Bits"
        '
        'lbl_intScopeDigitalChannelsSettings
        '
        Me.lbl_intScopeDigitalChannelsSettings.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_intScopeDigitalChannelsSettings.Enabled = False
        Me.lbl_intScopeDigitalChannelsSettings.Location = New System.Drawing.Point(816, 227)
        Me.lbl_intScopeDigitalChannelsSettings.Name = "lbl_intScopeDigitalChannelsSettings"
        Me.lbl_intScopeDigitalChannelsSettings.Size = New System.Drawing.Size(240, 1)
        Me.lbl_intScopeDigitalChannelsSettings.TabIndex = 414
        '
        'chk_Delta_I_AverrageActive
        '
        Me.chk_Delta_I_AverrageActive.AutoSize = True
        Me.chk_Delta_I_AverrageActive.Location = New System.Drawing.Point(822, 182)
        Me.chk_Delta_I_AverrageActive.Name = "chk_Delta_I_AverrageActive"
        Me.chk_Delta_I_AverrageActive.Size = New System.Drawing.Size(86, 17)
        Me.chk_Delta_I_AverrageActive.TabIndex = 413
        Me.chk_Delta_I_AverrageActive.Text = "Averrage: x1"
        Me.chk_Delta_I_AverrageActive.UseVisualStyleBackColor = True
        '
        'tba_Delta_I_AverrageValueSlider
        '
        Me.tba_Delta_I_AverrageValueSlider.AutoSize = False
        Me.tba_Delta_I_AverrageValueSlider.LargeChange = 50
        Me.tba_Delta_I_AverrageValueSlider.Location = New System.Drawing.Point(928, 179)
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
        Me.cbo_ScopeTFT_Y_Scaling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ScopeTFT_Y_Scaling.FormattingEnabled = True
        Me.cbo_ScopeTFT_Y_Scaling.ItemHeight = 13
        Me.cbo_ScopeTFT_Y_Scaling.Items.AddRange(New Object() {"1-fold", "2-fold", "4-fold", "8-fold", "16-fold", "32-fold (unipolar only)"})
        Me.cbo_ScopeTFT_Y_Scaling.Location = New System.Drawing.Point(928, 562)
        Me.cbo_ScopeTFT_Y_Scaling.Name = "cbo_ScopeTFT_Y_Scaling"
        Me.cbo_ScopeTFT_Y_Scaling.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTFT_Y_Scaling.TabIndex = 19
        '
        'lbl_ScopeTFT_Y_Scaling
        '
        Me.lbl_ScopeTFT_Y_Scaling.AutoSize = True
        Me.lbl_ScopeTFT_Y_Scaling.Location = New System.Drawing.Point(819, 565)
        Me.lbl_ScopeTFT_Y_Scaling.Name = "lbl_ScopeTFT_Y_Scaling"
        Me.lbl_ScopeTFT_Y_Scaling.Size = New System.Drawing.Size(78, 13)
        Me.lbl_ScopeTFT_Y_Scaling.TabIndex = 402
        Me.lbl_ScopeTFT_Y_Scaling.Text = "TFT Y Scaling:"
        '
        'chk_Scope_ShowScopeOnTFT_Active
        '
        Me.chk_Scope_ShowScopeOnTFT_Active.AutoSize = True
        Me.chk_Scope_ShowScopeOnTFT_Active.Location = New System.Drawing.Point(822, 474)
        Me.chk_Scope_ShowScopeOnTFT_Active.Name = "chk_Scope_ShowScopeOnTFT_Active"
        Me.chk_Scope_ShowScopeOnTFT_Active.Size = New System.Drawing.Size(142, 17)
        Me.chk_Scope_ShowScopeOnTFT_Active.TabIndex = 15
        Me.chk_Scope_ShowScopeOnTFT_Active.Text = "Show int. Scope on TFT"
        Me.chk_Scope_ShowScopeOnTFT_Active.UseVisualStyleBackColor = True
        '
        'lbl_ScopeTFTChannel_3
        '
        Me.lbl_ScopeTFTChannel_3.AutoSize = True
        Me.lbl_ScopeTFTChannel_3.Location = New System.Drawing.Point(819, 542)
        Me.lbl_ScopeTFTChannel_3.Name = "lbl_ScopeTFTChannel_3"
        Me.lbl_ScopeTFTChannel_3.Size = New System.Drawing.Size(81, 13)
        Me.lbl_ScopeTFTChannel_3.TabIndex = 399
        Me.lbl_ScopeTFTChannel_3.Text = "TFT Channel 3:"
        '
        'lbl_ScopeTFTChannel_2
        '
        Me.lbl_ScopeTFTChannel_2.AutoSize = True
        Me.lbl_ScopeTFTChannel_2.Location = New System.Drawing.Point(819, 519)
        Me.lbl_ScopeTFTChannel_2.Name = "lbl_ScopeTFTChannel_2"
        Me.lbl_ScopeTFTChannel_2.Size = New System.Drawing.Size(81, 13)
        Me.lbl_ScopeTFTChannel_2.TabIndex = 400
        Me.lbl_ScopeTFTChannel_2.Text = "TFT Channel 2:"
        '
        'lbl_ScopeTFTChannel_1
        '
        Me.lbl_ScopeTFTChannel_1.AutoSize = True
        Me.lbl_ScopeTFTChannel_1.Location = New System.Drawing.Point(819, 496)
        Me.lbl_ScopeTFTChannel_1.Name = "lbl_ScopeTFTChannel_1"
        Me.lbl_ScopeTFTChannel_1.Size = New System.Drawing.Size(81, 13)
        Me.lbl_ScopeTFTChannel_1.TabIndex = 398
        Me.lbl_ScopeTFTChannel_1.Text = "TFT Channel 1:"
        '
        'cbo_ScopeTFTChannel_3_Mux
        '
        Me.cbo_ScopeTFTChannel_3_Mux.DropDownWidth = 210
        Me.cbo_ScopeTFTChannel_3_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ScopeTFTChannel_3_Mux.FormattingEnabled = True
        Me.cbo_ScopeTFTChannel_3_Mux.ItemHeight = 13
        Me.cbo_ScopeTFTChannel_3_Mux.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4"})
        Me.cbo_ScopeTFTChannel_3_Mux.Location = New System.Drawing.Point(928, 539)
        Me.cbo_ScopeTFTChannel_3_Mux.Name = "cbo_ScopeTFTChannel_3_Mux"
        Me.cbo_ScopeTFTChannel_3_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTFTChannel_3_Mux.TabIndex = 18
        '
        'cbo_ScopeTFTChannel_2_Mux
        '
        Me.cbo_ScopeTFTChannel_2_Mux.DropDownWidth = 210
        Me.cbo_ScopeTFTChannel_2_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ScopeTFTChannel_2_Mux.FormattingEnabled = True
        Me.cbo_ScopeTFTChannel_2_Mux.ItemHeight = 13
        Me.cbo_ScopeTFTChannel_2_Mux.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4"})
        Me.cbo_ScopeTFTChannel_2_Mux.Location = New System.Drawing.Point(928, 516)
        Me.cbo_ScopeTFTChannel_2_Mux.Name = "cbo_ScopeTFTChannel_2_Mux"
        Me.cbo_ScopeTFTChannel_2_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTFTChannel_2_Mux.TabIndex = 17
        '
        'cbo_ScopeTFTChannel_1_Mux
        '
        Me.cbo_ScopeTFTChannel_1_Mux.DropDownWidth = 120
        Me.cbo_ScopeTFTChannel_1_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ScopeTFTChannel_1_Mux.FormattingEnabled = True
        Me.cbo_ScopeTFTChannel_1_Mux.ItemHeight = 13
        Me.cbo_ScopeTFTChannel_1_Mux.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4"})
        Me.cbo_ScopeTFTChannel_1_Mux.Location = New System.Drawing.Point(928, 493)
        Me.cbo_ScopeTFTChannel_1_Mux.Name = "cbo_ScopeTFTChannel_1_Mux"
        Me.cbo_ScopeTFTChannel_1_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTFTChannel_1_Mux.TabIndex = 16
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
        'lbl_ScopeAnalogChannel_4_Offset_V
        '
        Me.lbl_ScopeAnalogChannel_4_Offset_V.AutoSize = True
        Me.lbl_ScopeAnalogChannel_4_Offset_V.Location = New System.Drawing.Point(909, 87)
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
        'tbo_ScopeDigitalChannel_4_Offset
        '
        Me.tbo_ScopeDigitalChannel_4_Offset.Location = New System.Drawing.Point(872, 305)
        Me.tbo_ScopeDigitalChannel_4_Offset.Name = "tbo_ScopeDigitalChannel_4_Offset"
        Me.tbo_ScopeDigitalChannel_4_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeDigitalChannel_4_Offset.TabIndex = 379
        Me.tbo_ScopeDigitalChannel_4_Offset.Text = "-14,0"
        Me.tbo_ScopeDigitalChannel_4_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeDigitalChannel_3_Offset
        '
        Me.tbo_ScopeDigitalChannel_3_Offset.Location = New System.Drawing.Point(872, 282)
        Me.tbo_ScopeDigitalChannel_3_Offset.Name = "tbo_ScopeDigitalChannel_3_Offset"
        Me.tbo_ScopeDigitalChannel_3_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeDigitalChannel_3_Offset.TabIndex = 381
        Me.tbo_ScopeDigitalChannel_3_Offset.Text = "-13,0"
        Me.tbo_ScopeDigitalChannel_3_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeDigitalChannel_2_Offset
        '
        Me.tbo_ScopeDigitalChannel_2_Offset.Location = New System.Drawing.Point(872, 259)
        Me.tbo_ScopeDigitalChannel_2_Offset.Name = "tbo_ScopeDigitalChannel_2_Offset"
        Me.tbo_ScopeDigitalChannel_2_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeDigitalChannel_2_Offset.TabIndex = 377
        Me.tbo_ScopeDigitalChannel_2_Offset.Text = "-12,0"
        Me.tbo_ScopeDigitalChannel_2_Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ScopeAnalogChannel_4_Offset
        '
        Me.tbo_ScopeAnalogChannel_4_Offset.Location = New System.Drawing.Point(872, 83)
        Me.tbo_ScopeAnalogChannel_4_Offset.Name = "tbo_ScopeAnalogChannel_4_Offset"
        Me.tbo_ScopeAnalogChannel_4_Offset.Size = New System.Drawing.Size(37, 20)
        Me.tbo_ScopeAnalogChannel_4_Offset.TabIndex = 7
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
        Me.tbo_ScopeDigitalChannel_1_Offset.TabIndex = 382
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
        Me.tba_ScopeTriggerPositionSlider.TabIndex = 14
        Me.tba_ScopeTriggerPositionSlider.TickFrequency = 50
        Me.tba_ScopeTriggerPositionSlider.Value = 100
        '
        'chk_StartStopInternalScope
        '
        Me.chk_StartStopInternalScope.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_StartStopInternalScope.BackColor = System.Drawing.Color.LightCoral
        Me.chk_StartStopInternalScope.Location = New System.Drawing.Point(818, 590)
        Me.chk_StartStopInternalScope.Name = "chk_StartStopInternalScope"
        Me.chk_StartStopInternalScope.Size = New System.Drawing.Size(236, 39)
        Me.chk_StartStopInternalScope.TabIndex = 20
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
        'zgc
        '
        Me.zgc.BackColor = System.Drawing.Color.Silver
        Me.zgc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.zgc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zgc.Location = New System.Drawing.Point(3, 3)
        Me.zgc.Name = "zgc"
        Me.zgc.ScrollGrace = 0R
        Me.zgc.ScrollMaxX = 0R
        Me.zgc.ScrollMaxY = 0R
        Me.zgc.ScrollMaxY2 = 0R
        Me.zgc.ScrollMinX = 0R
        Me.zgc.ScrollMinY = 0R
        Me.zgc.ScrollMinY2 = 0R
        Me.zgc.Size = New System.Drawing.Size(810, 594)
        Me.zgc.TabIndex = 335
        '
        'cbo_ScopeTriggerChannel
        '
        Me.cbo_ScopeTriggerChannel.FormattingEnabled = True
        Me.cbo_ScopeTriggerChannel.ItemHeight = 13
        Me.cbo_ScopeTriggerChannel.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4", "Channel 5", "Channel 6", "Channel 7", "Channel 8", "EXT. Trigger"})
        Me.cbo_ScopeTriggerChannel.Location = New System.Drawing.Point(928, 369)
        Me.cbo_ScopeTriggerChannel.Name = "cbo_ScopeTriggerChannel"
        Me.cbo_ScopeTriggerChannel.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTriggerChannel.TabIndex = 11
        '
        'cbo_ScopeTriggerType
        '
        Me.cbo_ScopeTriggerType.ItemHeight = 13
        Me.cbo_ScopeTriggerType.Items.AddRange(New Object() {"Val. rising edge", "Value = Level", "Val. falling edge", "Port rising edge", "Port falling edge"})
        Me.cbo_ScopeTriggerType.Location = New System.Drawing.Point(928, 346)
        Me.cbo_ScopeTriggerType.Name = "cbo_ScopeTriggerType"
        Me.cbo_ScopeTriggerType.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeTriggerType.TabIndex = 10
        '
        'tbo_ScopeTriggerLevel
        '
        Me.tbo_ScopeTriggerLevel.Location = New System.Drawing.Point(928, 392)
        Me.tbo_ScopeTriggerLevel.Name = "tbo_ScopeTriggerLevel"
        Me.tbo_ScopeTriggerLevel.Size = New System.Drawing.Size(106, 20)
        Me.tbo_ScopeTriggerLevel.TabIndex = 12
        Me.tbo_ScopeTriggerLevel.Text = "0,0"
        Me.tbo_ScopeTriggerLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbo_ScopeDigitalChannel_4_Mux
        '
        Me.cbo_ScopeDigitalChannel_4_Mux.DropDownWidth = 210
        Me.cbo_ScopeDigitalChannel_4_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ScopeDigitalChannel_4_Mux.FormattingEnabled = True
        Me.cbo_ScopeDigitalChannel_4_Mux.ItemHeight = 13
        Me.cbo_ScopeDigitalChannel_4_Mux.Items.AddRange(New Object() {"OFF", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI"})
        Me.cbo_ScopeDigitalChannel_4_Mux.Location = New System.Drawing.Point(928, 304)
        Me.cbo_ScopeDigitalChannel_4_Mux.Name = "cbo_ScopeDigitalChannel_4_Mux"
        Me.cbo_ScopeDigitalChannel_4_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeDigitalChannel_4_Mux.TabIndex = 360
        '
        'cbo_ScopeDigitalChannel_3_Mux
        '
        Me.cbo_ScopeDigitalChannel_3_Mux.DropDownWidth = 210
        Me.cbo_ScopeDigitalChannel_3_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ScopeDigitalChannel_3_Mux.FormattingEnabled = True
        Me.cbo_ScopeDigitalChannel_3_Mux.ItemHeight = 13
        Me.cbo_ScopeDigitalChannel_3_Mux.Items.AddRange(New Object() {"Disabled", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI"})
        Me.cbo_ScopeDigitalChannel_3_Mux.Location = New System.Drawing.Point(928, 281)
        Me.cbo_ScopeDigitalChannel_3_Mux.Name = "cbo_ScopeDigitalChannel_3_Mux"
        Me.cbo_ScopeDigitalChannel_3_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeDigitalChannel_3_Mux.TabIndex = 358
        '
        'cbo_ScopeDigitalChannel_2_Mux
        '
        Me.cbo_ScopeDigitalChannel_2_Mux.DropDownWidth = 210
        Me.cbo_ScopeDigitalChannel_2_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ScopeDigitalChannel_2_Mux.FormattingEnabled = True
        Me.cbo_ScopeDigitalChannel_2_Mux.ItemHeight = 13
        Me.cbo_ScopeDigitalChannel_2_Mux.Items.AddRange(New Object() {"Disabled", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI", "STWERT_V5V6"})
        Me.cbo_ScopeDigitalChannel_2_Mux.Location = New System.Drawing.Point(928, 258)
        Me.cbo_ScopeDigitalChannel_2_Mux.Name = "cbo_ScopeDigitalChannel_2_Mux"
        Me.cbo_ScopeDigitalChannel_2_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeDigitalChannel_2_Mux.TabIndex = 356
        '
        'cbo_ScopeDigitalChannel_1_Mux
        '
        Me.cbo_ScopeDigitalChannel_1_Mux.DropDownWidth = 210
        Me.cbo_ScopeDigitalChannel_1_Mux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ScopeDigitalChannel_1_Mux.FormattingEnabled = True
        Me.cbo_ScopeDigitalChannel_1_Mux.ItemHeight = 13
        Me.cbo_ScopeDigitalChannel_1_Mux.Items.AddRange(New Object() {"Disabled", "SOLLWERT A", "SOLLWERT B", "SOLLWERT C", "SOLLWERT D ", "ISTWERT A", "ISTWERT B", "FUNC.GEN.", "DELTA I 1", "REGLER 1 P", "REGLER 1 I", "REGLER 1 PI", "STWERT_V5V6"})
        Me.cbo_ScopeDigitalChannel_1_Mux.Location = New System.Drawing.Point(928, 235)
        Me.cbo_ScopeDigitalChannel_1_Mux.Name = "cbo_ScopeDigitalChannel_1_Mux"
        Me.cbo_ScopeDigitalChannel_1_Mux.Size = New System.Drawing.Size(123, 21)
        Me.cbo_ScopeDigitalChannel_1_Mux.TabIndex = 352
        '
        'chk_ScopeDigitalChannel_4_Active
        '
        Me.chk_ScopeDigitalChannel_4_Active.AutoSize = True
        Me.chk_ScopeDigitalChannel_4_Active.Location = New System.Drawing.Point(822, 307)
        Me.chk_ScopeDigitalChannel_4_Active.Name = "chk_ScopeDigitalChannel_4_Active"
        Me.chk_ScopeDigitalChannel_4_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeDigitalChannel_4_Active.TabIndex = 340
        Me.chk_ScopeDigitalChannel_4_Active.Text = "CH 4:"
        Me.chk_ScopeDigitalChannel_4_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeDigitalChannel_3_Active
        '
        Me.chk_ScopeDigitalChannel_3_Active.AutoSize = True
        Me.chk_ScopeDigitalChannel_3_Active.Location = New System.Drawing.Point(822, 284)
        Me.chk_ScopeDigitalChannel_3_Active.Name = "chk_ScopeDigitalChannel_3_Active"
        Me.chk_ScopeDigitalChannel_3_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeDigitalChannel_3_Active.TabIndex = 344
        Me.chk_ScopeDigitalChannel_3_Active.Text = "CH 3:"
        Me.chk_ScopeDigitalChannel_3_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeDigitalChannel_2_Active
        '
        Me.chk_ScopeDigitalChannel_2_Active.AutoSize = True
        Me.chk_ScopeDigitalChannel_2_Active.Location = New System.Drawing.Point(822, 261)
        Me.chk_ScopeDigitalChannel_2_Active.Name = "chk_ScopeDigitalChannel_2_Active"
        Me.chk_ScopeDigitalChannel_2_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeDigitalChannel_2_Active.TabIndex = 339
        Me.chk_ScopeDigitalChannel_2_Active.Text = "CH 2:"
        Me.chk_ScopeDigitalChannel_2_Active.UseVisualStyleBackColor = True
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
        'chk_ScopeAnalogChannel_4_Active
        '
        Me.chk_ScopeAnalogChannel_4_Active.AutoSize = True
        Me.chk_ScopeAnalogChannel_4_Active.Location = New System.Drawing.Point(822, 86)
        Me.chk_ScopeAnalogChannel_4_Active.Name = "chk_ScopeAnalogChannel_4_Active"
        Me.chk_ScopeAnalogChannel_4_Active.Size = New System.Drawing.Size(53, 17)
        Me.chk_ScopeAnalogChannel_4_Active.TabIndex = 6
        Me.chk_ScopeAnalogChannel_4_Active.Text = "CH 4:"
        Me.chk_ScopeAnalogChannel_4_Active.UseVisualStyleBackColor = True
        '
        'chk_ScopeAnalogChannel_3_Delta_I_BandAktive
        '
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.AutoSize = True
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Checked = True
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Location = New System.Drawing.Point(822, 205)
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Name = "chk_ScopeAnalogChannel_3_Delta_I_BandAktive"
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Size = New System.Drawing.Size(160, 17)
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.TabIndex = 9
        Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Text = "Show tolerance band (CH 3)"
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
        Me.cbo_SampleTime.TabIndex = 13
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
        'lbl_intScopeDeltaSettings
        '
        Me.lbl_intScopeDeltaSettings.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_intScopeDeltaSettings.Enabled = False
        Me.lbl_intScopeDeltaSettings.Location = New System.Drawing.Point(816, 170)
        Me.lbl_intScopeDeltaSettings.Name = "lbl_intScopeDeltaSettings"
        Me.lbl_intScopeDeltaSettings.Size = New System.Drawing.Size(240, 1)
        Me.lbl_intScopeDeltaSettings.TabIndex = 422
        '
        'lbl_ScopeDelta
        '
        Me.lbl_ScopeDelta.AutoSize = True
        Me.lbl_ScopeDelta.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScopeDelta.Location = New System.Drawing.Point(928, 163)
        Me.lbl_ScopeDelta.Name = "lbl_ScopeDelta"
        Me.lbl_ScopeDelta.Size = New System.Drawing.Size(110, 12)
        Me.lbl_ScopeDelta.TabIndex = 423
        Me.lbl_ScopeDelta.Text = "Delta Settings (CH3)"
        '
        'lbl_CH1_Selected
        '
        Me.lbl_CH1_Selected.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_CH1_Selected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CH1_Selected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH1_Selected.Location = New System.Drawing.Point(927, 14)
        Me.lbl_CH1_Selected.Name = "lbl_CH1_Selected"
        Me.lbl_CH1_Selected.Size = New System.Drawing.Size(124, 20)
        Me.lbl_CH1_Selected.TabIndex = 424
        Me.lbl_CH1_Selected.Text = "- - -"
        Me.lbl_CH1_Selected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CH2_Selected
        '
        Me.lbl_CH2_Selected.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_CH2_Selected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CH2_Selected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH2_Selected.Location = New System.Drawing.Point(927, 37)
        Me.lbl_CH2_Selected.Name = "lbl_CH2_Selected"
        Me.lbl_CH2_Selected.Size = New System.Drawing.Size(124, 20)
        Me.lbl_CH2_Selected.TabIndex = 425
        Me.lbl_CH2_Selected.Text = "- - -"
        Me.lbl_CH2_Selected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CH4_Selected
        '
        Me.lbl_CH4_Selected.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_CH4_Selected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CH4_Selected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH4_Selected.Location = New System.Drawing.Point(927, 83)
        Me.lbl_CH4_Selected.Name = "lbl_CH4_Selected"
        Me.lbl_CH4_Selected.Size = New System.Drawing.Size(124, 20)
        Me.lbl_CH4_Selected.TabIndex = 427
        Me.lbl_CH4_Selected.Text = "- - -"
        Me.lbl_CH4_Selected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CH3_Selected
        '
        Me.lbl_CH3_Selected.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lbl_CH3_Selected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CH3_Selected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH3_Selected.Location = New System.Drawing.Point(927, 60)
        Me.lbl_CH3_Selected.Name = "lbl_CH3_Selected"
        Me.lbl_CH3_Selected.Size = New System.Drawing.Size(124, 20)
        Me.lbl_CH3_Selected.TabIndex = 426
        Me.lbl_CH3_Selected.Text = "- - -"
        Me.lbl_CH3_Selected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AnalogChannelsInfo
        '
        Me.lbl_AnalogChannelsInfo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_AnalogChannelsInfo.Location = New System.Drawing.Point(819, 108)
        Me.lbl_AnalogChannelsInfo.Name = "lbl_AnalogChannelsInfo"
        Me.lbl_AnalogChannelsInfo.Size = New System.Drawing.Size(229, 56)
        Me.lbl_AnalogChannelsInfo.TabIndex = 428
        Me.lbl_AnalogChannelsInfo.Text = "Info:" & vbCrLf & "The DAC output sources are used as scope input sources. Please select them on Controller Configuration tab."
        '
        'lbl_Info_DigitalChannels
        '
        Me.lbl_Info_DigitalChannels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Info_DigitalChannels.Location = New System.Drawing.Point(822, 235)
        Me.lbl_Info_DigitalChannels.Name = "lbl_Info_DigitalChannels"
        Me.lbl_Info_DigitalChannels.Size = New System.Drawing.Size(229, 90)
        Me.lbl_Info_DigitalChannels.TabIndex = 428
        Me.lbl_Info_DigitalChannels.Text = "To activate this visualization, " & vbCrLf & "select ""Controller_Status_Bits"" as source for CH 4. " & vbCrLf & "Then send the DAC configuration to the MFU."
        Me.lbl_Info_DigitalChannels.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ScopeTFTSettings
        '
        Me.lbl_ScopeTFTSettings.AutoSize = True
        Me.lbl_ScopeTFTSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ScopeTFTSettings.Location = New System.Drawing.Point(928, 460)
        Me.lbl_ScopeTFTSettings.Name = "lbl_ScopeTFTSettings"
        Me.lbl_ScopeTFTSettings.Size = New System.Drawing.Size(69, 12)
        Me.lbl_ScopeTFTSettings.TabIndex = 429
        Me.lbl_ScopeTFTSettings.Text = "TFT Settings"
        '
        'MyOwnProgressBar
        '
        Me.MyOwnProgressBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyOwnProgressBar.FontBackColor = System.Drawing.SystemColors.HighlightText
        Me.MyOwnProgressBar.FontForeColor = System.Drawing.SystemColors.WindowText
        Me.MyOwnProgressBar.GradientColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MyOwnProgressBar.Location = New System.Drawing.Point(3, 603)
        Me.MyOwnProgressBar.Name = "MyOwnProgressBar"
        Me.MyOwnProgressBar.Size = New System.Drawing.Size(810, 26)
        Me.MyOwnProgressBar.TabIndex = 420
        Me.MyOwnProgressBar.Text = "MyOwnProgressBar"
        '
        'lbl_TimerNotRuning
        '
        Me.lbl_TimerNotRuning.AutoSize = True
        Me.lbl_TimerNotRuning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimerNotRuning.ForeColor = System.Drawing.Color.Red
        Me.lbl_TimerNotRuning.Location = New System.Drawing.Point(668, 4)
        Me.lbl_TimerNotRuning.Name = "lbl_TimerNotRuning"
        Me.lbl_TimerNotRuning.Size = New System.Drawing.Size(142, 16)
        Me.lbl_TimerNotRuning.TabIndex = 582
        Me.lbl_TimerNotRuning.Text = "Timer NOT running!"
        '
        'uc_MFUintScope_4ch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_TimerNotRuning)
        Me.Controls.Add(Me.lbl_ScopeTFTSettings)
        Me.Controls.Add(Me.lbl_ScopeDelta)
        Me.Controls.Add(Me.lbl_Info_DigitalChannels)
        Me.Controls.Add(Me.lbl_AnalogChannelsInfo)
        Me.Controls.Add(Me.lbl_CH4_Selected)
        Me.Controls.Add(Me.lbl_CH3_Selected)
        Me.Controls.Add(Me.lbl_CH2_Selected)
        Me.Controls.Add(Me.lbl_CH1_Selected)
        Me.Controls.Add(Me.lbl_intScopeDeltaSettings)
        Me.Controls.Add(Me.lbl_TriggerPositionDescription)
        Me.Controls.Add(Me.lbl_TriggerPosition)
        Me.Controls.Add(Me.MyOwnProgressBar)
        Me.Controls.Add(Me.Label122)
        Me.Controls.Add(Me.lbl_intScopeTFTSettings)
        Me.Controls.Add(Me.lbl_ScopeTriggerSettings)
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
        Me.Controls.Add(Me.lbl_ScopeDigitalChannel_4_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeDigitalChannel_3_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeDigitalChannel_2_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeDigitalChannel_1_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_4_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_3_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_2_Offset_V)
        Me.Controls.Add(Me.lbl_ScopeAnalogChannel_1_Offset_V)
        Me.Controls.Add(Me.tbo_ScopeDigitalChannel_4_Offset)
        Me.Controls.Add(Me.tbo_ScopeDigitalChannel_3_Offset)
        Me.Controls.Add(Me.tbo_ScopeDigitalChannel_2_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_4_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_3_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_2_Offset)
        Me.Controls.Add(Me.tbo_ScopeDigitalChannel_1_Offset)
        Me.Controls.Add(Me.tbo_ScopeAnalogChannel_1_Offset)
        Me.Controls.Add(Me.Degaussing_OFF_VAL_VLabel)
        Me.Controls.Add(Me.tba_ScopeTriggerPositionSlider)
        Me.Controls.Add(Me.chk_StartStopInternalScope)
        Me.Controls.Add(Me.cbo_SampleTime)
        Me.Controls.Add(Me.lbl_ScopeTriggerType)
        Me.Controls.Add(Me.lbl_ScopeTriggerChannel)
        Me.Controls.Add(Me.lbl_ScopeTriggerSampleTime)
        Me.Controls.Add(Me.zgc)
        Me.Controls.Add(Me.cbo_ScopeTriggerChannel)
        Me.Controls.Add(Me.cbo_ScopeTriggerType)
        Me.Controls.Add(Me.tbo_ScopeTriggerLevel)
        Me.Controls.Add(Me.cbo_ScopeDigitalChannel_4_Mux)
        Me.Controls.Add(Me.cbo_ScopeDigitalChannel_3_Mux)
        Me.Controls.Add(Me.cbo_ScopeDigitalChannel_2_Mux)
        Me.Controls.Add(Me.cbo_ScopeDigitalChannel_1_Mux)
        Me.Controls.Add(Me.chk_ScopeDigitalChannel_4_Active)
        Me.Controls.Add(Me.chk_ScopeDigitalChannel_3_Active)
        Me.Controls.Add(Me.chk_ScopeDigitalChannel_2_Active)
        Me.Controls.Add(Me.chk_ScopeDigitalChannel_1_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_4_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_3_Delta_I_BandAktive)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_3_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_2_Active)
        Me.Controls.Add(Me.chk_ScopeAnalogChannel_1_Active)
        Me.Controls.Add(Me.lbl_ScopeTriggerPosition)
        Me.Controls.Add(Me.lbl_ScopeTriggerLevel)
        Me.Name = "uc_MFUintScope_4ch"
        Me.Size = New System.Drawing.Size(1055, 632)
        CType(Me.tba_Delta_I_AverrageValueSlider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tba_ScopeTriggerPositionSlider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
