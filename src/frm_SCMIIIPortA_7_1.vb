Imports ACU_Controls
Imports Power_Config_Advanced.mod_Const
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Enums
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System.Math
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Logging
Imports System.Threading


Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_SCMIIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each comparator channel here has four value labels, in the order negative threshold, direct,
    ''' filter and positive threshold, and the channel number is the last character of each name.
    ''' Because the field is WithEvents, any Handles clause in this class binds to whatever Label
    ''' the field currently holds. Assigning a new Label to the field detaches those handlers from
    ''' the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Channel 7 repeats channel 6's four-label layout in the same order. Any lookup that builds a
    ''' control name from a prefix plus a channel number depends on these suffixes staying as they
    ''' are.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The numbered LabelN fields say nothing about their place on the form. Where a label sits and
    ''' its tab order come from each control's Location and TabIndex properties, not from the order
    ''' of these declarations.
    ''' </summary>
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' Adder2Controller1Control and the two MuxControlController1Adder2 muxes below share the
    ''' Controller1Adder2 naming. The Controller2 group declared further down follows the same
    ''' pattern, with a MinMaxControl for each adder and a Mux1/Mux2 pair per adder.
    ''' </summary>
    Friend WithEvents Adder2Controller1Control As ACU_Controls.MinMaxControl
    Friend WithEvents MuxControlController1Adder2Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController1Adder2Mux2 As ACU_Controls.MuxControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' StaticConverterControl1 is the only StaticConverterControl declared here. Its behaviour
    ''' lives in ACU_Controls, not in this form.
    ''' </summary>
    Friend WithEvents StaticConverterControl1 As ACU_Controls.StaticConverterControl
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop, so its handler
    ''' may touch controls directly. While the handler runs, the form neither repaints nor takes
    ''' input. A handler that runs longer than the interval delays the next Tick; the two never
    ''' overlap.
    ''' </summary>
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' The four send buttons pair by letter with tbo_SetValueA to tbo_SetValueD.
    ''' </summary>
    Friend WithEvents btn_ControllerConfiguration_SendSetValueD As System.Windows.Forms.Button
    ''' <summary>
    ''' A TextBox holds a string, so each set value reaches its send button's handler as text. Empty
    ''' text, or text that does not parse as a number, makes CDbl or Double.Parse throw unless it is
    ''' checked first.
    ''' </summary>
    Friend WithEvents tbo_SetValueD As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueC As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueC As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueB As System.Windows.Forms.Button
    ''' <summary>
    ''' B, A and then the A and B text boxes are declared out of letter order. Field order has no
    ''' effect at run time: each button pairs with its text box only through the shared letter.
    ''' </summary>
    Friend WithEvents btn_ControllerConfiguration_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This button, btn_WriteModuleCfgTabParamIntoRAM,
    ''' btn_WriteInterlockMasksConfigurationIntoModuleRAM and btn_WrHS_Param are separate fields,
    ''' each with its own Click event. Wiring a handler to one does not wire the others.
    ''' </summary>
    Friend WithEvents btn_WriteParametersIntoRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' The three timing boxes for reclosing, controller enable and capacitor-bank charging pair by
    ''' suffix with the lbl_ fields of the same names further down. Among these declarations,
    ''' tbo_WaitTime2Value has no lbl_ field of its own.
    ''' </summary>
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents tbo_WaitTime2Value As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged exactly as a user click does. Any handler on
    ''' this box therefore also runs whenever code assigns its value, for example while a stored
    ''' configuration is being shown.
    ''' </summary>
    Friend WithEvents chk_SourceThreePhaseSync As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Parameter As System.Windows.Forms.Label
    ''' <summary>
    ''' The Timer100ms Tick handler runs on the UI thread, so it can write these status labels
    ''' directly. A write from a SerialPort DataReceived handler, which runs on a worker thread,
    ''' would need Control.Invoke or BeginInvoke instead.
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
    ''' chk_EnvironmentLiveView and chk_ControllerLiveView, declared further down, are separate
    ''' boxes with independent Checked states. Turning one on leaves the other unchanged.
    ''' </summary>
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These three labels pair by suffix with the three tbo_ timing boxes declared above.
    ''' </summary>
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
    ''' <summary>
    ''' TabHighspeedConfiguartion and TabModuleConfiguration are referenced by these exact names.
    ''' Renaming either field means changing every Handles clause and every reference to it at the
    ''' same time.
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
    ''' btn_SendingHS_USI1 and btn_SendingHS_USI2 are the two numbered USI send buttons outside the
    ''' board-to-board groups, which use USI5 and USI6. No USI3 or USI4 send button is declared.
    ''' </summary>
    Friend WithEvents btn_SendingHS_USI1 As System.Windows.Forms.Button
    Friend WithEvents Label105 As System.Windows.Forms.Label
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
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' The slave-to-master pair is declared USI6 before USI5, and the master-to-slave pair further
    ''' down keeps the same order. The number in the name, not the order, tells the buttons apart.
    ''' </summary>
    Friend WithEvents btn_SendingHS_B2B_Slave2Master_USI6 As System.Windows.Forms.Button
    Friend WithEvents btn_SendingHS_USI2 As System.Windows.Forms.Button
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
    ''' Each board-to-board direction has four signal muxes and two ADC muxes. The master-to-slave
    ''' set repeats this layout, and the send buttons come in USI5/USI6 pairs for each direction.
    ''' </summary>
    Friend WithEvents BtB_SlaveToMasterMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' The high-speed input and output muxes pair by the suffixes 1 to 4. The two
    ''' HighSpeedReturnChannelPreMuxOut muxes form a separate pair outside that numbering.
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
    ''' <summary>
    ''' The two adder-out buttons are numbered by controller, the same digit used by the Controller1
    ''' and Controller2 control groups.
    ''' </summary>
    Friend WithEvents btn_Controller_2_Adder_Out As System.Windows.Forms.Button
    Friend WithEvents btn_Controller_1_Adder_Out As System.Windows.Forms.Button
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controller 2 has one MinMaxControl per adder: Adder2 here and Adder1 further down.
    ''' </summary>
    Friend WithEvents Adder2Controller2Control As ACU_Controls.MinMaxControl
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Adder1Controller2Control As ACU_Controls.MinMaxControl
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    ''' <summary>
    ''' DifferenceMultiplierController2, PiController2Control and the six MuxControlController2
    ''' fields make up controller 2's group. DeltaMult_SignComp further down uses the same
    ''' DifferenceMultiplierControl type for the signal comparator.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierController2 As ACU_Controls.DifferenceMultiplierControl
    ''' <summary>
    ''' The field is typed PIControllerControl_7_1, so only an instance of that type, or of a type
    ''' derived from it, can be assigned to it. Switching to a different PI control type means
    ''' changing this declaration together with the code that creates the control.
    ''' </summary>
    Friend WithEvents PiController2Control As ACU_Controls.PIControllerControl_7_1
    Friend WithEvents MuxControlController2Adder1Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2Adder1Mux2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2Adder2Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2Adder2Mux2 As ACU_Controls.MuxControl
    ''' <summary>
    ''' ActualValue and SetValue have one mux each, while each of the two adders has a Mux1 and Mux2
    ''' pair declared just above.
    ''' </summary>
    Friend WithEvents MuxControlController2ActualValue As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2SetValue As ACU_Controls.MuxControl
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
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
    ''' These master-to-slave send buttons mirror the slave-to-master USI6/USI5 pair declared above.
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
    Friend WithEvents Label176 As System.Windows.Forms.Label
    ''' <summary>
    ''' The master-to-slave muxes repeat the slave-to-master set exactly: four signal muxes numbered
    ''' 1 to 4 and two ADC muxes numbered 1 and 2.
    ''' </summary>
    Friend WithEvents BtB_MasterToSlaveMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents Label177 As System.Windows.Forms.Label
    ''' <summary>
    ''' Control.Text returns an empty string rather than Nothing when the box is cleared. Code
    ''' reading the module name therefore sees an empty value, not a null, when nothing has been
    ''' typed.
    ''' </summary>
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Master-side indicators run from 1 to 6, but slave-side ones exist only for 1, 2, 5 and 6.
    ''' Code that builds these names from an index must skip 3 and 4 on the slave side, or the
    ''' lookup finds no control.
    ''' </summary>
    Friend WithEvents lbl_USIMasterHighspeedActive_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each ADC name box covers a pair of channels, 1–2 in one box and 3–4 in the other. The value
    ''' labels further down are split by converter, as lbl_HsADC1Value1/2 and lbl_HsADC2Value1/2.
    ''' </summary>
    Friend WithEvents tbo_HighspeedADCNameCh34 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_HighspeedADCNameCh12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The comparator name boxes are declared 6, 4, 2 and then 7, 5, 3, 1. Only the CH suffix links
    ''' each name box to the comparator value labels of the same number.
    ''' </summary>
    Friend WithEvents tbo_Comparator_Name_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_HsADC2Value2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC2Value1 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC1Value1 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC1Value2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CommandOut As System.Windows.Forms.Label
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TabModuleConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' btn_PrepareForReset and btn_InterlockReset further down are different buttons with their own
    ''' Click events.
    ''' </summary>
    Friend WithEvents btn_PrepareForReset As System.Windows.Forms.Button
    ''' <summary>
    ''' The digital +12.0 V label is declared here, apart from the other supply labels near the top
    ''' of the list.
    ''' </summary>
    Friend WithEvents lbl_ModuleDigitalPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents btn_StartUSIRescan As System.Windows.Forms.Button
    ''' <summary>
    ''' InterlocklistControl is typed as InterlocklistControlVII from ACU_Controls. Code that fills
    ''' it or reads it back can only use that type's own members.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    ''' <summary>
    ''' The trip line labels are declared from 4 down to 1. Only the trailing number ties each label
    ''' to its line.
    ''' </summary>
    Friend WithEvents lbl_StatusTripLine4 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine3 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine2 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine1 As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents btn_InterlockReset As System.Windows.Forms.Button
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents chk_ExtBoardD14Mode As System.Windows.Forms.CheckBox
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedConfiguration_ClassicUSIConnection As System.Windows.Forms.Label
    Friend WithEvents lbl_ReceivedHighSpeedData As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedConfiguration_BoradToBoardConnection As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents btn_DefineHS_DummyModuleUSI2 As System.Windows.Forms.Button
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents btn_WrHS_Param As System.Windows.Forms.Button
    Friend WithEvents btn_WriteModuleCfgTabParamIntoRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' compCtrl_SignalsCompatator, the input muxes mux_SignCompInput1 and mux_SignCompInput2,
    ''' DeltaMult_SignComp and the lbl_SignComp labels are named as a single signal-comparator
    ''' group. The input number links each mux to the label of the same number.
    ''' </summary>
    Friend WithEvents compCtrl_SignalsCompatator As ACU_Controls.ComparatorControl
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents lbl_SignComp_input2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SignComp_input1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SignalsComparator As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents mux_SignCompInput2 As ACU_Controls.MuxControl
    Friend WithEvents mux_SignCompInput1 As ACU_Controls.MuxControl
    Friend WithEvents DeltaMult_SignComp As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents Label123 As System.Windows.Forms.Label
    ''' <summary>
    ''' The four DAC muxes share the suffixes 1 to 4 with tbo_DACGain_n and tbo_DACOffset_n below.
    ''' Keep those suffixes in step when channels are added or reordered.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' Parsing these gain and offset boxes with Double.Parse or CDbl follows the current culture,
    ''' so "0,5" and "0.5" read differently between locales. Val always expects a dot as the decimal
    ''' separator.
    ''' </summary>
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox

#Region "   ----- Local variables -----"

    ''' <summary>
    ''' This is a compile-time constant, so each use takes the value 40 when built. Being Friend, it
    ''' can only be referenced inside this assembly, so a change reaches every use on the next build
    ''' of this project.
    ''' </summary>
    Friend Const ciNumberOfModuleInterlocks As Integer = 40
    ''' <summary>
    ''' This array is declared without bounds, so it is Nothing until it is ReDim'd or assigned.
    ''' Indexing it or reading Length before then throws NullReferenceException. The same holds for
    ''' dHS_ADC_Value and strctInterlockData further down.
    ''' </summary>
    Friend strctComparatorModule() As strct_ComparatorModule


    ''' <summary>
    ''' This field is Private, but every partial part of frm_SCMIIIPortA_7_1 can still use it,
    ''' because all the parts compile into one class. Nothing outside the class can reach it.
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' This starts as Nothing, not an empty string. Concatenating it with &amp; treats it as empty,
    ''' but calling a member such as Length on it before assignment throws.
    ''' </summary>
    Friend sFSP001_ModuleStatus As String               'Define the status text for the module
    ''' <summary>
    ''' The counter starts at 0. If only the Tick handler on the UI thread reads and writes it, no
    ''' locking is needed. VB checks Integer overflow by default, so a counter that only ever grows
    ''' by one every 100 ms would throw after about 2,147,483,647 ticks, roughly 6.8 years.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' The module's 32 interlock bits.
    ''' </summary>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 32

    ''' <summary>
    ''' ReDim takes an upper bound, not a count: ReDim dHS_ADC_Value(3) gives four elements, indexed
    ''' 0 to 3. Plain ReDim discards all existing values, while ReDim Preserve keeps them.
    ''' </summary>
    Friend dHS_ADC_Value() As Double

    'Readings of the PS configuration

    ''' <summary>
    ''' These fields are Friend, so code elsewhere in the assembly can read and overwrite the
    ''' current readings as well as this form.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    ''' <summary>
    ''' These readings start at 0.0 until assigned. Formatting them with ToString for a label
    ''' follows the current culture, so the decimal separator may show as a comma, for example
    ''' "12,0" instead of "12.0".
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double

    'Readings of Temperature
    Friend dMaxFPGATemperatureValue As Double
    ''' <summary>
    ''' Starting from 0.0, a running maximum never moves below zero. With readings of -5.0 and then
    ''' -2.0, Math.Max(0.0, -5.0) keeps 0.0, and the -2.0 reading leaves it there too.
    ''' </summary>
    Friend dMaxRegulatorTemperatureValue As Double
    Friend dMaxEnvironmentTemperatureValue As Double
    Friend dMaxADCTemperatureValue As Double


    ''' <summary>
    ''' These have the same 0.0 start as the Max temperatures. With readings around 35.0, a running
    ''' minimum that starts at 0.0 would stay at 0.0 unless seeded first.
    ''' </summary>
    Friend dMinFPGATemperatureValue As Double
    ''' <summary>
    ''' Math.Min and Math.Max return NaN when either argument is NaN. A single NaN reading would
    ''' therefore stick in a running value, because every later comparison would also give NaN.
    ''' </summary>
    Friend dMinRegulatorTemperatureValue As Double
    Friend dMinEnvironmentTemperatureValue As Double
    Friend dMinADCTemperatureValue As Double


    ''' <summary>
    ''' The current temperatures are Friend Doubles that start at 0.0. Before the first reading
    ''' arrives, a display of them shows 0.0, which cannot be told apart from a real reading of 0.0.
    ''' </summary>
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double

    ''' <summary>
    ''' ReDim Preserve keeps existing elements but can only resize the last dimension, while plain
    ''' ReDim replaces the array and loses every entry. For 32 entries the upper bound to pass is
    ''' 31.
    ''' </summary>
    Friend strctInterlockData() As strct_Interlock

#End Region

#Region "   ----- Local constants -----"


#End Region

#Region "   ----- Structures -----"

#End Region

End Class
End Namespace
