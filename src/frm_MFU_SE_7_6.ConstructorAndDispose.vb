' Holds the constructor, the disposal logic and the per-instance state of a partial Windows Forms
' form, including one shared change-handler delegate, timer counters and remembered DAC values.
Imports NationalInstruments
Imports NationalInstruments.NI4882
Imports System.Math

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_6
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

    Private WithEvents frm_ConvenientDACSetting_evts As New frm_ConvenientDACSetting

    ''' <summary>
    ''' One stored delegate that forwards every event it receives to the module-level handler,
    ''' passing this form along.
    ''' </summary>
    Private _handler As EventHandler = _
        Sub(sender As Object, e As EventArgs)
            Call mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
        End Sub

    Private iTimerExtensionCounter As Integer = 10

    Private iMFUCommandNOPTimer As Integer = 0

    Private bFormCompletelyLoaded As Boolean = False

    Private iUSIRescanTimer As Integer = 0

    ''' <summary>
    ''' Four slots, each set to -1 until a value is recorded.
    ''' </summary>
    Private iMuxControlDACx_Previous() As Integer = {-1, -1, -1, -1}

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
