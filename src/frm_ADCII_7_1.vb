' Declares the fields of a Windows Forms dialog for one power module: the designer-created labels,
' buttons, text box, tab page and custom controls, plus the constants and variables the class's
' methods share as state. The voltage constants come in min/max pairs per supply rail, and the
' temperature constants come in min/max pairs per sensor. Each pair bounds an accepted range for
' the variable of the same name suffix. Option Strict On forbids implicit narrowing and late
' binding, so text from controls must be converted explicitly before it is stored in these Double
' and Integer fields. The form also implements several interlock, module-name and configuration
' interfaces.
Option Explicit On 
Option Strict On

Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Threading
Imports System.Enum
Imports System.IO.Ports

Imports NationalInstruments.NI4882

Imports System.Reflection
Imports System.ComponentModel.TypeConverter
Imports System.Data.SqlClient
Imports System.Math

Imports ZedGraph
Imports System.Drawing.Drawing2D

Imports ACU_Controls

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ADCII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, _
        IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so handlers that use Handles clauses stay
    ''' attached when the designer assigns a new instance to the field.
    ''' </summary>
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_Interlocks As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Status As System.Windows.Forms.Label
    Friend WithEvents UserControl_ADCCalibration As uc_ADCCalibration
    Friend WithEvents lbl_Errors As System.Windows.Forms.Label
    Friend WithEvents lbl_Warnings As System.Windows.Forms.Label
    Friend WithEvents lbl_Parameters As System.Windows.Forms.Label
    Friend WithEvents mux_CorrFactorSelector As ACU_Controls.MuxControl
    Friend WithEvents tltp_ADC_7_1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_CorrFator As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectedCorrFactor As System.Windows.Forms.Label
    Friend WithEvents UserControl_DataLogger As uc_DataLogger
    Friend WithEvents lbl_TempControl_PI_Controller_PI_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_PI_Controller_I_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_PI_Controller_P_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControlDifferenceInV As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControlDifferenceInC As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_SetValue As System.Windows.Forms.Label
    Friend WithEvents lbl_TempControl_ActValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Values_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerOutputs_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_PI As System.Windows.Forms.Label
    Friend WithEvents lbl_I As System.Windows.Forms.Label
    Friend WithEvents lbl_Difference As System.Windows.Forms.Label
    Friend WithEvents lbl_P As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Values_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerOutputs_Rect As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The strctTemperaturControlPIController field holds the PI configuration, and the read/set PI
    ''' configuration buttons sit beside this control.
    ''' </summary>
    Friend WithEvents PiControllerControl As ACU_Controls.PIControllerControl
    ''' <summary>
    ''' Holds set value A as text; under Option Strict On it must be parsed explicitly before use as
    ''' a number.
    ''' </summary>
    Friend WithEvents tbo_SetValue_A As System.Windows.Forms.TextBox
    Friend WithEvents btn_ReadTempContrPIConfiguration As System.Windows.Forms.Button
    Friend WithEvents btn_SetTempContrPIConfiguration As System.Windows.Forms.Button
    Friend WithEvents lbl_SetValueA_C As System.Windows.Forms.Label
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents lbl_Settings_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Settings_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueA As System.Windows.Forms.Label
    Friend WithEvents lbl_CorrFatorRect As System.Windows.Forms.Label
    Friend WithEvents TabUSI2RAM As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_USI2RAM_Bridge As ACU_Controls.USI2RAM_Bridge

    ''' <summary>
    ''' Kept as the string "1", the neutral multiply-by-one correction factor, rather than as a
    ''' numeric value.
    ''' </summary>
    Private Const csUnityCorrectionFactor As String = "1"

    ''' <summary>
    ''' Fixed count of module interlocks, five.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 5

    ' Support for average calculation of temperature values
    Private iTemperatureGraphCounter As Integer


    ' Parameter for Module Digital Supply temperature checking
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Upper limits for the digital rails; each one pairs with the Min constant of the same suffix
    ''' further down.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2

    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail the maximum (-11.8) is the value nearer zero, so a reading of -12.0 V
    ''' lies inside the window because -12.5 &lt;= -12.0 &lt;= -11.8 under ordinary numeric
    ''' comparison.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' Lower limits matching the maxima above. For example, the 1.2 V rail is bounded by 1.0 to 1.5
    ''' V, which is -0.2/+0.3 around nominal, and the 3.3 V rail by 3.1 to 3.5 V.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8

    ''' <summary>
    ''' The 2.75 V analog rail window runs from 2.55 to 2.95, symmetric at ±0.2 V. The 5.0 V rails
    ''' use 4.8 to 5.2 in both the digital and analog groups.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ' Parameter for Temperature Controller

    ' Variable for temperature controller values

    Private iSkipTimerExecutionCounter As Integer

    ' Parameter for the electrometer calibration
    Private strctModulePosition As strct_USIModuleNbrModuleActive

    ' Parameter for Temperature Controller PI Configuration
    Private strctTemperaturControlPIController As strct_TemperaturControlPIController

    ' Variables for the ADC values
    Private dMainADCValue As Double
    ''' <summary>
    ''' One reading per supply rail, named to match the limit constants so that each value pairs
    ''' with exactly one min and one max.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos5_0V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double
    ''' <summary>
    ''' Thresholds are split by polarity (Pos/Neg) and by Direct/Filter path, four in all.
    ''' </summary>
    Private dThresholdAnIntlkPosDirect As Double
    Private dThresholdAnIntlkPosFilter As Double
    Private dThresholdAnIntlkNegDirect As Double
    Private dThresholdAnIntlkNegFilter As Double
    ''' <summary>
    ''' Each input field has one threshold field above with the same suffix.
    ''' </summary>
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkPosFilter As Double
    Private dInputAnIntlkNegDirect As Double
    Private dInputAnIntlkNegFilter As Double

    ' Parameter for Module Temperatures checking
    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = 50.0
    ''' <summary>
    ''' All four sensors share the same upper limit of 50.0.
    ''' </summary>
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = 50.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0
    Private Const cdMaxADCTemperatureValue As Double = 50.0

    ''' <summary>
    ''' All four sensors share the lower limit of 10.0, so every temperature must lie between 10.0
    ''' and 50.0. A reading of 9.5 falls below the window on any sensor.
    ''' </summary>
    Private Const cdMinDigitalRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinEnvironmentTemperatureValue As Double = 10.0
    Private Const cdMinADCTemperatureValue As Double = 10.0

    ' Variables for the Temperature values
    Private dDigitalRegulatorTemperatureValue As Double
    ''' <summary>
    ''' Temperature readings named to match the Min/Max temperature constants above.
    ''' </summary>
    Private dAnalogRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double
    Private dADCTemperatureValue As Double

    'functions

End Class
End Namespace
