' Sets up the form through designer initialization and, on disposal, releases its designer
' components; it also holds a shared change-event delegate, a load flag and per-form arrays.
Option Explicit On
Option Strict On

Imports System.Drawing.Drawing2D
Imports System.Drawing

Namespace Power_Config_Advanced
Partial Friend Class frm_40xDIM_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration


#Region "Variables for Constructor"
#End Region


    ''' <summary>
    ''' Keeping one delegate instance in a field lets the same object go to both AddHandler and
    ''' RemoveHandler; it forwards sender and e together with this form.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    Private bFormCompletelyLoaded As Boolean = False


#Region "Global variables for this form"

    ''' <summary>
    ''' A VB upper bound of 5 gives six elements, indices 0 to 5.
    ''' </summary>
    Dim strctComparatorModule(5) As strct_ComparatorModule
    ''' <summary>
    ''' Upper bound 20 gives 21 elements, indices 0 to 20.
    ''' </summary>
    Dim dWaterFlowMeasurement_ActValue(20) As Double

#End Region


    Public Sub New()
        InitializeComponent()
    End Sub

    'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing the base call in Finally makes it run even when components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

End Class
End Namespace
