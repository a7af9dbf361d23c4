' Builds the frm_ICMIII_7_2 form, declares a shared change-event handler and its per-instance
' state, and releases the designer's component container before the base form's own disposal.
Option Explicit On
Option Strict On

Imports System.ComponentModel

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_2
    Inherits System.Windows.Forms.Form
    Implements IpsModuleName

    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements Iplst_AllInterlockTexts

    'Wird vom Windows Form-Designer benötigt.

    Dim _handler As System.EventHandler = Sub(sender As Object, e As System.EventArgs)
                                               ' Passes the event arguments and this form instance
                                               ' to a shared routine, so that routine knows which
                                               ' form raised the change.
                                               mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                           End Sub

    Dim bFormCompletelyLoaded As Boolean = False
    ''' <summary>
    ''' These sizes are upper indices, so the arrays hold 6, 5 and 2 elements.
    ''' </summary>
    Dim strctComparatorModule(5) As mod_Structs.strct_ComparatorModule
    Dim dExtTempSensor(4) As Double
    Dim dWaterFlowMeasurement_ActValue(1) As Double
    Dim bTheModuleSerialNumbersHaveBeenRead As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally disposes the base form even if releasing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
