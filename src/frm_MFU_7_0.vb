' Declares the designer half of a partial Windows Forms class for configuring one module, which
' implements ISendModuleConfiguration and Ichk_AddConfigurationToParameters. It holds the form's
' controls: labels, DAC gain and offset text boxes, four multiplexer controls, set-value inputs
' and send buttons, live-view check boxes and embedded user controls for logbook, diagnosis, data
' logging and remote control. Friend fields hold the latest supply voltages, temperatures and
' real-time clock value for other types in the assembly. Paired Min/Max constants give the
' accepted window for each of these readings and for DAC gain and offset.
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Threading

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_MFU_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so any method of this class can attach to its events
    ''' with a Handles clause, and assigning a new instance to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents lbl_CurrentLevelDetectorOutput_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_4 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbl_Controller2_PI_Part As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalSetValue_1 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents UserControl_MFULogbook As Power_Config_Advanced.uc_MFULogbook
    Friend WithEvents lbl_EnvironmentRTC As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentAnalogSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentDigitalSupplies As System.Windows.Forms.Label
    Friend WithEvents UserControl_intFunctionGenerator As Power_Config_Advanced.uc_intFunctionGenerator
    Friend WithEvents UserControl_MFURemoteControl As Power_Config_Advanced.uc_MFURemoteControl
    Friend WithEvents UserControl_MFUConfigurationDiagnosis As Power_Config_Advanced.uc_MFUConfigurationDiagnosis
    Friend WithEvents UserControl_MFUPSUData As Power_Config_Advanced.uc_MFUPSUData
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' The four gain boxes pair by suffix with the four offset boxes declared below and with the
    ''' four MuxControlDAC fields, one set per DAC channel.
    ''' </summary>
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox
    Friend WithEvents btn_WriteTabParam As System.Windows.Forms.Button
    Friend WithEvents lbl_ControllerConfig_DAC_4_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_3_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_2_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACMultiplexerSettings As System.Windows.Forms.Label
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueSettings As System.Windows.Forms.Label
    Friend WithEvents chb_ControllerConfig_ExpertMode As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Set values A to D each have their own text box and their own send button, so each value can
    ''' be sent alone.
    ''' </summary>
    Friend WithEvents btn_ControllerConfiguration_SendSetValueD As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueD As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueC As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueC As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_ControllerConfiguration_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ControllerSetValueB As System.Windows.Forms.TextBox
    Friend WithEvents btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM As System.Windows.Forms.Button
    Friend WithEvents btn_MFUModuleWriteDACConfiguartionIntoMFURAM As System.Windows.Forms.Button
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_1_4 As System.Windows.Forms.Label
    Friend WithEvents UserControl_MFUUSIHighSpeedConfiguration As Power_Config_Advanced.uc_MFUUSIHighSpeedConfiguration
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger
    Friend WithEvents lbl_Difference_CLD As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum2 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand1Mux As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand2 As System.Windows.Forms.Label

    ''' <summary>
    ''' Until it is assigned, this field holds DateTime.MinValue, the default for a DateTime field.
    ''' </summary>
    Friend FriendClass_dateMFURealtimeClock As DateTime

    ''' <summary>
    ''' The two limits are separate constants with the same value of 10, so either can be changed
    ''' without touching the other.
    ''' </summary>
    Private Const ciTimerExtensionCounterMax As Integer = 10
    Private Const ciMFUCommandNOPTimerMax As Integer = 10
    Private strctModulePosition As strct_USIModuleNbrModuleActive

    ''' <summary>
    ''' These Friend Double fields start at 0.0. That value lies outside every window below. The 1.2
    ''' V rail window is 1 to 1.5, and the negative 12 V window is -12.5 to -11.8.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    ''' <summary>
    ''' The two pad readings have no Min or Max constants in this class, unlike the other supply
    ''' readings.
    ''' </summary>
    Friend FriendClass_dModulePowerPad1 As Double
    Friend FriendClass_dModulePowerPad2 As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
    ''' <summary>
    ''' Each upper limit sits above the voltage in its name: +0.3 for 1.2 V, +0.2 for 2.5 V, 3.3 V
    ''' and 5.0 V, and +0.5 for 12 V.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail the Max, -11.8, is numerically greater than the Min, -12.5, so an
    ''' ordinary Min &lt;= x &lt;= Max test works. A reading of -12.0 falls inside, and -11.5 is
    ''' above the Max.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' Each lower limit sits below the voltage in its name: -0.2 for 1.2 V, 2.5 V, 3.3 V and 5.0 V,
    ''' and -0.5 for 12 V, so most windows are symmetric apart from 1.2 V.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ''' <summary>
    ''' Each temperature reading shares the same window of 10 to 50. A value of 55 would exceed
    ''' every maximum.
    ''' </summary>
    Friend FriendClass_dDCDCConverterTemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvirementTemperatureValue As Double
    ''' <summary>
    ''' The maximum constant is spelled Environment while its field and minimum constant are spelled
    ''' Envirement. Any reference must use each spelling exactly as declared.
    ''' </summary>
    Private Const cdMaxDCDCConverterTemperatureValue As Double = 50
    Private Const cdMaxRegulatorTemperatureValue As Double = 50
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50

    Private Const cdMinDCDCConverterTemperatureValue As Double = 10
    Private Const cdMinRegulatorTemperatureValue As Double = 10
    Private Const cdMinEnvirementTemperatureValue As Double = 10

    ''' <summary>
    ''' The gain window of 0 to 1.9 includes zero, so a gain of 0 is inside the range.
    ''' </summary>
    Private Const cdMinDACGainValue As Double = 0
    Private Const cdMaxDACGainValue As Double = 1.9

    ''' <summary>
    ''' The offset window is symmetric around zero with a width of 20. A value of -10 or 10 sits
    ''' exactly on a limit.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10
    Private Const cdMinDACOffsetValue As Double = -10

End Class
End Namespace
