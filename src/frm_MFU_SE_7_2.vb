Imports Power_Config_Advanced.mod_GlobalConstants
Imports System.Threading

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MFU_SE_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' The control fields below are kept by the Windows Forms designer. Renaming one by hand leaves
    ''' its designer setup code and any Handles clauses pointing at the old name.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents lbl_DifferenceC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Difference_CLD As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum2 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand1Mux As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand2 As System.Windows.Forms.Label

#Region "Private Declarations"
    ''' <summary>
    ''' Declared Friend, so other classes in the assembly can read or set it. It holds Date.MinValue
    ''' until first assigned.
    ''' </summary>
    Friend FriendClass_dateMFURealtimeClock As Date

    ''' <summary>
    ''' Private constants: retuning either limit affects only this form, and both are currently 10.
    ''' </summary>
    Private Const ciTimerExtensionCounterMax As Integer = 10
    Private Const ciMFUCommandNOPTimerMax As Integer = 10

    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

    ' MFU Data Ranges 
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Doubles start at 0.0, and 0.0 lies outside every supply window defined below. On the
    ''' negative rail it is above -11.8, and on the others it is below the minimum. A value that was
    ''' never stored therefore satisfies none of the min/max pairs.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double

    ''' <summary>
    ''' No min/max constants are declared for the two pad values, so they have no range among these
    ''' declarations.
    ''' </summary>
    Friend FriendClass_dModulePowerPad1 As Double
    Friend FriendClass_dModulePowerPad2 As Double

    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double

    ''' <summary>
    ''' The 1.2 V window is 1.0 to 1.5, which is asymmetric: 0.2 V below nominal but 0.3 V above.
    ''' The 2.5, 3.3 and 5.0 V rails each use a symmetric 0.2 V window.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5    ' maximum value for digital voltage supply
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7    ' maximum value for digital voltage supply
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5    ' maximum value for digital voltage supply
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2    ' maximum value for digital voltage supply
    ''' <summary>
    ''' The +12 V window is 11.5 to 12.5, a symmetric 0.5 V either side of nominal.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5   ' maximum value for analog voltage supply
    ''' <summary>
    ''' For the negative rail "maximum" means the numerically larger value, the one nearer zero, so
    ''' the accepted band runs from -12.5 up to -11.8 (0.5 V below and 0.2 V above -12 V). Keep this
    ''' constant above cdMinModuleAnalogPowerNeg12_0V, or a min &lt;= x &lt;= max test can never
    ''' pass.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8  ' maximum value for analog voltage supply


    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0    ' minimum value for digital voltage supply
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3    ' minimum value for digital voltage supply
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1    ' minimum value for digital voltage supply
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8    ' minimum value for digital voltage supply
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5   ' minimum value for analog voltage supply
    ''' <summary>
    ''' Must stay numerically below cdMaxModuleAnalogPowerNeg12_0V; -12.5 is the reading farthest
    ''' from zero that still lies inside the band.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5  ' minimum value for analog voltage supply

    ' MFU Data Ranges 
    Friend FriendClass_dDCDCConverterTemperatureValue As Double
    ''' <summary>
    ''' These also start at 0.0, which is below the 10.0 minimum shared by all three temperatures.
    ''' </summary>
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvirementTemperatureValue As Double

    ''' <summary>
    ''' All three temperatures use the same 10.0 to 50.0 window, but each has its own constants, so
    ''' changing one pair leaves the other two unchanged.
    ''' </summary>
    Private Const cdMaxDCDCConverterTemperatureValue As Double = 50.0    ' maximum value for DCDC Converter Temperature
    Private Const cdMaxRegulatorTemperatureValue As Double = 50.0    ' maximum value for Regulator Temperature
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0    ' maximum value for Environment Temperature
    Private Const cdMinDCDCConverterTemperatureValue As Double = 10.0    ' minimum value for DCDC Converter Temperature
    Private Const cdMinRegulatorTemperatureValue As Double = 10.0    ' minimum value for Regulator Temperature
    ''' <summary>
    ''' Spelled "Envirement", as in FriendClass_dEnvirementTemperatureValue, while the matching
    ''' maximum uses "Environment". Search for both spellings when tracing this limit.
    ''' </summary>
    Private Const cdMinEnvirementTemperatureValue As Double = 10.0    ' minimum value for Environment Temperature

    ' Max Values of MFU Controller Configuration

    Private Const cdMinDACGainValue As Double = 0.0                  ' minimum value for DAC Gain
    ''' <summary>
    ''' Gain bounds run from 0.0 to 1.9, a span of 1.9 that does not include 2.0.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 1.9                  ' maximum value for DAC Gain
    ''' <summary>
    ''' Offset bounds are symmetric, -10.0 to 10.0, a span of 20.0. Max is declared before Min here,
    ''' the reverse of the gain pair.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10.0               ' maximum value for DAC Offset
    Private Const cdMinDACOffsetValue As Double = -10.0              ' minimum value for DAC Offset

#End Region


End Class
End Namespace
