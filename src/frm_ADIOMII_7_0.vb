Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADIOMII_7_0
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
                IInterlockNotPending, _
                IInterlockNotMemorized, _
                Iplst_AllInterlockTexts, _
                IpsModuleName, _
                Ichk_AddConfigurationToParameters, _
                ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend WithEvents, so any method of this partial class can attach to
    ''' its events with a Handles clause. The field is Nothing until a control instance is assigned
    ''' to it, so code that reads a control must run after that assignment.
    ''' </summary>
    Friend WithEvents lbl_SetValueB_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueD_V As System.Windows.Forms.Label
    ''' <summary>
    ''' The three timer captions here each pair by name with a "Sec" label and a text box further
    ''' down, giving three label, label and box triples: blocking before reclosing, blocking before
    ''' the controller enables, and capacitor bank charging.
    ''' </summary>
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeForReclosingSec As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnablesSec As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBankSec As System.Windows.Forms.Label
    ''' <summary>
    ''' The four write buttons A to D pair by letter with tbo_SetValueA to tbo_SetValueD. The
    ''' letter, not the order of declaration, ties a button to its box, since D, C and B are
    ''' declared here and A only further down.
    ''' </summary>
    Friend WithEvents btn_WriteSetValueD As System.Windows.Forms.Button
    Friend WithEvents btn_WriteSetValueC As System.Windows.Forms.Button
    Friend WithEvents btn_WriteSetValueB As System.Windows.Forms.Button
    ''' <summary>
    ''' A TextBox holds its content as a String, so any numeric value a set value stands for has to
    ''' be parsed from this text before use.
    ''' </summary>
    Friend WithEvents tbo_SetValueC As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueD As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents btn_WriteSetValueA As System.Windows.Forms.Button
    ''' <summary>
    ''' Designer-numbered labels carry no meaning in their names, so a maintainer has to find them
    ''' by where they sit on the form rather than by name.
    ''' </summary>
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents btn_WriteConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    ''' <summary>
    ''' Seven MuxControl instances are declared in this group: two for set values, two for actual
    ''' values, two adders and one PWM, with each pair numbered 1 and 2.
    ''' </summary>
    Friend WithEvents MuxControlSetValue1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlActualValue1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlSetValue2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlActualValue2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlAdder1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlAdder2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPWM As ACU_Controls.MuxControl
    Friend WithEvents lbl_ControllerConfiguration_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_TimerSettings As System.Windows.Forms.Label
    ''' <summary>
    ''' The difference multiplier and PI controller controls come in numbered pairs 1 and 2 like the
    ''' mux controls above, while PwmControl1 is a PWMControlVariableFrequenz.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierControl2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PwmControl1 As ACU_Controls.PWMControlVariableFrequenz
    Friend WithEvents DifferenceMultiplierControl1 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiControllerControl1 As ACU_Controls.PIControllerControl
    Friend WithEvents PiControllerControl2 As ACU_Controls.PIControllerControl
    ''' <summary>
    ''' AdderControl1 is declared as a MinMaxControl, so its members are those of that type whatever
    ''' its name suggests.
    ''' </summary>
    Friend WithEvents AdderControl1 As ACU_Controls.MinMaxControl
    Friend WithEvents TabInterlock_Configuration As System.Windows.Forms.TabPage
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' The interlock list sits on the interlock tab beside its own write button, which is a
    ''' separate field from btn_WriteConfigurationIntoModuleRAM.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    Friend WithEvents TabIC_HAUS_Configuration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each nibble index from 0 to 3 has an LEDs label, a Bits label, a BitControl, a plain label,
    ''' a mode check box and an lbl_ICJX_Nibble label. The first four controls for nibble 3 are
    ''' declared after the others, so match controls by the index in the name, not by position.
    ''' </summary>
    Friend WithEvents chk_ICJXLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Nibble0LEDs As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble1LEDs As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble2LEDs As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble0Bits As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble1Bits As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble2Bits As System.Windows.Forms.Label
    Friend WithEvents ctr_ICJXIOBitsNibble0 As ACU_Controls.BitControl
    Friend WithEvents ctr_ICJXIOBitsNibble1 As ACU_Controls.BitControl
    Friend WithEvents ctr_ICJXIOBitsNibble2 As ACU_Controls.BitControl
    Friend WithEvents lbl_Nibble0 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble2 As System.Windows.Forms.Label
    Friend WithEvents ctr_ICJXIOBitsNibble3 As ACU_Controls.BitControl
    Friend WithEvents lbl_Nibble3LEDs As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble3Bits As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble3 As System.Windows.Forms.Label
    ''' <summary>
    ''' The mode check boxes are declared in the order 1, 3, 2, 0, so the digit in each name, not
    ''' its position, gives its nibble.
    ''' </summary>
    Friend WithEvents chk_ICJXIOModeNibble1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ICJXIOModeNibble3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ICJXIOModeNibble2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ICJXIOModeNibble0 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ICJXIOConfiguration As System.Windows.Forms.Label
    ''' <summary>
    ''' chk_FlashingLEDs, chk_ICJXRunsIndependently and chk_ICJXLiveView are standalone options on
    ''' this tab and carry no nibble index.
    ''' </summary>
    Friend WithEvents chk_FlashingLEDs As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ICJXRunsIndependently As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_NmbOfIgnoredADCResultOutputs As System.Windows.Forms.Label
    Friend WithEvents btn_WriteICJXConfiguartionIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_HintHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_HintContent As System.Windows.Forms.Label
    ''' <summary>
    ''' chk_UseMultiplexer sits beside four channel check boxes numbered 1 to 4. These are
    ''' one-based, unlike the nibbles 0 to 3, and are declared in the order 4, 1, 2, 3.
    ''' </summary>
    Friend WithEvents chk_UseMultiplexer As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The number of ignored ADC result outputs arrives as text, so it has to be parsed into a
    ''' number before it can serve as a count.
    ''' </summary>
    Friend WithEvents tbo_NmbOfIgnoredADCResultOutputs As System.Windows.Forms.TextBox
    Friend WithEvents chk_ADCMuxChannel4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ADCMuxChannel1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ADCMuxChannel2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ADCMuxChannel3 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_frequenzy As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCMultiplexerOnExtensionBorad As System.Windows.Forms.Label
    Friend WithEvents lbl_ICJX_ADCMultiplexerOnExtensionBoard As System.Windows.Forms.Label
    Friend WithEvents lbl_ICJX_Nibble3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ICJX_Nibble2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ICJX_Nibble1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ICJX_Nibble0 As System.Windows.Forms.Label
    Friend WithEvents bl_ICJX_IOStageConfiguration As System.Windows.Forms.Label
    Friend WithEvents TabCalibrate As System.Windows.Forms.TabPage
    Friend WithEvents TabEnvironment_data As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Eight _Value labels for supply rails follow. Each one shares its suffix with a reading field
    ''' and a Min/Max constant pair further down, which is how a display, a reading and its window
    ''' line up.
    ''' </summary>
    Friend WithEvents lbl_AnalogInputA As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputB As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC3Configuration As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC2Configuration As System.Windows.Forms.Label
    Friend WithEvents lbl_DACConfiguration As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC1Configuration As System.Windows.Forms.Label
    ''' <summary>
    ''' The four DAC mux controls are declared in the order 3, 2, 4, 1. The digit ties each one to
    ''' tbo_DACGain_n and tbo_DACOffset_n below.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' The gain boxes go with the range cdMinDACGainValue to cdMaxDACGainValue. A typed 1.95 lies
    ''' above the 1.9 maximum, while 1.9 itself is the top of the range.
    ''' </summary>
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label201 As System.Windows.Forms.Label
    ''' <summary>
    ''' The offset boxes go with the range cdMinDACOffsetValue to cdMaxDACOffsetValue. A typed -10.5
    ''' lies below the minimum, and 10.0 is the top.
    ''' </summary>
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents lbl_Info2 As System.Windows.Forms.Label

#Region "Variables"

#Region "Eventhandling"
#End Region

#Region "Constants"
    ''' <summary>
    ''' Anything sized from this constant has 32 entries. With zero-based indexing the last one is
    ''' 31.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 32
#End Region

#Region "Flags"

#End Region

#Region "Counters"
    ''' <summary>
    ''' This starts at 0 like every Integer field.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer
#End Region

#Region "Structures"
    ''' <summary>
    ''' This holds the module position for the life of the form. Until it is assigned, it has its
    ''' type's default value.
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive
#End Region

#Region "Tab DACConfiguration"
    ''' <summary>
    ''' The DAC gain range is 0.0 to 1.9. 0.0 lies inside, so a gain of zero counts as in range, and
    ''' 2.0 falls outside.
    ''' </summary>
    Private Const cdMinDACGainValue As Double = 0.0
    ''' <summary>
    ''' A Double constant such as 1.9 has no exact binary form, so a computed value meant to equal
    ''' it may land a hair above or below. This matters only when a gain sits right at the limit.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 1.9
    ''' <summary>
    ''' The DAC offset range is symmetric, -10.0 to 10.0, so it is 20.0 wide. Max is declared before
    ''' Min here, the opposite of the gain pair.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10.0
    ''' <summary>
    ''' The two offset limits have the same magnitude and opposite signs, so a check against them
    ''' treats positive and negative offsets alike, with -10.0 and 10.0 as the two ends.
    ''' </summary>
    Private Const cdMinDACOffsetValue As Double = -10.0
#End Region


#Region "tabEnvironmentData"

    ''' <summary>
    ''' This holds 0.0 until the first assignment.
    ''' </summary>
    Private dMainADCValue As Double

    ''' <summary>
    ''' The thresholds and the inputs below come in positive and negative pairs, and all four start
    ''' at 0.0.
    ''' </summary>
    Private dThresholdAnIntlkPosDirect As Double
    ''' <summary>
    ''' Pos and Neg name the two sides of each pair. A threshold and an input with the same suffix
    ''' belong together.
    ''' </summary>
    Private dThresholdAnIntlkNegDirect As Double

    ''' <summary>
    ''' The inputs carry the same Pos/Neg suffixes as the thresholds above, so
    ''' dInputAnIntlkPosDirect lines up with dThresholdAnIntlkPosDirect, and the Neg pair lines up
    ''' the same way.
    ''' </summary>
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkNegDirect As Double

#Region "Constants"

    ''' <summary>
    ''' Each supply rail has a window from its Min constant to its Max constant. The 1.2 V rail
    ''' allows 1.0 to 1.5, which is wider above (+0.3) than below (-0.2). The 2.5, 3.3, 5.0 and 2.75
    ''' V rails allow ±0.2 V.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' The worked windows are 2.3 to 2.7 for the 2.5 V rail, 3.1 to 3.5 for the 3.3 V rail and 4.8
    ''' to 5.2 for the 5.0 V rail. A reading of 3.52 falls above its window, and 3.1 sits on its
    ''' lower edge.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' The analog 2.75 V rail has a window of 2.55 to 2.95, so a reading of 2.96 lies above it.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    ''' <summary>
    ''' The analog and digital 5.0 V rails have separate constants with the same values, 4.8 and
    ''' 5.2, so either one can change without touching the other.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' This window runs from 14.7 to 15.3, which is 15.0 ± 0.3 V, so it is not centred on the 12.0
    ''' in the name.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 15.3
    ''' <summary>
    ''' For the negative rail the Max bound is the less negative one (-14.7 &gt; -15.3), so a plain
    ''' Min &lt;= value &lt;= Max test still works. Ordering the pair by magnitude instead would
    ''' leave an empty window.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -14.7

    ''' <summary>
    ''' Each Min must stay numerically below its Max partner, and that includes the negative rail.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    ''' <summary>
    ''' The Min constants are listed in the same rail order as the Max constants above, so each Min
    ''' sits at the same position as its partner.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    ''' <summary>
    ''' Paired with 15.3 above, this gives a window 0.6 wide, and a reading of 14.6 lies below it.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 14.7
    ''' <summary>
    ''' Paired with -14.7, a reading of -15.0 lies inside, since -15.3 &lt;= -15.0 &lt;= -14.7. A
    ''' reading of -12.0 lies above the Max.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -15.3

    ''' <summary>
    ''' All three temperatures share the same 10.0 to 50.0 window. Each pair is its own constant, so
    ''' changing one leaves the others as they are.
    ''' </summary>
    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = 50.0
    ''' <summary>
    ''' All six temperature constants are 10.0 or 50.0, so a reading of 9.9 or 50.1 is outside every
    ''' window and 25.0 is inside all three.
    ''' </summary>
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = 50.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0

    ''' <summary>
    ''' The temperature Min constants follow the same digital, analog, environment order as the Max
    ''' constants.
    ''' </summary>
    Private Const cdMinDigitalRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinEnvironmentTemperatureValue As Double = 10.0
#End Region

    ''' <summary>
    ''' These are the latest rail readings, each paired by suffix with the Min/Max constants above.
    ''' They hold 0.0 until first assigned, and 0.0 lies outside every window: 0.0 &lt; 1.0 for the
    ''' 1.2 V rail and 0.0 &gt; -14.7 for the negative rail.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' These fields follow a different order from the constants, with the 2.75 V reading last.
    ''' Match by suffix, for example dModuleAnalogPowerPos2_75V with cdMinModuleAnalogPowerPos2_75V
    ''' and cdMaxModuleAnalogPowerPos2_75V.
    ''' </summary>
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos5_0V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    ''' <summary>
    ''' Against its window of -15.3 to -14.7, a reading of 15.0 stored without its sign would lie
    ''' outside, so this field needs the negative sign kept.
    ''' </summary>
    Private dModuleAnalogPowerNeg12_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double

    ''' <summary>
    ''' These start at 0.0, below the 10.0 minimum for all three temperatures.
    ''' </summary>
    Private dDigitalRegulatorTemperatureValue As Double
    ''' <summary>
    ''' Each temperature field pairs by name with its Min/Max constants, for example
    ''' dAnalogRegulatorTemperatureValue with cdMinAnalogRegulatorTemperatureValue and
    ''' cdMaxAnalogRegulatorTemperatureValue.
    ''' </summary>
    Private dAnalogRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double

#End Region

#End Region


End Class
End Namespace
