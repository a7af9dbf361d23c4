' Builds the form through the designer routine and tears it down again. It also holds per-instance
' state: one shared change handler that forwards control events together with this form, a
' load-completed flag, and fixed-size measurement arrays.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_3
    Inherits System.Windows.Forms.Form
    Implements IpsModuleName
    Implements ISendModuleConfiguration
    Implements Iplst_AllInterlockTexts
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements Ichk_AddConfigurationToParameters
    Implements IInterlockNotPending, IInterlockNotMemorized

    'Wird vom Windows Form-Designer benötigt.

    Private _handler As EventHandler = Sub(sender, e)
                                           ' Passes Me so the shared change routine knows which
                                           ' form raised the event.
                                           mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                       End Sub

    Private bFormCompletelyLoaded As Boolean = False

    ''' <summary>
    ''' VB bounds are upper indices, so (5) holds six elements, 0 to 5.
    ''' </summary>
    Private strctComparatorModule(5) As strct_ComparatorModule
    Private dExtTempSensor(4) As Double
    Private dWaterFlowMeasurement_ActValue(1) As Double

    Private bTheModuleSerialNumbersHaveBeenRead As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on explicit disposal, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base form is disposed even if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
