' Holds the form's construction, teardown and a shared change handler that routes control content
' or index changes to mod_Functions along with this form instance.
Namespace Power_Config_Advanced
Partial Friend Class frm_ResonanceSextupole_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

    Private _handler As System.EventHandler = New System.EventHandler(Sub(sender As Object, e As System.EventArgs)
                                                                          ' Passing Me lets the shared routine act on
                                                                          ' whichever form raised the change.
                                                                          mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                                                      End Sub)

    'Sind diese Form-Events vollständig?
    Dim bFormCompletelyLoaded As Boolean = False 'Sind diese Form-Events vollständig?

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, never from the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally guarantees base disposal runs even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
