Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Security.Permissions
Imports ACU_Controls
Imports System.Timers
Imports System.Threading.Thread
Imports ZedGraph
Imports MessagingToolkit.QRCode.Codec
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports MessagingToolkit.QRCode.Codec.Data
Namespace Power_Config_Advanced
Partial Friend Class frm_DataLogger
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    Private bFormCompletelyLoaded As Boolean = False
    Private bDataLoggerIsRecordingDataIntoFile As Boolean = False
    Private iTimeSpanBetweenSavedRecordsInSecondsCounterMax As Integer = 1
    Private iRecordingDurationMax As Integer = 0
    Private iRecordingDuration As Integer = 0
    Private iNmbOfRecordsInsideGraph As Integer = 0

    Private bMaxNumberOfDataPointsInsideGraphReached As Boolean = False

    Private btn_LiveViewMem As Boolean = False

    Private sDataLoggerFile_PathAndName As String = String.Empty

    'Create a new Point Pair List for storing the Trace values to be displayed inside the zedGraph control
    Private zg_PointPairList(iNmbOfDataLoggerChannels - 1) As PointPairList

    'zedgraph...to enable an easy change of the Logger Channel to display only the wished curve -> 20 bits are used for the 20 curves. numerical value of 1 means firstly selected)
    Private ichk_DataLoggerChannelSelectCHxx As Long = 0

    'to be able to change the state of the Read Only variable associated to the chk_RecordDataIntoLogFile checkbox without triggering the checkbox changed event.
    Private bIgnoreChkRecordDataIntoLogFileCheckedChanged As Boolean = False

    Private bZedGraphContextMenuStripAlreadyModified As Boolean = False

    Private bContextMenuUsed As Boolean = False


    Dim lst_clsDataTableForDataLoggerDataNormalization As New List(Of cls_DataTableForDataLoggerDataNormalization)


    Private iSynchonizeTimer As Integer = 0
    Private iSynchonizeTimerMax As Integer = 0


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose. When disposing is False
            ' (finalizer), they are left alone. components may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This is in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
