' Declares the designer-managed half of the MFU module form, plus the state and limits the rest of
' the class works with. The designer half holds the Windows Forms and ACU_Controls controls for
' its tab pages, the four DAC multiplexers with their gain and offset boxes, the controller
' set-value inputs A to D, the live-view check boxes and one user control per feature area. The
' form implements ISendModuleConfiguration and Ichk_AddConfigurationToParameters, so other code
' can reach it through those interfaces as well as through the form type. A single EventHandler
' delegate forwards control change events, together with this form instance, to a routine in
' mod_Functions. Friend fields expose the real-time clock, module supply voltages and temperatures
' to other classes in the assembly, and Private constants give each supply, temperature and DAC
' input a lower and upper bound.
Imports System.Windows.Forms.DataVisualization.Charting
Imports NationalInstruments.NI4882
Imports Power_Config_Advanced.mod_Messages
Imports Power_Config_Advanced.mod_Utility
Imports Power_Config_Advanced.mod_Constants
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Power_Config_Advanced.mod_Structs
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_MFU_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so methods in this partial class can attach to its
    ''' events with a Handles clause. Friend access makes every control reachable from other code in
    ''' the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents ModulePowerPad2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents btn_SetMFURealTimeClock As System.Windows.Forms.Button
    ''' <summary>
    ''' Five TabPage fields are declared here and further down: TabFunctionsgenerator,
    ''' TabRemoteControl, TabUSIHighSpeedConfiguraton, TabSystemconfiguration and TabDatalogger.
    ''' Their names are used exactly as spelled, so any code that refers to them must keep that
    ''' spelling.
    ''' </summary>
    Friend WithEvents TabFunctionsgenerator As System.Windows.Forms.TabPage
    Friend WithEvents TabRemoteControl As System.Windows.Forms.TabPage
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TabUSIHighSpeedConfiguraton As System.Windows.Forms.TabPage
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    ''' <summary>
    ''' mmc_Adder2 and the two muxc_Adder2Summand fields are typed from the ACU_Controls library
    ''' rather than System.Windows.Forms. Their behaviour comes from that library; this class only
    ''' holds references to them.
    ''' </summary>
    Friend WithEvents mmc_Adder2 As ACU_Controls.MinMaxControl
    Friend WithEvents muxc_Adder2Summand1 As ACU_Controls.MuxControl
    Friend WithEvents muxc_Adder2Summand2 As ACU_Controls.MuxControl
    Friend WithEvents MFULocalTime As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock01 As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalSetValue_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock05 As System.Windows.Forms.Label
    Friend WithEvents btn_MFUModuleWriteDACConfiguartionIntoMFURAM As System.Windows.Forms.Button
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACMultiplexerSettings As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    ''' <summary>
    ''' One MuxControl per DAC channel, numbered 1 to 4 but declared out of numeric order. The DAC
    ''' gain and offset text boxes further down use the same 1-to-4 numbering, so channel n is found
    ''' by its suffix, not by declaration position.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM As System.Windows.Forms.Button
    Friend WithEvents ToolTip_MFUModule As System.Windows.Forms.ToolTip
    Friend WithEvents TabSystemconfiguration As System.Windows.Forms.TabPage
    Friend WithEvents LevelDetectorControl As ACU_Controls.LevelDetectorControl
    Friend WithEvents lbl_DiffMultiCtrl3_To_CurrCompCtrl As System.Windows.Forms.Label
    Friend WithEvents DifferenceMultiplierControl3 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents TabDatalogger As System.Windows.Forms.TabPage
    Friend WithEvents DegaussTreshholdComparatorControl As ACU_Controls.ComparatorControl
    ''' <summary>
    ''' Set values A to D each pair a TextBox with a send Button. The pairs are declared in the
    ''' order D, C, B, A, so only the letter suffix ties each box to its button.
    ''' </summary>
    Friend WithEvents btn_ControllerConfiguration_SendSetValueD As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueD As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueC As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueC As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_ControllerConfiguration_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ControllerSetValueB As System.Windows.Forms.TextBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_2_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_2_1 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfigurationRemoteLocalPSUStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_ControllerLock As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_ControllerLockInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_Controller1ActualValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Controller2ActualValue As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents lbl_ERLOut As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchInput2_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Controller1_PI_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchInput2_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchOutput_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentLevelDetectorOutput_4 As System.Windows.Forms.Label
    Friend WithEvents chb_ControllerConfig_ExpertMode As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbl_Controller2_PI_Part As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalSetValue_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueSettings As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This check box shares its name with the Ichk_AddConfigurationToParameters interface that the
    ''' class implements.
    ''' </summary>
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents UserControl_MFULogbook As uc_MFULogbook
    Friend WithEvents lbl_EnvironmentRTC As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentAnalogSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentDigitalSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_4_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_3_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_2_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_1_4 As System.Windows.Forms.Label
    Friend WithEvents UserControl_intFunctionGenerator As uc_intFunctionGenerator
    Friend WithEvents UserControl_MFURemoteControl As uc_MFURemoteControl
    Friend WithEvents UserControl_MFUintScope As uc_MFUintScope
    Friend WithEvents UserControl_MFUConfigurationDiagnosis As uc_MFUConfigurationDiagnosis
    Friend WithEvents UserControl_MFUPSUData As uc_MFUPSUData
    Friend WithEvents btn_WriteTabParam As System.Windows.Forms.Button
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' The DAC gain and offset boxes accept free text. The constants at the end of the class give
    ''' gain a range of 0 to 1.9 and offset a range of -10 to 10, so any text converted from these
    ''' boxes has numeric bounds to be held against.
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
    Friend WithEvents UserControl_MFUUSIHighSpeedConfiguration As uc_MFUUSIHighSpeedConfiguration
    Friend WithEvents UserControl_DataLogger As uc_DataLogger
    Friend WithEvents lbl_DifferenceC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Difference_CLD As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum2 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand1Mux As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand2 As System.Windows.Forms.Label

    ''' <summary>
    ''' The lambda captures Me when the form object is constructed, so every control whose event is
    ''' wired to this one delegate reports to mod_Functions_ControlContentOrIndexChanged with the
    ''' same form as its third argument. The delegate is kept in a field, so the very same instance
    ''' is available for both AddHandler and RemoveHandler. RemoveHandler only detaches a delegate
    ''' equal to the one that was added.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
    'make dim public to be able to read the value in the main form
    Friend FriendClass_dateMFURealtimeClock As Date

    'Declaration of constants
    Private Const ciTimerExtensionCounterMax As Integer = 10 '10= ca 2s

    'The autocommand routine will be loaded several times per second. Thus it is essential to stop the autocommand timer while nested. Otherwise the routine which is
    'running as nested block the function which originally started the autocommand routine might be loaded every 100ms. To avoid that a waiting time was introduced.
    Private Const ciMFUCommandNOPTimerMax As Integer = 10 '10 = 1s
    Private strctModulePosition As strct_USIModuleNbrModuleActive 'Specifies the module position wich will be set to the relevant form controls
    Private iTimerExtensionCounter As Integer 'is incremented for each Timer100ms that runs out until the value for iTimerExtensionCounterMax is reached. Then a new key is sended.
    Private iMFUCommandNOPTimer As Integer 'Command timer for the autocommand routine
    Private bLoadModuleSearchReady As Boolean  'Will be set if the MFU_search will open. As long as the dialog is open the timer will be stopped
    ''' <summary>
    ''' Like every Boolean field, this starts False when the form object is created, so any check on
    ''' it reads False until code in the class sets it.
    ''' </summary>
    Private bFormCompletelyLoaded As Boolean
    ''' <summary>
    ''' Starts at 0 like the other Integer counters. Unlike iTimerExtensionCounter and
    ''' iMFUCommandNOPTimer, it has no maximum constant declared alongside it.
    ''' </summary>
    Private iUSIRescanTimer As Integer

    ''' <summary>
    ''' Last known module supply readings in volts, stored as Double and readable by other classes
    ''' through Friend access. Six of them have a Min and a Max constant below with the same rail
    ''' name. The two power pad values have no bounds declared in this class.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModulePowerPad1 As Double
    Friend FriendClass_dModulePowerPad2 As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
    ' maximum values for software alarm + Tolerance
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Each upper bound sits a fixed step above the nominal rail in the name. For example, 5.0 V
    ''' plus 0.2 gives 5.2, 3.3 plus 0.2 gives 3.5 and 2.5 plus 0.2 gives 2.7. The 1.2 V rail gets
    ''' 0.3 of headroom (1.5) and the +12 V rail gets 0.5 (12.5).
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail, the "maximum" is the value closer to zero. Here -11.8 is above -12.5,
    ''' so a reading of -12.0 lies between cdMinModuleAnalogPowerNeg12_0V and this constant, while
    ''' -11.5 lies outside on the high side.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8
    ' minimum values for software alarm + Tolerance
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    ''' <summary>
    ''' The lower bounds mirror the upper ones, 0.2 below nominal for the 5.0, 3.3 and 2.5 V rails
    ''' (4.8, 3.1, 2.3) and 0.5 below for +12 V (11.5). The 1.2 V rail is asymmetric: 0.2 below
    ''' (1.0) against 0.3 above. The -12 V band is asymmetric too: 0.5 below (-12.5) against 0.2
    ''' above (-11.8).
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    '----------------------------------------------------Temperature values------------------------------------------------------------
    Friend FriendClass_dDCDCConverterTemperatureValue As Double
    ''' <summary>
    ''' Temperature readings are kept as Double, Friend fields in the same way as the voltages. Each
    ''' has its own Min and Max constant below, matched by the part named in the field.
    ''' </summary>
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvirementTemperatureValue As Double
    ' maximum values for software alarm + Tolerance

    Private Const cdMaxDCDCConverterTemperatureValue As Double = 50.0
    ''' <summary>
    ''' All three temperature sources share the same band, 10.0 to 50.0. A reading of 45.0 lies
    ''' inside it, and 55.0 lies above the maximum for any of the three.
    ''' </summary>
    Private Const cdMaxRegulatorTemperatureValue As Double = 50.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0
    ' min factory values "-" Tolerance
    Private Const cdMinDCDCConverterTemperatureValue As Double = 10.0
    Private Const cdMinRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinEnvirementTemperatureValue As Double = 10.0

    '--------------------------------------------------------DAC CONFIGURATION--------------------------------
    Private Const cdMinDACGainValue As Double = 0
    ''' <summary>
    ''' The DAC gain range runs from 0 up to 1.9, so a gain of 1.0 lies inside it, while a negative
    ''' gain or 2.0 lies outside.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 1.9

    ''' <summary>
    ''' The DAC offset range is symmetric around zero, from -10 to 10. Both constants are Double, so
    ''' an offset such as 2.5 can be compared against them without conversion.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10
    Private Const cdMinDACOffsetValue As Double = -10


End Class
End Namespace
