' Declares the fields of a Windows Forms window in the Power_Config_Advanced namespace, as one
' part of a partial class that derives from Form and implements seven interfaces. The
' DesignerGenerated attribute marks the class as maintained by the form designer. Constant Min/Max
' pairs set bounds for supply voltages, DAC gain and offset, and three temperatures. Matching
' Double fields hold current values of the same quantities, next to the Friend WithEvents controls
' of the window.
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ADIOMII_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, any method of the class can bind to these controls' events through a
    ''' Handles clause, and assigning a new control to a field moves those bindings to it. Friend
    ''' keeps the fields reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_PI_Controller As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed as ACU_Controls.InterlocklistControlVII_7_1 rather than a standard Windows Forms
    ''' control, so its members come from that library.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    Friend WithEvents cbo_DigFilterDelay As System.Windows.Forms.ComboBox
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ConfigureICJXChipWithStaticDefaultValues As System.Windows.Forms.Label
    Friend WithEvents btn_ConfigureICJXChipWithStaticDefaultValues As System.Windows.Forms.Button
    Friend WithEvents lbl_DACConfiguration As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble0 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_ConfigureICJXChipWithStaticDefaultValuesRect As System.Windows.Forms.Label
    Friend WithEvents lbl_DACConfigurationRect As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValuesRect As System.Windows.Forms.Label
    Friend WithEvents lbl_PI_ControllerRect As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble03 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble02 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble01 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble00 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble23 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble22 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble21 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble20 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble13 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble12 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble11 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nibble10 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC_D4 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC_C3 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC_B2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC_A1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Times As System.Windows.Forms.Label
    Friend WithEvents lbl_TimesRect As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbo_AnalogInputValueD As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AnalogInputValueC As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AnalogInputValueB As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AnalogInputValueA As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ADC16bChannels_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorMeassuredInputalue As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThreshold As System.Windows.Forms.Label

    ''' <summary>
    ''' The interlock count is a compile-time constant of 32, so each use gets the literal and a
    ''' change here changes every use at once.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 32

    ''' <summary>
    ''' Starts at 0, as an Integer field does until it is assigned.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    Private strctModulePosition As strct_USIModuleNbrModuleActive

#Region "'Declaration Area for Constants/Variables'"

    ''' <summary>
    ''' The gain bounds 0.0 to 1.9 are not centred on 1.0: they reach 0.9 above it but 1.0 below.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 1.9R
    Private Const cdMinDACGainValue As Double = 0.0R

    ''' <summary>
    ''' The offset bounds are symmetric around zero, from -10.0 to +10.0.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10.0R
    Private Const cdMinDACOffsetValue As Double = -10.0R

    ''' <summary>
    ''' With the matching minimums, the 1_2V pair spans 1.0 to 1.5, which is 0.2 below and 0.3 above
    ''' 1.2. The 2_5V, 3_3V and 5_0V pairs each sit 0.2 either side, e.g. 3.1 to 3.5.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5R
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7R
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5R
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2R

    ''' <summary>
    ''' The 2_75V and 5_0V pairs sit 0.2 either side, and the 15_0V pairs 0.3 either side.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95R
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2R
    Private Const cdMaxModuleAnalogPowerPos15_0V As Double = 15.3R
    ''' <summary>
    ''' For the negative rail, the maximum -14.7 is the value nearer zero and the matching minimum
    ''' is -15.3, so Min stays below Max just as for the positive rails.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg15_0V As Double = -14.7R

    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0R
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3R
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1R
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8R

    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55R
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8R
    Private Const cdMinModuleAnalogPowerPos15_0V As Double = 14.7R
    Private Const cdMinModuleAnalogPowerNeg15_0V As Double = -15.3R

    ''' <summary>
    ''' All three temperatures share one window, from 10.0 to 50.0.
    ''' </summary>
    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = 50.0R
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = 50.0R
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0R

    Private Const cdMinDigitalRegulatorTemperatureValue As Double = 10.0R
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = 10.0R
    Private Const cdMinEnvironmentTemperatureValue As Double = 10.0R

    ''' <summary>
    ''' Double fields hold 0.0 until assigned. That lies below every positive minimum above, e.g.
    ''' the 1.0 floor of the 1_2V pair, and above the -15.3 to -14.7 range of the negative rail.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double

    Private dModuleAnalogPowerPos5_0V As Double
    Private dModuleAnalogPowerPos15_0V As Double
    Private dModuleAnalogPowerNeg15_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double

    ''' <summary>
    ''' Thresholds and inputs come in Pos/Neg pairs, and no bounding constant is declared for them.
    ''' </summary>
    Private dThresholdAnIntlkPosDirect As Double
    Private dThresholdAnIntlkNegDirect As Double

    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkNegDirect As Double

    ''' <summary>
    ''' Each reading matches one of the 10.0 to 50.0 pairs above, and its initial 0.0 lies below
    ''' that 10.0 minimum.
    ''' </summary>
    Private dDigitalRegulatorTemperatureValue As Double
    Private dAnalogRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double

    ''' <summary>
    ''' No Min/Max constant among the ranges above belongs to this value.
    ''' </summary>
    Private dMainADCValue As Double

#End Region

End Class
End Namespace
