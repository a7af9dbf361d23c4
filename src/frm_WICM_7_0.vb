' Declares the controls and module state of a Windows Forms window for one module type, built
' around a tab control with pages for environment data, interlock configuration, water flow
' configuration, controller configuration and USI configuration. Every control is held in a Friend
' WithEvents field, so handlers in other parts of this partial class can bind to it with Handles
' clauses. Assigning a new instance to such a field moves those bindings to the new instance. The
' class implements ISendModuleConfiguration and Ichk_AddConfigurationToParameters, so callers can
' use the form through either interface rather than through its own type. A small region at the
' end holds the module position, a timer skip counter and the interlock count.
Imports Power_Config_Advanced.mod_Enumerations.enum_ControllerMode
Imports Power_Config_Advanced.mod_Enumerations.enum_TransferMode
Imports Power_Config_Advanced.mod_Enumerations.enum_Program_Status
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Threading


Imports ACU_Controls.my_Application
Imports ACU_Controls.my_Message

Imports ACU_Controls.StatusMessage
Imports ACU_Controls.my_Card
Imports Power_Config_Advanced.mod_Enumerations

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_WICM_7_0
  Inherits System.Windows.Forms.Form
  Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

  ''' <summary>
  ''' Like every control here it is WithEvents, so its Click handler can be attached with a Handles
  ''' clause instead of AddHandler.
  ''' </summary>
  Friend WithEvents btn_WriteInterlockSettingsIntoRAM As System.Windows.Forms.Button

  'Wird vom Windows Form-Designer benötigt.
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' Holds the five TabPage fields declared below, and the selected page decides which group of
  ''' controls is visible.
  ''' </summary>
  Friend WithEvents Tab_Control_Select As TabControl
  Friend WithEvents TabEnvironmentData As TabPage
  Friend WithEvents lbl_USIInHighspeed As Label
  Friend WithEvents lbl_ModuleReady As Label
  Friend WithEvents lbl_CheckSumm As Label
  Friend WithEvents lbl_NoInterlock As Label
  Friend WithEvents chk_AddConfigurationToParameters As CheckBox
  Friend WithEvents lbl_EnvironmentTemperatureValue As Label
  Friend WithEvents lbl_RegulatorTemperatureValue As Label
  Friend WithEvents lbl_FPGATemperatureValue As Label
  Friend WithEvents PictureBox1 As PictureBox
  Friend WithEvents TabInterlockConfiguration As TabPage
  ''' <summary>
  ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler can update these
  ''' labels and controls without Invoke. The interval comes from the timer's Interval property, not
  ''' from its name.
  ''' </summary>
  Friend WithEvents Timer500ms As System.Windows.Forms.Timer
  ''' <summary>
  ''' This is one of three live-view check boxes, along with chk_WaterFlowLiveView and
  ''' chk_ControllerLiveView. Each is a separate field, so their checked states are independent.
  ''' </summary>
  Friend WithEvents chk_EnvironmentLiveView As CheckBox
  Friend WithEvents TabWaterflowConfigurationData As TabPage
  ''' <summary>
  ''' Ten flow meter name boxes, numbered 01 to 10, each come with their own Label field. Their
  ''' numbering matches WaterMeasurementControl01 to WaterMeasurementControl10 below.
  ''' </summary>
  Friend WithEvents Label11 As Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName10 As TextBox
  Friend WithEvents Label10 As Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName09 As TextBox
  Friend WithEvents Label8 As Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName08 As TextBox
  Friend WithEvents Label7 As Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName07 As TextBox
  Friend WithEvents Label6 As Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName06 As TextBox
  Friend WithEvents Label5 As Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName05 As TextBox
  Friend WithEvents Label4 As Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName04 As TextBox
  Friend WithEvents Label3 As Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName03 As TextBox
  Friend WithEvents Label2 As Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName02 As TextBox
  Friend WithEvents Label1 As Label
  Friend WithEvents tbo_WaterMeasurementFlowMeterName01 As TextBox
  Friend WithEvents chk_WaterFlowLiveView As CheckBox
  Friend WithEvents WaterFlowConfiguration As Button
  ''' <summary>
  ''' These are declared from 10 down to 01, but the order of field declarations has no effect on
  ''' on-screen layout or tab order.
  ''' </summary>
  Friend WithEvents WaterMeasurementControl10 As ACU_Controls.WaterMeasurementControl
  Friend WithEvents WaterMeasurementControl09 As ACU_Controls.WaterMeasurementControl
  Friend WithEvents WaterMeasurementControl08 As ACU_Controls.WaterMeasurementControl
  Friend WithEvents WaterMeasurementControl07 As ACU_Controls.WaterMeasurementControl
  Friend WithEvents WaterMeasurementControl06 As ACU_Controls.WaterMeasurementControl
  Friend WithEvents WaterMeasurementControl05 As ACU_Controls.WaterMeasurementControl
  Friend WithEvents WaterMeasurementControl04 As ACU_Controls.WaterMeasurementControl
  Friend WithEvents WaterMeasurementControl03 As ACU_Controls.WaterMeasurementControl
  Friend WithEvents WaterMeasurementControl02 As ACU_Controls.WaterMeasurementControl
  Friend WithEvents WaterMeasurementControl01 As ACU_Controls.WaterMeasurementControl
  Friend WithEvents Label146 As Label
  Friend WithEvents tbo_ModuleName As TextBox
  Friend WithEvents TabControllerConfiguration As TabPage
  Friend WithEvents chk_ControllerLiveView As CheckBox
  Friend WithEvents Label51 As Label
  Friend WithEvents Label21 As Label
  Friend WithEvents Label19 As Label
  Friend WithEvents btn_WriteSetValueB As Button
  Friend WithEvents btn_WriteSetValueA As Button
  ''' <summary>
  ''' Set values A and B each have their own text box and write button, separate from
  ''' btn_WriteControllerConfigurationIntoRAM.
  ''' </summary>
  Friend WithEvents tbo_SetValueA As TextBox
  Friend WithEvents tbo_SetValueB As TextBox
  Friend WithEvents btn_WriteControllerConfigurationIntoRAM As Button
  Friend WithEvents Label14 As Label
  Friend WithEvents Label9 As Label
  Friend WithEvents Label12 As Label
  Friend WithEvents Label13 As Label
  Friend WithEvents Label38 As Label
  Friend WithEvents Label35 As Label
  Friend WithEvents Label36 As Label
  Friend WithEvents Label37 As Label
  Friend WithEvents Label32 As Label
  Friend WithEvents Label33 As Label
  Friend WithEvents Label34 As Label
  Friend WithEvents Label15 As Label
  Friend WithEvents Label16 As Label
  Friend WithEvents Label20 As Label
  Friend WithEvents Label52 As Label
  Friend WithEvents Label55 As Label
  Friend WithEvents Label56 As Label
  Friend WithEvents Label60 As Label
  Friend WithEvents Label63 As Label
  ''' <summary>
  ''' Most controller blocks come in pairs numbered 1 and 2: set value, actual value and adder
  ''' multiplexers, difference multipliers and PI controllers. Beside them sit a single
  ''' AdderControl1 of type MinMaxControl and a single water valve with its own multiplexer.
  ''' </summary>
  Friend WithEvents AdderControl1 As ACU_Controls.MinMaxControl
  Friend WithEvents MuxControlSetValue1 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlActualValue1 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlSetValue2 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlActualValue2 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlAdder1 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlAdder2 As ACU_Controls.MuxControl
  Friend WithEvents MuxControlWaterValve As ACU_Controls.MuxControl
  Friend WithEvents DifferenceMultiplierControl2 As ACU_Controls.DifferenceMultiplierControl
  Friend WithEvents DifferenceMultiplierControl1 As ACU_Controls.DifferenceMultiplierControl
  Friend WithEvents PiControllerControl1 As ACU_Controls.PIControllerControl
  Friend WithEvents PiControllerControl2 As ACU_Controls.PIControllerControl
  Friend WithEvents WaterValveControl As ACU_Controls.WaterValveControl
  Friend WithEvents TabUSIConfiguration As TabPage
  Friend WithEvents Label45 As Label
  Friend WithEvents Label44 As Label
  Friend WithEvents btn_USIHighSpeedTransferChannelFromWICM As Button
  Friend WithEvents Label43 As Label
  Friend WithEvents Label42 As Label
  Friend WithEvents Label41 As Label
  Friend WithEvents Label40 As Label
  ''' <summary>
  ''' The names of these two multiplexers split one high-speed transfer channel into a lower and an
  ''' upper 14-bit part.
  ''' </summary>
  Friend WithEvents MuxControlUSIHighSpeedTransferChannelLower14Bits As ACU_Controls.MuxControl
  Friend WithEvents MuxControlUSIHighSpeedTransferChannelUpper14Bits As ACU_Controls.MuxControl
  Friend WithEvents Label166 As Label
  Friend WithEvents Label78 As Label
  Friend WithEvents Label76 As Label
  Friend WithEvents lbl_PowerSupplyStatus As Label
  Friend WithEvents btn_SwapEvenAndOddInterlockBitSettings As Button
  Friend WithEvents lbl_SwapEvenAndOddInterlockBitSettings As Label
  ''' <summary>
  ''' This field is typed as InterlocklistControlVII from ACU_Controls, while
  ''' ciNumberOfModuleInterlocks below fixes the module's interlock count at 24.
  ''' </summary>
  Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
  Friend WithEvents lbl_ExtTempSensor_D As Label
  Friend WithEvents lbl_ExtTempSensor_C As Label
  Friend WithEvents lbl_ExtTempSensor_B As Label
  Friend WithEvents lbl_ExtTempSensor_A As Label
  Friend WithEvents btn_SendUSIHighSpeedConfigurationIntoModuleRAM As Button
  Friend WithEvents Label75 As Label
  Friend WithEvents lbl_WICM_SN As Label

#Region "StructureForm"
  ''//##### Every Type of Module has to integrate this block to implement the necessary controls for each module
  'WICM Specific Properties
  ''' <summary>
  ''' This is a Structure value, so assigning it stores a separate copy; changing that copy later
  ''' does not touch the original.
  ''' </summary>
  Private strctModulePosition As strct_USIModuleNbrModuleActive
  ''' <summary>
  ''' Like any Integer field, it starts at 0 until it is first assigned.
  ''' </summary>
  Private iSkipTimerExecutionCounter As Integer

  ''' <summary>
  ''' Without an access modifier, a Const declared in a class is Private. Its value of 24 is fixed
  ''' at compile time and inlined wherever it is used, so changing it takes a rebuild.
  ''' </summary>
  Const ciNumberOfModuleInterlocks As Integer = 24

  'Temperature confiuration data

#End Region

End Class
End Namespace
