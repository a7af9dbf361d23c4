' Declares part of a Windows Forms designer partial class that implements ISendModuleConfiguration
' and Ichk_AddConfigurationToParameters. It holds controls for controller set values, DAC and
' difference-multiplier write buttons, and adder/difference labels. It also holds Friend fields
' for supply rail voltages and temperatures, each paired with Min/Max constants that fix its
' allowed band. Being Friend, these fields can be read or written by any code in the assembly.
' Until assigned, each Double holds 0.0.
Imports NationalInstruments

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_MFU_SE_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so Handles clauses elsewhere in the partial class can attach to this
    ''' text box.
    ''' </summary>
    Friend WithEvents tbo_ControllerSetValueB As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Button declared WithEvents so its Click can be handled by name.
    ''' </summary>
    Friend WithEvents btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM As System.Windows.Forms.Button
    ''' <summary>
    ''' Second write button, kept separate from the multiplier button so each write can have its own
    ''' handler.
    ''' </summary>
    Friend WithEvents btn_MFUModuleWriteDACConfiguartionIntoMFURAM As System.Windows.Forms.Button
    ''' <summary>
    ''' Numbered labels named by the designer; only their position on the form tells them apart.
    ''' </summary>
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckBox, so any handler receives its Checked state as a Boolean.
    ''' </summary>
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_1_4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Embedded user control. Its own events and settings live in uc_MFUUSIHighSpeedConfiguration,
    ''' not in this form.
    ''' </summary>
    Friend WithEvents UserControl_MFUUSIHighSpeedConfiguration As uc_MFUUSIHighSpeedConfiguration
    ''' <summary>
    ''' Second embedded user control, of type uc_DataLogger, with its own logic.
    ''' </summary>
    Friend WithEvents UserControl_DataLogger As uc_DataLogger
    ''' <summary>
    ''' The difference and adder labels are plain Label controls and only display text.
    ''' </summary>
    Friend WithEvents lbl_DifferenceC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Difference_CLD As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum2 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand1Mux As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand2 As System.Windows.Forms.Label

#Region "Define Events"
    '**********************************************************************
    ' name      : _handler
    ' class     : frm_MFU_SE_7_0
    ' type      : event handler delegate
    ' reviewed  : n/a
    '**********************************************************************
#End Region

#Region "Define Classes"
    ''' <summary>
    ''' A DateTime holds DateTime.MinValue until code assigns it.
    ''' </summary>
    Friend FriendClass_dateMFURealtimeClock As DateTime
#End Region


#Region "Define Constants"
    ''' <summary>
    ''' Upper bound of 10 for the extended-timer counter described in the variable header below.
    ''' </summary>
    Private Const ciTimerExtensionCounterMax As Integer = 10
    ''' <summary>
    ''' Upper bound of 10 for the blocking counter described in the iMFUCommandNOPTimer header.
    ''' </summary>
    Private Const ciMFUCommandNOPTimerMax As Integer = 10
#End Region

#Region "Define Variables"

    '**********************************************************************
    ' name      : strctModulePosition
    ' type      : type_defintions.strct_USIModuleNbrModuleActive
    ' subtype   : structure for active modules (in what position are the modules)
    ' reviewed  : n/a
    ' function  : Structure for the USICommand
    '**********************************************************************
    Dim strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

    '**********************************************************************
    ' name      : iTimerExtensionCounter
    ' type      : integer
    ' subtype   : global varibale
    ' reviewed  : n/a
    ' function  : Counter for extanted timer
    '**********************************************************************

    '**********************************************************************
    ' name      : iMFUCommandNOPTimer
    ' type      : integer
    ' subtype   : global varibale
    ' reviewed  : n/a
    ' function  : Timer for MFU module after FplDevKit acknoledge, additional
    '             MFU Commands should be blocked
    '**********************************************************************

    '**********************************************************************
    ' name      : bFormCompletelyLoaded
    ' type      : Boolean flag
    ' subtype   : global variable
    ' reviewed  : 10.06.2010
    '**********************************************************************

    '**********************************************************************
    ' name      : iUSIRescanTimer
    ' type      : integer
    ' subtype   : global varibale
    ' reviewed  : n/a
    ' function  : Timer for the USI rescan
    '**********************************************************************


    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Each rail reading defaults to 0.0, which lies below every positive-rail minimum declared
    ''' below.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    ''' <summary>
    ''' Readings for the two power pads, of type Double like the rail readings above.
    ''' </summary>
    Friend FriendClass_dModulePowerPad1 As Double
    Friend FriendClass_dModulePowerPad2 As Double
    ''' <summary>
    ''' The negative rail is stored as a negative number, so its band is checked numerically like
    ''' the others.
    ''' </summary>
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double

    ''' <summary>
    ''' Positive-rail bands are not symmetric around nominal. For example, 1.2 V runs from 1.0 to
    ''' 1.5 V, while 5.0 V runs from 4.8 to 5.2 V.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' Max is the value nearer to zero. Numerically, -11.8 is greater than -12.5, so a test of Min
    ''' &lt;= value &lt;= Max stays valid.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' Each Min here pairs with the Max of the same rail above. Both are Const, so changing one
    ''' requires a rebuild.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    ''' <summary>
    ''' -12.5 is the more negative limit and therefore the numeric minimum.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ''' <summary>
    ''' Temperature readings of type Double, with bands defined just below.
    ''' </summary>
    Friend FriendClass_dDCDCConverterTemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvirementTemperatureValue As Double

    ''' <summary>
    ''' All three temperatures share the same 10.0 to 50.0 band.
    ''' </summary>
    Private Const cdMaxDCDCConverterTemperatureValue As Double = 50.0
    Private Const cdMaxRegulatorTemperatureValue As Double = 50.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0
    Private Const cdMinDCDCConverterTemperatureValue As Double = 10.0
    Private Const cdMinRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinEnvirementTemperatureValue As Double = 10.0

    ''' <summary>
    ''' DAC gain is allowed from 0.0 to 1.9, while the offset band is symmetric at -10.0 to 10.0.
    ''' </summary>
    Private Const cdMinDACGainValue As Double = 0.0
    Private Const cdMaxDACGainValue As Double = 1.9
    Private Const cdMaxDACOffsetValue As Double = 10.0
    Private Const cdMinDACOffsetValue As Double = -10.0

#End Region

End Class
End Namespace
