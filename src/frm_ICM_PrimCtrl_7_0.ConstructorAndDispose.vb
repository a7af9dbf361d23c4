' Holds the form's constructor, disposal and private state; the constructor builds the controls
' through InitializeComponent, and Dispose frees the components container before the base Form.
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports ACU_MODULES
Imports NationalInstruments.NI4882
Imports ShowMsg

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
                IInterlockNotPending, _
                IInterlockNotMemorized, _
                Iplst_AllInterlockTexts, _
                IpsModuleName, _
                Ichk_AddConfigurationToParameters, _
                ISendModuleConfiguration

    ''' <summary>
    ''' Forwards a control's change event, along with this form, to mod_Functions; the delegate is
    ''' kept in a field so the same instance can be both attached and removed.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs)
                                           mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                       End Sub

    Private bFormCompletelyLoaded As Boolean = False
    ''' <summary>
    ''' VB array sizes are upper bounds, so these four arrays hold 6, 5, 6 and 4 entries.
    ''' </summary>
    Private strctComparatorModule(5) As strct_ComparatorModule
    Private dExtTempSensor(4) As Double
    Private dWaterFlowMeasurement_ActValue(5) As Double
    Private bArraySPIModuleAvailable(3) As Boolean
    Private iTimeOutCounterForSPIxxxCheck As Integer = 0
    Friend uc_SPI_IO_Hub_AdministrationListAboutConnectedModules As New List(Of UserControl)
    Private bIgnoreComboBoxChanges As Boolean = False
    Private bTheModuleSerialNumbersHaveBeenRead As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the call comes from the finalizer, so managed components
            ' are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes sure the base Form is disposed even if freeing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
