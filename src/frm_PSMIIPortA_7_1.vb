' Holds the declarations for one Windows Forms form: its designer-style control fields, DAC limit
' constants, a few private working fields and a block of Friend status values that other code in
' the same assembly can read and write. Every control field is declared WithEvents, so any method
' on the class with a Handles clause that names one of these fields stays bound to whatever
' control instance the field currently holds. The Friend values start at their type defaults: 0.0
' for the Doubles, Nothing for the string and the interlock array. The class is Partial and
' implements two interfaces, so the class as a whole must supply every member those interfaces
' declare.
Imports System.Windows.Forms.DataVisualization.Charting
Imports MessagingToolkit.QRCode.Codec
Imports ACU_Controls

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_PSMIIPortA_7_1
    Inherits Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These four labels carry the suffix 7, matching the Comparator name boxes numbered CH1 to
    ''' CH7. Like every field in this list, each is a Friend WithEvents field, which VB compiles as
    ''' a property. Assigning a new Label to it detaches handlers from the old instance and attaches
    ''' them to the new one, and assigning Nothing detaches them. Renaming a field therefore also
    ''' requires renaming it in every Handles clause that refers to it.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' The name says Adder, but the declared type is ACU_Controls.MinMaxControl, and only that
    ''' type's members are reachable through this field. Changing the declared type would break any
    ''' code that uses MinMaxControl members on it.
    ''' </summary>
    Friend WithEvents AdderControl2 As ACU_Controls.MinMaxControl
    ''' <summary>
    ''' These two MuxControl fields share the Adder prefix with AdderControl2 above. Nothing in the
    ''' declarations links them; any pairing between them comes only from how the form wires or
    ''' reads them.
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
    ''' The type is System.Windows.Forms.Timer, so its Tick event is raised on the UI thread through
    ''' the message loop. A Tick handler can therefore touch these controls directly without
    ''' marshalling. A long-running handler, however, blocks the form while it runs.
    ''' </summary>
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' The four set-value inputs A to D are each declared as a TextBox with a matching Button. The
    ''' declarations are not in strict A-to-D order, so the letter suffix, not position in this
    ''' list, is what pairs a box with its button.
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
    ''' This one Button is declared alongside the four timing TextBoxes that follow it; the names
    ''' are the only thing tying them together here.
    ''' </summary>
    Friend WithEvents btn_WriteConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents tbo_WaitTime2Value As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These status labels are plain Label fields declared WithEvents like the rest. Setting their
    ''' Text or colours from a non-UI thread would fail the cross-thread check that Windows Forms
    ''' applies in debug runs.
    ''' </summary>
    Friend WithEvents lbl_Parameter As System.Windows.Forms.Label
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
    ''' The CheckBox raises CheckedChanged and similar events through its WithEvents field. It is
    ''' one of two live-view check boxes on the form; the other, chk_ControllerLiveView, is declared
    ''' further down.
    ''' </summary>
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
    ''' <summary>
    ''' The field name is spelled TabHighspeedConfiguartion, and any Handles clause or reference
    ''' must use that exact spelling. Correcting it in one place only would stop the code from
    ''' compiling.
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
    ''' Five pilot-controller multiplexers are declared here: one for the set value and four
    ''' suffixed A to D. They sit next to the single PilotControllerControl1 and
    ''' LimitControllerControl1 declared just below.
    ''' </summary>
    Friend WithEvents MuxControlPilotControllerSetValue As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerA As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerB As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerC As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerD As ACU_Controls.MuxControl
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both controller fields are custom types from ACU_Controls. Each field holds one instance,
    ''' and the numeric suffix 1 does not imply further instances are declared in this list.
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
    ''' <summary>
    ''' MuxControlLimitController1 is the only limit-controller multiplexer declared here. The Label
    ''' fields around it are numbered out of sequence, so the numbers say nothing about layout
    ''' order.
    ''' </summary>
    Friend WithEvents MuxControlLimitController1 As ACU_Controls.MuxControl
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    ''' <summary>
    ''' DifferenceMultiplierControl3 and PiControllerControl3 both carry the suffix 3. The two PE
    ''' multiplexers declared after them are numbered 1 and 2.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierControl3 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiControllerControl3 As ACU_Controls.PIControllerControl
    Friend WithEvents MuxControlPESetValue1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPEActualValue2 As ACU_Controls.MuxControl
    Friend WithEvents Label136 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Button and the command label are declared next to each other; nothing in the
    ''' declarations ties the label's content to the button.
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
    ''' Board-to-board send buttons in the Master2Slave direction exist for USI5 and USI6. Their
    ''' Slave2Master counterparts are declared further down, next to btn_SendingHS_USI3.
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
    ''' The six Master-to-Slave multiplexers are declared in descending order, 4, 3, 2, then the two
    ''' ADC ones, then 1. They are split into four general and two ADC multiplexers, and the same
    ''' split repeats for the Slave-to-Master set below.
    ''' </summary>
    Friend WithEvents BtB_MasterToSlaveMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' btn_SendingHS_USI1 and btn_SendingHS_USI3 are the two non-board-to-board high-speed send
    ''' buttons declared in this class.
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
    ''' This group mixes three send Buttons with many Labels in no numeric order. Only the type and
    ''' name of each field matter to code that uses it.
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
    ''' These are the Slave-to-Master counterparts of the six BtB_MasterToSlave multiplexers above.
    ''' They use the same 4-3-2-ADC2-ADC1-1 declaration order and the same split into four general
    ''' and two ADC multiplexers.
    ''' </summary>
    Friend WithEvents BtB_SlaveToMasterMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' High-speed input and output multiplexers come in pairs numbered 1 to 4. Two return-channel
    ''' pre-multiplexers, PreMuxOut1 and PreMuxOut2, are declared between pair 2 and pair 1.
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
    ''' tbo_ModuleName is a single free-text TextBox for the module name. Its Text is an empty
    ''' string, not Nothing, once the control is constructed.
    ''' </summary>
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The slave high-speed activity labels exist for USI 1, 2, 5 and 6, while the master ones
    ''' cover USI 1 through 6. Code that loops over both sets by index cannot assume the same set of
    ''' numbers in each.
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
    ''' TABModuleConfiguration is the second TabPage field, next to TabHighspeedConfiguartion. Its
    ''' name uses a different capitalisation pattern, which matters because every reference must
    ''' match the declared name.
    ''' </summary>
    Friend WithEvents TABModuleConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The four LimitControl labels form two pairs: NEG/POS difference and NEG/POS part.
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
    ''' There are four high-speed ADC value labels: two ADCs with two values each, named
    ''' HsADC&lt;adc&gt;Value&lt;value&gt;.
    ''' </summary>
    Friend WithEvents lbl_HsADC2Value1 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC2Value2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC1Value2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC1Value1 As System.Windows.Forms.Label
    Friend WithEvents btn_PrepareForReset As System.Windows.Forms.Button
    ''' <summary>
    ''' The type PWMControlVariableFrequenz is spelled exactly this way in ACU_Controls, and the
    ''' field must keep that type name to compile.
    ''' </summary>
    Friend WithEvents PwmControl_PF As ACU_Controls.PWMControlVariableFrequenz
    ''' <summary>
    ''' The interlock list is held in a single InterlocklistControlVII instance. The interlock data
    ''' itself is kept separately in FriendClass_strctInterlockData at the end of the class.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    ''' <summary>
    ''' There are four trip-line status labels, declared in descending order 4 to 1.
    ''' </summary>
    Friend WithEvents lbl_StatusTripLine4 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine3 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine2 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine1 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on, fields use the short type names Label, TextBox, Button and MuxControl. These
    ''' still compile because Label and similar names already resolve in this file, just as the
    ''' unqualified Form does in the Inherits line. MuxControl, MinMaxControl and the other control
    ''' types resolve through Imports ACU_Controls.
    ''' </summary>
    Friend WithEvents lbl_ModuleDigitalPowerPos12_0V As Label
    Friend WithEvents Label181 As Label
    ''' <summary>
    ''' The high-speed ADC names are split by channel pair, Ch12 and Ch34. The seven Comparator name
    ''' boxes are declared even-numbered first, then odd, so declaration order is not channel order.
    ''' </summary>
    Friend WithEvents tbo_HighspeedADCNameCh34 As TextBox
    Friend WithEvents tbo_HighspeedADCNameCh12 As TextBox
    Friend WithEvents tbo_Comparator_Name_CH6 As TextBox
    Friend WithEvents tbo_Comparator_Name_CH4 As TextBox
    Friend WithEvents tbo_Comparator_Name_CH2 As TextBox
    Friend WithEvents tbo_Comparator_Name_CH7 As TextBox
    Friend WithEvents tbo_Comparator_Name_CH5 As TextBox
    Friend WithEvents tbo_Comparator_Name_CH3 As TextBox
    Friend WithEvents tbo_Comparator_Name_CH1 As TextBox
    Friend WithEvents Label186 As Label
    Friend WithEvents Label187 As Label
    Friend WithEvents Label188 As Label
    Friend WithEvents Label189 As Label
    Friend WithEvents Label190 As Label
    Friend WithEvents Label191 As Label
    Friend WithEvents Label192 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    ''' <summary>
    ''' btn_InterlockReset is declared among ordinary labels; its WithEvents field is what lets a
    ''' Click handler bind to it by name.
    ''' </summary>
    Friend WithEvents btn_InterlockReset As Button
    Friend WithEvents Label49 As Label
    Friend WithEvents Label193 As Label
    Friend WithEvents Label178 As Label
    Friend WithEvents Label179 As Label
    Friend WithEvents Label180 As Label
    Friend WithEvents Label194 As Label
    Friend WithEvents Label195 As Label
    Friend WithEvents Label196 As Label
    Friend WithEvents Label197 As Label
    Friend WithEvents Label198 As Label
    Friend WithEvents Label199 As Label
    Friend WithEvents Label200 As Label
    Friend WithEvents Label201 As Label
    Friend WithEvents Label202 As Label
    Friend WithEvents Label203 As Label
    Friend WithEvents Label204 As Label
    Friend WithEvents Label205 As Label
    Friend WithEvents Label206 As Label
    ''' <summary>
    ''' Controller 5 has its own set of controls: two MinMaxControl adders, each fed by two
    ''' multiplexers named Adder&lt;n&gt;Mux&lt;m&gt;. It also has a PIControllerControl, set-value
    ''' and actual-value multiplexers, and a DifferenceMultiplierControl.
    ''' </summary>
    Friend WithEvents Adder2Controller5Control As MinMaxControl
    Friend WithEvents Adder1Controller5Control As MinMaxControl
    Friend WithEvents MuxControlController5Adder1Mux1 As MuxControl
    Friend WithEvents MuxControlController5Adder1Mux2 As MuxControl
    Friend WithEvents MuxControlController5Adder2Mux1 As MuxControl
    Friend WithEvents MuxControlController5Adder2Mux2 As MuxControl
    Friend WithEvents PiControllerControl5 As PIControllerControl
    ''' <summary>
    ''' btn_PWM2Parameter is declared in the middle of the controller 5 group.
    ''' </summary>
    Friend WithEvents btn_PWM2Parameter As Button
    Friend WithEvents MuxControlController5ActualValue As MuxControl
    Friend WithEvents MuxControlController5SetValue As MuxControl
    Friend WithEvents DifferenceMultiplierController5 As DifferenceMultiplierControl
    Friend WithEvents Label211 As Label
    Friend WithEvents Label213 As Label
    Friend WithEvents Label207 As Label
    Friend WithEvents Label208 As Label
    Friend WithEvents Label209 As Label
    Friend WithEvents Label210 As Label
    Friend WithEvents Label218 As Label
    Friend WithEvents Label217 As Label
    Friend WithEvents Label216 As Label
    Friend WithEvents Label214 As Label
    Friend WithEvents Label215 As Label
    Friend WithEvents Label212 As Label
    ''' <summary>
    ''' These labels relate to high-speed data and USI high-speed configuration. The field named
    ''' lbl_USIHighSpeedConfiguration_BoradToBoardConnection must be referenced with that exact
    ''' spelling.
    ''' </summary>
    Friend WithEvents lbl_ReceivedHighSpeedData As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents lbl_USIHighSpeedConfiguration_ClassicUSIConnection As Label
    Friend WithEvents lbl_USIHighSpeedConfiguration_BoradToBoardConnection As Label
    Friend WithEvents Label219 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents Label227 As Label
    Friend WithEvents Label226 As Label
    Friend WithEvents Label225 As Label
    Friend WithEvents Label224 As Label
    Friend WithEvents Label223 As Label
    Friend WithEvents Label222 As Label
    Friend WithEvents Label220 As Label
    Friend WithEvents Label221 As Label
    ''' <summary>
    ''' The PTF labels are named for bar segments (horizontal up and down, vertical) plus a node and
    ''' a config label, while STF has only a horizontal bar and a config label. A single
    ''' multiplexer, muxc_STFPTF_FiringSignalsCfg, sits next to them.
    ''' </summary>
    Friend WithEvents lbl_PTF_orizBarDwn As Label
    Friend WithEvents lbl_PTF_vertBar As Label
    Friend WithEvents lbl_STF_orizBar As Label
    Friend WithEvents lbl_STF_Cfg As Label
    Friend WithEvents lbl_PTF_Cfg As Label
    Friend WithEvents lbl_PTF_orizBarUp As Label
    Friend WithEvents lbl_PTF_Node As Label
    Friend WithEvents lbl_FiringSignals As Label
    Friend WithEvents muxc_STFPTF_FiringSignalsCfg As MuxControl
    Friend WithEvents Label229 As Label
    Friend WithEvents lbl_HS_DataConnectionSetting As Label
    Friend WithEvents Label228 As Label
    ''' <summary>
    ''' These four buttons define a dummy module on USI3, write interlock masks, write high-speed
    ''' parameters and set the DAC configuration. Each is a separate WithEvents field with its own
    ''' Click binding.
    ''' </summary>
    Friend WithEvents btn_DefineHS_DummyModuleUSI3 As Button
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As Button
    Friend WithEvents btn_WrHS_Param As Button
    Friend WithEvents btn_SetDACConfiguartion As Button
    Friend WithEvents Label123 As Label
    ''' <summary>
    ''' The four DAC multiplexers are declared in the order 3, 2, 1, 4. The gain and offset text
    ''' boxes below likewise run 4, 3, 1, 2, so they must be matched by suffix, not by position.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As MuxControl
    Friend WithEvents MuxControlDAC2 As MuxControl
    Friend WithEvents MuxControlDAC1 As MuxControl
    Friend WithEvents MuxControlDAC4 As MuxControl
    Friend WithEvents Label151 As Label
    Friend WithEvents lbl_DACOffset As Label
    ''' <summary>
    ''' The gain text boxes hold user-entered text. The numeric range the constants below describe
    ''' is 0 to 2.
    ''' </summary>
    Friend WithEvents tbo_DACGain_4 As TextBox
    Friend WithEvents tbo_DACGain_3 As TextBox
    Friend WithEvents tbo_DACGain_1 As TextBox
    Friend WithEvents tbo_DACGain_2 As TextBox
    Friend WithEvents Label147 As Label
    Friend WithEvents Label148 As Label
    Friend WithEvents Label149 As Label
    Friend WithEvents Label150 As Label
    ''' <summary>
    ''' The offset text boxes are the counterpart to the gain boxes, one per DAC channel 1 to 4. The
    ''' constants below give their span as -10 to 10.
    ''' </summary>
    Friend WithEvents tbo_DACOffset_4 As TextBox
    Friend WithEvents tbo_DACOffset_3 As TextBox
    Friend WithEvents tbo_DACOffset_1 As TextBox
    Friend WithEvents tbo_DACOffset_2 As TextBox

#Region "Declarations"

    'DAC Board Limitations
    Private Const cdMinDACGainValue As Double = 0
    ''' <summary>
    ''' Const values are fixed at compile time. Together with cdMinDACGainValue = 0, the gain span
    ''' is 0 to 2, a width of 2; for example, 1.5 lies inside it and 2.5 lies outside.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 2

    ''' <summary>
    ''' The # suffix makes these literals Double. The offset span is -10 to 10, a width of 20 and
    ''' symmetric about zero, so 7.5 and -7.5 both lie inside it.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10#
    Private Const cdMinDACOffsetValue As Double = -10#

    ''' <summary>
    ''' This field is private to the form and starts at the default value of its declared type.
    ''' Because it is not Friend, other code in the assembly cannot reach it directly.
    ''' </summary>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' This private Integer starts at 0. It is declared next to the form's only Timer, but nothing
    ''' in these declarations increments or resets it.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' This is a Friend Const, so other assembly code can use the value 32 at compile time. In VB
    ''' an array declared with upper bound FriendClass_ciNumberOfModuleInterlocks - 1, which is 31,
    ''' holds exactly 32 elements, while one declared with upper bound 32 holds 33.
    ''' </summary>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 32
    ''' <summary>
    ''' This Friend String starts as Nothing, not as an empty string. Code that reads it before
    ''' anything assigns it must allow for Nothing.
    ''' </summary>
    Friend FriendClass_sFSP001_ModuleStatus As String
    ''' <summary>
    ''' These nine Friend Double values are named for supply rails and start at 0.0 until assigned.
    ''' A reading of exactly 0 is therefore indistinguishable from a value that was never set.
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
    ''' These three temperature values are Friend Doubles and, like the supply values, default to
    ''' 0.0.
    ''' </summary>
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' The array is declared without bounds, so it is Nothing until code assigns or ReDims it.
    ''' Indexing or reading its Length before then throws NullReferenceException. Sizing it with
    ''' FriendClass_ciNumberOfModuleInterlocks - 1 as the upper bound gives 32 entries.
    ''' </summary>
    Friend FriendClass_strctInterlockData() As mod_Structs.strct_Interlock

#End Region
End Class
End Namespace
