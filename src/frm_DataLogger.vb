#Region "Imports"

Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports ZedGraph
Imports System.Drawing.Drawing2D       'For LinearGradientBrush'

#End Region ' Imports

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_DataLogger
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH16 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH17 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH18 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH19 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelBelongsToWhichYAxisCH20 As System.Windows.Forms.Label
    Friend WithEvents chk_IsEnableHZoom As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IsScrollY2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IsShowHScrollBar As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IsShowVScrollBar As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IsZoomOnMouseCenter As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_PropertiesRect As System.Windows.Forms.Label
    Friend WithEvents lbl_PropertiesHeadline As System.Windows.Forms.Label
    Friend WithEvents chk_IsEnableHPan As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IsEnableVPan As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IsEnableVZoom As System.Windows.Forms.CheckBox
    Friend WithEvents chk_SynchronizeLiveViewWithRecordedData As System.Windows.Forms.CheckBox
    Friend WithEvents tbo_RecordingDuration As System.Windows.Forms.TextBox
    Friend WithEvents lbl_RecordingDuration As System.Windows.Forms.Label
    Friend WithEvents lbl_RecordingDurationMin As System.Windows.Forms.Label
    Friend WithEvents lbl_RecordingDurationLeft As System.Windows.Forms.Label
    Friend WithEvents lbl_RecordingDurationSlash As System.Windows.Forms.Label

#Region "Global definitions"

#Region "Constants"

    'Specifies the number of channels of the data logger in use.
    Private Const iNmbOfDataLoggerChannels As Integer = 20

#End Region ' Constants

#Region "  >>> Flags <<<"

#End Region ' Flags

#Region "  >>> Variables <<<"

    'Define an unique record number to identify the record unique! (Record Number #1 is reserved for the header)
    Private iRecordNumber As Integer

    'Specifies the time span between two records to save in seconds.
    ''' <summary>
    ''' Both this counter and its maximum start at 0 until code assigns them.
    ''' </summary>
    Private iTimeSpanBetweenSavedRecordsInSecondsCounter As Integer

    'Defines the duration of the recording in seconds.

    'The "record", is the main data table
    Private strctDataLoggerData As strct_DataLogger

    'Defines the max number of records displayed inside the graph - " ZedGraph"
    Private Const ciMaxiNmbOfRecordsInsideGraph As Integer = 10000000           '10 million (if a recording rate of 100ms is selected, ... this is (aprox) 11.5 days)! If this becomes a problem, ... only the latest 10 million samples will be displayed inside the graph (depending on the data point resolution)

    'An "PointPairList", holds all the data points to display inside the graph. For each channel, there is 1x "PointPairList".

#End Region ' Variables

#End Region ' Global definitions

#Region "Synchronize GUI"

#End Region

End Class
End Namespace
