' Builds the form's controls on construction, keeps one handler that forwards control-change
' events to a shared module routine together with this form, and releases designer components on
' disposal.
Namespace Power_Config_Advanced
Partial Friend Class frm_Gamma_t_Jump_7_0
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' The handler passes Me so the shared routine can act on the form that raised the change.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs)
                                           mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                       End Sub
    Private bFormCompletelyLoaded As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not on finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base form is disposed even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
