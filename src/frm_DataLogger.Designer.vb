Namespace Power_Config_Advanced
Partial Class frm_DataLogger
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_DataLogger))
        Me.Timer1000ms = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_DataLoggerChannel01 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel02 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel03 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel04 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel05 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel06 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel07 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel08 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel16 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel15 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel14 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel13 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel12 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel11 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel10 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel09 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel20 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel19 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel18 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannel17 = New System.Windows.Forms.Label()
        Me.zgc_DataLogger = New ZedGraph.ZedGraphControl()
        Me.lbl_DataLoggerChannelDescriptionRect = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerChannelDescriptionHeadline = New System.Windows.Forms.Label()
        Me.lbl_TimeSpanBetweenSavedRecordsDescription = New System.Windows.Forms.Label()
        Me.lbl_NmbOfRecordsInsideGraphDescription = New System.Windows.Forms.Label()
        Me.lbl_NmbOfRecordsInsideGraph = New System.Windows.Forms.Label()
        Me.lbl_NmbOfRecordsInsideFileDescription = New System.Windows.Forms.Label()
        Me.lbl_NmbOfRecordsInsideFile = New System.Windows.Forms.Label()
        Me.bnt_ResetGraph = New System.Windows.Forms.Button()
        Me.lbl_TimeSpanUntilNextRecordIsSaved = New System.Windows.Forms.Label()
        Me.lbl_TimeSpanUntilNextRecordIsSavedDescription = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerLogFileSettingsRect = New System.Windows.Forms.Label()
        Me.chk_DataLoggerChannelSelectCH01 = New System.Windows.Forms.CheckBox()
        Me.lbl_DataLoggerCurrentValueCH01 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH02 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH03 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH04 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH05 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH06 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH07 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH08 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH09 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH10 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH11 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH12 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH13 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH14 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH15 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH16 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH17 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH18 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH19 = New System.Windows.Forms.Label()
        Me.lbl_DataLoggerCurrentValueCH20 = New System.Windows.Forms.Label()
        Me.lbl_FileSettingsStatusHeadline = New System.Windows.Forms.Label()
        Me.lbl_HandlingHeadline = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_HandlingRect = New System.Windows.Forms.Label()
        Me.chk_LiveView = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH02 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH03 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH04 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH05 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH06 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH07 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH08 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH09 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH10 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH11 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH12 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH13 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH14 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH15 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH16 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH17 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH18 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH19 = New System.Windows.Forms.CheckBox()
        Me.chk_DataLoggerChannelSelectCH20 = New System.Windows.Forms.CheckBox()
        Me.lbl_NmbOfRecordsLeft = New System.Windows.Forms.Label()
        Me.lbl_NmbOfRecordsLeftDescription = New System.Windows.Forms.Label()
        Me.ss_StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.tssl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.chk_RecordDataIntoFile = New System.Windows.Forms.CheckBox()
        Me.lbl_MaxNumberOfDataPointInsideGraphHasBeenReached = New System.Windows.Forms.Label()
        Me.tbo_TimeSpanBetweenSavedRecordsInSeconds = New System.Windows.Forms.TextBox()
        Me.lbl_TimeSpanBetweenSavedRecordsDescriptionSec = New System.Windows.Forms.Label()
        Me.tbo_Yaxis2Formatting = New System.Windows.Forms.TextBox()
        Me.lbl_Yaxis2Formatting = New System.Windows.Forms.Label()
        Me.lbl_SettingsRect = New System.Windows.Forms.Label()
        Me.lbl_SettingsHeadline = New System.Windows.Forms.Label()
        Me.tbo_Yaxis1Formatting = New System.Windows.Forms.TextBox()
        Me.lbl_Yaxis1Formatting = New System.Windows.Forms.Label()
        Me.lbl_ViewInGraphic = New System.Windows.Forms.Label()
        Me.btn_ShowDataOfCurrentGraphNormalized = New System.Windows.Forms.Button()
        Me.lbl_ChannelBelongsToWhichYAxisCH01 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH02 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH03 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH04 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH05 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH06 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH07 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH08 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH09 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH10 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH11 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH12 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH13 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH14 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH15 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH16 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH17 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH18 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH19 = New System.Windows.Forms.Label()
        Me.lbl_ChannelBelongsToWhichYAxisCH20 = New System.Windows.Forms.Label()
        Me.chk_IsEnableHZoom = New System.Windows.Forms.CheckBox()
        Me.chk_IsScrollY2 = New System.Windows.Forms.CheckBox()
        Me.chk_IsShowHScrollBar = New System.Windows.Forms.CheckBox()
        Me.chk_IsShowVScrollBar = New System.Windows.Forms.CheckBox()
        Me.chk_IsZoomOnMouseCenter = New System.Windows.Forms.CheckBox()
        Me.lbl_PropertiesRect = New System.Windows.Forms.Label()
        Me.lbl_PropertiesHeadline = New System.Windows.Forms.Label()
        Me.chk_IsEnableHPan = New System.Windows.Forms.CheckBox()
        Me.chk_IsEnableVPan = New System.Windows.Forms.CheckBox()
        Me.chk_IsEnableVZoom = New System.Windows.Forms.CheckBox()
        Me.chk_SynchronizeLiveViewWithRecordedData = New System.Windows.Forms.CheckBox()
        Me.tbo_RecordingDuration = New System.Windows.Forms.TextBox()
        Me.lbl_RecordingDuration = New System.Windows.Forms.Label()
        Me.lbl_RecordingDurationMin = New System.Windows.Forms.Label()
        Me.lbl_RecordingDurationLeft = New System.Windows.Forms.Label()
        Me.lbl_RecordingDurationSlash = New System.Windows.Forms.Label()
        Me.ss_StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1000ms
        '
        Me.Timer1000ms.Interval = 1000
        '
        'lbl_DataLoggerChannel01
        '
        Me.lbl_DataLoggerChannel01.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel01.Location = New System.Drawing.Point(8, 33)
        Me.lbl_DataLoggerChannel01.Name = "lbl_DataLoggerChannel01"
        Me.lbl_DataLoggerChannel01.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel01.TabIndex = 28
        Me.lbl_DataLoggerChannel01.Text = "- - -"
        Me.lbl_DataLoggerChannel01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel02
        '
        Me.lbl_DataLoggerChannel02.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel02.Location = New System.Drawing.Point(8, 58)
        Me.lbl_DataLoggerChannel02.Name = "lbl_DataLoggerChannel02"
        Me.lbl_DataLoggerChannel02.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel02.TabIndex = 29
        Me.lbl_DataLoggerChannel02.Text = "- - -"
        Me.lbl_DataLoggerChannel02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel03
        '
        Me.lbl_DataLoggerChannel03.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel03.Location = New System.Drawing.Point(8, 83)
        Me.lbl_DataLoggerChannel03.Name = "lbl_DataLoggerChannel03"
        Me.lbl_DataLoggerChannel03.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel03.TabIndex = 30
        Me.lbl_DataLoggerChannel03.Text = "- - -"
        Me.lbl_DataLoggerChannel03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel04
        '
        Me.lbl_DataLoggerChannel04.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel04.Location = New System.Drawing.Point(8, 108)
        Me.lbl_DataLoggerChannel04.Name = "lbl_DataLoggerChannel04"
        Me.lbl_DataLoggerChannel04.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel04.TabIndex = 31
        Me.lbl_DataLoggerChannel04.Text = "- - -"
        Me.lbl_DataLoggerChannel04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel05
        '
        Me.lbl_DataLoggerChannel05.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel05.Location = New System.Drawing.Point(8, 133)
        Me.lbl_DataLoggerChannel05.Name = "lbl_DataLoggerChannel05"
        Me.lbl_DataLoggerChannel05.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel05.TabIndex = 32
        Me.lbl_DataLoggerChannel05.Text = "- - -"
        Me.lbl_DataLoggerChannel05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel06
        '
        Me.lbl_DataLoggerChannel06.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel06.Location = New System.Drawing.Point(8, 158)
        Me.lbl_DataLoggerChannel06.Name = "lbl_DataLoggerChannel06"
        Me.lbl_DataLoggerChannel06.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel06.TabIndex = 33
        Me.lbl_DataLoggerChannel06.Text = "- - -"
        Me.lbl_DataLoggerChannel06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel07
        '
        Me.lbl_DataLoggerChannel07.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel07.Location = New System.Drawing.Point(8, 183)
        Me.lbl_DataLoggerChannel07.Name = "lbl_DataLoggerChannel07"
        Me.lbl_DataLoggerChannel07.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel07.TabIndex = 34
        Me.lbl_DataLoggerChannel07.Text = "- - -"
        Me.lbl_DataLoggerChannel07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel08
        '
        Me.lbl_DataLoggerChannel08.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel08.Location = New System.Drawing.Point(8, 208)
        Me.lbl_DataLoggerChannel08.Name = "lbl_DataLoggerChannel08"
        Me.lbl_DataLoggerChannel08.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel08.TabIndex = 35
        Me.lbl_DataLoggerChannel08.Text = "- - -"
        Me.lbl_DataLoggerChannel08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel16
        '
        Me.lbl_DataLoggerChannel16.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel16.Location = New System.Drawing.Point(8, 408)
        Me.lbl_DataLoggerChannel16.Name = "lbl_DataLoggerChannel16"
        Me.lbl_DataLoggerChannel16.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel16.TabIndex = 43
        Me.lbl_DataLoggerChannel16.Text = "- - -"
        Me.lbl_DataLoggerChannel16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel15
        '
        Me.lbl_DataLoggerChannel15.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel15.Location = New System.Drawing.Point(8, 383)
        Me.lbl_DataLoggerChannel15.Name = "lbl_DataLoggerChannel15"
        Me.lbl_DataLoggerChannel15.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel15.TabIndex = 42
        Me.lbl_DataLoggerChannel15.Text = "- - -"
        Me.lbl_DataLoggerChannel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel14
        '
        Me.lbl_DataLoggerChannel14.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel14.Location = New System.Drawing.Point(8, 358)
        Me.lbl_DataLoggerChannel14.Name = "lbl_DataLoggerChannel14"
        Me.lbl_DataLoggerChannel14.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel14.TabIndex = 41
        Me.lbl_DataLoggerChannel14.Text = "- - -"
        Me.lbl_DataLoggerChannel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel13
        '
        Me.lbl_DataLoggerChannel13.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel13.Location = New System.Drawing.Point(8, 333)
        Me.lbl_DataLoggerChannel13.Name = "lbl_DataLoggerChannel13"
        Me.lbl_DataLoggerChannel13.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel13.TabIndex = 40
        Me.lbl_DataLoggerChannel13.Text = "- - -"
        Me.lbl_DataLoggerChannel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel12
        '
        Me.lbl_DataLoggerChannel12.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel12.Location = New System.Drawing.Point(8, 308)
        Me.lbl_DataLoggerChannel12.Name = "lbl_DataLoggerChannel12"
        Me.lbl_DataLoggerChannel12.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel12.TabIndex = 39
        Me.lbl_DataLoggerChannel12.Text = "- - -"
        Me.lbl_DataLoggerChannel12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel11
        '
        Me.lbl_DataLoggerChannel11.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel11.Location = New System.Drawing.Point(8, 283)
        Me.lbl_DataLoggerChannel11.Name = "lbl_DataLoggerChannel11"
        Me.lbl_DataLoggerChannel11.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel11.TabIndex = 38
        Me.lbl_DataLoggerChannel11.Text = "- - -"
        Me.lbl_DataLoggerChannel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel10
        '
        Me.lbl_DataLoggerChannel10.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel10.Location = New System.Drawing.Point(8, 258)
        Me.lbl_DataLoggerChannel10.Name = "lbl_DataLoggerChannel10"
        Me.lbl_DataLoggerChannel10.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel10.TabIndex = 37
        Me.lbl_DataLoggerChannel10.Text = "- - -"
        Me.lbl_DataLoggerChannel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel09
        '
        Me.lbl_DataLoggerChannel09.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel09.Location = New System.Drawing.Point(8, 233)
        Me.lbl_DataLoggerChannel09.Name = "lbl_DataLoggerChannel09"
        Me.lbl_DataLoggerChannel09.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel09.TabIndex = 36
        Me.lbl_DataLoggerChannel09.Text = "- - -"
        Me.lbl_DataLoggerChannel09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel20
        '
        Me.lbl_DataLoggerChannel20.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel20.Location = New System.Drawing.Point(8, 508)
        Me.lbl_DataLoggerChannel20.Name = "lbl_DataLoggerChannel20"
        Me.lbl_DataLoggerChannel20.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel20.TabIndex = 47
        Me.lbl_DataLoggerChannel20.Text = "- - -"
        Me.lbl_DataLoggerChannel20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel19
        '
        Me.lbl_DataLoggerChannel19.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel19.Location = New System.Drawing.Point(8, 483)
        Me.lbl_DataLoggerChannel19.Name = "lbl_DataLoggerChannel19"
        Me.lbl_DataLoggerChannel19.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel19.TabIndex = 46
        Me.lbl_DataLoggerChannel19.Text = "- - -"
        Me.lbl_DataLoggerChannel19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel18
        '
        Me.lbl_DataLoggerChannel18.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel18.Location = New System.Drawing.Point(8, 458)
        Me.lbl_DataLoggerChannel18.Name = "lbl_DataLoggerChannel18"
        Me.lbl_DataLoggerChannel18.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel18.TabIndex = 45
        Me.lbl_DataLoggerChannel18.Text = "- - -"
        Me.lbl_DataLoggerChannel18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DataLoggerChannel17
        '
        Me.lbl_DataLoggerChannel17.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerChannel17.Location = New System.Drawing.Point(8, 433)
        Me.lbl_DataLoggerChannel17.Name = "lbl_DataLoggerChannel17"
        Me.lbl_DataLoggerChannel17.Size = New System.Drawing.Size(400, 20)
        Me.lbl_DataLoggerChannel17.TabIndex = 44
        Me.lbl_DataLoggerChannel17.Text = "- - -"
        Me.lbl_DataLoggerChannel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zgc_DataLogger
        '
        Me.zgc_DataLogger.BackColor = System.Drawing.Color.Silver
        Me.zgc_DataLogger.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.zgc_DataLogger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zgc_DataLogger.Location = New System.Drawing.Point(538, 16)
        Me.zgc_DataLogger.Name = "zgc_DataLogger"
        Me.zgc_DataLogger.ScrollGrace = 0R
        Me.zgc_DataLogger.ScrollMaxX = 0R
        Me.zgc_DataLogger.ScrollMaxY = 0R
        Me.zgc_DataLogger.ScrollMaxY2 = 0R
        Me.zgc_DataLogger.ScrollMinX = 0R
        Me.zgc_DataLogger.ScrollMinY = 0R
        Me.zgc_DataLogger.ScrollMinY2 = 0R
        Me.zgc_DataLogger.Size = New System.Drawing.Size(765, 520)
        Me.zgc_DataLogger.TabIndex = 56
        '
        'lbl_DataLoggerChannelDescriptionRect
        '
        Me.lbl_DataLoggerChannelDescriptionRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerChannelDescriptionRect.Location = New System.Drawing.Point(3, 16)
        Me.lbl_DataLoggerChannelDescriptionRect.Name = "lbl_DataLoggerChannelDescriptionRect"
        Me.lbl_DataLoggerChannelDescriptionRect.Size = New System.Drawing.Size(532, 520)
        Me.lbl_DataLoggerChannelDescriptionRect.TabIndex = 57
        '
        'lbl_DataLoggerChannelDescriptionHeadline
        '
        Me.lbl_DataLoggerChannelDescriptionHeadline.AutoSize = True
        Me.lbl_DataLoggerChannelDescriptionHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DataLoggerChannelDescriptionHeadline.Location = New System.Drawing.Point(7, 9)
        Me.lbl_DataLoggerChannelDescriptionHeadline.Name = "lbl_DataLoggerChannelDescriptionHeadline"
        Me.lbl_DataLoggerChannelDescriptionHeadline.Size = New System.Drawing.Size(119, 13)
        Me.lbl_DataLoggerChannelDescriptionHeadline.TabIndex = 58
        Me.lbl_DataLoggerChannelDescriptionHeadline.Text = "Channel description"
        '
        'lbl_TimeSpanBetweenSavedRecordsDescription
        '
        Me.lbl_TimeSpanBetweenSavedRecordsDescription.AutoSize = True
        Me.lbl_TimeSpanBetweenSavedRecordsDescription.Location = New System.Drawing.Point(7, 560)
        Me.lbl_TimeSpanBetweenSavedRecordsDescription.Name = "lbl_TimeSpanBetweenSavedRecordsDescription"
        Me.lbl_TimeSpanBetweenSavedRecordsDescription.Size = New System.Drawing.Size(170, 13)
        Me.lbl_TimeSpanBetweenSavedRecordsDescription.TabIndex = 58
        Me.lbl_TimeSpanBetweenSavedRecordsDescription.Text = "Time span between saved records"
        '
        'lbl_NmbOfRecordsInsideGraphDescription
        '
        Me.lbl_NmbOfRecordsInsideGraphDescription.Location = New System.Drawing.Point(953, 587)
        Me.lbl_NmbOfRecordsInsideGraphDescription.Name = "lbl_NmbOfRecordsInsideGraphDescription"
        Me.lbl_NmbOfRecordsInsideGraphDescription.Size = New System.Drawing.Size(82, 26)
        Me.lbl_NmbOfRecordsInsideGraphDescription.TabIndex = 58
        Me.lbl_NmbOfRecordsInsideGraphDescription.Text = "records inside graph "
        Me.lbl_NmbOfRecordsInsideGraphDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_NmbOfRecordsInsideGraph
        '
        Me.lbl_NmbOfRecordsInsideGraph.BackColor = System.Drawing.Color.White
        Me.lbl_NmbOfRecordsInsideGraph.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_NmbOfRecordsInsideGraph.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_NmbOfRecordsInsideGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NmbOfRecordsInsideGraph.Location = New System.Drawing.Point(1041, 589)
        Me.lbl_NmbOfRecordsInsideGraph.Name = "lbl_NmbOfRecordsInsideGraph"
        Me.lbl_NmbOfRecordsInsideGraph.Size = New System.Drawing.Size(80, 20)
        Me.lbl_NmbOfRecordsInsideGraph.TabIndex = 59
        Me.lbl_NmbOfRecordsInsideGraph.Text = "0"
        Me.lbl_NmbOfRecordsInsideGraph.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_NmbOfRecordsInsideFileDescription
        '
        Me.lbl_NmbOfRecordsInsideFileDescription.AutoSize = True
        Me.lbl_NmbOfRecordsInsideFileDescription.Location = New System.Drawing.Point(88, 631)
        Me.lbl_NmbOfRecordsInsideFileDescription.Name = "lbl_NmbOfRecordsInsideFileDescription"
        Me.lbl_NmbOfRecordsInsideFileDescription.Size = New System.Drawing.Size(88, 13)
        Me.lbl_NmbOfRecordsInsideFileDescription.TabIndex = 58
        Me.lbl_NmbOfRecordsInsideFileDescription.Text = "records inside file"
        '
        'lbl_NmbOfRecordsInsideFile
        '
        Me.lbl_NmbOfRecordsInsideFile.BackColor = System.Drawing.Color.White
        Me.lbl_NmbOfRecordsInsideFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_NmbOfRecordsInsideFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_NmbOfRecordsInsideFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NmbOfRecordsInsideFile.Location = New System.Drawing.Point(11, 626)
        Me.lbl_NmbOfRecordsInsideFile.Name = "lbl_NmbOfRecordsInsideFile"
        Me.lbl_NmbOfRecordsInsideFile.Size = New System.Drawing.Size(70, 20)
        Me.lbl_NmbOfRecordsInsideFile.TabIndex = 59
        Me.lbl_NmbOfRecordsInsideFile.Text = "0"
        Me.lbl_NmbOfRecordsInsideFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bnt_ResetGraph
        '
        Me.bnt_ResetGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bnt_ResetGraph.Location = New System.Drawing.Point(1128, 554)
        Me.bnt_ResetGraph.Name = "bnt_ResetGraph"
        Me.bnt_ResetGraph.Size = New System.Drawing.Size(167, 30)
        Me.bnt_ResetGraph.TabIndex = 23
        Me.bnt_ResetGraph.Text = "Reset graph"
        Me.bnt_ResetGraph.UseVisualStyleBackColor = True
        '
        'lbl_TimeSpanUntilNextRecordIsSaved
        '
        Me.lbl_TimeSpanUntilNextRecordIsSaved.BackColor = System.Drawing.Color.White
        Me.lbl_TimeSpanUntilNextRecordIsSaved.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TimeSpanUntilNextRecordIsSaved.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_TimeSpanUntilNextRecordIsSaved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimeSpanUntilNextRecordIsSaved.Location = New System.Drawing.Point(11, 603)
        Me.lbl_TimeSpanUntilNextRecordIsSaved.Name = "lbl_TimeSpanUntilNextRecordIsSaved"
        Me.lbl_TimeSpanUntilNextRecordIsSaved.Size = New System.Drawing.Size(70, 20)
        Me.lbl_TimeSpanUntilNextRecordIsSaved.TabIndex = 59
        Me.lbl_TimeSpanUntilNextRecordIsSaved.Text = "1"
        Me.lbl_TimeSpanUntilNextRecordIsSaved.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_TimeSpanUntilNextRecordIsSavedDescription
        '
        Me.lbl_TimeSpanUntilNextRecordIsSavedDescription.AutoSize = True
        Me.lbl_TimeSpanUntilNextRecordIsSavedDescription.Location = New System.Drawing.Point(87, 608)
        Me.lbl_TimeSpanUntilNextRecordIsSavedDescription.Name = "lbl_TimeSpanUntilNextRecordIsSavedDescription"
        Me.lbl_TimeSpanUntilNextRecordIsSavedDescription.Size = New System.Drawing.Size(145, 13)
        Me.lbl_TimeSpanUntilNextRecordIsSavedDescription.TabIndex = 58
        Me.lbl_TimeSpanUntilNextRecordIsSavedDescription.Text = "sec. unti next record is saved"
        '
        'lbl_DataLoggerLogFileSettingsRect
        '
        Me.lbl_DataLoggerLogFileSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerLogFileSettingsRect.Location = New System.Drawing.Point(3, 544)
        Me.lbl_DataLoggerLogFileSettingsRect.Name = "lbl_DataLoggerLogFileSettingsRect"
        Me.lbl_DataLoggerLogFileSettingsRect.Size = New System.Drawing.Size(288, 140)
        Me.lbl_DataLoggerLogFileSettingsRect.TabIndex = 57
        '
        'chk_DataLoggerChannelSelectCH01
        '
        Me.chk_DataLoggerChannelSelectCH01.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH01.Location = New System.Drawing.Point(505, 37)
        Me.chk_DataLoggerChannelSelectCH01.Name = "chk_DataLoggerChannelSelectCH01"
        Me.chk_DataLoggerChannelSelectCH01.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH01.TabIndex = 60
        Me.chk_DataLoggerChannelSelectCH01.UseVisualStyleBackColor = True
        '
        'lbl_DataLoggerCurrentValueCH01
        '
        Me.lbl_DataLoggerCurrentValueCH01.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH01.Location = New System.Drawing.Point(412, 33)
        Me.lbl_DataLoggerCurrentValueCH01.Name = "lbl_DataLoggerCurrentValueCH01"
        Me.lbl_DataLoggerCurrentValueCH01.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH01.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH02
        '
        Me.lbl_DataLoggerCurrentValueCH02.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH02.Location = New System.Drawing.Point(412, 58)
        Me.lbl_DataLoggerCurrentValueCH02.Name = "lbl_DataLoggerCurrentValueCH02"
        Me.lbl_DataLoggerCurrentValueCH02.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH02.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH03
        '
        Me.lbl_DataLoggerCurrentValueCH03.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH03.Location = New System.Drawing.Point(412, 83)
        Me.lbl_DataLoggerCurrentValueCH03.Name = "lbl_DataLoggerCurrentValueCH03"
        Me.lbl_DataLoggerCurrentValueCH03.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH03.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH04
        '
        Me.lbl_DataLoggerCurrentValueCH04.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH04.Location = New System.Drawing.Point(412, 108)
        Me.lbl_DataLoggerCurrentValueCH04.Name = "lbl_DataLoggerCurrentValueCH04"
        Me.lbl_DataLoggerCurrentValueCH04.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH04.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH05
        '
        Me.lbl_DataLoggerCurrentValueCH05.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH05.Location = New System.Drawing.Point(412, 133)
        Me.lbl_DataLoggerCurrentValueCH05.Name = "lbl_DataLoggerCurrentValueCH05"
        Me.lbl_DataLoggerCurrentValueCH05.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH05.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH06
        '
        Me.lbl_DataLoggerCurrentValueCH06.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH06.Location = New System.Drawing.Point(412, 158)
        Me.lbl_DataLoggerCurrentValueCH06.Name = "lbl_DataLoggerCurrentValueCH06"
        Me.lbl_DataLoggerCurrentValueCH06.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH06.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH07
        '
        Me.lbl_DataLoggerCurrentValueCH07.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH07.Location = New System.Drawing.Point(412, 183)
        Me.lbl_DataLoggerCurrentValueCH07.Name = "lbl_DataLoggerCurrentValueCH07"
        Me.lbl_DataLoggerCurrentValueCH07.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH07.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH08
        '
        Me.lbl_DataLoggerCurrentValueCH08.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH08.Location = New System.Drawing.Point(412, 208)
        Me.lbl_DataLoggerCurrentValueCH08.Name = "lbl_DataLoggerCurrentValueCH08"
        Me.lbl_DataLoggerCurrentValueCH08.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH08.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH09
        '
        Me.lbl_DataLoggerCurrentValueCH09.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH09.Location = New System.Drawing.Point(412, 233)
        Me.lbl_DataLoggerCurrentValueCH09.Name = "lbl_DataLoggerCurrentValueCH09"
        Me.lbl_DataLoggerCurrentValueCH09.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH09.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH10
        '
        Me.lbl_DataLoggerCurrentValueCH10.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH10.Location = New System.Drawing.Point(412, 258)
        Me.lbl_DataLoggerCurrentValueCH10.Name = "lbl_DataLoggerCurrentValueCH10"
        Me.lbl_DataLoggerCurrentValueCH10.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH10.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH11
        '
        Me.lbl_DataLoggerCurrentValueCH11.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH11.Location = New System.Drawing.Point(412, 283)
        Me.lbl_DataLoggerCurrentValueCH11.Name = "lbl_DataLoggerCurrentValueCH11"
        Me.lbl_DataLoggerCurrentValueCH11.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH11.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH12
        '
        Me.lbl_DataLoggerCurrentValueCH12.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH12.Location = New System.Drawing.Point(412, 308)
        Me.lbl_DataLoggerCurrentValueCH12.Name = "lbl_DataLoggerCurrentValueCH12"
        Me.lbl_DataLoggerCurrentValueCH12.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH12.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH13
        '
        Me.lbl_DataLoggerCurrentValueCH13.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH13.Location = New System.Drawing.Point(412, 333)
        Me.lbl_DataLoggerCurrentValueCH13.Name = "lbl_DataLoggerCurrentValueCH13"
        Me.lbl_DataLoggerCurrentValueCH13.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH13.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH14
        '
        Me.lbl_DataLoggerCurrentValueCH14.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH14.Location = New System.Drawing.Point(412, 358)
        Me.lbl_DataLoggerCurrentValueCH14.Name = "lbl_DataLoggerCurrentValueCH14"
        Me.lbl_DataLoggerCurrentValueCH14.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH14.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH15
        '
        Me.lbl_DataLoggerCurrentValueCH15.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH15.Location = New System.Drawing.Point(412, 383)
        Me.lbl_DataLoggerCurrentValueCH15.Name = "lbl_DataLoggerCurrentValueCH15"
        Me.lbl_DataLoggerCurrentValueCH15.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH15.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH16
        '
        Me.lbl_DataLoggerCurrentValueCH16.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH16.Location = New System.Drawing.Point(412, 408)
        Me.lbl_DataLoggerCurrentValueCH16.Name = "lbl_DataLoggerCurrentValueCH16"
        Me.lbl_DataLoggerCurrentValueCH16.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH16.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH17
        '
        Me.lbl_DataLoggerCurrentValueCH17.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH17.Location = New System.Drawing.Point(412, 433)
        Me.lbl_DataLoggerCurrentValueCH17.Name = "lbl_DataLoggerCurrentValueCH17"
        Me.lbl_DataLoggerCurrentValueCH17.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH17.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH18
        '
        Me.lbl_DataLoggerCurrentValueCH18.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH18.Location = New System.Drawing.Point(412, 458)
        Me.lbl_DataLoggerCurrentValueCH18.Name = "lbl_DataLoggerCurrentValueCH18"
        Me.lbl_DataLoggerCurrentValueCH18.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH18.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH19
        '
        Me.lbl_DataLoggerCurrentValueCH19.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH19.Location = New System.Drawing.Point(412, 483)
        Me.lbl_DataLoggerCurrentValueCH19.Name = "lbl_DataLoggerCurrentValueCH19"
        Me.lbl_DataLoggerCurrentValueCH19.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH19.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DataLoggerCurrentValueCH20
        '
        Me.lbl_DataLoggerCurrentValueCH20.BackColor = System.Drawing.Color.White
        Me.lbl_DataLoggerCurrentValueCH20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DataLoggerCurrentValueCH20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_DataLoggerCurrentValueCH20.Location = New System.Drawing.Point(412, 508)
        Me.lbl_DataLoggerCurrentValueCH20.Name = "lbl_DataLoggerCurrentValueCH20"
        Me.lbl_DataLoggerCurrentValueCH20.Size = New System.Drawing.Size(90, 20)
        Me.lbl_DataLoggerCurrentValueCH20.TabIndex = 59
        Me.lbl_DataLoggerCurrentValueCH20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FileSettingsStatusHeadline
        '
        Me.lbl_FileSettingsStatusHeadline.AutoSize = True
        Me.lbl_FileSettingsStatusHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FileSettingsStatusHeadline.Location = New System.Drawing.Point(6, 537)
        Me.lbl_FileSettingsStatusHeadline.Name = "lbl_FileSettingsStatusHeadline"
        Me.lbl_FileSettingsStatusHeadline.Size = New System.Drawing.Size(115, 13)
        Me.lbl_FileSettingsStatusHeadline.TabIndex = 58
        Me.lbl_FileSettingsStatusHeadline.Text = "File settings/status"
        '
        'lbl_HandlingHeadline
        '
        Me.lbl_HandlingHeadline.AutoSize = True
        Me.lbl_HandlingHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HandlingHeadline.Location = New System.Drawing.Point(953, 537)
        Me.lbl_HandlingHeadline.Name = "lbl_HandlingHeadline"
        Me.lbl_HandlingHeadline.Size = New System.Drawing.Size(57, 13)
        Me.lbl_HandlingHeadline.TabIndex = 58
        Me.lbl_HandlingHeadline.Text = "Handling"
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 10000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        '
        'lbl_HandlingRect
        '
        Me.lbl_HandlingRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_HandlingRect.Location = New System.Drawing.Point(950, 544)
        Me.lbl_HandlingRect.Name = "lbl_HandlingRect"
        Me.lbl_HandlingRect.Size = New System.Drawing.Size(352, 74)
        Me.lbl_HandlingRect.TabIndex = 57
        '
        'chk_LiveView
        '
        Me.chk_LiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_LiveView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chk_LiveView.Location = New System.Drawing.Point(956, 554)
        Me.chk_LiveView.Name = "chk_LiveView"
        Me.chk_LiveView.Size = New System.Drawing.Size(165, 30)
        Me.chk_LiveView.TabIndex = 61
        Me.chk_LiveView.Text = "Live view disabled"
        Me.chk_LiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_LiveView.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH02
        '
        Me.chk_DataLoggerChannelSelectCH02.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH02.Location = New System.Drawing.Point(505, 62)
        Me.chk_DataLoggerChannelSelectCH02.Name = "chk_DataLoggerChannelSelectCH02"
        Me.chk_DataLoggerChannelSelectCH02.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH02.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH02.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH03
        '
        Me.chk_DataLoggerChannelSelectCH03.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH03.Location = New System.Drawing.Point(505, 87)
        Me.chk_DataLoggerChannelSelectCH03.Name = "chk_DataLoggerChannelSelectCH03"
        Me.chk_DataLoggerChannelSelectCH03.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH03.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH03.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH04
        '
        Me.chk_DataLoggerChannelSelectCH04.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH04.Location = New System.Drawing.Point(505, 112)
        Me.chk_DataLoggerChannelSelectCH04.Name = "chk_DataLoggerChannelSelectCH04"
        Me.chk_DataLoggerChannelSelectCH04.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH04.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH04.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH05
        '
        Me.chk_DataLoggerChannelSelectCH05.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH05.Location = New System.Drawing.Point(505, 137)
        Me.chk_DataLoggerChannelSelectCH05.Name = "chk_DataLoggerChannelSelectCH05"
        Me.chk_DataLoggerChannelSelectCH05.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH05.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH05.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH06
        '
        Me.chk_DataLoggerChannelSelectCH06.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH06.Location = New System.Drawing.Point(505, 162)
        Me.chk_DataLoggerChannelSelectCH06.Name = "chk_DataLoggerChannelSelectCH06"
        Me.chk_DataLoggerChannelSelectCH06.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH06.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH06.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH07
        '
        Me.chk_DataLoggerChannelSelectCH07.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH07.Location = New System.Drawing.Point(505, 187)
        Me.chk_DataLoggerChannelSelectCH07.Name = "chk_DataLoggerChannelSelectCH07"
        Me.chk_DataLoggerChannelSelectCH07.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH07.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH07.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH08
        '
        Me.chk_DataLoggerChannelSelectCH08.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH08.Location = New System.Drawing.Point(505, 212)
        Me.chk_DataLoggerChannelSelectCH08.Name = "chk_DataLoggerChannelSelectCH08"
        Me.chk_DataLoggerChannelSelectCH08.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH08.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH08.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH09
        '
        Me.chk_DataLoggerChannelSelectCH09.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH09.Location = New System.Drawing.Point(505, 237)
        Me.chk_DataLoggerChannelSelectCH09.Name = "chk_DataLoggerChannelSelectCH09"
        Me.chk_DataLoggerChannelSelectCH09.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH09.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH09.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH10
        '
        Me.chk_DataLoggerChannelSelectCH10.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH10.Location = New System.Drawing.Point(505, 262)
        Me.chk_DataLoggerChannelSelectCH10.Name = "chk_DataLoggerChannelSelectCH10"
        Me.chk_DataLoggerChannelSelectCH10.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH10.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH10.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH11
        '
        Me.chk_DataLoggerChannelSelectCH11.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH11.Location = New System.Drawing.Point(505, 287)
        Me.chk_DataLoggerChannelSelectCH11.Name = "chk_DataLoggerChannelSelectCH11"
        Me.chk_DataLoggerChannelSelectCH11.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH11.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH11.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH12
        '
        Me.chk_DataLoggerChannelSelectCH12.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH12.Location = New System.Drawing.Point(505, 312)
        Me.chk_DataLoggerChannelSelectCH12.Name = "chk_DataLoggerChannelSelectCH12"
        Me.chk_DataLoggerChannelSelectCH12.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH12.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH12.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH13
        '
        Me.chk_DataLoggerChannelSelectCH13.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH13.Location = New System.Drawing.Point(505, 337)
        Me.chk_DataLoggerChannelSelectCH13.Name = "chk_DataLoggerChannelSelectCH13"
        Me.chk_DataLoggerChannelSelectCH13.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH13.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH13.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH14
        '
        Me.chk_DataLoggerChannelSelectCH14.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH14.Location = New System.Drawing.Point(505, 362)
        Me.chk_DataLoggerChannelSelectCH14.Name = "chk_DataLoggerChannelSelectCH14"
        Me.chk_DataLoggerChannelSelectCH14.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH14.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH14.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH15
        '
        Me.chk_DataLoggerChannelSelectCH15.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH15.Location = New System.Drawing.Point(505, 387)
        Me.chk_DataLoggerChannelSelectCH15.Name = "chk_DataLoggerChannelSelectCH15"
        Me.chk_DataLoggerChannelSelectCH15.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH15.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH15.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH16
        '
        Me.chk_DataLoggerChannelSelectCH16.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH16.Location = New System.Drawing.Point(505, 412)
        Me.chk_DataLoggerChannelSelectCH16.Name = "chk_DataLoggerChannelSelectCH16"
        Me.chk_DataLoggerChannelSelectCH16.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH16.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH16.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH17
        '
        Me.chk_DataLoggerChannelSelectCH17.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH17.Location = New System.Drawing.Point(505, 437)
        Me.chk_DataLoggerChannelSelectCH17.Name = "chk_DataLoggerChannelSelectCH17"
        Me.chk_DataLoggerChannelSelectCH17.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH17.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH17.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH18
        '
        Me.chk_DataLoggerChannelSelectCH18.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH18.Location = New System.Drawing.Point(505, 462)
        Me.chk_DataLoggerChannelSelectCH18.Name = "chk_DataLoggerChannelSelectCH18"
        Me.chk_DataLoggerChannelSelectCH18.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH18.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH18.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH19
        '
        Me.chk_DataLoggerChannelSelectCH19.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH19.Location = New System.Drawing.Point(505, 487)
        Me.chk_DataLoggerChannelSelectCH19.Name = "chk_DataLoggerChannelSelectCH19"
        Me.chk_DataLoggerChannelSelectCH19.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH19.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH19.UseVisualStyleBackColor = True
        '
        'chk_DataLoggerChannelSelectCH20
        '
        Me.chk_DataLoggerChannelSelectCH20.AutoSize = True
        Me.chk_DataLoggerChannelSelectCH20.Location = New System.Drawing.Point(505, 512)
        Me.chk_DataLoggerChannelSelectCH20.Name = "chk_DataLoggerChannelSelectCH20"
        Me.chk_DataLoggerChannelSelectCH20.Size = New System.Drawing.Size(15, 14)
        Me.chk_DataLoggerChannelSelectCH20.TabIndex = 62
        Me.chk_DataLoggerChannelSelectCH20.UseVisualStyleBackColor = True
        '
        'lbl_NmbOfRecordsLeft
        '
        Me.lbl_NmbOfRecordsLeft.BackColor = System.Drawing.Color.White
        Me.lbl_NmbOfRecordsLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_NmbOfRecordsLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_NmbOfRecordsLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NmbOfRecordsLeft.Location = New System.Drawing.Point(1215, 589)
        Me.lbl_NmbOfRecordsLeft.Name = "lbl_NmbOfRecordsLeft"
        Me.lbl_NmbOfRecordsLeft.Size = New System.Drawing.Size(80, 20)
        Me.lbl_NmbOfRecordsLeft.TabIndex = 59
        Me.lbl_NmbOfRecordsLeft.Text = "0"
        Me.lbl_NmbOfRecordsLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_NmbOfRecordsLeftDescription
        '
        Me.lbl_NmbOfRecordsLeftDescription.Location = New System.Drawing.Point(1125, 587)
        Me.lbl_NmbOfRecordsLeftDescription.Name = "lbl_NmbOfRecordsLeftDescription"
        Me.lbl_NmbOfRecordsLeftDescription.Size = New System.Drawing.Size(84, 26)
        Me.lbl_NmbOfRecordsLeftDescription.TabIndex = 58
        Me.lbl_NmbOfRecordsLeftDescription.Text = "records left"
        Me.lbl_NmbOfRecordsLeftDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ss_StatusStrip
        '
        Me.ss_StatusStrip.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ss_StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssl})
        Me.ss_StatusStrip.Location = New System.Drawing.Point(0, 689)
        Me.ss_StatusStrip.Name = "ss_StatusStrip"
        Me.ss_StatusStrip.Size = New System.Drawing.Size(1306, 22)
        Me.ss_StatusStrip.SizingGrip = False
        Me.ss_StatusStrip.Stretch = False
        Me.ss_StatusStrip.TabIndex = 680
        '
        'tssl
        '
        Me.tssl.Name = "tssl"
        Me.tssl.Size = New System.Drawing.Size(113, 17)
        Me.tssl.Text = "ToolStripStatusLabel"
        '
        'chk_RecordDataIntoFile
        '
        Me.chk_RecordDataIntoFile.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_RecordDataIntoFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chk_RecordDataIntoFile.Location = New System.Drawing.Point(11, 651)
        Me.chk_RecordDataIntoFile.Name = "chk_RecordDataIntoFile"
        Me.chk_RecordDataIntoFile.Size = New System.Drawing.Size(270, 28)
        Me.chk_RecordDataIntoFile.TabIndex = 61
        Me.chk_RecordDataIntoFile.Text = "Recording data into file is disabled"
        Me.chk_RecordDataIntoFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_RecordDataIntoFile.UseVisualStyleBackColor = True
        '
        'lbl_MaxNumberOfDataPointInsideGraphHasBeenReached
        '
        Me.lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.BackColor = System.Drawing.Color.LightCoral
        Me.lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.Location = New System.Drawing.Point(297, 564)
        Me.lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.Name = "lbl_MaxNumberOfDataPointInsideGraphHasBeenReached"
        Me.lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.Size = New System.Drawing.Size(238, 120)
        Me.lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.TabIndex = 681
        Me.lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.Text = resources.GetString("lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.Text")
        '
        'tbo_TimeSpanBetweenSavedRecordsInSeconds
        '
        Me.tbo_TimeSpanBetweenSavedRecordsInSeconds.Location = New System.Drawing.Point(189, 557)
        Me.tbo_TimeSpanBetweenSavedRecordsInSeconds.Name = "tbo_TimeSpanBetweenSavedRecordsInSeconds"
        Me.tbo_TimeSpanBetweenSavedRecordsInSeconds.Size = New System.Drawing.Size(70, 20)
        Me.tbo_TimeSpanBetweenSavedRecordsInSeconds.TabIndex = 682
        Me.tbo_TimeSpanBetweenSavedRecordsInSeconds.Text = "1"
        Me.tbo_TimeSpanBetweenSavedRecordsInSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_TimeSpanBetweenSavedRecordsDescriptionSec
        '
        Me.lbl_TimeSpanBetweenSavedRecordsDescriptionSec.AutoSize = True
        Me.lbl_TimeSpanBetweenSavedRecordsDescriptionSec.Location = New System.Drawing.Point(263, 560)
        Me.lbl_TimeSpanBetweenSavedRecordsDescriptionSec.Name = "lbl_TimeSpanBetweenSavedRecordsDescriptionSec"
        Me.lbl_TimeSpanBetweenSavedRecordsDescriptionSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_TimeSpanBetweenSavedRecordsDescriptionSec.TabIndex = 683
        Me.lbl_TimeSpanBetweenSavedRecordsDescriptionSec.Text = "sec."
        '
        'tbo_Yaxis2Formatting
        '
        Me.tbo_Yaxis2Formatting.Location = New System.Drawing.Point(1052, 661)
        Me.tbo_Yaxis2Formatting.Name = "tbo_Yaxis2Formatting"
        Me.tbo_Yaxis2Formatting.Size = New System.Drawing.Size(243, 20)
        Me.tbo_Yaxis2Formatting.TabIndex = 684
        Me.tbo_Yaxis2Formatting.Text = "#0.000;-#0.000"
        Me.tbo_Yaxis2Formatting.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Yaxis2Formatting
        '
        Me.lbl_Yaxis2Formatting.AutoSize = True
        Me.lbl_Yaxis2Formatting.Location = New System.Drawing.Point(953, 664)
        Me.lbl_Yaxis2Formatting.Name = "lbl_Yaxis2Formatting"
        Me.lbl_Yaxis2Formatting.Size = New System.Drawing.Size(93, 13)
        Me.lbl_Yaxis2Formatting.TabIndex = 685
        Me.lbl_Yaxis2Formatting.Text = "Y-axis 2 formatting"
        '
        'lbl_SettingsRect
        '
        Me.lbl_SettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SettingsRect.Location = New System.Drawing.Point(950, 628)
        Me.lbl_SettingsRect.Name = "lbl_SettingsRect"
        Me.lbl_SettingsRect.Size = New System.Drawing.Size(352, 56)
        Me.lbl_SettingsRect.TabIndex = 57
        '
        'lbl_SettingsHeadline
        '
        Me.lbl_SettingsHeadline.AutoSize = True
        Me.lbl_SettingsHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SettingsHeadline.Location = New System.Drawing.Point(953, 621)
        Me.lbl_SettingsHeadline.Name = "lbl_SettingsHeadline"
        Me.lbl_SettingsHeadline.Size = New System.Drawing.Size(53, 13)
        Me.lbl_SettingsHeadline.TabIndex = 58
        Me.lbl_SettingsHeadline.Text = "Settings"
        '
        'tbo_Yaxis1Formatting
        '
        Me.tbo_Yaxis1Formatting.Location = New System.Drawing.Point(1052, 638)
        Me.tbo_Yaxis1Formatting.Name = "tbo_Yaxis1Formatting"
        Me.tbo_Yaxis1Formatting.Size = New System.Drawing.Size(243, 20)
        Me.tbo_Yaxis1Formatting.TabIndex = 684
        Me.tbo_Yaxis1Formatting.Text = "#0.000 000 000;-#0.000 000 000"
        Me.tbo_Yaxis1Formatting.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Yaxis1Formatting
        '
        Me.lbl_Yaxis1Formatting.AutoSize = True
        Me.lbl_Yaxis1Formatting.Location = New System.Drawing.Point(953, 641)
        Me.lbl_Yaxis1Formatting.Name = "lbl_Yaxis1Formatting"
        Me.lbl_Yaxis1Formatting.Size = New System.Drawing.Size(93, 13)
        Me.lbl_Yaxis1Formatting.TabIndex = 685
        Me.lbl_Yaxis1Formatting.Text = "Y-axis 1 formatting"
        '
        'lbl_ViewInGraphic
        '
        Me.lbl_ViewInGraphic.AutoSize = True
        Me.lbl_ViewInGraphic.Location = New System.Drawing.Point(430, 18)
        Me.lbl_ViewInGraphic.Name = "lbl_ViewInGraphic"
        Me.lbl_ViewInGraphic.Size = New System.Drawing.Size(88, 13)
        Me.lbl_ViewInGraphic.TabIndex = 58
        Me.lbl_ViewInGraphic.Text = "View in graphic ↓"
        '
        'btn_ShowDataOfCurrentGraphNormalized
        '
        Me.btn_ShowDataOfCurrentGraphNormalized.Location = New System.Drawing.Point(538, 648)
        Me.btn_ShowDataOfCurrentGraphNormalized.Name = "btn_ShowDataOfCurrentGraphNormalized"
        Me.btn_ShowDataOfCurrentGraphNormalized.Size = New System.Drawing.Size(394, 36)
        Me.btn_ShowDataOfCurrentGraphNormalized.TabIndex = 686
        Me.btn_ShowDataOfCurrentGraphNormalized.Text = "Show data of the current graph normalized"
        Me.btn_ShowDataOfCurrentGraphNormalized.UseVisualStyleBackColor = True
        '
        'lbl_ChannelBelongsToWhichYAxisCH01
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH01.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH01.Location = New System.Drawing.Point(520, 37)
        Me.lbl_ChannelBelongsToWhichYAxisCH01.Name = "lbl_ChannelBelongsToWhichYAxisCH01"
        Me.lbl_ChannelBelongsToWhichYAxisCH01.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH01.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH01.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH02
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH02.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH02.Location = New System.Drawing.Point(520, 62)
        Me.lbl_ChannelBelongsToWhichYAxisCH02.Name = "lbl_ChannelBelongsToWhichYAxisCH02"
        Me.lbl_ChannelBelongsToWhichYAxisCH02.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH02.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH02.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH03
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH03.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH03.Location = New System.Drawing.Point(520, 87)
        Me.lbl_ChannelBelongsToWhichYAxisCH03.Name = "lbl_ChannelBelongsToWhichYAxisCH03"
        Me.lbl_ChannelBelongsToWhichYAxisCH03.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH03.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH03.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH04
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH04.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH04.Location = New System.Drawing.Point(520, 112)
        Me.lbl_ChannelBelongsToWhichYAxisCH04.Name = "lbl_ChannelBelongsToWhichYAxisCH04"
        Me.lbl_ChannelBelongsToWhichYAxisCH04.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH04.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH04.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH05
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH05.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH05.Location = New System.Drawing.Point(520, 137)
        Me.lbl_ChannelBelongsToWhichYAxisCH05.Name = "lbl_ChannelBelongsToWhichYAxisCH05"
        Me.lbl_ChannelBelongsToWhichYAxisCH05.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH05.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH05.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH06
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH06.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH06.Location = New System.Drawing.Point(520, 162)
        Me.lbl_ChannelBelongsToWhichYAxisCH06.Name = "lbl_ChannelBelongsToWhichYAxisCH06"
        Me.lbl_ChannelBelongsToWhichYAxisCH06.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH06.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH06.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH07
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH07.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH07.Location = New System.Drawing.Point(520, 187)
        Me.lbl_ChannelBelongsToWhichYAxisCH07.Name = "lbl_ChannelBelongsToWhichYAxisCH07"
        Me.lbl_ChannelBelongsToWhichYAxisCH07.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH07.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH07.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH08
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH08.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH08.Location = New System.Drawing.Point(520, 212)
        Me.lbl_ChannelBelongsToWhichYAxisCH08.Name = "lbl_ChannelBelongsToWhichYAxisCH08"
        Me.lbl_ChannelBelongsToWhichYAxisCH08.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH08.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH08.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH09
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH09.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH09.Location = New System.Drawing.Point(520, 237)
        Me.lbl_ChannelBelongsToWhichYAxisCH09.Name = "lbl_ChannelBelongsToWhichYAxisCH09"
        Me.lbl_ChannelBelongsToWhichYAxisCH09.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH09.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH09.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH10
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH10.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH10.Location = New System.Drawing.Point(520, 262)
        Me.lbl_ChannelBelongsToWhichYAxisCH10.Name = "lbl_ChannelBelongsToWhichYAxisCH10"
        Me.lbl_ChannelBelongsToWhichYAxisCH10.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH10.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH10.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH11
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH11.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH11.Location = New System.Drawing.Point(520, 287)
        Me.lbl_ChannelBelongsToWhichYAxisCH11.Name = "lbl_ChannelBelongsToWhichYAxisCH11"
        Me.lbl_ChannelBelongsToWhichYAxisCH11.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH11.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH11.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH12
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH12.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH12.Location = New System.Drawing.Point(520, 312)
        Me.lbl_ChannelBelongsToWhichYAxisCH12.Name = "lbl_ChannelBelongsToWhichYAxisCH12"
        Me.lbl_ChannelBelongsToWhichYAxisCH12.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH12.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH12.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH13
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH13.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH13.Location = New System.Drawing.Point(520, 337)
        Me.lbl_ChannelBelongsToWhichYAxisCH13.Name = "lbl_ChannelBelongsToWhichYAxisCH13"
        Me.lbl_ChannelBelongsToWhichYAxisCH13.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH13.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH13.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH14
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH14.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH14.Location = New System.Drawing.Point(520, 362)
        Me.lbl_ChannelBelongsToWhichYAxisCH14.Name = "lbl_ChannelBelongsToWhichYAxisCH14"
        Me.lbl_ChannelBelongsToWhichYAxisCH14.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH14.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH14.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH15
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH15.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH15.Location = New System.Drawing.Point(520, 387)
        Me.lbl_ChannelBelongsToWhichYAxisCH15.Name = "lbl_ChannelBelongsToWhichYAxisCH15"
        Me.lbl_ChannelBelongsToWhichYAxisCH15.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH15.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH15.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH16
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH16.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH16.Location = New System.Drawing.Point(520, 412)
        Me.lbl_ChannelBelongsToWhichYAxisCH16.Name = "lbl_ChannelBelongsToWhichYAxisCH16"
        Me.lbl_ChannelBelongsToWhichYAxisCH16.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH16.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH16.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH17
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH17.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH17.Location = New System.Drawing.Point(520, 437)
        Me.lbl_ChannelBelongsToWhichYAxisCH17.Name = "lbl_ChannelBelongsToWhichYAxisCH17"
        Me.lbl_ChannelBelongsToWhichYAxisCH17.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH17.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH17.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH18
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH18.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH18.Location = New System.Drawing.Point(520, 462)
        Me.lbl_ChannelBelongsToWhichYAxisCH18.Name = "lbl_ChannelBelongsToWhichYAxisCH18"
        Me.lbl_ChannelBelongsToWhichYAxisCH18.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH18.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH18.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH19
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH19.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH19.Location = New System.Drawing.Point(520, 487)
        Me.lbl_ChannelBelongsToWhichYAxisCH19.Name = "lbl_ChannelBelongsToWhichYAxisCH19"
        Me.lbl_ChannelBelongsToWhichYAxisCH19.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH19.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH19.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ChannelBelongsToWhichYAxisCH20
        '
        Me.lbl_ChannelBelongsToWhichYAxisCH20.AutoSize = True
        Me.lbl_ChannelBelongsToWhichYAxisCH20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ChannelBelongsToWhichYAxisCH20.Location = New System.Drawing.Point(520, 512)
        Me.lbl_ChannelBelongsToWhichYAxisCH20.Name = "lbl_ChannelBelongsToWhichYAxisCH20"
        Me.lbl_ChannelBelongsToWhichYAxisCH20.Size = New System.Drawing.Size(12, 15)
        Me.lbl_ChannelBelongsToWhichYAxisCH20.TabIndex = 687
        Me.lbl_ChannelBelongsToWhichYAxisCH20.Text = "-"
        Me.lbl_ChannelBelongsToWhichYAxisCH20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_IsEnableHZoom
        '
        Me.chk_IsEnableHZoom.AutoSize = True
        Me.chk_IsEnableHZoom.Location = New System.Drawing.Point(544, 553)
        Me.chk_IsEnableHZoom.Name = "chk_IsEnableHZoom"
        Me.chk_IsEnableHZoom.Size = New System.Drawing.Size(102, 17)
        Me.chk_IsEnableHZoom.TabIndex = 688
        Me.chk_IsEnableHZoom.Text = "IsEnableHZoom"
        Me.chk_IsEnableHZoom.UseVisualStyleBackColor = True
        '
        'chk_IsScrollY2
        '
        Me.chk_IsScrollY2.AutoSize = True
        Me.chk_IsScrollY2.Location = New System.Drawing.Point(806, 599)
        Me.chk_IsScrollY2.Name = "chk_IsScrollY2"
        Me.chk_IsScrollY2.Size = New System.Drawing.Size(73, 17)
        Me.chk_IsScrollY2.TabIndex = 688
        Me.chk_IsScrollY2.Text = "IsScrollY2"
        Me.chk_IsScrollY2.UseVisualStyleBackColor = True
        '
        'chk_IsShowHScrollBar
        '
        Me.chk_IsShowHScrollBar.AutoSize = True
        Me.chk_IsShowHScrollBar.Location = New System.Drawing.Point(675, 553)
        Me.chk_IsShowHScrollBar.Name = "chk_IsShowHScrollBar"
        Me.chk_IsShowHScrollBar.Size = New System.Drawing.Size(111, 17)
        Me.chk_IsShowHScrollBar.TabIndex = 688
        Me.chk_IsShowHScrollBar.Text = "IsShowHScrollBar"
        Me.chk_IsShowHScrollBar.UseVisualStyleBackColor = True
        '
        'chk_IsShowVScrollBar
        '
        Me.chk_IsShowVScrollBar.AutoSize = True
        Me.chk_IsShowVScrollBar.Location = New System.Drawing.Point(675, 576)
        Me.chk_IsShowVScrollBar.Name = "chk_IsShowVScrollBar"
        Me.chk_IsShowVScrollBar.Size = New System.Drawing.Size(110, 17)
        Me.chk_IsShowVScrollBar.TabIndex = 688
        Me.chk_IsShowVScrollBar.Text = "IsShowVScrollBar"
        Me.chk_IsShowVScrollBar.UseVisualStyleBackColor = True
        '
        'chk_IsZoomOnMouseCenter
        '
        Me.chk_IsZoomOnMouseCenter.AutoSize = True
        Me.chk_IsZoomOnMouseCenter.Location = New System.Drawing.Point(544, 599)
        Me.chk_IsZoomOnMouseCenter.Name = "chk_IsZoomOnMouseCenter"
        Me.chk_IsZoomOnMouseCenter.Size = New System.Drawing.Size(138, 17)
        Me.chk_IsZoomOnMouseCenter.TabIndex = 688
        Me.chk_IsZoomOnMouseCenter.Text = "IsZoomOnMouseCenter"
        Me.chk_IsZoomOnMouseCenter.UseVisualStyleBackColor = True
        '
        'lbl_PropertiesRect
        '
        Me.lbl_PropertiesRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_PropertiesRect.Location = New System.Drawing.Point(538, 544)
        Me.lbl_PropertiesRect.Name = "lbl_PropertiesRect"
        Me.lbl_PropertiesRect.Size = New System.Drawing.Size(394, 78)
        Me.lbl_PropertiesRect.TabIndex = 57
        '
        'lbl_PropertiesHeadline
        '
        Me.lbl_PropertiesHeadline.AutoSize = True
        Me.lbl_PropertiesHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PropertiesHeadline.Location = New System.Drawing.Point(541, 537)
        Me.lbl_PropertiesHeadline.Name = "lbl_PropertiesHeadline"
        Me.lbl_PropertiesHeadline.Size = New System.Drawing.Size(64, 13)
        Me.lbl_PropertiesHeadline.TabIndex = 58
        Me.lbl_PropertiesHeadline.Text = "Properties"
        '
        'chk_IsEnableHPan
        '
        Me.chk_IsEnableHPan.AutoSize = True
        Me.chk_IsEnableHPan.Location = New System.Drawing.Point(806, 553)
        Me.chk_IsEnableHPan.Name = "chk_IsEnableHPan"
        Me.chk_IsEnableHPan.Size = New System.Drawing.Size(94, 17)
        Me.chk_IsEnableHPan.TabIndex = 688
        Me.chk_IsEnableHPan.Text = "IsEnableHPan"
        Me.chk_IsEnableHPan.UseVisualStyleBackColor = True
        '
        'chk_IsEnableVPan
        '
        Me.chk_IsEnableVPan.AutoSize = True
        Me.chk_IsEnableVPan.Location = New System.Drawing.Point(806, 576)
        Me.chk_IsEnableVPan.Name = "chk_IsEnableVPan"
        Me.chk_IsEnableVPan.Size = New System.Drawing.Size(93, 17)
        Me.chk_IsEnableVPan.TabIndex = 688
        Me.chk_IsEnableVPan.Text = "IsEnableVPan"
        Me.chk_IsEnableVPan.UseVisualStyleBackColor = True
        '
        'chk_IsEnableVZoom
        '
        Me.chk_IsEnableVZoom.AutoSize = True
        Me.chk_IsEnableVZoom.Location = New System.Drawing.Point(544, 576)
        Me.chk_IsEnableVZoom.Name = "chk_IsEnableVZoom"
        Me.chk_IsEnableVZoom.Size = New System.Drawing.Size(101, 17)
        Me.chk_IsEnableVZoom.TabIndex = 688
        Me.chk_IsEnableVZoom.Text = "IsEnableVZoom"
        Me.chk_IsEnableVZoom.UseVisualStyleBackColor = True
        '
        'chk_SynchronizeLiveViewWithRecordedData
        '
        Me.chk_SynchronizeLiveViewWithRecordedData.AutoSize = True
        Me.chk_SynchronizeLiveViewWithRecordedData.Location = New System.Drawing.Point(297, 544)
        Me.chk_SynchronizeLiveViewWithRecordedData.Name = "chk_SynchronizeLiveViewWithRecordedData"
        Me.chk_SynchronizeLiveViewWithRecordedData.Size = New System.Drawing.Size(223, 17)
        Me.chk_SynchronizeLiveViewWithRecordedData.TabIndex = 689
        Me.chk_SynchronizeLiveViewWithRecordedData.Text = "Synchronize Live view with recorded data"
        Me.chk_SynchronizeLiveViewWithRecordedData.UseVisualStyleBackColor = True
        '
        'tbo_RecordingDuration
        '
        Me.tbo_RecordingDuration.Location = New System.Drawing.Point(189, 580)
        Me.tbo_RecordingDuration.Name = "tbo_RecordingDuration"
        Me.tbo_RecordingDuration.Size = New System.Drawing.Size(70, 20)
        Me.tbo_RecordingDuration.TabIndex = 690
        Me.tbo_RecordingDuration.Text = "0"
        Me.tbo_RecordingDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_RecordingDuration
        '
        Me.lbl_RecordingDuration.AutoSize = True
        Me.lbl_RecordingDuration.Location = New System.Drawing.Point(8, 583)
        Me.lbl_RecordingDuration.Name = "lbl_RecordingDuration"
        Me.lbl_RecordingDuration.Size = New System.Drawing.Size(97, 13)
        Me.lbl_RecordingDuration.TabIndex = 691
        Me.lbl_RecordingDuration.Text = "Recording duration"
        '
        'lbl_RecordingDurationMin
        '
        Me.lbl_RecordingDurationMin.AutoSize = True
        Me.lbl_RecordingDurationMin.Location = New System.Drawing.Point(263, 583)
        Me.lbl_RecordingDurationMin.Name = "lbl_RecordingDurationMin"
        Me.lbl_RecordingDurationMin.Size = New System.Drawing.Size(26, 13)
        Me.lbl_RecordingDurationMin.TabIndex = 691
        Me.lbl_RecordingDurationMin.Text = "min."
        '
        'lbl_RecordingDurationLeft
        '
        Me.lbl_RecordingDurationLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RecordingDurationLeft.Location = New System.Drawing.Point(105, 581)
        Me.lbl_RecordingDurationLeft.Name = "lbl_RecordingDurationLeft"
        Me.lbl_RecordingDurationLeft.Size = New System.Drawing.Size(70, 19)
        Me.lbl_RecordingDurationLeft.TabIndex = 692
        Me.lbl_RecordingDurationLeft.Text = "-"
        Me.lbl_RecordingDurationLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_RecordingDurationSlash
        '
        Me.lbl_RecordingDurationSlash.AutoSize = True
        Me.lbl_RecordingDurationSlash.Location = New System.Drawing.Point(176, 584)
        Me.lbl_RecordingDurationSlash.Name = "lbl_RecordingDurationSlash"
        Me.lbl_RecordingDurationSlash.Size = New System.Drawing.Size(12, 13)
        Me.lbl_RecordingDurationSlash.TabIndex = 692
        Me.lbl_RecordingDurationSlash.Text = "/"
        Me.lbl_RecordingDurationSlash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_DataLogger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1306, 711)
        Me.Controls.Add(Me.lbl_RecordingDurationSlash)
        Me.Controls.Add(Me.lbl_RecordingDurationLeft)
        Me.Controls.Add(Me.lbl_RecordingDurationMin)
        Me.Controls.Add(Me.lbl_RecordingDuration)
        Me.Controls.Add(Me.tbo_RecordingDuration)
        Me.Controls.Add(Me.chk_SynchronizeLiveViewWithRecordedData)
        Me.Controls.Add(Me.chk_IsEnableVPan)
        Me.Controls.Add(Me.chk_IsEnableHPan)
        Me.Controls.Add(Me.chk_IsZoomOnMouseCenter)
        Me.Controls.Add(Me.chk_IsEnableVZoom)
        Me.Controls.Add(Me.chk_IsShowVScrollBar)
        Me.Controls.Add(Me.chk_IsShowHScrollBar)
        Me.Controls.Add(Me.chk_IsScrollY2)
        Me.Controls.Add(Me.chk_IsEnableHZoom)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH20)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH19)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH18)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH17)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH16)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH15)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH14)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH13)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH12)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH11)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH10)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH09)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH08)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH07)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH06)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH05)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH04)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH03)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH02)
        Me.Controls.Add(Me.lbl_ChannelBelongsToWhichYAxisCH01)
        Me.Controls.Add(Me.btn_ShowDataOfCurrentGraphNormalized)
        Me.Controls.Add(Me.lbl_Yaxis1Formatting)
        Me.Controls.Add(Me.lbl_Yaxis2Formatting)
        Me.Controls.Add(Me.tbo_Yaxis1Formatting)
        Me.Controls.Add(Me.tbo_Yaxis2Formatting)
        Me.Controls.Add(Me.lbl_TimeSpanBetweenSavedRecordsDescriptionSec)
        Me.Controls.Add(Me.tbo_TimeSpanBetweenSavedRecordsInSeconds)
        Me.Controls.Add(Me.lbl_MaxNumberOfDataPointInsideGraphHasBeenReached)
        Me.Controls.Add(Me.ss_StatusStrip)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH20)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH19)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH18)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH17)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH16)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH15)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH14)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH13)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH12)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH11)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH10)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH09)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH08)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH07)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH06)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH05)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH04)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH03)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH02)
        Me.Controls.Add(Me.chk_RecordDataIntoFile)
        Me.Controls.Add(Me.chk_LiveView)
        Me.Controls.Add(Me.chk_DataLoggerChannelSelectCH01)
        Me.Controls.Add(Me.lbl_NmbOfRecordsInsideFile)
        Me.Controls.Add(Me.lbl_TimeSpanUntilNextRecordIsSaved)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH20)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH19)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH18)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH17)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH16)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH15)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH14)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH13)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH12)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH11)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH10)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH09)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH08)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH07)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH06)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH05)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH04)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH03)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH02)
        Me.Controls.Add(Me.lbl_DataLoggerCurrentValueCH01)
        Me.Controls.Add(Me.lbl_NmbOfRecordsLeft)
        Me.Controls.Add(Me.lbl_NmbOfRecordsInsideGraph)
        Me.Controls.Add(Me.lbl_NmbOfRecordsInsideFileDescription)
        Me.Controls.Add(Me.lbl_ViewInGraphic)
        Me.Controls.Add(Me.lbl_TimeSpanUntilNextRecordIsSavedDescription)
        Me.Controls.Add(Me.lbl_NmbOfRecordsLeftDescription)
        Me.Controls.Add(Me.lbl_NmbOfRecordsInsideGraphDescription)
        Me.Controls.Add(Me.lbl_TimeSpanBetweenSavedRecordsDescription)
        Me.Controls.Add(Me.lbl_SettingsHeadline)
        Me.Controls.Add(Me.lbl_PropertiesHeadline)
        Me.Controls.Add(Me.lbl_HandlingHeadline)
        Me.Controls.Add(Me.lbl_FileSettingsStatusHeadline)
        Me.Controls.Add(Me.lbl_DataLoggerChannelDescriptionHeadline)
        Me.Controls.Add(Me.zgc_DataLogger)
        Me.Controls.Add(Me.lbl_DataLoggerChannel20)
        Me.Controls.Add(Me.lbl_DataLoggerChannel19)
        Me.Controls.Add(Me.lbl_DataLoggerChannel18)
        Me.Controls.Add(Me.lbl_DataLoggerChannel17)
        Me.Controls.Add(Me.lbl_DataLoggerChannel16)
        Me.Controls.Add(Me.lbl_DataLoggerChannel15)
        Me.Controls.Add(Me.lbl_DataLoggerChannel14)
        Me.Controls.Add(Me.lbl_DataLoggerChannel13)
        Me.Controls.Add(Me.lbl_DataLoggerChannel12)
        Me.Controls.Add(Me.lbl_DataLoggerChannel11)
        Me.Controls.Add(Me.lbl_DataLoggerChannel10)
        Me.Controls.Add(Me.lbl_DataLoggerChannel09)
        Me.Controls.Add(Me.lbl_DataLoggerChannel08)
        Me.Controls.Add(Me.lbl_DataLoggerChannel07)
        Me.Controls.Add(Me.lbl_DataLoggerChannel06)
        Me.Controls.Add(Me.lbl_DataLoggerChannel05)
        Me.Controls.Add(Me.lbl_DataLoggerChannel04)
        Me.Controls.Add(Me.lbl_DataLoggerChannel03)
        Me.Controls.Add(Me.lbl_DataLoggerChannel02)
        Me.Controls.Add(Me.lbl_DataLoggerChannel01)
        Me.Controls.Add(Me.bnt_ResetGraph)
        Me.Controls.Add(Me.lbl_SettingsRect)
        Me.Controls.Add(Me.lbl_PropertiesRect)
        Me.Controls.Add(Me.lbl_HandlingRect)
        Me.Controls.Add(Me.lbl_DataLoggerLogFileSettingsRect)
        Me.Controls.Add(Me.lbl_DataLoggerChannelDescriptionRect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_DataLogger"
        Me.Text = "Data Logger"
        Me.ss_StatusStrip.ResumeLayout(False)
        Me.ss_StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
