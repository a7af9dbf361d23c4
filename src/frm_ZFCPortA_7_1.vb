' Declares a Windows Forms window as a partial class that holds its designer-created controls and
' the numeric limits and live-value fields for one module's supply rails, temperatures and analog
' comparator interlocks. Each voltage and temperature has a Const maximum and minimum paired with
' a Double field for the actual value, so a reading can be judged against its window. The class
' also takes on seven interfaces covering interlock lists and texts, module naming and sending
' module configuration.
#Region "     Imports Directives"
Option Strict On

Imports System.ComponentModel
Imports ACU_Controls.FormControlStringFunctions
Imports ACU_Controls.ScaleValueFromOnePhysicalUnitToAnother
Imports ACU_Controls.winTimer_CtrlMessages
Imports ACU_Controls.UnitConversion
Imports Power_Config_Advanced.ModuleBase
Imports Power_Config_Advanced.frm_Helper
Imports Power_Config_Advanced.frm_StartScreen
Imports Power_Config_Advanced.mod_Enums
Imports Power_Config_Advanced.mod_MessageLogging
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Constants
#End Region

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frm_ZFCPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets handlers bind through Handles clauses, and
    ''' reassigning a field automatically moves those handlers to the new control.
    ''' </summary>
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
    Friend WithEvents btn_WriteConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_DefineHS_DummyModuleUSI2 As System.Windows.Forms.Button
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' This embedded user control is also declared WithEvents, so events it raises can be handled
    ''' in this form.
    ''' </summary>
    Friend WithEvents UserControl_ADCCalibration As uc_ADCCalibration

#Region "Independent constants"

    ''' <summary>
    ''' The number of module interlocks is fixed at 24. As a Const it is inlined at compile time, so
    ''' any code built against it must be rebuilt if it changes.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 24

#End Region

#Region "Independent variables"

    ''' <summary>
    ''' This counter starts at 0, as every numeric field here does until it is assigned.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    Private strctModulePosition As strct_USIModuleNbrModuleActive

#End Region

#Region "Constants depending on another constant"
    ''' <summary>
    ''' Comparator thresholds span a symmetric window from -10 to +10, which is 20 units wide.
    ''' </summary>
    Private Const cdComparatorXnMaxTreshold As Double = 10
    Private Const cdComparatorXnMinTreshold As Double = -10
    ''' <summary>
    ''' DAC gain is bounded from 0 to 1.9, so a gain of 1.0 lies inside the range and 2.0 falls
    ''' outside it.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 1.9
    Private Const cdMinDACGainValue As Double = 0
#End Region

    Private dMainADCValue As Double


#Region "Self Calibration"

#Region "Calibration task"

#End Region

#End Region

#Region "Module voltages and temperatures values/limits"
    'Max module supply voltages values 
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Each digital maximum sits above its nominal rail. For example, 3.5 for the 3.3 rail is 0.2
    ''' above it.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2

    ''' <summary>
    ''' On the analog side the 2.75 rail allows up to 2.95, a margin of 0.2, while the 15.0 rail
    ''' allows only 0.3 over.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos15_0V As Double = 15.3
    ''' <summary>
    ''' For the negative rail the maximum is the less negative value, -14.7. A reading of -15.0
    ''' therefore lies between this bound and the minimum of -15.3.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg15_0V As Double = -14.7

    'Min module supply voltages values 
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    ''' <summary>
    ''' The digital minimums mirror the maximums, so the 3.3 rail's window runs from 3.1 to 3.5 and
    ''' the 5.0 rail's from 4.8 to 5.2.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8

    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos15_0V As Double = 14.7
    ''' <summary>
    ''' The negative rail's minimum is its more negative bound. Swapping it with the maximum would
    ''' leave a window that no reading could satisfy.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerNeg15_0V As Double = -15.3

    'Module supply voltage actual values
    Private dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Digital readings hold 0.0 before assignment, which is below every digital minimum above.
    ''' </summary>
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double

    Private dModuleAnalogPowerPos5_0V As Double
    Private dModuleAnalogPowerPos15_0V As Double
    Private dModuleAnalogPowerNeg15_0V As Double
    ''' <summary>
    ''' The initial 0.0 of each analog reading lies outside every analog window, including the
    ''' negative rail's window of -15.3 to -14.7.
    ''' </summary>
    Private dModuleAnalogPowerPos2_75V As Double

    'Comparator threshold and input values
    Private dThresholdAnIntlkPosDirect As Double
    Private dThresholdAnIntlkNegDirect As Double
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkNegDirect As Double

    'Temperature constants
    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = 55
    ''' <summary>
    ''' All three temperature sensors share one window from 10 to 55, so 25 passes while 60 exceeds
    ''' each maximum.
    ''' </summary>
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = 55
    Private Const cdMaxEnvironmentTemperatureValue As Double = 55
    Private Const cdMinDigitalRegulatorTemperatureValue As Double = 10
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = 10
    Private Const cdMinEnvironmentTemperatureValue As Double = 10

    'Temperature actual values
    Private dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' Temperature readings start at 0.0, which is under the shared minimum of 10.
    ''' </summary>
    Private dDigitalRegulatorTemperatureValue As Double
    Private dAnalogRegulatorTemperatureValue As Double

    'Module serial number
    Private sModuleSerialNumber As String

#End Region

End Class
End Namespace
