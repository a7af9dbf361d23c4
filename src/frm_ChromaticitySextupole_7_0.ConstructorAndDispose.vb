Imports System.ComponentModel
Imports ZedGraph
Imports System.Windows.Forms.DataVisualization.Charting

Namespace Power_Config_Advanced
Partial Class frm_ChromaticitySextupole_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Variables"

    ''' <summary>
    ''' Wraps the shared change handler so that it also receives this form; keeping it in one field
    ''' gives every control the same delegate.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    Private bFormCompletelyLoaded As Boolean = False ' Da das Laden des Formulars jetzt relativ lange dauert, kann es bei Benutzereingaben, wie z.B. Combobox-Auswahl leicht Fehler im Programmablauf geben

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped when no component container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form still releases its resources if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
