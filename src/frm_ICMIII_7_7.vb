' Declares the state of a Windows Forms dialog for one module. It holds fixed upper and lower
' limits for four digital and four analog supply voltages, fields for the latest voltage and three
' temperature readings, the module's addressing position, a timer skip counter and the
' designer-generated control fields. The class is partial and marked DesignerGenerated, so these
' members join the other declarations of the same class at compile time. It implements seven
' interfaces, so the complete class must provide each of their members.
Imports ZedGraph
Imports ACU_Controls.ACU_Logging
Imports System.Windows.Forms.DataVisualization.Charting

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Being Const, this count is fixed at compile time and can size arrays or bound loops over the
    ''' module's interlocks.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 40

    Private strctModulePosition As strct_USIModuleNbrModuleActive   'Defines the US9i communication port to address a frm_power_config module
    Private iSkipTimerExecutionCounter As Integer

    'Member variables for module analog and digital power supply voltages
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2

    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail the Max constant holds the value nearer zero. Because -11.8 is greater
    ''' than -12.5, a nominal -12.0 lies between Min -12.5 and Max -11.8 as long as Min is treated
    ''' as the lower bound.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' The minimum values mirror the maximum constants above, one per rail and in the same order.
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
    ''' These fields hold the latest readings as plain Doubles and start at 0.0 until they are set.
    ''' That value lies outside every positive-rail range and above the negative-rail maximum of
    ''' -11.8.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double

    Private dModuleAnalogPowerPos2_75V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

    ''' <summary>
    ''' Temperature readings are kept alongside the voltages, but no limit constants are declared
    ''' for them here.
    ''' </summary>
    Private dFPGATemperatureValue As Double
    Private dRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double

#Region "GUI Design"

    ''' <summary>
    ''' By the Windows Forms designer convention, components added at design time that need disposal
    ''' are gathered in this container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses, and Friend makes
    ''' them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents lbl_ExtControllerLock As System.Windows.Forms.Label
    Friend WithEvents lbl_MainContactorClosed As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_NoInterlock As System.Windows.Forms.Label
    Friend WithEvents lbl_PowerSupplyStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_MiscRect As System.Windows.Forms.Label
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_ As System.Windows.Forms.Label
    Friend WithEvents lbl_VoltagesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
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
    Friend WithEvents tabpg_DataStorage As System.Windows.Forms.TabPage
    ''' <summary>
    ''' These user controls come from the same namespace and are hosted on the form like the
    ''' standard controls.
    ''' </summary>
    Friend WithEvents UserControl_DataStorage As Power_Config_Advanced.uc_DataStorage
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger
    Friend WithEvents tbo_FiringSignalSynchronizationOffset As System.Windows.Forms.TextBox
    Friend WithEvents chk_FiringSignalSynchronizationEnable As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_FiringSignalSynchronizationOffsetDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_FiringSignalSynchronizationDesc As System.Windows.Forms.Label
    Friend WithEvents lbl_ExpertStuffRect As System.Windows.Forms.Label
    Friend WithEvents chk_ExpertMode As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ExpertStuffHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ZeroCrossModulationDesc As System.Windows.Forms.Label
#End Region

End Class
End Namespace
