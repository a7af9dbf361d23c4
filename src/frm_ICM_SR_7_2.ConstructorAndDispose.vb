' Builds the form's designer controls on construction and, on disposal, releases the designer
' component container before the base form's own cleanup. It also declares per-instance state used
' by the class's other parts.
Option Explicit On
Option Infer Off

Imports System.Collections.Generic
Imports System.Net.Mail
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports NationalInstruments.NI4882
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb

Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form
    Implements IpsModuleName
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized

    Implements Iplst_AllInterlockTexts
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    Private bFormCompletelyLoaded As Boolean = False

    ''' <summary>
    ''' A VB array bound of 5 gives six elements, indices 0 to 5.
    ''' </summary>
    Private strctComparatorModule(5) As strct_ComparatorModule

    ''' <summary>
    ''' A bound of 1 gives two elements, indices 0 and 1; the next array is sized the same way.
    ''' </summary>
    Private dAdderXSumOut(1) As Double
    Private dBalanceAdderXOut(1) As Double

    ''' <summary>
    ''' Four flags, indices 0 to 3.
    ''' </summary>
    Private bArraySPIModuleAvailable(3) As Boolean
    Private iTimeOutCounterForSPIxxxCheck As Integer = 0

    Friend uc_SPI_IO_Hub_AdministrationListAboutConnectedModules As New Generic.List(Of System.Windows.Forms.UserControl)

    Private bIgnoreComboBoxChanges As Boolean = False

    Private bTheModuleSerialNumbersHaveBeenRead As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' A disposing value of False means the call comes from finalization, so managed
            ' components are not touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
