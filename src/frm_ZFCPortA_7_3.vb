' Partial Windows Forms class that declares the controls, limit constants and reading fields for
' one module page. The Friend WithEvents controls cover set values, digital comparators with four
' positive and four negative threshold labels, analog inputs with correction-factor boxes, supply
' and environment labels, and embedded ADC calibration, interlock list and command-generator
' controls. Pairs of Double constants give lower and upper bounds for supply rails and
' temperatures, and each bound matches a Double field by name. Option Strict On forbids implicit
' narrowing, so any conversion of text-box strings into these Double fields must be written out
' explicitly.
Option Explicit On
Option Strict On

Imports ACU_Controls
Imports System.Threading
Imports System.Threading.Thread
Imports Power_Config_Advanced.mod_ZFCModule


Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ZFCPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending, IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets handler methods bind to them through Handles clauses.
    ''' Renaming or retyping a field here also breaks every Handles clause and designer reference
    ''' that uses the old name.
    ''' </summary>
    Friend WithEvents lbl_SetValueA As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueA_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueB_V As System.Windows.Forms.Label
    Friend WithEvents btn_WriteSetValueB As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents btn_WriteSetValueA As System.Windows.Forms.Button
    Friend WithEvents lbl_ControllerConfiguration_SetValues As System.Windows.Forms.Label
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
    ''' These three fields use custom control types from this namespace and ACU_Controls rather than
    ''' standard controls. The declared type must match the control the designer creates, or the
    ''' assignment fails at run time.
    ''' </summary>
    Friend WithEvents UserControl_ADCCalibration As Power_Config_Advanced.uc_ADCCalibration
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    Friend WithEvents cbo_DigFilterDelay As System.Windows.Forms.ComboBox
    Friend WithEvents ZfcCmdGenControl As ACU_Controls.ZFCCmdGenControl_7_1
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint As System.Windows.Forms.Label
    Friend WithEvents lbl_HintHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_HintRect As System.Windows.Forms.Label
    Friend WithEvents chk_DigitalComparatorsLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_VerticalLine As System.Windows.Forms.Label
    ''' <summary>
    ''' Eight labels follow, numbered 1 to 4 for negative and for positive thresholds. Code that
    ''' fills them by index depends on this one-to-four numbering staying in place on both sides.
    ''' </summary>
    Friend WithEvents lbl_ComparatorNegThresholdCurValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdCurValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdCurValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdCurValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdCurValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdCurValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdCurValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdCurValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_NegThresholdCurValueXn As System.Windows.Forms.Label
    Friend WithEvents lbl_PosThresholdCurValueXn As System.Windows.Forms.Label
    Friend WithEvents TabEnvironment_data As System.Windows.Forms.TabPage
    Friend WithEvents lbl_AnalogInputA As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputB As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputD As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogInputC As System.Windows.Forms.Label
    Friend WithEvents tbo_AnalogInputValueD As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AnalogInputValueD_CorFac As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AnalogInputValueC As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AnalogInputValueC_CorFac As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AnalogInputValueB As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AnalogInputValueB_CorFac As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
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

    ' ######################################################################################################################################
    ' ###################################   Definitions / declarations / includes   ########################################################
    ' ######################################################################################################################################
    '
    '
    Const ciNumberOfModuleInterlocks As Integer = 24
    '
    Private iSkipTimerExecutionCounter As Integer
    '
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive
    '
    Const cdComparatorXnMaxTreshold As Double = 10
    '
    Const cdMaxDACGainValue As Double = 1.9#
    ''' <summary>
    ''' Together with the maximum above, this gives a DAC gain window from 0.0 to 1.9. The # suffix
    ''' marks a Double literal and matches the declared type, so it changes nothing.
    ''' </summary>
    Const cdMinDACGainValue As Double = 0.0#
    '
    Private dMainADCValue As Double      ' created for debugging purpose only!
    '
    Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Each upper bound sits 0.2 above its nominal rail: 2.7 for 2.5 V, 3.5 for 3.3 V and 5.2 for
    ''' 5.0 V. The 1.2 V rail above is the exception, at 1.5, or 0.3 above nominal.
    ''' </summary>
    Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2     ' high because I am not sure about the upper limit; voltage seems to be centered around 5.0V;
    ''' <summary>
    ''' The analog 2.75 V rail also uses a margin of 0.2, giving 2.95. The +15 V bound of 15.3
    ''' allows only 0.3, which is 2 percent of nominal.
    ''' </summary>
    Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2      ' high because I am not sure about the upper limit; voltage seems to be centered around 5.0V;
    Const cdMaxModuleAnalogPowerPos15_0V As Double = 15.3
    ''' <summary>
    ''' On the negative rail, the Max constant is the value nearer zero. A reading of -15.0 is
    ''' numerically less than -14.7, so any comparison must take the sign into account to treat
    ''' -15.0 as within range.
    ''' </summary>
    Const cdMaxModuleAnalogPowerNeg15_0V As Double = -14.7   ' looser limits;


    '
    Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0    ' taken from DDR
    ''' <summary>
    ''' These lower bounds mirror the upper ones. The windows are 2.3 to 2.7 for 2.5 V, 3.1 to 3.5
    ''' for 3.3 V and 4.8 to 5.2 for 5.0 V, each symmetric at plus or minus 0.2. The 1.2 V window
    ''' runs from 1.0 to 1.5, so it is asymmetric.
    ''' </summary>
    Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    '
    ' do decide for now on minimum limits; I try to live with default limits and see how often I exceed / subceed;
    ' what's the limit with which I can live; then later I can adjust the hard-coded min - limits;


    Private dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Each digital rail field shares its suffix with one Min and one Max constant. For example,
    ''' dModuleDigitalPowerPos3_3V lines up with the bounds 3.1 and 3.5.
    ''' </summary>
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double

    ''' <summary>
    ''' The analog rail readings are held as Double. They share their suffix with the
    ''' cdMaxModuleAnalogPower constants above: 5.2, 15.3, -14.7 and 2.95.
    ''' </summary>
    Private dModuleAnalogPowerPos5_0V As Double
    Private dModuleAnalogPowerPos15_0V As Double
    Private dModuleAnalogPowerNeg15_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double


    ''' <summary>
    ''' Positive and negative direct analog interlocks each get their own threshold and input field.
    ''' This allows the two directions to be held and compared independently.
    ''' </summary>
    Private dThresholdAnIntlkPosDirect As Double
    Private dThresholdAnIntlkNegDirect As Double
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkNegDirect As Double


    '
    Const cdMaxDigitalRegulatorTemperatureValue As Double = 55.0
    ''' <summary>
    ''' All three temperature sources share the same upper bound of 55.0. They are still separate
    ''' constants, so changing one leaves the other two unchanged.
    ''' </summary>
    Const cdMaxAnalogRegulatorTemperatureValue As Double = 55.0
    Const cdMaxEnvironmentTemperatureValue As Double = 55.0
    '
    Const cdMinDigitalRegulatorTemperatureValue As Double = 10.0    ' since there is not definition / rule / law, I take this value from experience;
    ''' <summary>
    ''' With the upper bounds, this gives each temperature a window from 10.0 to 55.0. A reading of
    ''' 9.5 falls below it and a reading of 55.5 lies above it.
    ''' </summary>
    Const cdMinAnalogRegulatorTemperatureValue As Double = 10.0
    Const cdMinEnvironmentTemperatureValue As Double = 10.0
    '
    Private dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' These regulator temperatures pair by name with the digital and analog regulator limits
    ''' above. The environment value pairs with the environment limits.
    ''' </summary>
    Private dDigitalRegulatorTemperatureValue As Double
    Private dAnalogRegulatorTemperatureValue As Double
    '
    Private sModuleSerialNumber As String
    ''' <summary>
    ''' As a Boolean field, this starts as False until something assigns it.
    ''' </summary>
    Private bMultiLoadMainPC As Boolean
End Class
End Namespace
