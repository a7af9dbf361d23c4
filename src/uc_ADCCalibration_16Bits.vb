Imports System.Threading
Imports System.Math
Imports System.Windows.Forms.VisualStyles
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices


Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class uc_ADCCalibration_16Bits

    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_MeasuringChannel_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasurungChannel_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasurungChannel As System.Windows.Forms.Label
    Friend WithEvents tbo_CurrentOffset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_CurrentGain As System.Windows.Forms.TextBox
    Friend WithEvents btn_WriteOffsetAndGainIntoModuleFSPs As System.Windows.Forms.Button
    Friend WithEvents lbl_CurrentOffset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_MuxAndDataChannelSelection As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectedDataChannel As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectedMuxInput As System.Windows.Forms.Label


    ''' <summary>
    ''' Visual Basic runs the handlers of a raised event synchronously, one after another on the
    ''' raising thread. A slow handler therefore delays this control until it returns.
    ''' </summary>
    Public Event evt_WriteIntoUSBSendBuffer As evt_WriteIntoUSBSendBufferEventHandler
    Public Event evt_uc_StartOrEndOfCalibrationDetected As evt_uc_StartOrEndOfCalibrationDetectedEventHandler
    Public Event evt_uc_StartOrEndOfDataMeasurementDetected As evt_uc_StartOrEndOfDataMeasurementDetectedEventHandler


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Lokale Variablen
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    ' Imxc individual Parameters 

    ' DataSource für MMU_DataSeriesAnalyse
    Dim imxcDataSource_SelectedIndex As Integer = 4
    Dim i_DataChannelToBeUsed As Integer = 4
    ''' <summary>
    ''' Same 2^15 divisor as the LSB constant above. There, one count is 10 / 32768 = 0.000305 V, so
    ''' 16384 counts give 5 V.
    ''' </summary>
    Dim iGainResolution As Integer = 32768

    ' FSPxxx States
    Dim sFSPxxx_ADCConfiguration As String = String.Empty
    Dim sFSPxxx_ADCCalibrationGAIN_OFFSET As String = String.Empty
    Dim sFSPxxx_ADCFAVResult As String = String.Empty

    ' ParentUSINr, ParentModuleNr sind i.d.R. in der ParentForm definert
    Dim iParentUSINr As Integer = -1
    ''' <summary>
    ''' Both start at -1 until the parent form supplies them, as the note above says. A -1 left here
    ''' means no parent has set the value.
    ''' </summary>
    Dim iParentModuleNr As Integer = -1
    Dim sParentName As String = String.Empty

    ' Umrechnungsfaktor von 16bit ADC (=Module) ADC-Werte [Integer] -> [V]
    Const cdADC_LSB As Double = 10.0 / 32768

    ' Speicher = Momentanwert von FSPxxx
    Dim sMFU_FSP001_ModuleStatus_Data As String
    Dim sMFU_FSP225_SWHighSpeedStreamSynchronized_Data As String = String.Empty


    ' If SomethingWentWrong
    Dim iSomethingWentWrongTimer As Integer = 0
    Dim iSomethingWrongTimerMax As Integer = 40
    Dim bSecondMeasurementRun As Boolean = False

    ''' <summary>
    ''' Both stay False until loading has finished, so handlers that fire while the designer sets
    ''' initial values can tell that loading is not yet complete.
    ''' </summary>
    Dim bUserControlCompletelyLoaded As Boolean = False
    Dim bParentFormCompletelyLoaded As Boolean = False


    ' If SomethingWentWrong
    Dim iSomethingWentWrongInADCCalibrationState As Integer = 0


    'States
    Dim iADCCalibrationState As Integer = 0
    Dim iADCCalibrationNextState As Integer = 0
    Dim iADCCalibrationDecodeState As Integer = 0

    ' Die sind individuell Pro Modul zu definieren
    Dim lst_lADCOffsetBEFORECalibration As New List(Of Long)
    ''' <summary>
    ''' These lists hold Long values, so entries are whole raw numbers and cannot carry fractional
    ''' volts.
    ''' </summary>
    Dim lst_lADCGainBEFORECalibration As New List(Of Long)
    Dim lst_lADCOffsetAFTERCalibration As New List(Of Long)
    Dim lst_lADCGainAFTERCalibration As New List(Of Long)

    Dim lst_lADCMeassuredValues As New List(Of Long)


    ''' <summary>
    ''' If the difference is taken as max minus min, a max of 100 and a min of 96 counts give 4
    ''' counts, which is 4 × 0.000305 = 0.00122 V of spread.
    ''' </summary>
    Dim dCalcAverageADCValueMaxValue As Double
    Dim dCalcAverageADCValueMinValue As Double
    Dim dCalcAverageADCValueDifference As Double


    Dim iCalcAverageADCValueCounter As Integer


    Dim lADCOffset As Long
    Dim lADCGain As Long

    Dim dADCOffset As Double
    Dim dADCGain As Double


    ' Systemtakt [TDMA : 50.000ms/TDMA] ; 20TDMA-Takte/Sekunde
    ' [Get ADC-Values Every 100ms]
    ' Unlucky case:
    ' 0TDMA    : 1. Kommando wird bearbeitet
    ' 1TDMA    : 1. Kommando -> MMUChannel
    ' 21TDMA   : 1. Kommando -> FIFO_Buffer in MMU_DataStorage  / 2. Kommando -> MMUChannel 
    ' 42TDMA   : LastCmd(1.Kommando) Antwort -> im 2. Kommando  / 3. Kommando -> MMUChannel 
    ' 62TDMA   : 2. Kommando -> FIFO_Buffer in MMU_DataStorage  / 3. Kommando -> MMUChannel 
    ' 83TDMA   : LastCmd(2.Kommando) Antwort -> im 3. Kommando  / 4. Kommando -> MMUChannel 
    ' 104TDMA  : 3. Kommando -> FIFO_Buffer in MMU_DataStorage  / 4. Kommando -> MMUChannel 
    ' 125TDMA  : LastCmd(3.Kommando) Antwort -> im 4. Kommando  / 5. Kommando -> MMUChannel 
    ' 146TDMA  : 4. Kommando -> FIFO_Buffer in MMU_DataStorage  / 5. Kommando -> MMUChannel 
    ' 167TDMA  : LastCmd(4.Kommando) Antwort -> im 5. Kommando  / 6. Kommando -> MMUChannel 
    ' 188TDMA  : 5. Kommando -> FIFO_Buffer in MMU_DataStorage  / 6. Kommando -> MMUChannel 
    ' 209TDMA  : LastCmd(5.Kommando) Antwort -> im 6. Kommando  / 7. Kommando -> MMUChannel 
    ' 230TDMA  : 6. Kommando -> FIFO_Buffer in MMU_DataStorage  / 7. Kommando -> MMUChannel 
    ' 251TDMA  : LastCmd(6.Kommando) Antwort -> im 7. Kommando  / 8. Kommando -> MMUChannel 
    ' 272TDMA  : 7. Kommando -> FIFO_Buffer in MMU_DataStorage  / 8. Kommando -> MMUChannel 
    ' 273TDMA  : LastCmd(7.Kommando) Antwort -> im 8. Kommando 
    ' 274TDMA  : 8. Kommando -> FIFO_Buffer in MMU_DataStorage  
    ' 275TDMA  : LastCmd(8.Kommando) Antwort -> FIFO_Buffer in MMU_DataStorage
    ' 276TDMA  : 3. Wert in die Augenscheingefahrene Tabelle übernehmen
    ' 277TDMA  : 1. & 2. Wert in die Augenscheingefahrene Tabelle übernehmen
    ' 278TDMA  : Tabelle ist komplett VORBEI

    '[1. Zyklus]
    'Timer nach 70TDMA: 
    '                   1. Tabelle : 1Wert  (23,33%)
    '                   2. Tabelle : 1Wert
    'Timer nach 210TDMA: 
    '                   1. Tabelle : 3Wert  (70%)
    '                   2. Tabelle : 3Wert

    Dim iTimerWaitStates As Integer
    ''' <summary>
    ''' Read the timeline above before changing this. The reply to a command only returns inside the
    ''' next command, so a value seen in one tick can stem from an earlier command.
    ''' </summary>
    Const ciTimerWaitStatesMax As Integer = 1


    '[1. Zyklus]
    'Kurz bevor der Timer die 276TDMA (= 3. Einträge) ausführt:
    '                   weißt er die Einträge den Tabellen zu. (T1:3Wert, T2:3Wert)

    Dim iSkipTimerExecutionCounter As Integer


    ' Variables Used in More Than two States
    ' Array für Speicherung und Berechnung von Istwert und Mittelwert
    Dim dMainADCValue As Double

    Dim bContentIsWritten As Boolean = False
    ''' <summary>
    ''' Starts False, so a run calibrates unless this flag is set first.
    ''' </summary>
    Dim bJustMeassureValuesDontCalibrate As Boolean = False

    Dim sFSPNumberForImageGenerator As String = String.Empty
    Dim bFSPxxx_FSPImageStatus_Bit0_FSPImgReady As Boolean

    Dim sFSP017_DataStorageStatus_Data As String = String.Empty
    Dim sFSP018_DataStorageCfg_Data As String = String.Empty

    Dim iExpectedDataFromDataStorageModul As Integer = 0



    ' 01.08.2015: Values will be read, but not BEFORE Calibration
    Dim bJustReadSettings As Boolean = False
    ' 01.08.2015: Values will be read, but not BEFORE Calibration


    ' disable Controls of cal window during Cal time
    Dim lstOfEnabledControlsWhenCalibrationStarts As New List(Of Control)
    ' disable Controls of cal window during Cal time



    ''' <summary>
    ''' InitializeComponent creates every WithEvents control and attaches the Handles clauses. No
    ''' code that touches a control may run before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
