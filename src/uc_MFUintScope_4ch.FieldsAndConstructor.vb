' Holds the state of a four-channel scope user control and builds its child controls on
' construction. The parent's identifiers, four multiplexer control names and several load-progress
' flags start unset, and the raw channel samples sit in one shared array next to the ZedGraph
' point lists that are drawn from them.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.DataVisualization.Charting.Axis

Namespace Power_Config_Advanced
Partial Public Class uc_MFUintScope_4ch
    Inherits System.Windows.Forms.UserControl

#Region "Variable(s)"
    ''' <summary>
    ''' Parent numbers start at -1 and the name strings start empty.
    ''' </summary>
    Private iParentUSINr As Int32 = -1
    Private iParentModuleNr As Int32 = -1
    Private sParentName As String = String.Empty
    Private sParentTabNameDACMuxSelection As String = String.Empty
    Private sMuxControName_lDAC1 As String = String.Empty
    Private sMuxControName_lDAC2 As String = String.Empty
    Private sMuxControName_lDAC3 As String = String.Empty
    Private sMuxControName_lDAC4 As String = String.Empty
    Private bDeltaOnCh3 As Boolean = False
    Private bUserControlCompletelyLoaded As Boolean = False
    Private bParentFormCompletelyLoaded As Boolean = False
    Private bReturnFromOtherTabPageToThisOne As Boolean = False
    ''' <summary>
    ''' VB array bounds are inclusive upper limits, so this holds 4 channels (0–3) of 501 samples
    ''' (0–500) each.
    ''' </summary>
    Private lChannelData(3, 500) As Int64
    ''' <summary>
    ''' Each curve has one point list: four analog, four digital, an average, and positive and
    ''' negative delta.
    ''' </summary>
    Private ppl_AnalogCh1 As New ZedGraph.PointPairList()
    Private ppl_AnalogCh2 As New ZedGraph.PointPairList()
    Private ppl_AnalogCh3 As New ZedGraph.PointPairList()
    Private ppl_AnalogCh4 As New ZedGraph.PointPairList()
    Private ppl_DigitalCh1 As New ZedGraph.PointPairList()
    Private ppl_DigitalCh2 As New ZedGraph.PointPairList()
    Private ppl_DigitalCh3 As New ZedGraph.PointPairList()
    Private ppl_DigitalCh4 As New ZedGraph.PointPairList()
    Private ppl_Average As New ZedGraph.PointPairList()
    Private ppl_DeltaIpos As New ZedGraph.PointPairList()
    Private ppl_DeltaIneg As New ZedGraph.PointPairList()
    Private sFSP116_TriggerConfiguration As String = Chr(&H30)
    Private iScopeState As Int32 = 0
    Private bGraphGenerated As Boolean = False
#End Region

    ''' <summary>
    ''' Field initializers run after the implicit base constructor and before InitializeComponent,
    ''' so the point lists and array already exist while the designer controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
