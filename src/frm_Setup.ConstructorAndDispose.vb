' Holds the setup form's state fields, builds its controls in the constructor, and on disposal
' releases the designer's component container before the base form's resources.
#Region "Option Statements"
Option Explicit On
Option Strict On

#End Region
#Region "Imports Statements"
Imports System.Windows.Forms.DataVisualization.Charting
Imports ConsoleApp_NET
Imports System.Timers


#End Region
Namespace Power_Config_Advanced
Partial Friend Class frm_Setup
    Inherits System.Windows.Forms.Form

#Region "Constants, Properties, Enums, Arrays and Variables"
    Private iMFUCommandNOPTimer As Integer = 0
    Private bFormCompletelyLoaded As Boolean = False
    Private iUSIRescanTimer As Integer = 0
    ''' <summary>
    ''' Starts at ciTimerExtensionCounterMax rather than zero, unlike the other counters.
    ''' </summary>
    Private iTimerExtensionCounter As Integer = ciTimerExtensionCounterMax
    Public bIgnoreConfigVerification As Boolean = False
    Private sReceivedMFUFSP234Data As String = String.Empty
    Private sMFU_FSP242_CPUStatus_Data As String = String.Empty
    Private iSetupState As Integer = 0
    Private iSomethingWentWrongInSetupState As Integer = 0
    Private iSomethingWentWrongTimer As Integer = 0
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread and is created stopped, so nothing fires
    ''' until it is enabled.
    ''' </summary>
    Private WithEvents tm_DeadManTimeOutTimer As New Windows.Forms.Timer With {.Interval = 1}
    Private iDeadManCounter As Integer = 0
#End Region

#Region "Constructor"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Dispose"
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is released only on explicit disposal, not when called from
            ' the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
#End Region

    End Class
End Namespace
