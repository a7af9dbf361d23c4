Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region " Constructor "

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        Me.InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

#End Region

#Region " Form - Handlers "

  ' Common Form Handlers

    Private _handler As New System.EventHandler( _
      Sub(sender As Object, e As System.EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me))

    Private bFormCompletelyLoaded As Boolean = False

    Private bFormClickedForTheFirstTime As Boolean = False

#End Region

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are only released on an explicit Dispose, not from the finalizer,
            ' and only if the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is always disposed, even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

End Class
End Namespace
