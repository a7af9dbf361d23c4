' Holds the form's construction and disposal, plus per-instance state: a load flag and fixed-size
' arrays of module, sensor and flow values.
Imports ACU_Controls
Imports System.Windows.Forms.SelectionRange
Imports Power_Config_Advanced.clsEColorScaleGrpBox

Imports System.ComponentModel


Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

    Dim _handler As EventHandler = Sub(sender, e) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
    
    Private bFormCompletelyLoaded As Boolean = False 'Flag to see if the form was fully loaded
    
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds six entries, 0 to 5.
    ''' </summary>
    Private strctComparatorModule(5) As strct_ComparatorModule

    ''' <summary>
    ''' Five entries, 0 to 4; the next array has two.
    ''' </summary>
    Private dExtTempSensor(4) As Double
    Private dWaterFlowMeasurement_ActValue(1) As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not on the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
