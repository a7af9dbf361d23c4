' Declares a Windows Forms form that implements ISendModuleConfiguration and
' Ichk_AddConfigurationToParameters. It also declares its label, tab page and uc_SerialCom_4x
' control fields, plus the values it keeps between calls. Measured supply voltages and three
' temperatures are held as Double fields, and each supply rail and temperature is paired with
' Const lower and upper limits. A realtime clock date, a module position structure, two timer
' counter caps and DAC gain and offset bounds complete the stored state.
Imports System.ComponentModel
Imports ACU_Controls
Imports System.Math
Imports System.Threading
Imports NationalInstruments.NI4882
Imports System.Drawing.Drawing2D
Imports System.IO.Ports.SerialPort

Namespace Power_Config_Advanced

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Friend Class frm_MFU_LWL_7_0
        Inherits System.Windows.Forms.Form
        Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

        'Wird vom Windows Form-Designer benötigt.
        Private components As System.ComponentModel.IContainer

        ''' <summary>
        ''' Declared WithEvents so that handlers in this class can bind to these controls through
        ''' Handles clauses.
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
        ''' <summary>
        ''' Typed as the project's uc_SerialCom_4x user control rather than a standard Windows Forms
        ''' control.
        ''' </summary>
        Friend WithEvents UserControl_SerialCom_4x As uc_SerialCom_4x

#Region "Moduleconfiguration"
        ''' <summary>
        ''' Until assigned, this holds the Date default of midnight on 1 January of year 1.
        ''' </summary>
        Private dateMFURealtimeClock As Date
#End Region

#Region "Timer extonsion"
        ''' <summary>
        ''' Both caps are 10, and as Const values they are compiled into each use, so changing one
        ''' needs a rebuild.
        ''' </summary>
        Private Const ciTimerExtensionCounterMax As Integer = 10
        Private Const ciMFUCommandNOPTimerMax As Integer = 10
#End Region

        Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

#Region "Environment values"
        ''' <summary>
        ''' Each rail reading has a matching cdMin and cdMax pair below, except the two power pad
        ''' fields.
        ''' </summary>
        Private dModuleDigitalPowerPos1_2V As Double
        Private dModuleDigitalPowerPos2_5V As Double
        Private dModuleDigitalPowerPos3_3V As Double
        Private dModuleDigitalPowerPos5_0V As Double
        Private dModulePowerPad1 As Double
        Private dModulePowerPad2 As Double
        Private dModuleAnalogPowerPos12_0V As Double
        Private dModuleAnalogPowerNeg12_0V As Double

        ''' <summary>
        ''' The windows are not symmetric around nominal: 1.2 V allows 1.0 to 1.5, while 3.3 V
        ''' allows 3.1 to 3.5 and 5.0 V allows 4.8 to 5.2, each a plus or minus 0.2 band.
        ''' </summary>
        Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
        Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
        Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
        Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
        Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
        ''' <summary>
        ''' For the negative rail the Max constant is the less negative bound, so the window runs
        ''' from -12.5 up to -11.8, and a test of min &lt;= value &lt;= max still holds.
        ''' </summary>
        Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8
        Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
        Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
        Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
        Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
        Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
        Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

        ''' <summary>
        ''' These three temperature readings share the same window of 10.0 to 50.0 set by the
        ''' constants below.
        ''' </summary>
        Private dDCDCConverterTemperatureValue As Double
        Private dRegulatorTemperatureValue As Double
        Private dEnvirementTemperatureValue As Double

        Private Const cdMaxDCDCConverterTemperatureValue As Double = 50.0
        Private Const cdMaxRegulatorTemperatureValue As Double = 50.0
        Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0
        Private Const cdMinDCDCConverterTemperatureValue As Double = 10.0
        Private Const cdMinRegulatorTemperatureValue As Double = 10.0
        Private Const cdMinEnvirementTemperatureValue As Double = 10.0
#End Region

#Region "DAC"
        ''' <summary>
        ''' The gain bounds span 0.0 to 1.9, while the offset bounds are symmetric at -10.0 to 10.0.
        ''' </summary>
        Private Const cdMinDACGainValue As Double = 0.0
        Private Const cdMaxDACGainValue As Double = 1.9
        Private Const cdMaxDACOffsetValue As Double = 10.0
        Private Const cdMinDACOffsetValue As Double = -10.0
#End Region

    End Class
End Namespace
