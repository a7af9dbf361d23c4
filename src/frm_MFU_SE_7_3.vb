' Declares the designer-created controls, state fields and limit constants for a Windows Forms
' window that configures and monitors a module, and marks the class as implementing
' ISendModuleConfiguration and Ichk_AddConfigurationToParameters. The controls include plain
' labels, tab pages, a button, two checkboxes, a tooltip, several custom controls from
' ACU_Controls and a logbook user control. Next to them sit a DateTime for a real-time clock
' value, a module-position structure, Double fields for supply voltages and temperatures, and
' paired Min/Max constants. Those constants give numeric ranges for the readings and for DAC gain
' and offset. Because the fields are Friend, other code in the assembly can read and write them as
' shared form state.
Imports System.ComponentModel
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Runtime.InteropServices
Imports System.IO.Directory
Imports System.Drawing.Imaging
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Math


Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_MFU_SE_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Wird vom Windows Form-Designer benötigt.

    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend WithEvents lets handler methods bind through Handles clauses. Assigning a new control
    ''' to one of these fields detaches the old instance's handlers and attaches them to the new
    ''' one.
    ''' </summary>
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    ''' <summary>
    ''' The WithEvents keyword is what lets a Handles btn_SetMFURealTimeClock.Click clause bind to
    ''' this button.
    ''' </summary>
    Friend WithEvents btn_SetMFURealTimeClock As System.Windows.Forms.Button
    Friend WithEvents TabFunctionsgenerator As System.Windows.Forms.TabPage
    Friend WithEvents TabRemoteControl As System.Windows.Forms.TabPage
    Friend WithEvents TabUSIHighSpeedConfiguraton As System.Windows.Forms.TabPage
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    ''' <summary>
    ''' mmc_Adder2 and the two MuxControl fields below come from ACU_Controls. Renaming any
    ''' WithEvents field breaks every Handles clause that refers to it by name.
    ''' </summary>
    Friend WithEvents mmc_Adder2 As ACU_Controls.MinMaxControl
    Friend WithEvents muxc_Adder2Summand1 As ACU_Controls.MuxControl
    Friend WithEvents muxc_Adder2Summand2 As ACU_Controls.MuxControl
    Friend WithEvents MFULocalTime As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    ''' <summary>
    ''' The eleven lock labels, 01 to 11, are split between two blocks: 01 to 05, 07 and 08 are
    ''' here, and 06, 09, 10 and 11 come later. Code that reaches them by name must cover both
    ''' blocks.
    ''' </summary>
    Friend WithEvents lbl_ControllerLock03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock05 As System.Windows.Forms.Label
    ''' <summary>
    ''' A single ToolTip component can hold text for many controls through SetToolTip, so one
    ''' instance serves the whole form.
    ''' </summary>
    Friend WithEvents ToolTip_MFUModule As System.Windows.Forms.ToolTip
    Friend WithEvents TabSystemconfiguration As System.Windows.Forms.TabPage
    Friend WithEvents TabDatalogger As System.Windows.Forms.TabPage
    Friend WithEvents DegaussTreshholdComparatorControl As ACU_Controls.ComparatorControl
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_2_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_2_1 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDACandIntScope_1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_intScopeAnalogChannelsSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfigurationRemoteLocalPSUStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_ControllerLock As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_ControllerLockInfo As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents lbl_ERLOut As System.Windows.Forms.Label
    Friend WithEvents lbl_Controller1_PI_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchOutput_1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbl_Controller2_PI_Part As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents SlopeLimiterControl_C2 As ACU_Controls.SlopeLimiterControl_7_1
    Friend WithEvents lbl_ControllerLock06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock11 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerLock09 As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalSetValue_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalSetValue_2 As System.Windows.Forms.Label
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Its name matches the implemented Ichk_AddConfigurationToParameters interface.
    ''' </summary>
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The unqualified type uc_MFULogbook is resolved through the enclosing Power_Config_Advanced
    ''' namespace or the project imports.
    ''' </summary>
    Friend WithEvents UserControl_MFULogbook As uc_MFULogbook
    Friend WithEvents lbl_EnvironmentRTC As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum2 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand1Mux As System.Windows.Forms.Label

    'varaibles for the MFU-RTC
    Friend FriendClass_dateMFURealtimeClock As DateTime
    ''' <summary>
    ''' Both count limits are 10.
    ''' </summary>
    Private Const ciTimerExtensionCounterMax As Integer = 10
    Private Const ciMFUCommandNOPTimerMax As Integer = 10

    'this will code the module position in the USI Array
    Private strctModulePosition As strct_USIModuleNbrModuleActive

    'Diagnosis: 
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Supply-rail readings hold 0.0, the Double default, until code assigns them. With the ranges
    ''' below, an unassigned 1.2 V reading of 0.0 falls under its 1.0 minimum.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModulePowerPad1 As Double
    Friend FriendClass_dModulePowerPad2 As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double

    ''' <summary>
    ''' Each rail has a Max here and a matching Min below. For example, the 3.3 V rail spans 3.1 to
    ''' 3.5, which is ±0.2 around nominal, while the 1.2 V rail spans 1.0 to 1.5, which is not
    ''' symmetric.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail the Max is -11.8 and the Min is -12.5, so Max is the value nearer
    ''' zero. A reading of -12.0 lies inside this range, while -11.5 is above the Max.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    Friend FriendClass_dDCDCConverterTemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvirementTemperatureValue As Double

    ''' <summary>
    ''' All three temperatures share the range 10.0 to 50.0. These constants fix no unit.
    ''' </summary>
    Private Const cdMaxDCDCConverterTemperatureValue As Double = 50.0
    Private Const cdMaxRegulatorTemperatureValue As Double = 50.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0
    Private Const cdMinDCDCConverterTemperatureValue As Double = 10.0
    Private Const cdMinRegulatorTemperatureValue As Double = 10.0
    ''' <summary>
    ''' This Min constant and the field above spell it "Envirement", while the Max constant spells
    ''' it "Environment", so a search by either spelling finds only part of the set.
    ''' </summary>
    Private Const cdMinEnvirementTemperatureValue As Double = 10.0

    'DAC Configuration
    Private Const cdMinDACGainValue As Double = 0.0
    ''' <summary>
    ''' DAC gain is bounded 0.0 to 1.9 and offset -10.0 to 10.0. The offset range is symmetric
    ''' around zero, but the gain range is not. Here the Max constant is declared before its Min,
    ''' the reverse of the order used for the gain limits.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 1.9
    Private Const cdMaxDACOffsetValue As Double = 10.0
    Private Const cdMinDACOffsetValue As Double = -10.0

End Class
End Namespace
