Option Explicit On
Imports System.Runtime.InteropServices
Imports System.Threading
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ZFCPortA_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As Label
    Friend WithEvents lbl_SupplyAnalog As Label
    Friend WithEvents lbl_SuppliesDigital As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lbl_Environment_FieldActValueADC_18b As Label
    Friend WithEvents lbl_Environment_Comparator As Label
    Friend WithEvents lbl_Environment_ADC16bChannels As Label
    Friend WithEvents lbl_Environment_DigitalSupplies As Label
    Friend WithEvents lbl_Environment_AnalogSupplies As Label
    Friend WithEvents lbl_Environment_Status As Label
    Friend WithEvents lbl_Environment_ModuleName As Label
    Friend WithEvents lbl_Environment_ModuleSerialNumber As Label
    Friend WithEvents lbl_Environment_ZFC_CmdGen As Label
    Friend WithEvents pwmc_PWM As ACU_Controls.PWMControlVariableFrequenz_7_3

    ''' <summary>
    ''' Constant which holds the number of all interlocks
    ''' </summary>
    ''' <remarks></remarks>
    Private Const ciNumberOfModuleInterlocks As Integer = 24

    ''' <summary>
    ''' Int which counts to 1000 if the system might be overloaded and 
    ''' the timer1_tick function can't be executed, but have to be skipped.
    ''' After stage 1000 is reached, the timer invokes the neccessary 
    ''' actuallisation of all modules by calling ...init_listOfCheckboxesWhoseValueMustBeUpdated
    ''' This is important for the remembering of actualised values if the user changes the tabsheet
    ''' </summary>
    ''' <remarks></remarks>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' This structure contains the value of UsiPort, Modulenumber and ModuleAvtiveinformation
    ''' </summary>
    ''' <remarks></remarks>
    Private strctModulePosition As strct_USIModuleNbrModuleActive

#Region "Module Parameter"

    ''----------------------- Module Parameter------------------------------
    '------------------DIG_COMP- DIG_COMP - DIG_COMP- DIG_COMP - DIG_COMP- DIG_COMP- DIG_COMP- DIG_COMP- -
    '  Comparators
    ''' <summary>
    ''' Bis zu diesem Wert darf der Komparatoreingangsspannugswert maximal angepasst werden
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdComparatorXnMaxTreshold As Double = 10.0

    ''' <summary>
    ''' Bis zu diesem Wert darf der Komparatoreingangsspannugswert minimal angepasst werden
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdComparatorXnMinTreshold As Double = -10.0


    '  DAC_Gain
    ''' <summary>
    ''' Constante fuer DAC Gainwert
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxDACGainValue As Double = 1.9

    ''' <summary>
    ''' Constante fuer DAC Gainwert
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMinDACGainValue As Double = 0.0

    ''' <summary>
    ''' Haelt den grösstmögliche ADC Messwert
    ''' </summary>
    ''' <remarks></remarks>
    Private dMainADCValue As Double

    ''' <summary>
    ''' Grenzwerte Requirement_ID 1698
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Grenzwerte Requirement_ID 1698
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    ''' <summary>
    ''' Grenzwerte Requirement_ID 1698
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    ''' <summary>
    ''' Grenzwerte Requirement_ID 1698
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' Grenzwerte Requirement_ID 1706
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    ''' <summary>
    ''' Grenzwerte Requirement_ID 1700
    ''' Upper limit: +5.2V, Lower limit: +4.8V
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' Grenzwerte Requirement_ID 1701
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxModuleAnalogPowerPos15_0V As Double = 15.3
    ''' <summary>
    ''' Grenzwerte Requirement_ID 1703
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxModuleAnalogPowerNeg15_0V As Double = -14.7

    ''' <summary>
    ''' Grenzwerte Requirement_ID 1697
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    ''' <summary>
    ''' Grenzwerte Requirement_ID 1697
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    ''' <summary>
    ''' Grenzwerte Requirement_ID 1697
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    ''' <summary>
    ''' Grenzwerte Requirement_ID 1697
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8

    ''' <summary>
    ''' Haelt den aktuell aus dem Modul gelesenen Wert der ModulVersorgungsspannung
    ''' </summary>
    ''' <remarks></remarks>
    Private dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Haelt den aktuell aus dem Modul gelesenen Wert der ModulVersorgungsspannung
    ''' </summary>
    ''' <remarks></remarks>
    Private dModuleDigitalPowerPos2_5V As Double
    ''' <summary>
    ''' Haelt den aktuell aus dem Modul gelesenen Wert der ModulVersorgungsspannung
    ''' </summary>
    ''' <remarks></remarks>
    Private dModuleDigitalPowerPos3_3V As Double
    ''' <summary>
    ''' Haelt den aktuell aus dem Modul gelesenen Wert der ModulVersorgungsspannung
    ''' </summary>
    ''' <remarks></remarks>
    Private dModuleDigitalPowerPos5_0V As Double
    ''' <summary>
    ''' Haelt den aktuell aus dem Modul gelesenen Wert der ModulVersorgungsspannung
    ''' </summary>
    ''' <remarks></remarks>
    Private dModuleAnalogPowerPos5_0V As Double
    ''' <summary>
    ''' Haelt den aktuell aus dem Modul gelesenen Wert der ModulVersorgungsspannung
    ''' </summary>
    ''' <remarks></remarks>
    Private dModuleAnalogPowerPos15_0V As Double
    ''' <summary>
    ''' Haelt den aktuell aus dem Modul gelesenen Wert der ModulVersorgungsspannung
    ''' </summary>
    ''' <remarks></remarks>
    Private dModuleAnalogPowerNeg15_0V As Double
    ''' <summary>
    ''' Haelt den aktuell aus dem Modul gelesenen Wert der ModulVersorgungsspannung
    ''' </summary>
    ''' <remarks></remarks>
    Private dModuleAnalogPowerPos2_75V As Double
    ''' <summary>
    ''' Holds value of ZFC docu #452
    ''' </summary>
    ''' <remarks></remarks>
    Private dThresholdAnIntlkPosDirect As Double
    ''' <summary>
    ''' Holds value of ZFC docu #453
    ''' </summary>
    ''' <remarks></remarks>
    Private dThresholdAnIntlkNegDirect As Double
    ''' <summary>
    ''' Holds the value of the measured input for the comparator
    ''' </summary>
    ''' <remarks></remarks>
    Private dInputAnIntlkPosDirect As Double
    ''' <summary>
    ''' Holds the value of the measured input for the comparator
    ''' </summary>
    ''' <remarks></remarks>
    Private dInputAnIntlkNegDirect As Double

    '' Temperature Values
    ''' <summary>
    ''' max. Temp. of Digital Regulator
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = 55.0
    ''' <summary>
    ''' max. Temp. of Analog Regulator
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = 55.0
    ''' <summary>
    ''' max. Temp. of Enviroment
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMaxEnvironmentTemperatureValue As Double = 55.0

    ''' <summary>
    ''' min. Temp. of Digital Regulator
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMinDigitalRegulatorTemperatureValue As Double = 10.0
    ''' <summary>
    ''' min. Temp. of Analog Regulator
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = 10.0
    ''' <summary>
    ''' min. Temp. of Environment
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cdMinEnvironmentTemperatureValue As Double = 10.0

    ''' <summary>
    ''' Current Temp. of Environment
    ''' </summary>
    ''' <remarks></remarks>
    Private dEnvironmentTemperatureValue As Double

    ''' <summary>
    ''' Current Temp. of Digital Regulator
    ''' </summary>
    ''' <remarks></remarks>
    Private dDigitalRegulatorTemperatureValue As Double
    ''' <summary>
    ''' Current Temp. of AnalogRegulator
    ''' </summary>
    ''' <remarks></remarks>
    Private dAnalogRegulatorTemperatureValue As Double

    ''' <summary>
    ''' Holds the string value of current ModuleSerialNumber
    ''' </summary>
    ''' <remarks></remarks>
    Private sModuleSerialNumber As String                                   'String[8..15]	- The serial number of the module
    Private bMultiLoadMainPC As Boolean


#End Region


End Class
End Namespace
