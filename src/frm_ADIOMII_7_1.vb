' Declares the controls and state of a Windows Forms window for one module. The controls include
' four lettered set values (A to D), each with a text box, a volts label and a write button. There
' are also four DAC multiplexer controls, three high-speed input multiplexer controls, three
' timing text boxes, a function generator user control, an ADC calibration user control and a tab
' control. Paired minimum and maximum constants set acceptance windows for supply rails, regulator
' and environment temperatures, and DAC gain and offset. Double fields hold the latest measured
' values, and each rail and temperature field has a matching minimum and maximum constant.
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.frm_Main
Imports Power_Config_Advanced.mod_ListInitialize
Imports Power_Config_Advanced.mod_USI_ICJXVersion
Imports Power_Config_Advanced.mod_Structs

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADIOMII_7_1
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
    ''' Declared WithEvents, like every control here, so handlers can bind to it with Handles
    ''' clauses, and reassigning the field moves those bindings to the new control. Its name matches
    ''' the implemented Ichk_AddConfigurationToParameters interface.
    ''' </summary>
    Friend WithEvents chk_AddConfigurationToParameters As CheckBox
    Friend WithEvents lbl_EnvironmentTemperatureValue As Label
    Friend WithEvents lbl_DigitalRegulatorTemperatureValue As Label
    Friend WithEvents lbl_AnalogRegulatorTemperatureValue As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lbl_Environment_ADCValue As Label
    Friend WithEvents lbl_Environment_Comparator As Label
    Friend WithEvents lbl_Environment_AnalogInputValues As Label
    Friend WithEvents lbl_Environment_DigitalSupplies As Label
    Friend WithEvents lbl_Environment_ModuleSerialNumber As Label
    Friend WithEvents lbl_Environment_Status As Label
    Friend WithEvents lbl_Environment_ModuleName As Label
    Friend WithEvents lbl_Environment_AnalogSupplies As Label
    Friend WithEvents tabctl_ADIOMII As TabControl
    Friend WithEvents lbl_SetValues As Label
    Friend WithEvents lbl_SetValueD As Label
    Friend WithEvents lbl_SetValueC As Label
    Friend WithEvents lbl_SetValueB As Label
    Friend WithEvents lbl_SetValueA As Label
    Friend WithEvents lbl_SetValueC_V As Label
    Friend WithEvents lbl_SetValueA_V As Label
    Friend WithEvents lbl_SetValueB_V As Label
    Friend WithEvents lbl_SetValueD_V As Label
    ''' <summary>
    ''' Each write button pairs with the text box and volts label of the same letter. The four
    ''' letter groups A to D are declared out of order, and nothing here links one letter to
    ''' another.
    ''' </summary>
    Friend WithEvents btn_WriteSetValueD As Button
    Friend WithEvents btn_WriteSetValueC As Button
    Friend WithEvents btn_WriteSetValueB As Button
    Friend WithEvents tbo_SetValueC As TextBox
    Friend WithEvents tbo_SetValueD As TextBox
    Friend WithEvents tbo_SetValueA As TextBox
    Friend WithEvents tbo_SetValueB As TextBox
    Friend WithEvents btn_WriteSetValueA As Button
    Friend WithEvents lbl_ControllerConfiguration_SetValuesFrame As Label
    ''' <summary>
    ''' There is one multiplexer control per DAC, numbered 1 to 4, and each has its own
    ''' lbl_DAC…Configuration caption. btn_WriteDACConfigurationIntoModuleRAM is the only write
    ''' button declared for this group.
    ''' </summary>
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_DACConfiguration As Label
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents btn_WriteDACConfigurationIntoModuleRAM As Button
    Friend WithEvents lbl_DAC4Configuration As Label
    Friend WithEvents lbl_DAC3Configuration As Label
    Friend WithEvents lbl_DAC2Configuration As Label
    Friend WithEvents lbl_DAC1Configuration As Label
    Friend WithEvents lbl_USIHighSpeedChCfg As Label
    Friend WithEvents Label196 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lbl_ReceivedHighSpeedData As Label
    Friend WithEvents lbl_IncomingHS_B As Label
    Friend WithEvents lbl_IncomingHS_A As Label
    ''' <summary>
    ''' Three high-speed input multiplexers are declared together with three lbl_IncomingHS labels,
    ''' A to C.
    ''' </summary>
    Friend WithEvents MuxControl_HighspeedInput_2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_1 As ACU_Controls.MuxControl
    Friend WithEvents Label6 As Label
    Friend WithEvents lbl_IncomingHS_C As Label
    Friend WithEvents MuxControl_HighspeedInput_3 As ACU_Controls.MuxControl
    Friend WithEvents Label107 As Label
    Friend WithEvents btn_WriteConfigurationIntoModuleRAM As Button
    Friend WithEvents Label39 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label17 As Label
    ''' <summary>
    ''' Timing entries for the reclosing block, the controller-enable block and capacitor bank
    ''' charging. Text boxes hold text, not numbers, so a value typed here has no range until it is
    ''' parsed.
    ''' </summary>
    Friend WithEvents tbo_BlockingTimeForReclosing As TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As TextBox
    Friend WithEvents Label99 As Label
    Friend WithEvents UserControl_intFunctionGenerator As uc_intFunctionGenerator
    Friend WithEvents UserControl_ADCCalibration As uc_ADCCalibration
    Friend WithEvents btn_ConfigureICJXChipWithStaticDefaultValues As Button
    Friend WithEvents lbl_ConfigureICJXChipWithStaticDefaultValues As Label
    Friend WithEvents lbl_ConfigureICJXChipWithStaticDefaultValuesFrame As Label
    Friend WithEvents lbl_ConfigureICJXChipWithStaticDefaultValuesHeadline As Label
    Friend WithEvents lbl_DACConfigurationFrame As Label

#Region "Privat const"
    ''' <summary>
    ''' Fixed count of module interlocks, 32.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Int32 = 32

#End Region

#Region "Privat variables"

    ''' <summary>
    ''' Counts timer executions to skip. As an Integer field, it starts at 0 when the form is
    ''' constructed.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer
    ''' <summary>
    ''' Holds the module position. As a structure field, it starts with every member at its default
    ''' value.
    ''' </summary>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

#End Region

#Region "Private constants"

    'Setting points
    Private Const cdMaxDACGainValue As Double = 1.9
    ''' <summary>
    ''' DAC gain is bounded from 0 up to 1.9.
    ''' </summary>
    Private Const cdMinDACGainValue As Double = 0
    ''' <summary>
    ''' The offset window is symmetric, from -10 to +10.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10
    Private Const cdMinDACOffsetValue As Double = -10

    ''' <summary>
    ''' Each digital rail window spans 0.2 below and 0.2 above nominal, except 1.2 V. That rail runs
    ''' from 1.0 to 1.5, which is 0.2 below and 0.3 above.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' The rail named 12 V has a window of 14.7 to 15.3. The negative rail mirrors it at -15.3 to
    ''' -14.7, so its minimum is the more negative number.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 15.3
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -14.7

    ''' <summary>
    ''' Minimums follow the same order as the maximums, so each pair reads row by row. For example,
    ''' the 2.75 V analog rail runs from 2.55 to 2.95.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 14.7
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -15.3

    ''' <summary>
    ''' All three temperatures share one window, from 10 to 50.
    ''' </summary>
    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = 50
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = 50
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50
    Private Const cdMinDigitalRegulatorTemperatureValue As Double = 10
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = 10
    Private Const cdMinEnvironmentTemperatureValue As Double = 10

    'Environment values and fault ranges
    Private dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Latest measured rail values, named like the constants but without the prefix and the Max or
    ''' Min part. Double fields start at 0, which lies outside every rail window until a reading is
    ''' stored.
    ''' </summary>
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos5_0V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double

    ''' <summary>
    ''' Thresholds and inputs for the positive and negative direct analog interlocks. No minimum or
    ''' maximum constants are declared for them.
    ''' </summary>
    Private dThresholdAnIntlkPosDirect As Double
    Private dThresholdAnIntlkNegDirect As Double
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkNegDirect As Double


    ''' <summary>
    ''' Measured temperatures. Their starting value of 0 is below the minimum of 10 until a value is
    ''' set.
    ''' </summary>
    Private dDigitalRegulatorTemperatureValue As Double
    Private dAnalogRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' Main ADC reading, which has no window constant declared.
    ''' </summary>
    Private dMainADCValue As Double

#End Region
End Class
End Namespace
