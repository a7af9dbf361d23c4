' Declares the controls and private state of a designer-generated form class that shows a module's
' name, its digital and analog supply voltages, regulator and environment temperatures, ADC
' readings and four DAC multiplexer settings, and that implements interfaces for interlock lists,
' module naming, a configuration checkbox and sending module configuration. The WithEvents fields
' let event handlers declared with Handles elsewhere in the class attach to each control by name.
' Double fields hold the numeric readings, and paired Const minimum and maximum values give the
' accepted band for each reading. These declarations hold no logic of their own.
Imports System.Runtime.InteropServices
Imports ShowMsg

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ADIOM_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being a TextBox, the module name here is free text with no length or character limit set in
    ''' these declarations.
    ''' </summary>
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Has the same name after its "I" as the implemented interface
    ''' Ichk_AddConfigurationToParameters.
    ''' </summary>
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each label ending in _Value pairs with the caption label of the same name without that
    ''' suffix, declared below, so lbl_ModuleDigitalPowerPos1_2V_Value sits beside the caption
    ''' lbl_ModuleDigitalPowerPos1_2V.
    ''' </summary>
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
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
    Friend WithEvents lbl_Environment_ADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_MultiplexedADCValues As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Comparator As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_AnalogInputValues As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_DigitalSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_AnalogSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Status As System.Windows.Forms.Label
    ''' <summary>
    ''' A nibble is 4 bits, so these four labels, numbered 0 to 3, cover 16 bits in all.
    ''' </summary>
    Friend WithEvents lbl_ICJX_Nibble3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ICJX_Nibble2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ICJX_Nibble1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ICJX_Nibble0 As System.Windows.Forms.Label
    Friend WithEvents bl_ICJX_IOStageConfiguration As System.Windows.Forms.Label
    Friend WithEvents lbl_ICJX_ADCMultiplexerOnExtensionBoard As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_TimerSettings As System.Windows.Forms.Label
    ''' <summary>
    ''' Custom user controls whose behaviour lives in their own types.
    ''' </summary>
    Friend WithEvents UserControl_ADCCalibration As uc_ADCCalibration
    Friend WithEvents UserControl_intFunctionGenerator As uc_intFunctionGenerator
    Friend WithEvents btn_WriteDACConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_DAC4Configuration As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC3Configuration As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC2Configuration As System.Windows.Forms.Label
    Friend WithEvents lbl_DACConfiguration As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC1Configuration As System.Windows.Forms.Label
    ''' <summary>
    ''' The four MuxControl fields are declared in the order 3, 2, 4, 1. Declaration order has no
    ''' effect, and only the number in each name matches it to its lbl_DACnConfiguration caption.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    '****************************************************************************************************
    'variables needed to make an module start possible 


    '****************************************************************************************************


    'number of module interlocks
    Private Const ciNumberOfModuleInterlocks As Integer = 24


    ''' <summary>
    ''' As an Integer field it starts at 0 until the class assigns it.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer


    Private strctModulePosition As strct_USIModuleNbrModuleActive

#Region "environmental parameters"

    '******************************************************** DAC Gain / Offset
    'min and max values of gain and offset parameters for the DACs
    Private Const cdMinDACGainValue As Double = CDbl(0)
    ''' <summary>
    ''' The gain band is 0 to 1.9, so a gain of exactly 0 is inside it and the span is 1.9.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = CDbl(1.9)

    ''' <summary>
    ''' The offset band runs from -10 to +10, a width of 20. Max is declared before Min here.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = CDbl(10)
    Private Const cdMinDACOffsetValue As Double = CDbl(-10)
    '******************************************************** DAC Gain / Offset

    '******************************************************** ADC values
    'current value (diag byte) of the ADC primary channel
    Private dMainADCValue As Double

    ''' <summary>
    ''' The four multiplexed channel readings are kept apart from dMainADCValue, one Double per
    ''' channel, numbered 1 to 4.
    ''' </summary>
    Private dMuxedADCValueChannel1 As Double
    Private dMuxedADCValueChannel2 As Double
    Private dMuxedADCValueChannel3 As Double
    Private dMuxedADCValueChannel4 As Double
    '******************************************************** ADC values

    '******************************************************** digital and analog power
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = CDbl(1.5)
    ''' <summary>
    ''' Bands for the digital rails: 2.5 V allows 2.3 to 2.7, 3.3 V allows 3.1 to 3.5 and 5.0 V
    ''' allows 4.8 to 5.2, each ±0.2. The 1.2 V rail allows 1.0 to 1.5, which is -0.2 and +0.3
    ''' around 1.2.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = CDbl(2.7)
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = CDbl(3.5)
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = CDbl(5.2)

    ''' <summary>
    ''' The 2.75 V analog rail allows 2.55 to 2.95, ±0.2.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = CDbl(2.95)
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = CDbl(5.2)
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = CDbl(15.3)
    ''' <summary>
    ''' For the negative rail the "max" is the less negative bound. With Min -15.3 and Max -14.7, a
    ''' reading of -15.0 passes Min &lt;= value &lt;= Max, while a test on magnitude would need the
    ''' bounds swapped.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = CDbl(-14.7)

    Private Const cdMinModuleDigitalPowerPos1_2V As Double = CDbl(1.0)
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = CDbl(2.3)
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = CDbl(3.1)
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = CDbl(4.8)

    Private Const cdMinModuleAnalogPowerPos2_75V As Double = CDbl(2.55)
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = CDbl(4.8)
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = CDbl(14.7)
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = CDbl(-15.3)

    ''' <summary>
    ''' These fields start at 0.0. That is below every positive-rail minimum, and above -14.7, the
    ''' negative-rail maximum, so a reading that is never set falls outside every band.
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
    ''' Threshold and input values for the positive and negative direct analog interlocks. No Const
    ''' bounds for them are declared here.
    ''' </summary>
    Private dThresholdAnIntlkPosDirect As Double
    Private dThresholdAnIntlkNegDirect As Double
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkNegDirect As Double
    '******************************************************** digital and analog power

    '******************************************************** temperatures
    Private dDigitalRegulatorTemperatureValue As Double
    ''' <summary>
    ''' Each temperature reading has its own field, with bounds declared below.
    ''' </summary>
    Private dAnalogRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double

    ''' <summary>
    ''' Every maximum in this group is 55, and the matching minima below are all 10, giving each
    ''' temperature the same 10 to 55 band.
    ''' </summary>
    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = CDbl(55)
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = CDbl(55)
    Private Const cdMaxEnvironmentTemperatureValue As Double = CDbl(55)
    ''' <summary>
    ''' This is a constant even though it uses the d prefix of the variable fields and not the cd
    ''' prefix of the other constants.
    ''' </summary>
    Private Const dMaxADCTemperatureValue As Double = CDbl(55)

    Private Const cdMinDigitalRegulatorTemperatureValue As Double = CDbl(10)
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = CDbl(10)
    Private Const cdMinEnvironmentTemperatureValue As Double = CDbl(10)
    ''' <summary>
    ''' Lower bound 10, the same as the three other temperature minima.
    ''' </summary>
    Private Const dMinADCTemperatureValue As Double = CDbl(10)

    '******************************************************** temperatures

#End Region

End Class
End Namespace
