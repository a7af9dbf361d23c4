' Declares this designer-generated part of a partial form class that implements
' ISendModuleConfiguration and Ichk_AddConfigurationToParameters. It holds the form's labels, text
' boxes, buttons, check boxes, multiplexer controls and embedded user controls, and a shared
' change handler that passes the form itself along. The Friend fields hold measured supply
' voltages, temperatures and a real-time clock value, which other parts of the class can read and
' write. Private constants set the lower and upper limit of each voltage and temperature, and the
' ranges for DAC gain and offset. Two counters have fixed maximum constants.
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Enum
Imports Power_Config_Advanced.mod_Module_Functions
Imports Power_Config_Advanced.mod_MAC
Imports Power_Config_Advanced.mod_mdiGeneral
Imports Power_Config_Advanced.mod_Module_Configurationfunctions
Imports Power_Config_Advanced.mod_Structs
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_MFU_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in any part of this partial class bind to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents lbl_CurrentLevelDetectorOutput_6 As Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_4 As Label
    Friend WithEvents chb_ControllerConfig_ExpertMode As CheckBox
    Friend WithEvents Label18 As Label
    Friend WithEvents lbl_Controller2_PI_Part As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents lbl_LocalSetValue_1 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents chk_EnvironmentLiveView As CheckBox
    Friend WithEvents chk_AddConfigurationToParameters As CheckBox
    ''' <summary>
    ''' These embedded user controls are separate types, so their behaviour is defined by those
    ''' types and not by this form.
    ''' </summary>
    Friend WithEvents UserControl_MFULogbook As uc_MFULogbook
    Friend WithEvents lbl_EnvironmentRTC As Label
    Friend WithEvents lbl_EnvironmentAnalogSupplies As Label
    Friend WithEvents lbl_EnvironmentDigitalSupplies As Label
    Friend WithEvents UserControl_intFunctionGenerator As uc_intFunctionGenerator
    Friend WithEvents UserControl_MFURemoteControl As uc_MFURemoteControl
    Friend WithEvents UserControl_MFUintScope As uc_MFUintScope
    Friend WithEvents UserControl_MFUConfigurationDiagnosis As uc_MFUConfigurationDiagnosis
    Friend WithEvents UserControl_MFUPSUData As uc_MFUPSUData
    Friend WithEvents Label196 As Label
    Friend WithEvents lbl_DACOffset As Label
    Friend WithEvents tbo_DACGain_4 As TextBox
    Friend WithEvents tbo_DACGain_3 As TextBox
    Friend WithEvents tbo_DACGain_1 As TextBox
    Friend WithEvents tbo_DACGain_2 As TextBox
    Friend WithEvents Label198 As Label
    Friend WithEvents Label199 As Label
    Friend WithEvents Label200 As Label
    Friend WithEvents Label201 As Label
    Friend WithEvents tbo_DACOffset_4 As TextBox
    Friend WithEvents tbo_DACOffset_3 As TextBox
    Friend WithEvents tbo_DACOffset_1 As TextBox
    Friend WithEvents tbo_DACOffset_2 As TextBox
    Friend WithEvents btn_WriteTabParam As Button
    Friend WithEvents lbl_ControllerConfig_DAC_4_4 As Label
    Friend WithEvents lbl_ControllerConfig_DAC_3_4 As Label
    Friend WithEvents lbl_ControllerConfig_DAC_2_4 As Label
    Friend WithEvents lbl_DACMultiplexerSettings As Label
    ''' <summary>
    ''' The four DAC multiplexer controls have matching gain and offset text boxes with suffixes _1
    ''' to _4.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_Misc As Label
    Friend WithEvents lbl_SetValueSettings As Label
    Friend WithEvents btn_ControllerConfiguration_SendSetValueD As Button
    Friend WithEvents tbo_ControllerSetValueD As TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueC As Button
    Friend WithEvents tbo_ControllerSetValueC As TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueB As Button
    Friend WithEvents btn_ControllerConfiguration_SendSetValueA As Button
    Friend WithEvents tbo_ControllerSetValueA As TextBox
    Friend WithEvents tbo_ControllerSetValueB As TextBox
    Friend WithEvents btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM As Button
    Friend WithEvents btn_MFUModuleWriteDACConfiguartionIntoMFURAM As Button
    Friend WithEvents Label127 As Label
    Friend WithEvents Label126 As Label
    Friend WithEvents Label125 As Label
    Friend WithEvents Label124 As Label
    Friend WithEvents chk_ControllerLiveView As CheckBox
    Friend WithEvents Label174 As Label
    Friend WithEvents Label173 As Label
    Friend WithEvents Label172 As Label
    Friend WithEvents Label171 As Label
    Friend WithEvents lbl_ControllerConfiguration_Misc As Label
    Friend WithEvents lbl_ControllerConfiguration_SetValues As Label
    Friend WithEvents lbl_ControllerConfig_DAC_1_4 As Label
    Friend WithEvents UserControl_MFUUSIHighSpeedConfiguration As uc_MFUUSIHighSpeedConfiguration
    Friend WithEvents UserControl_DataLogger As uc_DataLogger
    Friend WithEvents lbl_DifferenceC2 As Label
    Friend WithEvents lbl_DifferenceC1 As Label
    Friend WithEvents lbl_Difference_CLD As Label
    Friend WithEvents lbl_AdderSum2 As Label
    Friend WithEvents lbl_AdderSum1 As Label
    Friend WithEvents lbl_SwitchAdderSummand1Mux As Label
    Friend WithEvents lbl_SwitchAdderSummand2 As Label

    ''' <summary>
    ''' The lambda captures Me, so the shared routine always gets this form instance as its third
    ''' argument alongside the sender and event args. Because this is a field initializer, one
    ''' delegate is created per form instance. That matters for RemoveHandler, which only detaches
    ''' the same delegate instance that was added.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    ''' <summary>
    ''' Holds a date-time value for the module's real-time clock, as a Friend field so other code in
    ''' the assembly can set it.
    ''' </summary>
    Friend FriendClass_dateMFURealtimeClock As Date

    ''' <summary>
    ''' Both limits are 10. They pair with iTimerExtensionCounter and iMFUCommandNOPTimer below,
    ''' which count up toward these fixed values.
    ''' </summary>
    Private Const ciTimerExtensionCounterMax As Integer = 10
    Private Const ciMFUCommandNOPTimerMax As Integer = 10
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    Private iTimerExtensionCounter As Integer
    Private iMFUCommandNOPTimer As Integer
    ''' <summary>
    ''' These Boolean fields start as False, as all Boolean fields do in .NET, until code in the
    ''' class sets them.
    ''' </summary>
    Private bLoadModuleSearchReady As Boolean

    Private bFormCompletelyLoaded As Boolean

    ''' <summary>
    ''' Integer fields such as this counter start at 0 when the form is constructed.
    ''' </summary>
    Private iUSIRescanTimer As Integer

    ''' <summary>
    ''' The fields hold supply voltages in volts as Double. Six of them have min/max constant pairs
    ''' below. The two power pad fields have no limit constants declared here.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModulePowerPad1 As Double
    Friend FriendClass_dModulePowerPad2 As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double

    ''' <summary>
    ''' Each maximum pairs with the matching cdMin constant further down, giving a window around the
    ''' voltage in the field name. For example, the 3.3 V rail has a window of 3.1 to 3.5, and the
    ''' 5.0 V rail has a window of 4.8 to 5.2.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail, the "max" is the value closer to zero. Its window runs from -12.5
    ''' (min) to -11.8 (max), so a reading of -12.0 lies inside it and -11.5 lies above the max.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' The lower bounds match the upper bounds above rail by rail. Every nominal voltage sits
    ''' strictly between its min and max, as in 1.0 &lt; 1.2 &lt; 1.5.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ''' <summary>
    ''' These are temperature readings stored as Double. The limits below give each one the same
    ''' window, from 10.0 to 50.0.
    ''' </summary>
    Friend FriendClass_dDCDCConverterTemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvirementTemperatureValue As Double

    ''' <summary>
    ''' All three temperature maxima are equal, so a reading of 50.0 is the upper edge for the DC/DC
    ''' converter, the regulator and the environment alike.
    ''' </summary>
    Private Const cdMaxDCDCConverterTemperatureValue As Double = 50.0
    Private Const cdMaxRegulatorTemperatureValue As Double = 50.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0

    ''' <summary>
    ''' The matching minima are all 10.0, which means each temperature window is 40 degrees wide.
    ''' </summary>
    Private Const cdMinDCDCConverterTemperatureValue As Double = 10.0
    Private Const cdMinRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinEnvirementTemperatureValue As Double = 10.0

    ''' <summary>
    ''' minimum Gain Value of the DAC multiplexers
    ''' </summary>
    Private Const cdMinDACGainValue As Double = 0.0
    ''' <summary>
    ''' maximum Gain Value of the DAC multiplexers
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 1.9
    ''' <summary>
    ''' maximum Offset Value of the DAC multiplexers
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10.0
    ''' <summary>
    ''' minimum Offset Value of the DAC multiplexers
    ''' </summary>
    Private Const cdMinDACOffsetValue As Double = -10.0

End Class
End Namespace
