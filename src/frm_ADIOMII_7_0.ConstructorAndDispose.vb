' Handles this form's construction and disposal. The constructor builds the designer controls, and
' Dispose frees the designer's component container before the base form cleanup.
Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOMII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

    Private _handler As System.EventHandler = Sub(ByVal sender As Object, ByVal e As System.EventArgs)
                                                  ' Passes Me along with sender and e, so the shared
                                                  ' change routine knows which form raised the change.
                                                  mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                              End Sub
    Private bFormCompletelyLoaded As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call. When disposing is False,
            ' as during finalization, they are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
