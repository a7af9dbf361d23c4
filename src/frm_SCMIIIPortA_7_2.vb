Option Explicit On

Imports Power_Config_Advanced.mod_NI488
Imports Power_Config_Advanced.mod_NI488_2
Imports Power_Config_Advanced.mod_USB_GPIB
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Runtime.InteropServices
Imports Power_Config_Advanced.mod_ModalVariables

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_SCMIIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


    ''' <summary>
    ''' Private, so only this class can use it, but every Partial part of frm_SCMIIIPortA_7_2 shares
    ''' this one field, so a value set in one part is what the other parts read.
    ''' </summary>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' Visual Basic checks Integer overflow by default. If this counter is only ever incremented,
    ''' at one step per 100 ms tick it passes 2,147,483,647 after about 214,748,365 s (roughly 6.8
    ''' years) and then throws OverflowException.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer 'Zaehler um alle x Aufrufe die Timer-Funktionen zu ueberspringen
    ''' <summary>
    ''' A Const member is implicitly Shared, so other code in the assembly can read it through the
    ''' class name without an instance. Used as a Visual Basic array bound, Dim a(40) gives 41
    ''' elements numbered 0 to 40, while For i = 0 To 40 - 1 covers exactly 40.
    ''' </summary>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 40
    ''' <summary>
    ''' Starts as Nothing. Len() and the = "" comparison in Visual Basic treat Nothing as empty, but
    ''' calling .Length or .Substring on it throws NullReferenceException.
    ''' </summary>
    Friend FriendClass_sFSP001_ModuleStatus As String
    ''' <summary>
    ''' These are plain Friend fields, not properties, so any code in the assembly can write them
    ''' directly. A write runs no validation and does not refresh the matching label.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' A Double field starts at 0.0, so before the first write a reader gets 0 and cannot tell it
    ''' from a real zero reading. A Double can also hold NaN, which compares unequal to everything,
    ''' itself included, so a range check written as x &lt; min Or x &gt; max lets NaN through.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModuleDigitalPowerPos12_0V As Double
    ''' <summary>
    ''' The positive and the negative 12 V analog values are both plain Doubles. Nothing in the type
    ''' keeps the negative rail's value below zero, so its sign is whatever the writer stores.
    ''' </summary>
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double
    ''' <summary>
    ''' The three temperature fields carry no unit or range and are independent of one another. Each
    ''' keeps the last value written until the next write replaces it.
    ''' </summary>
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' Nothing until allocated. ReDim without Preserve replaces the array, so any reference held
    ''' elsewhere to the old array keeps the old entries.
    ''' </summary>
    Friend FriendClass_strctInterlockData() As mod_Structs.strct_Interlock

    ''' <summary>
    ''' Disposing this container also disposes every component that was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new instance to one of
    ''' these fields moves those handlers from the old control to the new one, and assigning Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents Tab_Control_Select As System.Windows.Forms.TabControl
    ''' <summary>
    ''' TabEnvironmentData is one of five TabPage fields, with TabInterlockConfiguration,
    ''' TabControllerConfiguration, TabHighspeedConfiguartion and TabModuleConfiguration. Field
    ''' order sets nothing on screen: the order of the pages in the TabControl's TabPages collection
    ''' decides the order of the tabs.
    ''' </summary>
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The class declares Implements for Ichk_AddConfigurationToParameters and
    ''' ISendModuleConfiguration, so it compiles only if some Partial part of the class supplies an
    ''' implementation for every member of both interfaces. This check box shares its name with the
    ''' first interface, but a shared name alone does not tie the two together.
    ''' </summary>
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The direct-value labels 1 to 5 are declared out of numeric order. Declaration order has no
    ''' effect on layout, z-order or tab order, which come from Location, the order of the Controls
    ''' collection and TabIndex.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleDirectValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls must be read and written on the thread that created them. A call from another
    ''' thread raises InvalidOperationException when Control.CheckForIllegalCrossThreadCalls is
    ''' True, which is its default while a debugger is attached, and goes unchecked otherwise.
    ''' </summary>
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_RegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_FPGATemperatureValue As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of the eight FriendClass_dModule...Power fields has a label with the same rail suffix,
    ''' either in this group or, for digital 12.0 V, as lbl_ModuleDigitalPowerPos12_0V further down.
    ''' The three temperature labels just above match the three temperature fields the same way. The
    ''' matching name is the only thing that joins a field to its label.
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
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabInterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents TabControllerConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Controller 1 and controller 2 have the same set of controls: a PIControllerControl_7_1, two
    ''' MinMaxControl adders, a DifferenceMultiplierControl and six MuxControls, one each for set
    ''' value and actual value and two for each adder. The digit after Controller in each name is
    ''' the only thing that separates the two sets.
    ''' </summary>
    Friend WithEvents PiController1Control As ACU_Controls.PIControllerControl_7_1
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' MinMaxControl is used for both adders of both controllers. These names put the adder first,
    ''' as in Adder2Controller1Control, while the mux names put the controller first. For example,
    ''' MuxControlController1Adder2Mux1 belongs by name to the same adder as
    ''' Adder2Controller1Control.
    ''' </summary>
    Friend WithEvents Adder1Controller1Control As ACU_Controls.MinMaxControl
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    ''' <summary>
    ''' These four muxes, together with MuxControlController1Adder2Mux1 and Mux2 declared further
    ''' down, make up the six controller 1 muxes. The matching six for controller 2 start at
    ''' MuxControlController2Adder1Mux1.
    ''' </summary>
    Friend WithEvents MuxControlController1SetValue As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController1ActualValue As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController1Adder1Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController1Adder1Mux2 As ACU_Controls.MuxControl
    ''' <summary>
    ''' TimingVoltageControl is the only ValueControl declared on the form.
    ''' </summary>
    Friend WithEvents TimingVoltageControl As ACU_Controls.ValueControl
    ''' <summary>
    ''' DifferenceMultiplierControl appears three times: here, as DifferenceMultiplierController2,
    ''' and as DeltaMult_SignComp in the signals comparator group.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierController1 As ACU_Controls.DifferenceMultiplierControl
    ''' <summary>
    ''' Channels 6 and 7 have filter and threshold labels beside their direct-value labels, while
    ''' channels 1 to 5 have only a direct-value label in this list. The channel number at the end
    ''' of each name lines up with the name boxes tbo_Comparator_Name_CH1 to CH7.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleDirectValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Adder2Controller1Control As ACU_Controls.MinMaxControl
    Friend WithEvents MuxControlController1Adder2Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController1Adder2Mux2 As ACU_Controls.MuxControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label


    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' StaticConverterControl1 is the only StaticConverterControl on the form. The trailing 1 is
    ''' part of its name and does not index any collection.
    ''' </summary>
    Friend WithEvents StaticConverterControl1 As ACU_Controls.StaticConverterControl
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread. Its handler can therefore update
    ''' controls directly, but any blocking call inside it freezes the whole form for as long as the
    ''' call takes.
    ''' </summary>
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' Send buttons A to D each sit beside the text box with the same letter. The declarations
    ''' themselves do not link a button to its box, so the letter suffix is the only sign of the
    ''' pairing.
    ''' </summary>
    Friend WithEvents btn_ControllerConfiguration_SendSetValueD As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueD As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueC As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueC As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_ControllerConfiguration_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    ''' <summary>
    ''' btn_WriteParametersIntoRAM is one of several write buttons, along with
    ''' btn_WriteInterlockMasksConfigurationIntoModuleRAM, btn_WrHS_Param and
    ''' btn_WriteModuleCfgTabParamIntoRAM. Each is a separate control, so a click on one raises only
    ''' that button's own Click event.
    ''' </summary>
    Friend WithEvents btn_WriteParametersIntoRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' Three of these four timing boxes have a lbl_ field with the same name after the prefix, for
    ''' example tbo_BlockingTimeForReclosing and lbl_BlockingTimeForReclosing.
    ''' </summary>
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents tbo_WaitTime2Value As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents chk_SourceThreePhaseSync As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Friend access lets any code in the assembly set these status labels. The text shown on
    ''' screen is therefore the most recent write, whichever caller made it.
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
    ''' chk_EnvironmentLiveView and chk_ControllerLiveView are independent CheckBoxes. Toggling one
    ''' raises CheckedChanged only on that box, and a CheckBox's Checked starts as False unless it
    ''' is set to True.
    ''' </summary>
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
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
    ''' High-speed send buttons exist for USI1 and USI2, and for USI5 and USI6 in both the
    ''' Slave2Master and the Master2Slave direction. btn_DefineHS_DummyModuleUSI2 is a further,
    ''' separate button for USI2.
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
    ''' The slave-to-master group has four MuxControls plus two ADC MuxControls. The
    ''' BtB_MasterToSlave and BtB_ADCMasterToSlave fields mirror it with the same numbering, so each
    ''' field in one direction has a counterpart with the same number in the other.
    ''' </summary>
    Friend WithEvents BtB_SlaveToMasterMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' The input and output high-speed muxes come in four numbered pairs, HighspeedInputMuxControlN
    ''' with HighspeedOutputMuxControlN for N = 1 to 4, declared from 4 down to 1. The two
    ''' HighSpeedReturnChannelPreMuxOut controls sit outside that numbering.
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
    ''' There is one adder-out button per controller, numbered like the controller control sets, so
    ''' btn_Controller_1_Adder_Out goes by name with the Controller1 adders.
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
    Friend WithEvents Adder2Controller2Control As ACU_Controls.MinMaxControl
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Adder1Controller2Control As ACU_Controls.MinMaxControl
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents DifferenceMultiplierController2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiController2Control As ACU_Controls.PIControllerControl_7_1
    Friend WithEvents MuxControlController2Adder1Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2Adder1Mux2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2Adder2Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2Adder2Mux2 As ACU_Controls.MuxControl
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
    ''' These Master2Slave buttons for USI5 and USI6 are the counterparts of the Slave2Master
    ''' buttons declared earlier, and they line up by number with the BtB_MasterToSlave muxes below.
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
    Friend WithEvents BtB_MasterToSlaveMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The master-active labels run from 1 to 6, while slave-active labels exist only for 1, 2, 5
    ''' and 6, the same USI numbers that have high-speed send buttons.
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
    ''' The ADC name boxes cover channels in pairs, Ch12 and Ch34, so one name serves two channels.
    ''' The comparator name boxes that follow have one box per channel, CH1 to CH7.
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
    Friend WithEvents lbl_CommandOut As System.Windows.Forms.Label
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TabModuleConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents btn_PrepareForReset As System.Windows.Forms.Button
    Friend WithEvents lbl_ModuleDigitalPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents btn_StartUSIRescan As System.Windows.Forms.Button
    ''' <summary>
    ''' FriendClass_ciNumberOfModuleInterlocks and FriendClass_strctInterlockData are fields of the
    ''' form, not of this InterlocklistControlVII.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    ''' <summary>
    ''' The trip-line labels are declared from 4 down to 1. As in the other groups, the number in
    ''' the name identifies the line, not the position in this list.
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
    ''' <summary>
    ''' Short type names such as CheckBox and Label resolve through a project-level import of
    ''' System.Windows.Forms. Adding a file import that contains a type with the same name makes
    ''' these declarations ambiguous.
    ''' </summary>
    Friend WithEvents chk_ExtBoardD14Mode As CheckBox
    Friend WithEvents Label190 As Label
    ''' <summary>
    ''' lbl_USIHighSpeedConfiguration_ClassicUSIConnection and
    ''' lbl_USIHighSpeedConfiguration_BoradToBoardConnection are referenced by exactly these
    ''' spellings. Renaming either one means changing every use, including the designer code.
    ''' </summary>
    Friend WithEvents lbl_USIHighSpeedConfiguration_ClassicUSIConnection As Label
    Friend WithEvents lbl_ReceivedHighSpeedData As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents Label102 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents Label219 As Label
    Friend WithEvents lbl_USIHighSpeedConfiguration_BoradToBoardConnection As Label
    Friend WithEvents Label144 As Label
    Friend WithEvents Label145 As Label
    Friend WithEvents Label172 As Label
    Friend WithEvents Label173 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label143 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents Label191 As Label
    Friend WithEvents Label192 As Label
    Friend WithEvents btn_DefineHS_DummyModuleUSI2 As Button
    Friend WithEvents Label196 As Label
    Friend WithEvents Label195 As Label
    Friend WithEvents lbl_HS_DataConnectionSetting As Label
    ''' <summary>
    ''' Controller 1 and controller 2 each have one ADC-value mux for the set value and one for the
    ''' actual value, each paired with a label of matching name. For example, mux_ADCValAsSetVal_C1
    ''' goes with lbl_ADCValAsSetValue_C1. The mux names shorten Value to Val, while the label names
    ''' spell it out.
    ''' </summary>
    Friend WithEvents mux_ADCValAsSetVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents Label205 As Label
    Friend WithEvents Label204 As Label
    Friend WithEvents Label203 As Label
    Friend WithEvents Label202 As Label
    Friend WithEvents Label133 As Label
    Friend WithEvents Label201 As Label
    Friend WithEvents Label132 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label200 As Label
    Friend WithEvents mux_ADCValAsActVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents Label199 As Label
    Friend WithEvents mux_ADCValAsSetVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label197 As Label
    Friend WithEvents Label151 As Label
    Friend WithEvents mux_ADCValAsActVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ADCValAsActValue_C1 As Label
    Friend WithEvents lbl_ADCValAsSetValue_C1 As Label
    Friend WithEvents lbl_ADCValAsActValue_C2 As Label
    Friend WithEvents lbl_ADCValAsSetValue_C2 As Label
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As Button
    Friend WithEvents btn_WrHS_Param As Button
    Friend WithEvents btn_WriteModuleCfgTabParamIntoRAM As Button
    ''' <summary>
    ''' compCtrl_SignalsCompatator is grouped by name with mux_SignCompInput1 and 2,
    ''' lbl_SignComp_input1 and 2, and DeltaMult_SignComp. The input number in each mux name matches
    ''' the label with the same number.
    ''' </summary>
    Friend WithEvents compCtrl_SignalsCompatator As ACU_Controls.ComparatorControl
    Friend WithEvents Label198 As Label
    Friend WithEvents lbl_SignComp_input2 As Label
    Friend WithEvents lbl_SignComp_input1 As Label
    Friend WithEvents lbl_SignalsComparator As Label
    Friend WithEvents Label174 As Label
    Friend WithEvents Label175 As Label
    Friend WithEvents Label193 As Label
    Friend WithEvents Label194 As Label
    Friend WithEvents mux_SignCompInput2 As ACU_Controls.MuxControl
    Friend WithEvents mux_SignCompInput1 As ACU_Controls.MuxControl
    Friend WithEvents DeltaMult_SignComp As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents Label123 As Label
    ''' <summary>
    ''' The DAC muxes are declared in the order 3, 2, 1, 4. Only the digit in each name ties a mux
    ''' to its gain and offset boxes.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents Label53 As Label
    Friend WithEvents lbl_DACOffset As Label
    ''' <summary>
    ''' Gain and offset boxes 1 to 4 pair with MuxControlDAC1 to MuxControlDAC4. Their Text is a
    ''' String. CDbl and Double.Parse follow the current culture, so "0,5" parses to 0.5 under a
    ''' German culture but to 5 under an English one.
    ''' </summary>
    Friend WithEvents tbo_DACGain_4 As TextBox
    ''' <summary>
    ''' The gain boxes are declared in the order 4, 3, 1, 2, and this has no effect on their tab
    ''' order or placement.
    ''' </summary>
    Friend WithEvents tbo_DACGain_3 As TextBox
    Friend WithEvents tbo_DACGain_1 As TextBox
    Friend WithEvents tbo_DACGain_2 As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label178 As Label
    Friend WithEvents Label179 As Label
    ''' <summary>
    ''' Converting an empty offset box fails: CDbl throws InvalidCastException and Double.Parse
    ''' throws FormatException, while Double.TryParse returns False and sets its result to 0.
    ''' </summary>
    Friend WithEvents tbo_DACOffset_4 As TextBox
    Friend WithEvents tbo_DACOffset_3 As TextBox
    Friend WithEvents tbo_DACOffset_1 As TextBox
    Friend WithEvents tbo_DACOffset_2 As TextBox
End Class
End Namespace
