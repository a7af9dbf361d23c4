Imports System.Runtime.InteropServices
Imports System.Timers
Imports NationalInstruments.NI4882
Imports Parameter_SR
Imports ShowMsg

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

    ''' <summary>
    ''' One delegate instance is kept so the same handler can be attached to and detached from each
    ''' input control. A fresh lambda would not match on RemoveHandler.
    ''' </summary>
    Private _handler As System.EventHandler = New System.EventHandler(Sub(sender As Object, e As System.EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me))

#Region "Variables for all Forms ************************************************************************"
    Private bFormCompletelyLoaded As Boolean = False
#End Region


#Region "Can be deleted in each Form ... only keep it here as Template for new Forms ****************************************"
    ''' <summary>
    ''' VB array bounds are inclusive, so (5) gives six comparator entries, indices 0 to 5.
    ''' </summary>
    Private strctComparatorModule(5) As mod_Structs.strct_ComparatorModule
    ''' <summary>
    ''' (1) gives two entries, indices 0 and 1.
    ''' </summary>
    Private dAdderXSumOut(1) As Double
    Private dBalanceAdderXOut(1) As Double

#End Region

#Region "Variables for Forms which handle modules with SPI BUS available ****************************************************"
    ''' <summary>
    ''' (3) gives four flags, indices 0 to 3, one for each SPI line.
    ''' </summary>
    Private bArraySPIModuleAvailable(3) As Boolean      'Jeweils 1 Byte Rückmeldung über die Verbauung in der Konfigkarte: d.h., sind die 4 SPI-Leitungen verdrahtet?
    Private iTimeOutCounterForSPIxxxCheck As Integer = 0              'Dieser Zähler wird benutzt, um zu erkennen, wann die Rückmeldung der Konfigkarte uns signalisiert hat, dass veraltete Rückmeldungen überschrieben werden können.
#End Region


#Region "Udt_SPI_IO_Hub: Setzen / Lesen der Attribute bTheModuleSerialNumbersHaveBeenRead, sModuleSerialNumber und sModuleFirmwareVersion ****"
    '(1.1) Auf dem Formular werden jetzt die zu jeder SPI-Adresse gehörenden vorhandenen Module aufgelistet.
    Friend uc_SPI_IO_Hub_AdministrationListAboutConnectedModules As New List(Of UserControl)

    Private bIgnoreComboBoxChanges As Boolean = False
    Private bTheModuleSerialNumbersHaveBeenRead As Boolean = False


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer created no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
