' Builds the form through the designer's InitializeComponent, declares the flags, counters, arrays
' and list kept as form state, and releases the designer's component container when the form is
' disposed.
Imports Power_Config_Advanced.PowerUpModuleAddInfos

Imports ZedGraph
Imports NationalInstruments.NI4882

Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

    Private _handler As System.EventHandler = _
     Sub(sender, e) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    ''' <summary>
    ''' Starts False when the form is created.
    ''' </summary>
    Dim bFormCompletelyLoaded As Boolean = False
    Dim bFSP106InterpretationDone As Boolean = False
    Dim bFSP096InterpretationDone As Boolean = False

    ''' <summary>
    ''' A VB upper bound of 5 gives six elements, indices 0 to 5.
    ''' </summary>
    Dim strctComparatorModule(5) As mod_Structs.strct_ComparatorModule

    ''' <summary>
    ''' Five elements, indices 0 to 4.
    ''' </summary>
    Dim dExtTempSensor(4) As Double
    Dim dWaterFlowMeasurement_ActValue(1) As Double

    ''' <summary>
    ''' Four elements, indices 0 to 3.
    ''' </summary>
    Dim bArraySPIModuleAvailable(3) As Boolean
    Dim iTimeOutCounterForSPIxxxCheck As Integer = 0

    ''' <summary>
    ''' Created with the field, so it is never Nothing when first used.
    ''' </summary>
    Friend uc_SPI_IO_Hub_AdministrationListAboutConnectedModules As Generic.List(Of UserControl) = New Generic.List(Of UserControl)

    Private bIgnoreComboBoxChanges As Boolean = False
    Private bTheModuleSerialNumbersHaveBeenRead As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run here, before any control on the form is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
