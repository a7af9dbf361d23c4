' Declares the state of a Windows Forms window for a power supply module. It holds the controls on
' its tab pages (interlocks, environment data, controller settings, USI high-speed, water flow and
' datalogging), a timer, a lower and upper voltage bound for each supply rail, and Double fields
' named after those rails. The class is Friend and Partial, inherits Form, and lists seven
' interfaces it implements. Each bound is a compile-time constant, so a rail's min and max
' constants form a fixed band around the voltage in its name; for example, the 3.3 V rail's band
' runs from 3.1 to 3.5.
Imports CommonRoutines_7_0
Imports System.ComponentModel
Imports ACC_Commands
Imports System.Threading
Imports ShowMsg
Imports ACU_Controls
Imports NationalInstruments.NI4882
Imports DataLogger
Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ICM_SR_7_0
  Inherits System.Windows.Forms.Form
  Implements IpsModuleName, Ichk_AddConfigurationToParameters, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, ISendModuleConfiguration, Iplst_AllCurrentlyPendingOrMemorizedInterlocks
  'Dieses Formular ist für die Stromversorgung

  'Wird vom Windows Form-Designer benötigt.
  Private components As System.ComponentModel.IContainer

#Region "declarations"
  ''' <summary>
  ''' A Const is substituted at compile time, so every use of this interlock count in the assembly
  ''' sees 48 and only changes after a rebuild.
  ''' </summary>
  Const ciNumberOfModuleInterlocks As Integer = 48

  ''' <summary>
  ''' Starts with the default value of strct_USIModuleNbrModuleActive until something assigns it.
  ''' </summary>
  Dim strctModulePosition As strct_USIModuleNbrModuleActive
  ''' <summary>
  ''' Instance field, so it starts at 0 for each new form object rather than carrying over between
  ''' windows.
  ''' </summary>
  Dim iSkipTimerExecutionCounter As Integer

  ''' <summary>
  ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so Tick handlers can update these
  ''' controls directly without Invoke, and WithEvents lets a method attach to it through a Handles
  ''' clause.
  ''' </summary>
  Friend WithEvents Timer600ms As System.Windows.Forms.Timer
  Friend WithEvents tabpg_InterlockConfiguration As System.Windows.Forms.TabPage
  Friend WithEvents tabpg_EnvironmentData As System.Windows.Forms.TabPage
  ''' <summary>
  ''' The tab control hosts the tab pages declared in this section, one page per function area of
  ''' the module.
  ''' </summary>
  Friend WithEvents tabctl_FunctionalityCollection As System.Windows.Forms.TabControl
  ''' <summary>
  ''' Seven rail labels follow; each rail in a label name has a matching pair of min and max
  ''' constants below.
  ''' </summary>
  Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
  Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
  Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
  Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
  Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
  Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
  Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
  Friend WithEvents Label22 As System.Windows.Forms.Label
  Friend WithEvents Label23 As System.Windows.Forms.Label
  Friend WithEvents Label24 As System.Windows.Forms.Label
  Friend WithEvents Label25 As System.Windows.Forms.Label
  Friend WithEvents Label27 As System.Windows.Forms.Label
  Friend WithEvents Label28 As System.Windows.Forms.Label
  Friend WithEvents Label29 As System.Windows.Forms.Label
  Friend WithEvents lbl_SuppliesRect As System.Windows.Forms.Label
  Friend WithEvents tabpg_ControllerConfiguration As System.Windows.Forms.TabPage
  Friend WithEvents Label33 As System.Windows.Forms.Label
  ''' <summary>
  ''' MinMaxControl, PIControllerControl, MuxControl and the other ACU_Controls types are custom
  ''' controls; WithEvents exposes their events to Handles clauses like those of standard controls.
  ''' </summary>
  Friend WithEvents MinMaxCtrlBalancelAdder As ACU_Controls.MinMaxControl
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents Label52 As System.Windows.Forms.Label
  Friend WithEvents Label55 As System.Windows.Forms.Label
  Friend WithEvents Label56 As System.Windows.Forms.Label
  Friend WithEvents PiControllerControl1 As ACU_Controls.PIControllerControl
  ''' <summary>
  ''' The four balance mux controls are numbered in pairs as 1_1, 1_2, 2_1 and 2_2, the same scheme
  ''' used by the adder mux controls further down.
  ''' </summary>
  Friend WithEvents MuxControlBalanceCtrl_1_2 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlBalanceCtrl_2_2 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlBalanceCtrl_1_1 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlBalanceCtrl_2_1 As ACU_Controls.MuxControl
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
  ''' <summary>
  ''' Friend visibility lets other code in this assembly reach this check box.
  ''' </summary>
  Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
  ''' <summary>
  ''' Three separate write buttons exist for the controller, water flow and interlock areas, so each
  ''' area has its own button to send it to module RAM.
  ''' </summary>
  Friend WithEvents btn_WriteControllerConfigurationIntoModuleRAM As System.Windows.Forms.Button
  ''' <summary>
  ''' Status labels for the module state are declared together from here through the power supply
  ''' status label.
  ''' </summary>
  Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
  Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
  Friend WithEvents lbl_PSSActive As System.Windows.Forms.Label
  Friend WithEvents lbl_ExtControllerLock As System.Windows.Forms.Label
  Friend WithEvents lbl_MainContactorClosed As System.Windows.Forms.Label
  Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
  Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
  Friend WithEvents lbl_NoInterlock As System.Windows.Forms.Label
  Friend WithEvents lbl_PowerSupplyStatus As System.Windows.Forms.Label
  Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
  Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
  Friend WithEvents Label51 As System.Windows.Forms.Label
  Friend WithEvents DifferenceMultiplierControl1 As ACU_Controls.DifferenceMultiplierControl
  ''' <summary>
  ''' Each live view check box belongs to one area: controller, environment or water flow.
  ''' </summary>
  Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
  Friend WithEvents tabpg_USIHighspeedConfiguration As System.Windows.Forms.TabPage
  Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
  Friend WithEvents tabpg_WaterFlowConfiguration As System.Windows.Forms.TabPage
  Friend WithEvents Label69 As System.Windows.Forms.Label
  ''' <summary>
  ''' Each flow meter name text box pairs with the water measurement control that carries the same
  ''' 01 or 02 suffix.
  ''' </summary>
  Friend WithEvents tbo_WaterMeasurementFlowMeterName02 As System.Windows.Forms.TextBox
  Friend WithEvents Label70 As System.Windows.Forms.Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName01 As System.Windows.Forms.TextBox
  Friend WithEvents chk_WaterFlowLiveView As System.Windows.Forms.CheckBox
  Friend WithEvents btn_WriteWaterflowConfigurationIntoModuleRAM As System.Windows.Forms.Button
  Friend WithEvents tabpg_Datalogger As System.Windows.Forms.TabPage
  Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
  Friend WithEvents Label84 As System.Windows.Forms.Label
  Friend WithEvents Label83 As System.Windows.Forms.Label
  Friend WithEvents Label82 As System.Windows.Forms.Label
  Friend WithEvents btn_WriteInterlockConfigurationIntoModuleRAM As System.Windows.Forms.Button
  Friend WithEvents chk_OptoExtensionModuleConnected As System.Windows.Forms.CheckBox
  Friend WithEvents lbl_DigitalFilterValueRect As System.Windows.Forms.Label
  Friend WithEvents lbl_ExtensionModulesRect As System.Windows.Forms.Label
  ''' <summary>
  ''' The two water measurement controls share the same type, so both flow meters use the same
  ''' control type.
  ''' </summary>
  Friend WithEvents WaterMeasurementControl02 As ACU_Controls.WaterMeasurementControl_7_0
  Friend WithEvents WaterMeasurementControl01 As ACU_Controls.WaterMeasurementControl_7_0
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents lbl_GreekSumSignAdder1 As System.Windows.Forms.Label
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents lbl_MinMaxAdderSettingsJunction_1 As System.Windows.Forms.Label
  Friend WithEvents lbl_MinMaxAdderSettings_3 As System.Windows.Forms.Label
  Friend WithEvents lbl_MinMaxAdderSettings_2 As System.Windows.Forms.Label
  Friend WithEvents lbl_DeltaC1 As System.Windows.Forms.Label
  Friend WithEvents Label68 As System.Windows.Forms.Label
  Friend WithEvents Label63 As System.Windows.Forms.Label
  Friend WithEvents Label60 As System.Windows.Forms.Label
  Friend WithEvents Label54 As System.Windows.Forms.Label
  Friend WithEvents Label53 As System.Windows.Forms.Label
  ''' <summary>
  ''' The adder mux controls repeat the 1_1 to 2_2 numbering of the balance mux controls, and
  ''' lbl_Adder1SumOut and lbl_Adder2SumOut carry the same 1 and 2 numbers.
  ''' </summary>
  Friend WithEvents MuxControlAdder1_2 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlAdder1_1 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlAdder2_1 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlAdder2_2 As ACU_Controls.MuxControl
  Friend WithEvents Label26 As System.Windows.Forms.Label
  Friend WithEvents Label30 As System.Windows.Forms.Label
  Friend WithEvents Label31 As System.Windows.Forms.Label
  Friend WithEvents Label32 As System.Windows.Forms.Label
  Friend WithEvents Label34 As System.Windows.Forms.Label
  Friend WithEvents Label35 As System.Windows.Forms.Label
  Friend WithEvents Label36 As System.Windows.Forms.Label
  Friend WithEvents Label37 As System.Windows.Forms.Label
  Friend WithEvents Label38 As System.Windows.Forms.Label
  Friend WithEvents Label39 As System.Windows.Forms.Label
  Friend WithEvents Label40 As System.Windows.Forms.Label
  Friend WithEvents Label41 As System.Windows.Forms.Label
  Friend WithEvents Label42 As System.Windows.Forms.Label
  Friend WithEvents Label43 As System.Windows.Forms.Label
  Friend WithEvents Label44 As System.Windows.Forms.Label
  Friend WithEvents Label45 As System.Windows.Forms.Label
  Friend WithEvents Label47 As System.Windows.Forms.Label
  Friend WithEvents Label48 As System.Windows.Forms.Label
  Friend WithEvents Label49 As System.Windows.Forms.Label
  Friend WithEvents Label50 As System.Windows.Forms.Label
  Friend WithEvents MinMaxCtrlAdder As ACU_Controls.MinMaxControl
  Friend WithEvents Label21 As System.Windows.Forms.Label
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents Label20 As System.Windows.Forms.Label
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents Label71 As System.Windows.Forms.Label
  Friend WithEvents lbl_V5_H_V6_L As System.Windows.Forms.Label
  Friend WithEvents Label72 As System.Windows.Forms.Label
  Friend WithEvents tbo_SlopeActTime As System.Windows.Forms.TextBox
  ''' <summary>
  ''' The slope limiter control type carries a _7_1 suffix while the water measurement control type
  ''' carries _7_0.
  ''' </summary>
  Friend WithEvents SlopeLimiterControl_C1 As ACU_Controls.SlopeLimiterControl_7_1
  Friend WithEvents lbl_USI2HighSpeedRcvdAddr1 As System.Windows.Forms.Label
  Friend WithEvents Label73 As System.Windows.Forms.Label
  Friend WithEvents Label79 As System.Windows.Forms.Label
  Friend WithEvents Label78 As System.Windows.Forms.Label
  Friend WithEvents Label77 As System.Windows.Forms.Label
  Friend WithEvents Label76 As System.Windows.Forms.Label
  Friend WithEvents Label75 As System.Windows.Forms.Label
  Friend WithEvents chk_SourceThreePhaseSyncIsInternal As System.Windows.Forms.CheckBox
  ''' <summary>
  ''' SR_Control_PWM_Gen has the type StaticConverterControl from ACU_Controls.
  ''' </summary>
  Friend WithEvents SR_Control_PWM_Gen As ACU_Controls.StaticConverterControl
  Friend WithEvents Label86 As System.Windows.Forms.Label
  Friend WithEvents lbl_balanceAdder1_out As System.Windows.Forms.Label
  Friend WithEvents lbl_balanceAdder2_out As System.Windows.Forms.Label
  Friend WithEvents lbl_Adder2SumOut As System.Windows.Forms.Label
  Friend WithEvents lbl_Adder1SumOut As System.Windows.Forms.Label
  ''' <summary>
  ''' The user offset and gain labels run from CH1 to CH4, and the CH4 offset text box follows them.
  ''' </summary>
  Friend WithEvents lbl_OnBoardADC_UserOffsetGainCH4 As System.Windows.Forms.Label
  Friend WithEvents lbl_OnBoardADC_UserOffsetGainCH3 As System.Windows.Forms.Label
  Friend WithEvents lbl_OnBoardADC_UserOffsetGainCH2 As System.Windows.Forms.Label
  Friend WithEvents lbl_OnBoardADC_UserOffsetGainCH1 As System.Windows.Forms.Label
  Friend WithEvents tbo_OnBoardADC_UserOffsetCH4 As System.Windows.Forms.TextBox

#End Region

#Region "Definition of constants"
  ''' <summary>
  ''' Upper bounds sit 0.2 above the voltage in each name, except 1.2 V with 1.5 (+0.3) and +12.0 V
  ''' with 12.5 (+0.5); for example, 2.5 V gives 2.7.
  ''' </summary>
  Private Const cdMaxModuleDigitalPowerPos1_2V = 1.5
  Private Const cMaxModuleDigitalPowerPos2_5V = 2.7
  Private Const cdMaxModuleDigitalPowerPos3_3V = 3.5
  Private Const cdMaxModuleDigitalPowerPos5_0V = 5.2
  Private Const cdMaxModuleAnalogPowerPos2_75V = 2.95
  Private Const cdMaxModuleAnalogPowerPos5_0V = 5.2
  Private Const cdMaxModuleAnalogPowerPos12_0V = 12.5
  ''' <summary>
  ''' For the negative rail the upper bound is the less negative number, so -12.0 lies inside -12.5
  ''' to -11.8, while -11.5 is above the bound.
  ''' </summary>
  Private Const cdMaxModuleAnalogPowerNeg12_0V = -11.8

  ''' <summary>
  ''' Lower bounds sit 0.2 below the voltage in each name, except both 12.0 V rails, whose bounds
  ''' lie 0.5 further from zero (11.5 and -12.5); for example, 5.0 V gives 4.8.
  ''' </summary>
  Private Const cdMinModuleDigitalPowerPos1_2V = 1.0
  Private Const cdMinModuleDigitalPowerPos2_5V = 2.3
  Private Const cdMinModuleDigitalPowerPos3_3V = 3.1
  Private Const cdMinModuleDigitalPowerPos5_0V = 4.8
  Private Const cdMinModuleAnalogPowerPos2_75V = 2.55
  Private Const cdMinModuleAnalogPowerPos5_0V = 4.8
  Private Const cdMinModuleAnalogPowerPos12_0V = 11.5
  ''' <summary>
  ''' With ordinary signed comparison, the negative rail's band reads -12.5 ≤ value ≤ -11.8, so its
  ''' min is the larger magnitude.
  ''' </summary>
  Private Const cdMinModuleAnalogPowerNeg12_0V = -12.5

#End Region

#Region "Definition of variables"
  ''' <summary>
  ''' Each Double is 0.0 until assigned, and 0.0 is below every positive lower bound and above the
  ''' negative rail's -11.8 upper bound, so an unassigned value lies outside every band.
  ''' </summary>
  Private dModuleDigitalPowerPos1_2V As Double
  Private dModuleDigitalPowerPos2_5V As Double
  Private dModuleDigitalPowerPos3_3V As Double
  Private dModuleDigitalPowerPos5_0V As Double
  Private dModuleAnalogPowerPos2_75V As Double

  ''' <summary>
  ''' The two 12.0 V fields hold values of opposite sign, matching their constant pairs 11.5 to 12.5
  ''' and -12.5 to -11.8.
  ''' </summary>
  Private dModuleAnalogPowerPos12_0V As Double
  Private dModuleAnalogPowerNeg12_0V As Double



#End Region


End Class
End Namespace
