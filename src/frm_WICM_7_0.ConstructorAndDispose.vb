' Sets up construction and disposal for the form, and holds per-form state: a change handler bound
' to this form, a load-complete flag, and default minimum and maximum temperature limits.
Namespace Power_Config_Advanced
Partial Friend Class frm_WICM_7_0
    Inherits Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Forwards each control change event to mod_Functions along with this form instance, so a
    ''' single delegate can serve many controls.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    ''boolean value set true when the form completely loaded
    Private bFormCompletelyLoaded As Boolean = False

 

    ''' <summary>
    ''' Each of the three maximum limits starts at 50, above the matching minimum of 10.
    ''' </summary>
    Private dMaxFPGATemperatureValue As Double = 50
    Private dMaxRegulatorTemperatureValue As Double = 50
    Private dMaxEnvironmentTemperatureValue As Double = 50

    Private dMinFPGATemperatureValue As Double = 10
    Private dMinRegulatorTemperatureValue As Double = 10
    Private dMinEnvironmentTemperatureValue As Double = 10

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
