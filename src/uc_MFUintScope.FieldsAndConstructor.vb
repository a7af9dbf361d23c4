' Holds the state of a scope-style user control and builds it. The control tracks its parent's
' identity and load progress, keeps a two-dimensional buffer of channel values, and keeps ZedGraph
' point lists for eight analog traces, four digital traces, and average and delta traces. The
' constructor runs the designer's initialization, and Dispose releases the designer components
' before the base control.
Imports NationalInstruments.NI4882

Imports ZedGraph

Namespace Power_Config_Advanced
Partial Public Class uc_MFUintScope
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer

#Region "Define general variables used by the user control"

    Private iParentUSINr As Integer = -1
    Private iParentModuleNr As Integer = -1

    Private sParentName As String = String.Empty
    Private bUserControlCompletelyLoaded As Boolean = False
    Private bParentFormCompletelyLoaded As Boolean = False
    Private bReturnFromOtherTabPageToThisOne As Boolean = False

    ''' <summary>
    ''' VB array bounds are upper bounds, so this holds 8 rows (0 to 7) of 501 values (0 to 500)
    ''' each.
    ''' </summary>
    Private lChannelData(7, 500) As Long

    'ZedGraph defines
    Private ScopeList1 As New PointPairList
    Private ScopeList2 As New PointPairList
    Private ScopeList3 As New PointPairList
    Private ScopeList4 As New PointPairList
    Private ScopeList5 As New PointPairList
    Private ScopeList6 As New PointPairList
    Private ScopeList7 As New PointPairList
    Private ScopeList8 As New PointPairList

    Private ScopeListDigital1 As New PointPairList
    Private ScopeListDigital2 As New PointPairList
    Private ScopeListDigital3 As New PointPairList
    Private ScopeListDigital4 As New PointPairList

    Private ScopeListAverage As New PointPairList
    Private ScopeListDeltaIPos As New PointPairList
    Private ScopeListDeltaINeg As New PointPairList

#End Region

#Region "Constructor"

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, not on the finalizer
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes base disposal run even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Converting the integer zero gives the text "0", not an empty string.
    ''' </summary>
    Private sFSP116_TriggerConfiguration As String = CType(((&H0%)), String)
    Private iScopeState As Integer = ((&H0%))
    Private bGraphGenerated As Boolean = False
End Class
End Namespace
