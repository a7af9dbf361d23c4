Option Explicit On

Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOMII_7_1
    Inherits System.Windows.Forms.Form
    Implements Ichk_AddConfigurationToParameters, ISendModuleConfiguration
    Implements IpsModuleName
    Implements Iplst_AllInterlockTexts
    Implements IInterlockNotMemorized
    Implements IInterlockNotPending
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks

    'Wird vom Windows Form-Designer benötigt.

    'handles all events of all ACU-Components of this form
    Private _handler As EventHandler = Sub(ByVal sender As Object, ByVal e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me) 'for collective addressHangler of control value changes

#Region "user defined declarations & instances"

    Private bFormCompletelyLoaded As Boolean = False
    Private bFormClickedForTheFirstTime As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, where
            ' they may already be collected; components stays Nothing when the designer added
            ' none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still disposed even if a component throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
