' Declares the controls and shared fields of a Windows Forms window for setting up and watching
' one module: comparator names, controller and multiplexer blocks, high-speed link routing, DAC
' gain and offset, interlock settings and status readouts. Each control is a Friend WithEvents
' field, so handlers can attach to it through Handles clauses and any code in the same assembly
' can read or change it directly. Beside the controls sit fixed DAC gain and offset bounds, a
' private module position and counter, and Friend fields for status text, supply voltages,
' temperatures and interlock records. These Friend fields have no locking or change notification,
' so the code that writes them and the code that shows them share state only by plain assignment.
Imports System.Globalization.CultureInfo
Imports System.Threading
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Four value labels for comparator channel 7: negative threshold, direct, filter and positive
    ''' threshold. Renaming any of them also means renaming every Handles clause and every reference
    ''' that uses the field name.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Numbered labels like these carry no role in their names; only their Text and placement show
    ''' what each one is for. Check both before you reuse or delete one, because deleting the field
    ''' breaks every line that refers to it.
    ''' </summary>
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field is typed as a MinMaxControl even though its name says adder. Code that works with
    ''' it must use MinMaxControl members.
    ''' </summary>
    Friend WithEvents AdderControl2 As ACU_Controls.MinMaxControl
    ''' <summary>
    ''' The two mux controls numbered 3 and 4 share the adder prefix with AdderControl2, which
    ''' numbers them apart from the controller-5 adder muxes declared further down.
    ''' </summary>
    Friend WithEvents MuxControlAdder3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlAdder4 As ACU_Controls.MuxControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so a Tick handler can write to
    ''' these labels without Invoke. A new tick is not processed while the handler runs, unless the
    ''' handler itself pumps messages.
    ''' </summary>
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' Set values A to D each have one send button and one text box. Keep the letters matched when
    ''' you add or rename a channel, because a Handles clause binds to a field by its exact name.
    ''' </summary>
    Friend WithEvents btn_SendSetValueD As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueD As System.Windows.Forms.TextBox
    Friend WithEvents btn_SendSetValueC As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueC As System.Windows.Forms.TextBox
    Friend WithEvents btn_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Because it is declared WithEvents, assigning a different Button instance to this field moves
    ''' any Handles-bound Click handler to the new instance.
    ''' </summary>
    Friend WithEvents btn_WriteConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' The four time text boxes hold their values as strings. Any numeric meaning depends on how
    ''' the reading code parses them, and an empty box gives an empty string, not zero.
    ''' </summary>
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents tbo_WaitTime2Value As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Parameter As System.Windows.Forms.Label
    ''' <summary>
    ''' Status labels for ready, warnings, errors, controller enable, checksum, interlock and power
    ''' supply state. Their Text and colours are the only display of those flags among these fields.
    ''' </summary>
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_Warnings As System.Windows.Forms.Label
    Friend WithEvents lbl_Errors As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSumm As System.Windows.Forms.Label
    Friend WithEvents lbl_NoInterlock As System.Windows.Forms.Label
    Friend WithEvents lbl_PowerSupplyStatus As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' Raises CheckedChanged each time its Checked state flips, whether a user clicks it or code
    ''' sets it. A handler on it therefore also runs on programmatic changes.
    ''' </summary>
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
    ''' <summary>
    ''' The page name keeps its spelling as declared. Any code that refers to it must use that exact
    ''' spelling.
    ''' </summary>
    Friend WithEvents TabHighspeedConfiguartion As System.Windows.Forms.TabPage
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    ''' <summary>
    ''' The set-value mux plus one pilot-controller mux per letter A to D gives five mux controls
    ''' around PilotControllerControl1.
    ''' </summary>
    Friend WithEvents MuxControlPilotControllerSetValue As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerA As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerB As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerC As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerD As ACU_Controls.MuxControl
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' There is one pilot controller control and one limit controller control, both custom controls
    ''' whose behaviour comes from their own types.
    ''' </summary>
    Friend WithEvents PilotControllerControl1 As ACU_Controls.PilotControllerControl
    Friend WithEvents LimitControllerControl1 As ACU_Controls.LimitControllerControl
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MuxControlLimitController1 As ACU_Controls.MuxControl
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controller 3's block groups a difference multiplier, a PI controller and two muxes: set
    ''' value 1 and actual value 2.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierControl3 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiControllerControl3 As ACU_Controls.PIControllerControl
    Friend WithEvents MuxControlPESetValue1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPEActualValue2 As ACU_Controls.MuxControl
    Friend WithEvents Label136 As System.Windows.Forms.Label
    ''' <summary>
    ''' This button and the command-out label sit next to each other in declaration order only.
    ''' Declaration order has no effect on layout or tab order, which come from Location and
    ''' TabIndex.
    ''' </summary>
    Friend WithEvents btn_PSControllerOut As System.Windows.Forms.Button
    Friend WithEvents lbl_CommandOut As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    ''' <summary>
    ''' There are send buttons only for USI 5 and 6 in the master-to-slave direction. The same pair
    ''' appears again below for slave to master.
    ''' </summary>
    Friend WithEvents btn_SendingHS_B2B_Master2Slave_USI6 As System.Windows.Forms.Button
    Friend WithEvents btn_SendingHS_B2B_Master2Slave_USI5 As System.Windows.Forms.Button
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    ''' <summary>
    ''' Master-to-slave routing uses four general mux controls and two ADC mux controls, six in all.
    ''' The slave-to-master set further down has the same six.
    ''' </summary>
    Friend WithEvents BtB_MasterToSlaveMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' USI 1 and USI 3 have their own high-speed send buttons, apart from the board-to-board USI 5
    ''' and 6 buttons.
    ''' </summary>
    Friend WithEvents btn_SendingHS_USI1 As System.Windows.Forms.Button
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the slave-to-master button pair for USI 6 and 5, together with the USI 3 send
    ''' button.
    ''' </summary>
    Friend WithEvents btn_SendingHS_B2B_Slave2Master_USI6 As System.Windows.Forms.Button
    Friend WithEvents btn_SendingHS_USI3 As System.Windows.Forms.Button
    Friend WithEvents btn_SendingHS_B2B_Slave2Master_USI5 As System.Windows.Forms.Button
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    ''' <summary>
    ''' These six mirror the master-to-slave muxes: four numbered routing muxes and two ADC muxes.
    ''' </summary>
    Friend WithEvents BtB_SlaveToMasterMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' High-speed input and output muxes come in pairs 1 to 4, with two return-channel pre-muxes,
    ''' ten mux controls in this group.
    ''' </summary>
    Friend WithEvents HighspeedOutputMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedInputMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedOutputMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedInputMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedOutputMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedInputMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents HighSpeedReturnChannelPreMuxOut2 As ACU_Controls.MuxControl
    Friend WithEvents HighSpeedReturnChannelPreMuxOut1 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedOutputMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedInputMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents Label146 As System.Windows.Forms.Label
    ''' <summary>
    ''' The module name is a free text box. Its string can be empty, and nothing in this declaration
    ''' limits its length.
    ''' </summary>
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Active indicators exist for slaves 1, 2, 5 and 6 (four) and for masters 1 to 6 (six), so
    ''' slave indices 3 and 4 have no label.
    ''' </summary>
    Friend WithEvents lbl_USISlaveHighspeedActive_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the configuration tab page. A control shows only on the page whose Controls
    ''' collection holds it, whatever field names suggest.
    ''' </summary>
    Friend WithEvents TABModuleConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This is a second live-view check box, separate from the environment one. Each raises its own
    ''' CheckedChanged, so their states are independent.
    ''' </summary>
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The limit controller readout has four labels: negative and positive difference, and negative
    ''' and positive part.
    ''' </summary>
    Friend WithEvents LimitControlNEGDIFLabel As System.Windows.Forms.Label
    Friend WithEvents LimitControlPOSDIFLabel As System.Windows.Forms.Label
    Friend WithEvents LimitControlPOSPartLabel As System.Windows.Forms.Label
    Friend WithEvents LimitControlNEGPartLabel As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two high-speed ADCs with two values each give four labels, named ADC number first and value
    ''' number second.
    ''' </summary>
    Friend WithEvents lbl_HsADC2Value1 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC2Value2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC1Value2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC1Value1 As System.Windows.Forms.Label
    Friend WithEvents btn_PrepareForReset As System.Windows.Forms.Button
    ''' <summary>
    ''' Typed as PWMControlVariableFrequenz, a custom control whose settings come from its own type,
    ''' not from the fields here.
    ''' </summary>
    Friend WithEvents PwmControl_PF As ACU_Controls.PWMControlVariableFrequenz
    ''' <summary>
    ''' There are trip line status labels 1 to 4, one per line.
    ''' </summary>
    Friend WithEvents lbl_StatusTripLine4 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine3 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine2 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    ''' <summary>
    ''' The high-speed ADC name boxes cover channels 1-2 and 3-4 as pairs. The comparator name boxes
    ''' cover CH1 to CH7, declared in the order 6, 4, 2, 7, 5, 3, 1, which does not affect tab
    ''' order.
    ''' </summary>
    Friend WithEvents tbo_HighspeedADCNameCh34 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_HighspeedADCNameCh12 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH1 As System.Windows.Forms.TextBox
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents Label203 As System.Windows.Forms.Label
    Friend WithEvents Label204 As System.Windows.Forms.Label
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents Label206 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controller 5's block has two MinMax controls, each fed by its own pair of muxes (four
    ''' muxes), a PI controller, set-value and actual-value muxes, and a difference multiplier.
    ''' </summary>
    Friend WithEvents Adder2Controller5Control As ACU_Controls.MinMaxControl
    Friend WithEvents Adder1Controller5Control As ACU_Controls.MinMaxControl
    Friend WithEvents MuxControlController5Adder1Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController5Adder1Mux2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController5Adder2Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController5Adder2Mux2 As ACU_Controls.MuxControl
    Friend WithEvents PiControllerControl5 As ACU_Controls.PIControllerControl
    Friend WithEvents btn_PWM2Parameter As System.Windows.Forms.Button
    Friend WithEvents MuxControlController5ActualValue As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController5SetValue As ACU_Controls.MuxControl
    Friend WithEvents DifferenceMultiplierController5 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents Label209 As System.Windows.Forms.Label
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents Label212 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the one label for received high-speed data. It is separate from the per-USI active
    ''' indicators.
    ''' </summary>
    Friend WithEvents lbl_ReceivedHighSpeedData As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two connection labels keep their names as spelled, including "Borad". Code must refer to
    ''' them that way.
    ''' </summary>
    Friend WithEvents lbl_USIHighSpeedConfiguration_ClassicUSIConnection As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedConfiguration_BoradToBoardConnection As System.Windows.Forms.Label
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label227 As System.Windows.Forms.Label
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Label221 As System.Windows.Forms.Label
    ''' <summary>
    ''' Six labels and one mux make up the firing signal routing display: the PTF bars, node and
    ''' config labels, the STF bar and config labels, and the mux that selects the STF/PTF firing
    ''' signal configuration.
    ''' </summary>
    Friend WithEvents lbl_PTF_orizBarDwn As System.Windows.Forms.Label
    Friend WithEvents lbl_PTF_vertBar As System.Windows.Forms.Label
    Friend WithEvents lbl_STF_orizBar As System.Windows.Forms.Label
    Friend WithEvents lbl_STF_Cfg As System.Windows.Forms.Label
    Friend WithEvents lbl_PTF_Cfg As System.Windows.Forms.Label
    Friend WithEvents lbl_PTF_orizBarUp As System.Windows.Forms.Label
    Friend WithEvents lbl_PTF_Node As System.Windows.Forms.Label
    Friend WithEvents lbl_FiringSignals As System.Windows.Forms.Label
    Friend WithEvents muxc_STFPTF_FiringSignalsCfg As ACU_Controls.MuxControl
    Friend WithEvents Label229 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label
    Friend WithEvents Label228 As System.Windows.Forms.Label
    ''' <summary>
    ''' This button stands on its own for USI 3. No other USI has a dummy-module button among these
    ''' fields.
    ''' </summary>
    Friend WithEvents btn_DefineHS_DummyModuleUSI3 As System.Windows.Forms.Button
    ''' <summary>
    ''' The interlock list is a custom control whose type name carries its own revision suffix.
    ''' Replacing it with another interlock list type changes which members code can call on it.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 while nothing is selected. Code that maps the selection
    ''' to a delay must handle that case before it indexes anything.
    ''' </summary>
    Friend WithEvents cbo_DigFilterDelay As System.Windows.Forms.ComboBox
    Friend WithEvents btn_WrHS_Param As System.Windows.Forms.Button
    Friend WithEvents btn_SetDACConfiguartion As System.Windows.Forms.Button
    Friend WithEvents Label123 As System.Windows.Forms.Label
    ''' <summary>
    ''' There are four DAC source muxes, and each one matches a gain box and an offset box with the
    ''' same number 1 to 4.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' Gain text reaches code only as a string. Under a comma-decimal culture, Double.Parse("1.5")
    ''' returns 15, which falls outside the 0 to 2 gain bounds, so the culture used for parsing
    ''' decides whether a typed value fits.
    ''' </summary>
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    ''' <summary>
    ''' Offset boxes follow the same numbering as the gain boxes. Their bounds run from -10 to 10.
    ''' </summary>
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This reset button is declared on its own, separate from the button that writes interlock
    ''' masks into module RAM.
    ''' </summary>
    Friend WithEvents btn_ResetInterlockSettingsToDdefaultValues As System.Windows.Forms.Button

#Region "private Constant"
    ''' <summary>
    ''' The DAC gain bounds span 0 to 2, a width of 2. As Const values they are fixed at compile
    ''' time, so changing the range means editing these lines.
    ''' </summary>
    Private Const cdMinDACGainValue As Double = 0
    Private Const cdMaxDACGainValue As Double = 2
    ''' <summary>
    ''' The offset bounds are symmetric around zero, from -10 to 10, a span of 20. The minimum is
    ''' declared after the maximum, and that order has no effect.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10
    Private Const cdMinDACOffsetValue As Double = -10
#End Region

#Region "private Variables"
    ''' <summary>
    ''' Private, so only this class can read or set it. As an uninitialised field it holds the
    ''' type's default value until something assigns it.
    ''' </summary>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' Starts at 0. Under VB's default checked integer arithmetic, counting up past 2147483647
    ''' without a reset throws OverflowException.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

#End Region

#Region "friend constant"
    ''' <summary>
    ''' For a zero-based VB array to hold exactly 32 entries, its upper bound must be 31, because
    ''' ReDim a(32) makes 33 elements.
    ''' </summary>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 32
#End Region

#Region "friend Variables"

    ''' <summary>
    ''' Holds Nothing until assigned. Len() of it returns 0, but calling .Length on it throws
    ''' NullReferenceException.
    ''' </summary>
    Friend FriendClass_sFSP001_ModuleStatus As String
    ''' <summary>
    ''' All supply voltage fields are Doubles that read 0.0 until something writes them, so a zero
    ''' value can mean either not yet measured or a real zero reading.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos5_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double
    ''' <summary>
    ''' The three temperature fields start at 0.0, like the voltages, and carry no unit in their
    ''' type.
    ''' </summary>
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until something allocates it. Indexing it
    ''' before then throws NullReferenceException.
    ''' </summary>
    Friend FriendClass_strctInterlockData() As mod_Structs.strct_Interlock
#End Region


End Class
End Namespace
