Imports NationalInstruments.NI4882

Imports Microsoft.VisualBasic.DateAndTime

''' <summary>
''' GUI class to handle ZFC_DPC_PortA module modules.
''' </summary>
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ZFCPortA_7_2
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
    ''' <summary>
    ''' The WithEvents declaration lets methods of this partial class attach to these controls'
    ''' events through Handles clauses, and each field stays Nothing until a control instance is
    ''' assigned to it.
    ''' </summary>
    Friend WithEvents lbl_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueB As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueA As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueA_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueB_V As System.Windows.Forms.Label
    Friend WithEvents btn_WriteSetValueB As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents btn_WriteSetValueA As System.Windows.Forms.Button
    Friend WithEvents lbl_ControllerConfiguration_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ZFC_Tripline As System.Windows.Forms.Label
    Friend WithEvents lbl_ZFC_CmdGen As System.Windows.Forms.Label
    Friend WithEvents lbl_ZFCCmdGenIn_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumberHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    ''' <summary>
    ''' The 16-bit ADC controls come in pairs: each caption label here matches a _Value_ label below
    ''' it, for example lbl_I_Load_ADC_16b with lbl_I_Load_Value_ADC_16b, so renaming one channel
    ''' means touching both names.
    ''' </summary>
    Friend WithEvents lbl_FieldAct_ADC_16b As System.Windows.Forms.Label
    Friend WithEvents lbl_I_Load_ADC_16b As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtADCVal_ADC_16b As System.Windows.Forms.Label
    Friend WithEvents lbl_U_ZW_ADC_16b As System.Windows.Forms.Label
    Friend WithEvents lbl_FieldAct_Value_ADC_16b As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtADCVal_Value_ADC_16b As System.Windows.Forms.Label
    Friend WithEvents lbl_I_Load_Value_ADC_16b As System.Windows.Forms.Label
    Friend WithEvents lbl_U_ZW_Value_ADC_16b As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC16bChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegative As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPositive As System.Windows.Forms.Label
    Friend WithEvents lbl_FieldActValueADC_18b As System.Windows.Forms.Label
    Friend WithEvents lbl_FieldActualValueADC_18b As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThresholdPositive As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorInputPositive As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThresholdNegative As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorInputNegative As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorMeassuredInputalue As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThreshold As System.Windows.Forms.Label
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ThyristorFiringSignal As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_ZFCCmdGenIn_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_ParamCheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_Interlocks As System.Windows.Forms.Label
    Friend WithEvents lbl_MainPC_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each _Value label in this block pairs with the caption label of the same supply or
    ''' temperature name further down, for example lbl_ModuleDigitalPowerPos1_2V_Value with
    ''' lbl_ModuleDigitalPowerPos1_2V.
    ''' </summary>
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos15_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg15_0V_Value As System.Windows.Forms.Label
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
    ''' <summary>
    ''' The lbl_Environment_ labels repeat the headings of the groups above, such as Comparator,
    ''' ADC16bChannels and Status, as separate controls, so a heading change has to be made in both
    ''' places.
    ''' </summary>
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
    ''' Both of these fields are typed with project classes rather than standard Windows Forms
    ''' controls, and that is the only way they differ from the fields above them.
    ''' </summary>
    Friend WithEvents UserControl_ADCCalibration As uc_ADCCalibration
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    Friend WithEvents cbo_DigFilterDelay As System.Windows.Forms.ComboBox

    'Number of module interlocks. Redefined constant needed for class modules
    'with inherited  frmmodule descendent.
    Private Const ciNumberOfModuleInterlocks As Integer = 24

    ''' <summary>
    ''' As an Integer field this counter starts at 0. Incrementing it past Int32.MaxValue would
    ''' throw an OverflowException under Visual Basic's default integer overflow checking.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer
    'Variable having all channel position in configuration of selected module type and position
    'for the form. Initialized to no USI assigned to module type and module position.
    Private strctModulePosition As strct_USIModuleNbrModuleActive

    'Parameter range for Threshold value for analog interlock  positive and negative
    Private Const cdComparatorXnMaxTreshold As Double = +10.0
    ''' <summary>
    ''' Together with the +10.0 maximum this gives a symmetric comparator threshold window 20.0 wide
    ''' and centred on zero, so one pair of limits serves both the positive and the negative
    ''' direction.
    ''' </summary>
    Private Const cdComparatorXnMinTreshold As Double = -10.0
    'Parameter range for DAC_Gain and DAC_Offset
    Private Const cdMaxDACGainValue As Double = 1.9
    ''' <summary>
    ''' The literal 0 is an Integer constant widened to Double 0.0 at compile time. The DAC gain and
    ''' offset window therefore runs from 0.0 to 1.9 and is not centred on a gain of 1.
    ''' </summary>
    Private Const cdMinDACGainValue As Double = 0

    ''' <summary>
    ''' Like the other Double fields, this starts at 0.0 until it is assigned.
    ''' </summary>
    Private dMainADCValue As Double


    'Parameter range for Module.  Maximum and minimum values
    'Analog power supplies. Output of voltage regulators
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = +1.5
    ''' <summary>
    ''' The 1.2 V rail has an uneven window: Min is 1.0 and Max is 1.5, so it allows 0.2 below
    ''' nominal and 0.3 above. The 2.5, 3.3 and 5.0 V rails each allow exactly 0.2 on both sides.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = +2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = +3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = +5.2
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = +2.95
    ''' <summary>
    ''' Analog 5.0 V uses the same 4.8 to 5.2 window as digital 5.0 V, but it is a separate
    ''' constant, so changing one limit leaves the other unchanged.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = +5.2
    ''' <summary>
    ''' The 15.0 V rail allows 0.3 on each side, 14.7 to 15.3, which is 2% of nominal, wider in
    ''' volts than the 0.2 margins of the lower rails.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos15_0V As Double = +15.3
    ''' <summary>
    ''' The negative rail window keeps signed order: Max is -14.7 and Min is -15.3, so nominal -15.0
    ''' V lies between them only under signed comparison. Compared by magnitude, the Max constant
    ''' would become the lower bound.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg15_0V As Double = -14.7
    'Analog power supplies. Output of voltage regulators
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = +1.0
    ''' <summary>
    ''' Each Min here pairs with the Max of the same name above it. A reading passes its window only
    ''' if Min is at most the reading and the reading is at most Max; for 2.5 V, a reading of 2.4
    ''' passes and 2.75 fails.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = +2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = +3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = +4.8
    ''' <summary>
    ''' The 2.75 V analog window is 2.55 to 2.95, which is 0.2 on either side.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = +2.55
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = +4.8
    Private Const cdMinModuleAnalogPowerPos15_0V As Double = +14.7
    ''' <summary>
    ''' Trace for the negative rail: -15.1 passes because -15.3 is at most -15.1 and -15.1 is at
    ''' most -14.7, while -14.5 fails because it is above Max.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerNeg15_0V As Double = -15.3


    ''' <summary>
    ''' These readings start at 0.0, which lies outside every supply window. Every Min is above
    ''' zero, and the negative rail's Max is -14.7. A value never updated from the module would
    ''' therefore fail its window if checked, rather than pass.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Each reading has its own pair of constants above with the same suffix. Pos2_75V is declared
    ''' last here, so the order of these fields does not match the order of the constants.
    ''' </summary>
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos5_0V As Double
    Private dModuleAnalogPowerPos15_0V As Double
    Private dModuleAnalogPowerNeg15_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double


    ''' <summary>
    ''' Thresholds start at 0.0, which lies inside the -10.0 to +10.0 comparator window. Unlike the
    ''' supply and temperature readings, an unset threshold would therefore not stand out as out of
    ''' range.
    ''' </summary>
    Private dThresholdAnIntlkPosDirect As Double
    Private dThresholdAnIntlkNegDirect As Double
    ''' <summary>
    ''' The measured comparator inputs are kept apart from the thresholds above, so each direction
    ''' holds its own threshold and input pair of values.
    ''' </summary>
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkNegDirect As Double


    'Maximum value fot the heat sink temperature.
    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = +55.0
    ''' <summary>
    ''' All three temperature windows are the same, 10.0 to 55.0. They are still separate constants,
    ''' so one sensor's limit can change without affecting the others; for example, a reading of
    ''' 56.0 fails any of them.
    ''' </summary>
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = +55.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = +55.0
    Private Const cdMinDigitalRegulatorTemperatureValue As Double = +10.0
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = +10.0
    Private Const cdMinEnvironmentTemperatureValue As Double = +10.0
    ''' <summary>
    ''' Temperatures start at 0.0, below the 10.0 minimum, so an unread sensor would fail its window
    ''' rather than pass.
    ''' </summary>
    Private dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' These two regulator readings follow the same 0.0 starting value and 10.0 to 55.0 window as
    ''' the environment temperature above.
    ''' </summary>
    Private dDigitalRegulatorTemperatureValue As Double
    Private dAnalogRegulatorTemperatureValue As Double

    ''' <summary>
    ''' Starts as Nothing, not an empty string, until assigned.
    ''' </summary>
    Private sModuleSerialNumber As String

End Class
End Namespace
