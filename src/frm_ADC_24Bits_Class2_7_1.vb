Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ADC_24Bits_Class2_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    Private components As System.ComponentModel.IContainer

    Private Const csUnityCorrectionFactor As String = "1"
    ''' <summary>
    ''' Anything sized or looped from this count must change with it when interlocks are added or
    ''' removed.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Int32 = 5 ' Number of implemented interlocks of the module

    Private iTemperatureGraphCounter As Integer  ' Counter to save the graph values
    ''' <summary>
    ''' The windows are not symmetric around nominal. For example, the +1.2 V rail is accepted from
    ''' 1.0 to 1.5 V, which is 0.2 V below and 0.3 V above.
    ''' </summary>
    Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5 ' Max. digital +1.2V power rail in V
    Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7 ' Max. digital +2.5V power rail in V
    Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5 ' Max. digital +3.3V power rail in V
    Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2 ' Max. digital +5V power rail in V
    ''' <summary>
    ''' Max equals the nominal 2.75 V, so this rail's window from 2.65 to 2.75 V allows a drop of up
    ''' to 0.10 V and no rise above nominal.
    ''' </summary>
    Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.75 ' Max. analog +2.75V power rail in V
    Const cdMaxModuleAnalogPowerPos3_0V As Double = 3.2 ' Max. analog +3.0V power rail in V
    Const cdMaxModuleAnalogPowerPos15_0V As Double = 15.3 ' Max. analog +15V power rail in V
    ''' <summary>
    ''' For the negative rail the "Max" value is the one nearer zero, so -14.7 V is the upper bound
    ''' and -15.3 V the lower. Every Min constant is smaller than its Max partner, so a Min &lt;=
    ''' value &lt;= Max test works for all eight rails without a sign special case.
    ''' </summary>
    Const cdMaxModuleAnalogPowerNeg15_0V As Double = -14.7 ' Max. analog -15V power rail in V

    ''' <summary>
    ''' Each Min pairs by name with a Max constant above. Changing one bound without its partner can
    ''' leave an empty window, as when a Min reaches or passes its Max.
    ''' </summary>
    Const cdMinModuleDigitalPowerPos1_2V As Double = 1 ' Min. digital +1.2V power rail in V
    Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3 ' Min. digital +2.5V power rail in V
    Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1 ' Min. digital +3.3V power rail in V
    Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8 ' Min. digital +5V power rail in V
    Const cdMinModuleAnalogPowerPos2_75V As Double = 2.65 ' Min. analog +2.75V power rail in V
    Const cdMinModuleAnalogPowerPos3_0V As Double = 2.8 ' Min. analog +3.0V power rail in V
    Const cdMinModuleAnalogPowerPos15_0V As Double = 14.7 ' Min. analog +15V power rail in V
    Const cdMinModuleAnalogPowerNeg15_0V As Double = -15.3 ' Min. analog -15V power rail in V

    ''' <summary>
    ''' Temperature timer skip counter
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' Holds the module position
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    Private strctTemperaturControlPIController As strct_TemperaturControlPIController

    Private dMainADCValue As Double ' Holds the Main ADC value

    ''' <summary>
    ''' These values match the cdMin/cdMax windows above by rail name; the +2.75 V value pairs with
    ''' cdMinModuleAnalogPowerPos2_75V and cdMaxModuleAnalogPowerPos2_75V.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double ' Max. digital +1.2V power rail in V
    Private dModuleDigitalPowerPos2_5V As Double ' Max. digital +2.5V power rail in V
    Private dModuleDigitalPowerPos3_3V As Double ' Max. digital +3.3V power rail in V
    Private dModuleDigitalPowerPos5_0V As Double ' Max. digital +5V power rail in V
    Private dModuleAnalogPowerPos3_0V As Double ' Max. analog +3.0V power rail in V
    Private dModuleAnalogPowerPos15_0V As Double ' Max. analog +15V power rail in V
    Private dModuleAnalogPowerNeg15_0V As Double ' Max. analog -15V power rail in V
    Private dModuleAnalogPowerPos2_75V As Double '2.75 V 18-bit MSP ADC

    ' values to set and/or check
    Private dThresholdAnIntlkPosDirect As Double
    ''' <summary>
    ''' The analog interlock thresholds and inputs form four pairs by name suffix: positive or
    ''' negative, and direct or filtered.
    ''' </summary>
    Private dThresholdAnIntlkPosFilter As Double
    Private dThresholdAnIntlkNegDirect As Double
    Private dThresholdAnIntlkNegFilter As Double

    ''' <summary>
    ''' Each input pairs with the threshold of the same suffix above.
    ''' </summary>
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkPosFilter As Double
    Private dInputAnIntlkNegDirect As Double
    Private dInputAnIntlkNegFilter As Double

    Private dFSP053_HDC1080_TemperatureValues As Double

    Private dFSP068_INA237_TemperatureValues As Double


#Region "Probe controller interface"
#End Region

End Class
End Namespace
