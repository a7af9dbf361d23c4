' Constructs the form through InitializeComponent, keeps a shared change handler and a load flag,
' and frees the designer component container on dispose.
Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOM_7_0
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
               IInterlockNotPending, _
               IInterlockNotMemorized, _
               Iplst_AllInterlockTexts, _
               IpsModuleName, _
               Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Required by the Windows Form Designer

    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs)
                                           ' Forwards every event this handler is attached to into
                                           ' one shared routine, passing this form so it knows
                                           ' which form's control changed.
                                           mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                       End Sub

    ''' <summary>
    ''' Starts False when the form is created.
    ''' </summary>
    Private bFormCompletelyLoaded As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so base form cleanup happens even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
