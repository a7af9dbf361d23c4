' Declares part of a partial Windows Forms class that implements several interlock and module
' configuration interfaces, and holds its constants and per-instance state. It defines a lower and
' an upper voltage bound for each module supply rail, plus fields for the measured rail voltages,
' the main ADC value, the analog interlock thresholds and inputs, and two temperature readings.
' The fields share rail and interlock suffixes with the constants, so each value can be matched to
' its bounds or threshold.
Imports System.Runtime.InteropServices

Imports ACU_Controls
Imports ACU_Controls.InterlocklistControlVII
Imports MessagingToolkit.QRCode

Imports itextsharp.text
Imports itextsharp.text.pdf
Imports ZedGraph

Imports System.ComponentModel

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADC_24Bits_Class2_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

#Region "Constants"

    ''' <summary>
    ''' Held as text rather than as a Double, so it must be parsed before it is used in arithmetic.
    ''' </summary>
    Private Const csUnityCorrectionFactor As String = "1"

    ''' <summary> Number of module interlocks. </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 5

#End Region

#Region "Variables"

    ''' <summary> Temperature graph counter. </summary>
    Private iTemperatureGraphCounter As Integer

    ''' <summary>
    ''' Each upper bound pairs with a lower bound of the same suffix below. For example, the 1.2 V
    ''' rail spans 1.0 to 1.5, which is not symmetric around 1.2.
    ''' </summary>
    Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.75
    Const cdMaxModuleAnalogPowerPos3_0V As Double = 3.2
    Const cdMaxModuleAnalogPowerPos15_0V As Double = 15.3
    ''' <summary>
    ''' The upper bound -14.7 is numerically greater than the lower bound -15.3, but smaller in
    ''' magnitude. Range checks therefore have to compare signed values, not absolute ones.
    ''' </summary>
    Const cdMaxModuleAnalogPowerNeg15_0V As Double = -14.7

    Const cdMinModuleDigitalPowerPos1_2V As Double = 1
    Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    ''' <summary>
    ''' The 2.75 V window is 2.65 to 2.75, so its upper bound equals the nominal value itself.
    ''' </summary>
    Const cdMinModuleAnalogPowerPos2_75V As Double = 2.65
    Const cdMinModuleAnalogPowerPos3_0V As Double = 2.8
    Const cdMinModuleAnalogPowerPos15_0V As Double = 14.7
    Const cdMinModuleAnalogPowerNeg15_0V As Double = -15.3

    ''' <summary> Number of skipping timer execution cycles. </summary>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary> Psdac Module Index. </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive

    Private strctTemperaturControlPIController As strct_TemperaturControlPIController

    Private dMainADCValue As Double

    ''' <summary>
    ''' Each measured rail field has the same suffix as one Max/Min constant pair, which gives the
    ''' range it can be compared against.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos3_0V As Double
    Private dModuleAnalogPowerPos15_0V As Double
    Private dModuleAnalogPowerNeg15_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double

    ''' <summary>
    ''' Threshold and input fields use the same four suffixes, so each interlock input has exactly
    ''' one matching threshold.
    ''' </summary>
    Private dThresholdAnIntlkPosDirect As Double
    Private dThresholdAnIntlkPosFilter As Double
    Private dThresholdAnIntlkNegDirect As Double
    Private dThresholdAnIntlkNegFilter As Double

    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkPosFilter As Double
    Private dInputAnIntlkNegDirect As Double
    Private dInputAnIntlkNegFilter As Double

    Private dFSP053_HDC1080_TemperatureValues As Double
    Private dFSP068_INA237_TemperatureValues As Double

#End Region

End Class
End Namespace
