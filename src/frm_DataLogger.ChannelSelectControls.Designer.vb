Namespace Power_Config_Advanced
Partial Class frm_DataLogger
    Inherits System.Windows.Forms.Form

    Friend WithEvents chk_DataLoggerChannelSelectCH04 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH05 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH06 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH07 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH08 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH09 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH10 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH12 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH13 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH14 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH15 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH16 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH17 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH18 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH19 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DataLoggerChannelSelectCH20 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_NmbOfRecordsLeft As System.Windows.Forms.Label
    Friend WithEvents lbl_NmbOfRecordsLeftDescription As System.Windows.Forms.Label
    Friend WithEvents ss_StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents tssl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents chk_RecordDataIntoFile As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_MaxNumberOfDataPointInsideGraphHasBeenReached As System.Windows.Forms.Label
    Friend WithEvents tbo_TimeSpanBetweenSavedRecordsInSeconds As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TimeSpanBetweenSavedRecordsDescriptionSec As System.Windows.Forms.Label
    Friend WithEvents tbo_Yaxis2Formatting As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Yaxis2Formatting As System.Windows.Forms.Label
    Friend WithEvents lbl_SettingsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_SettingsHeadline As System.Windows.Forms.Label
    Friend WithEvents tbo_Yaxis1Formatting As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Yaxis1Formatting As System.Windows.Forms.Label
    Friend WithEvents lbl_ViewInGraphic As System.Windows.Forms.Label
    Friend WithEvents btn_ShowDataOfCurrentGraphNormalized As System.Windows.Forms.Button
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH05 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH11 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH12 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH13 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH14 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH15 As System.Windows.Forms.Label
End Class
End Namespace
