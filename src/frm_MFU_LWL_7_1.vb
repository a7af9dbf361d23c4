' Declares part of a Windows Forms class that also implements ISendModuleConfiguration and
' Ichk_AddConfigurationToParameters. Labels, a tab page and a serial-communication user control
' are exposed as WithEvents fields, so handlers can bind to them through Handles clauses. Supply
' voltages and temperatures are kept as Double fields, and most of them have a pair of Min and Max
' constants that set their window. Further constants bound the DAC gain, the DAC offset and two
' counter limits.
Imports System.Threading

Imports System.Xml                                  ' NEU: Imports der --> .NET XML-Bibliothek
Imports System.Xml.XPath

Imports ACU_Controls

Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are declared WithEvents, reassigning a field moves every Handles-clause
    ''' subscription over to the newly assigned control.
    ''' </summary>
    Friend WithEvents lbl_SwitchFiringSignalC1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFiringSignalC2_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFiringSignalC1_1 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFiringSignalCx As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput3 As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput4 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput5 As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput6 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lbl_UstatCompOut_PWMDrive_C2 As System.Windows.Forms.Label
    Friend WithEvents lbl_UstatCompOut_PWMDrive_C1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFireingSignalPreMux As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand1Mux As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchV5V6 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFiringSignal As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalSetValue_3 As System.Windows.Forms.Label
    Friend WithEvents TabSerialCom As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_SerialCom_4x As uc_SerialCom_4x

    Private strctModulePosition As strct_USIModuleNbrModuleActive


    Private dateMFURealtimeClock As Date

    ''' <summary>
    ''' A Const with no access modifier is private to the class, and its value of 10 is fixed at
    ''' compile time, the same as the next constant.
    ''' </summary>
    Const ciTimerExtensionCounterMax As Integer = 10

    Const ciMFUCommandNOPTimerMax As Integer = 10


    ''' <summary>
    ''' Every voltage field except the two pad fields has Min and Max constants below; for the 1.2 V
    ''' rail the window is 1 to 1.5, which reaches 0.3 above 1.2 but only 0.2 below it.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModulePowerPad1 As Double
    Private dModulePowerPad2 As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail the Max of -11.8 is numerically larger than the Min of -12.5, so the
    ''' test Min ≤ value ≤ Max holds for -12, just as it does for the positive rails.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ''' <summary>
    ''' All three temperatures share the window 10 to 50. The environment minimum is spelled
    ''' Envirement while its maximum is spelled Environment, so each name must be written exactly as
    ''' it stands.
    ''' </summary>
    Private dDCDCConverterTemperatureValue As Double
    Private dRegulatorTemperatureValue As Double
    Private dEnvirementTemperatureValue As Double

    Private Const cdMaxDCDCConverterTemperatureValue As Double = 50
    Private Const cdMaxRegulatorTemperatureValue As Double = 50
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50

    Private Const cdMinDCDCConverterTemperatureValue As Double = 10
    Private Const cdMinRegulatorTemperatureValue As Double = 10
    Private Const cdMinEnvirementTemperatureValue As Double = 10

    ' DAC Gain values
    Private Const cdMinDACGainValue As Double = 0
    ''' <summary>
    ''' Gain runs from 0 to 1.9 inclusive of zero, so a gain of 0 falls inside the range.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 1.9

    ' DAC Offset Textbox
    Private Const cdMaxDACOffsetValue As Double = 10   ' V
    ''' <summary>
    ''' The offset range is symmetric, from -10 to 10, in volts as noted on the maximum.
    ''' </summary>
    Private Const cdMinDACOffsetValue As Double = -10

#Region "API-Calls for detecting active window"

    'This piece of code is needed to get the information about the active window

#End Region

End Class
End Namespace
