Namespace Power_Config_Advanced
Partial Class frm_DataLogger
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer1000ms As System.Windows.Forms.Timer
    Friend WithEvents lbl_DataLoggerChannel01 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel02 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel03 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel04 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel05 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel06 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel07 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel08 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel16 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel15 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel14 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel13 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel12 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel11 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel10 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel09 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel20 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel19 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel18 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannel17 As System.Windows.Forms.Label
    Friend WithEvents zgc_DataLogger As ZedGraph.ZedGraphControl
    Friend WithEvents lbl_DataLoggerChannelDescriptionRect As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerChannelDescriptionHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_TimeSpanBetweenSavedRecordsDescription As System.Windows.Forms.Label
    Friend WithEvents lbl_NmbOfRecordsInsideGraphDescription As System.Windows.Forms.Label
    Friend WithEvents lbl_NmbOfRecordsInsideGraph As System.Windows.Forms.Label
    Friend WithEvents lbl_NmbOfRecordsInsideFileDescription As System.Windows.Forms.Label
    Friend WithEvents lbl_NmbOfRecordsInsideFile As System.Windows.Forms.Label
    Friend WithEvents bnt_ResetGraph As System.Windows.Forms.Button
    Friend WithEvents lbl_TimeSpanUntilNextRecordIsSaved As System.Windows.Forms.Label
    Friend WithEvents lbl_TimeSpanUntilNextRecordIsSavedDescription As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerLogFileSettingsRect As System.Windows.Forms.Label
    Friend WithEvents chk_DataLoggerChannelSelectCH01 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_DataLoggerCurrentValueCH01 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH02 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH03 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH04 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH05 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH06 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH07 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH08 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH09 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH10 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH11 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH12 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH13 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH14 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH15 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH16 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH17 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH18 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH19 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataLoggerCurrentValueCH20 As System.Windows.Forms.Label
    Friend WithEvents lbl_FileSettingsStatusHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_HandlingHeadline As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_HandlingRect As System.Windows.Forms.Label
    Friend WithEvents chk_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH02 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH03 As System.Windows.Forms.CheckBox
End Class
End Namespace
