Imports System.Runtime.CompilerServices
Imports System.Threading
Imports ACU_Controls
Imports ShowMsg.Functions

Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_5
    Inherits System.Windows.Forms.Form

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
            ' This runs in Finally so the base form is still disposed if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

#Region "Helper Classes and Structs and others"

    ''' <summary>
    ''' Kept in a field so the same delegate instance can be attached to controls and later
    ''' detached. It passes this form along with the sender.
    ''' </summary>
    Private _handler As EventHandler = _
                    Sub(sender As Object, e As EventArgs)

                        mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

                    End Sub

#End Region

#Region "Private fields"

    Private bFormCompletelyLoaded As Boolean = False


    ''' <summary>
    ''' VB array sizes give the upper index, so this holds six entries, indexed 0 to 5.
    ''' </summary>
    Private strctComparatorModule(5) As strct_ComparatorModule
    ''' <summary>
    ''' Five sensor values, indexed 0 to 4.
    ''' </summary>
    Private dExtTempSensor(4) As Double
    ''' <summary>
    ''' Six entries, indexed 0 to 5, like the comparator modules.
    ''' </summary>
    Private dWaterFlowMeasurement_ActValue(5) As Double

    ''' <summary>
    '''  Als Funktion, ob ein SPIxxx-Module weiter aktiv ist, um alle Sekunde getriggert
    '''  0 = SPI1-Modul
    '''  1 = SPI2-Modul
    '''  2 = SPI3-Modul
    '''  3 = SPI4-Modul
    '''  Diese dienen nur als Parameter, um zu erfahren, ob ein Funktions-Modul noch
    '''  kommuniziert.
    ''' </summary>
    Private bArraySPIModuleAvailable(3) As Boolean

    ''' <summary>
    '''  Dieser Timeout-Counter zählt, wenn die SPIxxx-Module nicht mehr vorhanden sind.
    '''  Er hält einen Wert von -3 .. +3 inne, je nach Verhätlnis der Messages, die wechselweise
    '''  von den SPIxxx-Modulen auftrudeln.
    ''' </summary>
    Private iTimeOutCounterForSPIxxxCheck As Int32 = 0

    Friend uc_SPI_IO_Hub_AdministrationListAboutConnectedModules As New List(Of UserControl)

#End Region

#Region "Pivate to do with Module handling"

    Private bIgnoreComboBoxChanges As Boolean = False

#End Region

    Private bTheModuleSerialNumbersHaveBeenRead As Boolean = False
End Class
End Namespace
