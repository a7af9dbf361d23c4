' Declares the controls and state of a Windows Forms dialog for configuring and watching one
' module. The controls cover comparator channels, controller blocks (adders, PI, difference
' multiplier), DAC routing with gain and offset, highspeed and back-to-back routing, and set-value
' entry. Because the controls are declared WithEvents, handlers with a Handles clause bind to
' them. The form implements ISendModuleConfiguration and Ichk_AddConfigurationToParameters. The
' Friend fields at the end hold status, supply, temperature and interlock readings, so any code in
' the same assembly can read and write them.
Imports ACU_Controls

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_SCMIIPortA
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Container used by the standard Windows Forms designer pattern to own non-visual components.
    ''' Those components are then disposed together with the form rather than one at a time.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Value labels for comparator channels 6, 7 and 8, declared out of order. Each channel has
    ''' four: negative threshold, direct, filter and positive threshold. The trailing digit is the
    ''' channel number, the same suffix used by the comparator name text boxes, so a change to one
    ''' channel's layout usually touches all four of its labels.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The numbered LabelNN fields throughout the form carry nothing in their declaration beyond
    ''' type. Their numbers are not in sequence in this list, so find one by its caption in the
    ''' designer rather than by its number.
    ''' </summary>
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' Min/max block of the ACU_Controls library, named for adder 2 of controller 1. The two mux
    ''' controls below it share the same Controller1Adder2 name part and are named as its pair of
    ''' input selectors.
    ''' </summary>
    Friend WithEvents Adder2Controller1Control As ACU_Controls.MinMaxControl
    Friend WithEvents MuxControlController1Adder2Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController1Adder2Mux2 As ACU_Controls.MuxControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' Static converter block from ACU_Controls. It is the only control of this type on the form.
    ''' </summary>
    Friend WithEvents StaticConverterControl1 As ACU_Controls.StaticConverterControl
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' Timer whose events can bind through Handles because it is WithEvents. Its interval and
    ''' enabled state are not set by this declaration, so a Tick handler runs only after they are
    ''' set elsewhere in the class.
    ''' </summary>
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' The Handles clauses and designer code must spell this field exactly as it stands, ModuelRAM
    ''' included. Renaming it means renaming every reference, or the click handler silently stops
    ''' binding.
    ''' </summary>
    Friend WithEvents btn_WriteDACConfigurationIntoModuelRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' Set values A to D each come as a pair: a text box for entry and a Send button named with the
    ''' same letter. Keep those letters matched when adding or moving a channel.
    ''' </summary>
    Friend WithEvents btn_SendSetValueD As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueD As System.Windows.Forms.TextBox
    Friend WithEvents btn_SendSetValueC As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueC As System.Windows.Forms.TextBox
    Friend WithEvents btn_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    ''' <summary>
    ''' Four DAC source selectors, numbered 1 to 4. The same suffix ties each one to tbo_DACGain_N
    ''' and tbo_DACOffset_N further down, which is how a DAC's routing, gain and offset line up.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents btn_WriteConfigurationIntoModuelRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' The three timing text boxes correspond by name to the lbl_BlockingTimeForReclosing,
    ''' lbl_BlockingTimeBeforeControllerEnables and lbl_ChargingTimeForTheCapacitorBank labels.
    ''' tbo_WaitTime2Value has no label of the same name.
    ''' </summary>
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents tbo_WaitTime2Value As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' Checkbox named for three-phase synchronisation of the source. Its checked state defaults to
    ''' False unless the designer sets it.
    ''' </summary>
    Friend WithEvents chk_SourceThreePhaseSync As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Parameter As System.Windows.Forms.Label
    ''' <summary>
    ''' Status indicator labels: module ready, warnings, errors, controller enable, checksum,
    ''' interlock and power supply. They come as a group, so one that is added or removed needs
    ''' matching work wherever the group is filled in.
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
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' One of two live-view checkboxes; the other is chk_ControllerLiveView. The names split live
    ''' view into an environment part and a controller part.
    ''' </summary>
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
    ''' <summary>
    ''' Tab page for highspeed routing. It is spelled Configuartion as it stands, and any code that
    ''' selects it by field must use that spelling.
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
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    ''' <summary>
    ''' The USI transfer buttons come in four sets. Master2Slave covers USI 1, 2, 5 and 6.
    ''' Slave2Master covers USI 1 and 2. B2BSlave2Master covers USI 5 and 6. B2B_Master2Slave covers
    ''' 5 and 6 and carries an extra underscore, so a search by one prefix will not find the other.
    ''' </summary>
    Friend WithEvents btn_Slave2Master_USI1 As System.Windows.Forms.Button
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents btn_Master2Slave_USI6 As System.Windows.Forms.Button
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents btn_Master2Slave_USI5 As System.Windows.Forms.Button
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents btn_Master2Slave_USI2 As System.Windows.Forms.Button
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
    Friend WithEvents btn_B2BSlave2Master_USI6 As System.Windows.Forms.Button
    Friend WithEvents btn_Slave2Master_USI2 As System.Windows.Forms.Button
    Friend WithEvents btn_B2BSlave2Master_USI5 As System.Windows.Forms.Button
    Friend WithEvents btn_Master2Slave_USI1 As System.Windows.Forms.Button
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
    ''' Back-to-back slave-to-master routing uses six selectors: four general channels plus two for
    ''' ADC values. BtB_MasterToSlave further down has the same four-plus-two shape, so the two
    ''' directions should be kept symmetric when either is changed.
    ''' </summary>
    Friend WithEvents BtB_SlaveToMasterMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' Highspeed routing uses input and output selectors paired by index 1 to 4.
    ''' HighSpeedReturnChannelPreMuxOut1 and 2 are two separate selectors with their own naming
    ''' scheme, not part of that numbered pairing.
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
    ''' Buttons named for the outputs of controller 1's two adders. They are the only
    ''' controller-output buttons declared on the form.
    ''' </summary>
    Friend WithEvents btn_Controller1Adder2Out As System.Windows.Forms.Button
    Friend WithEvents btn_Controller1Adder1Out As System.Windows.Forms.Button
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
    ''' The controller 2 blocks form a complete set. Two min/max adders, a difference multiplier and
    ''' a PI controller are fed by six selectors: two inputs for each adder plus the actual value
    ''' and the set value.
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
    Friend WithEvents DifferenceMultiplierController2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiController2Control As ACU_Controls.PIControllerControl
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
    ''' Back-to-back master-to-slave buttons exist only for USI 5 and 6, matching the
    ''' B2BSlave2Master buttons declared earlier.
    ''' </summary>
    Friend WithEvents btn_B2B_Master2Slave_USI6 As System.Windows.Forms.Button
    Friend WithEvents btn_B2B_Master2Slave_USI5 As System.Windows.Forms.Button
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
    ''' Master-to-slave counterpart of the BtB_SlaveToMaster selectors. It likewise has four general
    ''' channels and two ADC channels.
    ''' </summary>
    Friend WithEvents BtB_MasterToSlaveMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents Label177 As System.Windows.Forms.Label
    ''' <summary>
    ''' Free-text module name entry. It is the only text box on the form naming the module as a
    ''' whole rather than a channel.
    ''' </summary>
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Highspeed activity labels. The master side has indices 1 to 6, while the slave side has only
    ''' 1, 2, 5 and 6, the same indices as the Master2Slave and Slave2Master buttons.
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
    ''' Highspeed ADC names are entered per channel pair, with one box for channels 1 and 2 and one
    ''' for 3 and 4. There are four HighspeedADC_CH labels, so one name box covers two labels.
    ''' </summary>
    Friend WithEvents tbo_HighspeedADCNameCh34 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_HighspeedADCNameCh12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The channel 8 comparator name box lacks the tbo_ prefix used by channels 1 to 7. A search or
    ''' loop that gathers these boxes by prefix misses it.
    ''' </summary>
    Friend WithEvents Comparator_Name_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH1 As System.Windows.Forms.TextBox
    Friend WithEvents HighspeedADC_CH4 As System.Windows.Forms.Label
    Friend WithEvents HighspeedADC_CH3 As System.Windows.Forms.Label
    Friend WithEvents HighspeedADC_CH1 As System.Windows.Forms.Label
    Friend WithEvents HighspeedADC_CH2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label for the command output value.
    ''' </summary>
    Friend WithEvents lbl_CommandOut As System.Windows.Forms.Label
    ''' <summary>
    ''' Second live-view switch, tied by name to the controller view. Its state is independent of
    ''' chk_EnvironmentLiveView.
    ''' </summary>
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Tab page for module-level settings, separate from the highspeed tab.
    ''' </summary>
    Friend WithEvents TabModuleConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' DAC gain and offset entries, indexed 1 to 4 and declared in the order 4, 3, 1, 2. Match them
    ''' by suffix, not by position in this list.
    ''' </summary>
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Button named for preparing the module for a reset.
    ''' </summary>
    Friend WithEvents btn_PrepareForReset As System.Windows.Forms.Button

    ''' <summary>
    ''' Flag that starts False, the default for a Boolean field. Its name marks whether loading of
    ''' the form has finished.
    ''' </summary>
    Private bFormCompletelyLoaded As Boolean
    ''' <summary>
    ''' Holds the module's number and active state as a strct_USIModuleNbrModuleActive value. Until
    ''' it is assigned, its members hold their type defaults.
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' Counter for skipping timer runs. It starts at 0 as an Integer field default.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' Number of module interlocks, 32. Because it is a Friend Const, other classes in the assembly
    ''' can use it to size or loop over the interlock data without a form instance.
    ''' </summary>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 32
    ''' <summary>
    ''' Module status word held as an unsigned 64-bit value, so each bit can be tested with And
    ''' masks from 0 to 63 without sign problems.
    ''' </summary>
    Friend FriendClass_ulFSP001_ModuleStatus As ULong
    ''' <summary>
    ''' The eight supply readings below are Doubles that start at 0.0. A view that reads them before
    ''' the first update shows zero rather than failing.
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
    ''' Temperature readings for the FPGA, regulator and environment. Like the supply values, each
    ''' starts at 0.0 until assigned.
    ''' </summary>
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' Interlock records, declared without bounds, so the field is Nothing until an array is
    ''' assigned. Indexing it before that throws a NullReferenceException. Its length is expected to
    ''' follow FriendClass_ciNumberOfModuleInterlocks.
    ''' </summary>
    Friend FriendClass_strctInterlockData() As strct_Interlock

End Class
End Namespace
