' Declares the form's constructor, its disposal and the per-instance fields the rest of the
' partial class shares; disposal releases the designer's components before the base form.
Option Explicit On
Imports Power_Config_Advanced


Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
               IInterlockNotPending, _
               IInterlockNotMemorized, _
               Iplst_AllInterlockTexts, _
               IpsModuleName, _
               Ichk_AddConfigurationToParameters, _
               ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

#Region "Member Declarations"

    ''' <summary>
    ''' One delegate forwards a change event from any control it is attached to, passing this form
    ''' to mod_Functions.
    ''' </summary>
    Dim _handler As EventHandler = New EventHandler(Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me))

    Dim bFormCompletelyLoaded As Boolean = False 'True after Form_Load or Execute

    ''' <summary>
    ''' VB bounds are upper indices, so this holds six entries, 0 to 5.
    ''' </summary>
    Dim strctComparatorModule(5) As strct_ComparatorModule

    Dim dExtTempSensor(4) As Double
    Dim dWaterFlowMeasurement_ActValue(5) As Double

    Dim bArraySPIModuleAvailable(3) As Boolean
    Dim iTimeOutCounterForSPIxxxCheck As Integer = 0

    Friend uc_SPI_IO_Hub_AdministrationListAboutConnectedModules As New List(Of UserControl)

    Dim bIgnoreComboBoxChanges As Boolean = False
    Dim bTheModuleSerialNumbersHaveBeenRead As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally runs the base disposal even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
