Imports System.IO.Ports                                                         ' System.IO.Ports (seriell) einbinden
Imports System.Threading
Imports System.ComponentModel                                                   ' Wird für Backgroundworker benötigt
Imports System.Math
Imports System.Text.RegularExpressions                                          ' für Suchen/Ersetzen mittels RegEx
Imports System.Globalization                                                   ' für die Kultur von Dezimaltrennzeichen
Imports System.Resources                                                        ' für den Zugriff auf embeded resource
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Text
Imports ZedGraph
Imports System.Windows.Forms.DataVisualization.Charting
Imports NationalInstruments.NI4882
Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ZFCPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Visual Form Editor benötigt Variable ComponeNTENTen
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
    Friend WithEvents lbl_SupplyAnalog As System.Windows.Forms.Label
    Friend WithEvents lbl_SuppliesDigital As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Environment_FieldActValueADC_18b As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Comparator As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ADC16bChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_DigitalSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_AnalogSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ZFC_CmdGen As System.Windows.Forms.Label
    Friend WithEvents lbl_DigComparators As System.Windows.Forms.Label
    Friend WithEvents btn_WriteComparatorSettingsIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_DigComparartors_DigComparators As System.Windows.Forms.Label
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UserControl_ADCCalibration As Power_Config_Advanced.uc_ADCCalibration


#Region "Deklarationen"


    '************************************************************************************************************************************************************
    '************************************************************  Deklarationen ********************************************************************************
    '************************************************************************************************************************************************************

#Region "Deklaration allgemeiner Variablen"


    ' Timer
    ''' <summary>
    ''' Holds how many timer iterations have been skipped so far. It means nothing before the timer
    ''' has started.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer                                     ' Zählt die Anzahl der Iterationen, die übersprungen wurden

    ''' <summary>
    ''' Holds the module's position together with its bModuleActive flag in a single value, so both
    ''' are read as one.
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive                          ' Struktur um die Position des Moduls und dessen bModuleActive zu erhalten

#End Region

#Region "Deklaration der DAC (A,B,C,D) Variablen"


#End Region


#Region "Deklaration Adder Variablen"



#End Region


#Region "Deklaration Difference Multiplier Variablen"


#End Region

#Region "Deklaration der PI Controller Variablen"


#End Region

    ''' <summary>
    ''' Number of module interlocks, 24. Anything indexed from zero over these interlocks runs from
    ''' 0 to 23.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 24
    ''' <summary>
    ''' The Xn comparator threshold limits already contain the tolerance, so no further margin
    ''' belongs on top of them. The window is symmetric, -10 to +10, and both ends are part of the
    ''' allowed range.
    ''' </summary>
    Private Const cdComparatorXnMaxTreshold As Double = 10                                        ' Die Maximal-Werte beinhalten die Toleranz
    Private Const cdComparatorXnMinTreshold As Double = -10                                       ' Die Minimal-Werte beinhalten die Toleranz

    ''' <summary>
    ''' DAC gain is bounded from 0 to 1.9. Zero lies inside this range, so a gain of 0 is not
    ''' rejected by these limits alone.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 1.9                                               ' Der maximale Wert für DAC(Gain) shall heir deklariert werden 
    Private Const cdMinDACGainValue As Double = 0                                                 ' Der minimale Wert für DAC(Gain) shall heir deklariert werden
    Private dMainADCValue As Double

#Region "Spannungs-/Temperaturüberwachung deklarieren"


    ''' <summary>
    ''' Upper bound for the 1.2 V digital rail. Together with the 1.0 V minimum the window is
    ''' lopsided around the nominal, -0.2 V and +0.3 V, unlike the other rails.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5                                           ' Der Maximalwert für die Spannungsüberwachung.
    ''' <summary>
    ''' The 2.5 V, 3.3 V and 5.0 V digital rails each allow 0.2 V either side of nominal. For
    ''' example, the 2.5 V rail is accepted from 2.3 to 2.7 V.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7                                           ' Der Maximalwert für die Spannungsüberwachung.
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5                                           ' Der Maximalwert für die Spannungsüberwachung.
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2                                           ' Der Maximalwert für die Spannungsüberwachung.

    ''' <summary>
    ''' The 2.75 V analog rail also allows 0.2 V either side, so 2.55 to 2.95 V. The 5.0 V analog
    ''' rail uses the same 4.8 to 5.2 V window as the 5.0 V digital rail.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95                                          ' Der Maximalwert für die Spannungsüberwachung.
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2                                           ' Der Maximalwert für die Spannungsüberwachung.
    ''' <summary>
    ''' The +15 V analog rail allows 0.3 V either side, so 14.7 to 15.3 V.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos15_0V As Double = 15.3                                          ' Der Maximalwert für die Spannungsüberwachung.
    ''' <summary>
    ''' For the negative rail the maximum is the value nearer zero, so -14.7 is the upper bound and
    ''' -15.3 the lower one. A check of Min &lt;= value &lt;= Max works unchanged for this rail, but
    ''' swapping the two constants would flag every healthy reading as out of range.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg15_0V As Double = -14.7                                         ' Der Maximalwert für die Spannungsüberwachung.

    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0                                           ' Der minimalwert für die Spannungsüberwachung.
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3                                           ' Der minimalwert für die Spannungsüberwachung.
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1                                           ' Der minimalwert für die Spannungsüberwachung.
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8                                           ' Der minimalwert für die Spannungsüberwachung.

    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55                                          ' Der minimalwert für die Spannungsüberwachung.
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8                                           ' Der minimalwert für die Spannungsüberwachung.
    Private Const cdMinModuleAnalogPowerPos15_0V As Double = 14.7                                          ' Der minimalwert für die Spannungsüberwachung.
    ''' <summary>
    ''' Lower bound of the negative analog rail, the more negative of the pair. The nominal -15 V
    ''' reading sits 0.3 V inside either limit, mirroring the +15 V rail.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerNeg15_0V As Double = -15.3                                         ' Der minimalwert für die Spannungsüberwachung.

    ''' <summary>
    ''' Measured digital supply readings. Each name carries the nominal voltage that its Min and Max
    ''' constants above are built around.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double

    ''' <summary>
    ''' Measured analog supply readings. The negative rail holds a negative value, which fits the
    ''' signed limits above.
    ''' </summary>
    Private dModuleAnalogPowerPos5_0V As Double
    Private dModuleAnalogPowerPos15_0V As Double
    Private dModuleAnalogPowerNeg15_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double

    ''' <summary>
    ''' Thresholds and inputs of the analog interlock, kept apart for the positive and the negative
    ''' direct path.
    ''' </summary>
    Private dThresholdAnIntlkPosDirect As Double
    Private dThresholdAnIntlkNegDirect As Double
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkNegDirect As Double

#End Region

#Region "Temperaturüberwachung Variablen"
    ''' <summary>
    ''' Both regulator temperatures and the environment temperature share one window, 10 to 55. Each
    ''' has its own pair of constants, so one limit can be changed without touching the others.
    ''' </summary>
    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = 55.0
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = 55.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 55.0
    Private Const cdMinDigitalRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinEnvironmentTemperatureValue As Double = 10.0
    ''' <summary>
    ''' Measured temperatures, each named to match one Min and Max pair of the temperature window.
    ''' </summary>
    Private dEnvironmentTemperatureValue As Double
    Private dDigitalRegulatorTemperatureValue As Double
    Private dAnalogRegulatorTemperatureValue As Double
#End Region

    Private sModuleSerialNumber As String
#End Region

End Class
End Namespace
