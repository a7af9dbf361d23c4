' Creates the form through designer initialization, releases its components on disposal, and holds
' shared state: a handler that forwards control changes together with this form, a load flag,
' temperature values and four ZedGraph point lists.
Namespace Power_Config_Advanced
Partial Friend Class frm_ADCII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

    Private _handler As EventHandler = (Sub(sender As System.Object, e As System.EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me))
    Private bFormCompletelyLoaded As Boolean = False

    Private lTemperatureControllerValuesMax As Long = 100
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 101 entries, indices 0 to 100.
    ''' </summary>
    Private strctTemperatureControllerValues(lTemperatureControllerValuesMax) As strct_TemperatureValues

    Private zgppl_Temperature As New ZedGraph.PointPairList()
    Private zgppl_ControllerP As New ZedGraph.PointPairList()
    Private zgppl_ControllerI As New ZedGraph.PointPairList()
    Private zgppl_ControllerPI As New ZedGraph.PointPairList()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base disposal run even if releasing the components throws.
        Try
            ' Components are released only on explicit disposal, not from a finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
