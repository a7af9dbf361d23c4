' Declares one part of a partial Windows Forms class in the Power_Config_Advanced namespace. This
' part holds the controls the form exposes, including data logger, data storage and PWM user
' controls, along with fields for supply-rail and temperature values. The class derives from Form
' and implements seven interfaces, so the class as a whole must supply their members. Declaring
' the controls WithEvents lets Handles clauses elsewhere in the class bind to their events. Paired
' Min and Max constants give a numeric band for each supply rail, next to Double fields named for
' the same rails.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Threading
Imports NationalInstruments.NI4882
Imports System.Security
Imports System.Security.Permissions
Imports ACU_Controls


Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ICM_PrimCtrl_7_0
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

    Public WithEvents lbl_lUdCorrection_0_ActualValue_2 As System.Windows.Forms.Label
    Public WithEvents lbl_UdCorrection_0_InValue As System.Windows.Forms.Label
    Friend WithEvents UserControl_DataLogger As uc_DataLogger
    Friend WithEvents lbl_FlowMeterSettingsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_InputAdder2Summand2 As System.Windows.Forms.Label
    Friend WithEvents lbl_InputAdder1Summand2 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputC1C2C3 As System.Windows.Forms.Label
    Friend WithEvents lvl_SetValue_B_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_A_V As System.Windows.Forms.Label
    Friend WithEvents btn_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SetValueSettingsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueSettingsRect As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbo_CtrlEnDelay As System.Windows.Forms.TextBox
    Friend WithEvents pwmc_PWM1 As PWMControlVariableFrequenz_7_3
    Friend WithEvents tabpg_DataStorage As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_DataStorage As uc_DataStorage


#Region "Declarations constants and variables"
    ''' <summary>
    ''' The interlock count is a compile-time constant of 40, so changing the number of interlocks
    ''' means editing this value.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 40

    'Declare form open finished variable

    Private strctModulePosition As strct_USIModuleNbrModuleActive

    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' Upper bounds for the digital and analog supply rails, each set a little above the nominal
    ''' voltage in its name. For example, the 1.2 V rail allows up to 1.5 and the positive 12 V rail
    ''' allows up to 12.5.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2

    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' Lower bounds matching the upper ones, and in every pair Min is the smaller number. For the
    ''' negative 12 V rail, Min is -12.5 and Max is -11.8, so a value of -12.0 lies between them.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8

    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ''' <summary>
    ''' Values for the rails, held as Doubles so they compare directly with the Min and Max
    ''' constants above.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double

    Private dModuleAnalogPowerPos2_75V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

    ''' <summary>
    ''' Temperature values for the FPGA, the regulator and the environment, held as Doubles
    ''' alongside the rail values.
    ''' </summary>
    Private dFPGATemperatureValue As Double
    Private dRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double

    ' For SPI HUB configuration (ICMTestToolFinalV302)

    'variable to avoid the combo box change
    ' event if the first module is not available. see more details in cls_UsiControl.ICMII_xx_7_0_ConnectToModules

#End Region


End Class
End Namespace
