' Defines construction, disposal and shared state for a configuration form that implements two
' configuration interfaces. The shared handler passes control change events, together with this
' form, to a module function.
Imports System.ComponentModel
Imports System.Math

Namespace Power_Config_Advanced
Partial Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Wird vom Windows Form-Designer benötigt.

    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs)
                                           ' Passing Me tells the module function which form
                                           ' raised the change.
                                           mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                       End Sub

    Dim iTimerExtensionCounter As Integer = 10
    Dim iMFUCommandNOPTimer As Integer = 0
    Dim bFormCompletelyLoaded As Boolean = False
    Dim iUSIRescanTimer As Integer = 0
    Dim iMuxControlDACx_Previous As Integer() = New Integer() {-1, -1, -1, -1}

    Dim lstSpecFunc As New List(Of String)(New String() {"PayloadRx_1_data", "PayloadRx_2_data",
                                                         "PayloadRx_3_data", "PayloadRx_4_data"})

    ''' <summary>
    ''' WithEvents lets this form handle events raised by its own instance of that form.
    ''' </summary>
    Private WithEvents frm_ConvenientDACSetting_evts As New frm_ConvenientDACSetting

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not from the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally disposes the base form even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
