Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Runtime.InteropServices                                               'For DLL Calls
Imports NationalInstruments.NI4882

Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks                             'Allows this Class/Form to provide the deviceboards own interlock bytes
    Implements IInterlockNotPending                                                       'Allows this Class/Form to reset interlocks 
    Implements IInterlockNotMemorized                                                     'Allows this Class/Form to reset interlocks 
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

#Region "Form Global Declarations"
    ''' <summary>
    ''' Kept in a field so the same delegate instance can go to both AddHandler and RemoveHandler,
    ''' because a new lambda would not detach. Passing Me tells the shared handler which form
    ''' changed.
    ''' </summary>
    Dim _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    Dim bFormCompletelyLoaded As Boolean = False                                       ' describes if the form was loaded completely so al begin und end invoke functions can be used
    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds six modules, 0 to 5.
    ''' </summary>
    Private strctComparatorModule(5) As strct_ComparatorModule
    ''' <summary>
    ''' Five sensor values, indexes 0 to 4.
    ''' </summary>
    Private dExtTempSensor(4) As Double
    Private dMaxFPGATemperatureValue As Double = 50
    Private dMaxRegulatorTemperatureValue As Double = 50
    Private dMaxEnvironmentTemperatureValue As Double = 50
    Private dMinFPGATemperatureValue As Double = 10
    Private dMinRegulatorTemperatureValue As Double = 10
    Private dMinEnvironmentTemperatureValue As Double = 10
    Dim bIgnore_CrowBarTimeUnitCbo_SelectedIndexChanges As Boolean = False    'With this boolean variable one can diser any actions for the object control CrowBarTimeUnitCbo_SelectedIndexChanged via software 
#End Region
#Region "NIDAQ USB 6501 - SPI - IO Subsystem"
    ''' <summary>
    ''' Four flags, indexes 0 to 3.
    ''' </summary>
    Dim bArraySPIModuleAvailable(3) As Boolean
    Dim iTimeOutCounterForSPIxxxCheck As Integer = 0

    Friend uc_SPI_IO_Hub_AdministrationListAboutConnectedModules As New List(Of UserControl)
#End Region

    Dim bIgnoreComboBoxChanges As Boolean = False
#Region "Serial Number Readout and assignement "

    Dim bTheModuleSerialNumbersHaveBeenRead As Boolean = False

#End Region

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
            ' Placed in Finally so the base form is still disposed if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
