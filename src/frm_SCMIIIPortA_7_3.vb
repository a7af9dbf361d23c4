Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Starts as Nothing and stays so until something assigns it, so any code that disposes it has
    ''' to test for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control below is declared WithEvents, so Handles clauses bind to whatever object the
    ''' field holds at that moment. Assigning a different control to one of these fields moves its
    ''' handlers to the new object and detaches them from the old one. The Windows Forms designer
    ''' rewrites these declarations, so hand edits here may not survive.
    ''' </summary>
    Friend WithEvents Tab_Control_Select As System.Windows.Forms.TabControl
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The CheckBox shares its name with the Ichk_AddConfigurationToParameters interface this class
    ''' implements, but the compiler treats a field and an interface as unrelated: renaming one
    ''' leaves the other alone, and only a Handles clause or an explicit reference links code to
    ''' this box's CheckedChanged event.
    ''' </summary>
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Numbered Label fields such as these are separate variables, not an array. The digits in
    ''' their names give no order, and code cannot loop over them by number without first gathering
    ''' them into its own collection.
    ''' </summary>
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The comparator value labels run 1 to 5 here, and the sixth is declared further down. Code
    ''' that updates all six must name that sixth field as well, or an edit limited to this block
    ''' will skip it.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleDirectValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each temperature label pairs by name with one of the temperature Doubles at the end of the
    ''' class. A Label's Text is a String, so showing a reading means converting the Double.
    ''' Double.ToString without a format provider follows the current culture, which may print a
    ''' comma as the decimal separator.
    ''' </summary>
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_RegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_FPGATemperatureValue As System.Windows.Forms.Label
    ''' <summary>
    ''' Seven power labels are declared, while the class holds eight power Doubles. The digital
    ''' +12.0 V reading has no label field of matching name, so a pairing drawn by name covers only
    ''' seven of them.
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
    ''' <summary>
    ''' PictureBox1 is the only PictureBox among the form's fields, and this declaration does not
    ''' set its Image.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The three TabPage fields only appear as tabs once they are added to a TabControl's TabPages
    ''' collection, which a field declaration does not do by itself.
    ''' </summary>
    Friend WithEvents TabInterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents TabControllerConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The PI controller fields use the type PIControllerControl_7_1, and the interlock list uses
    ''' InterlocklistControlVII_7_1, while the form itself is named 7_3. These field types bind the
    ''' form to exactly those classes, so swapping in another control type means changing the
    ''' declaration and any code that calls its members.
    ''' </summary>
    Friend WithEvents PiController1Control As ACU_Controls.PIControllerControl_7_1
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controller 1 has only an Adder1 MinMaxControl, whereas controller 2 has both
    ''' Adder1Controller2Control and Adder2Controller2Control. Code written for controller 2
    ''' therefore cannot be copied to controller 1 field for field.
    ''' </summary>
    Friend WithEvents Adder1Controller1Control As ACU_Controls.MinMaxControl
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controller 1 gets four MuxControls: set value, actual value and two for adder 1. Controller
    ''' 2 further down gets six, and the extra two feed its second adder.
    ''' </summary>
    Friend WithEvents MuxControlController1SetValue As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController1ActualValue As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController1Adder1Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController1Adder1Mux2 As ACU_Controls.MuxControl
    ''' <summary>
    ''' TimingVoltageControl is declared once for the whole form, not once per controller.
    ''' </summary>
    Friend WithEvents TimingVoltageControl As ACU_Controls.ValueControl
    ''' <summary>
    ''' Each controller has one DifferenceMultiplierControl: this one for controller 1 and
    ''' DifferenceMultiplierController2 for controller 2.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierController1 As ACU_Controls.DifferenceMultiplierControl
    ''' <summary>
    ''' The sixth comparator label is declared apart from the first five. Its position in the field
    ''' list changes nothing about how it behaves, only how easy it is to overlook.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleDirectValue6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each high-speed send button raises Click. Which USI link it acts on is decided by the
    ''' handler that names it in a Handles clause, not by the number in the button's name.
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
    ''' The board-to-board send buttons come in mirror pairs: Slave2Master for USI5 and USI6 here,
    ''' and Master2Slave for the same two links further down.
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
    ''' Six slave-to-master MuxControls, four general and two for the ADC, mirror the six
    ''' master-to-slave ones declared later with the same suffixes. Keeping the two directions
    ''' consistent means editing both sets.
    ''' </summary>
    Friend WithEvents BtB_SlaveToMasterMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' The high-speed input and output muxes come in four numbered pairs, plus two return-channel
    ''' pre-muxes. Their numbers match only through the names, not through any shared index.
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
    ''' The two Adder_Out buttons are numbered per controller, 1 and 2. The USI send buttons are
    ''' different: their numbers name links.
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
    ''' <summary>
    ''' Controller 2's fields use the same ACU_Controls types as controller 1's. A helper written
    ''' against those types can therefore take either controller's set as arguments.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierController2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiController2Control As ACU_Controls.PIControllerControl_7_1
    ''' <summary>
    ''' Among these six controller 2 muxes, Adder2Mux1 and Adder2Mux2 have no controller 1
    ''' counterpart.
    ''' </summary>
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
    ''' <summary>
    ''' TextBox.Text returns an empty String rather than Nothing when the box is blank, so a module
    ''' name read from here can be tested with a plain length check.
    ''' </summary>
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Master activity labels exist for USI 1 to 6, but slave activity labels exist only for 1, 2,
    ''' 5 and 6. A loop from 1 to 6 over the slave labels would find no field for 3 and 4.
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
    ''' Name boxes exist for the high-speed ADC channel pairs 1-2 and 3-4, and for comparator
    ''' channels 2, 4 and 6 only. The declaration sets no length or character limit on the text
    ''' typed into them.
    ''' </summary>
    Friend WithEvents tbo_HighspeedADCNameCh34 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_HighspeedADCNameCh12 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label200 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controller 2 has both an ADC-as-actual-value mux and an ADC-as-set-value mux. Controller 1
    ''' has only the actual-value mux, although both controllers have both labels.
    ''' </summary>
    Friend WithEvents mux_ADCValAsActVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents mux_ADCValAsSetVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents mux_ADCValAsActVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ADCValAsActValue_C1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCValAsSetValue_C1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCValAsActValue_C2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCValAsSetValue_C2 As System.Windows.Forms.Label
    ''' <summary>
    ''' InterlocklistControl is a single control on the form. Neither this declaration nor
    ''' FriendClass_ciNumberOfModuleInterlocks fixes how many interlocks it shows.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    ''' <summary>
    ''' This label sits next to cbo_DigFilterDelay in the field list. A Label has no binding to a
    ''' ComboBox of its own, so any link between the selected delay and the text shown here has to
    ''' be made by code.
    ''' </summary>
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 while no entry is chosen, so code that indexes a table with it has to
    ''' handle that case.
    ''' </summary>
    Friend WithEvents cbo_DigFilterDelay As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The three write buttons are named for interlock masks, module configuration tab parameters
    ''' and high-speed parameters. Each acts only through the handler attached to its Click event.
    ''' </summary>
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents btn_WriteModuleCfgTabParamIntoRAM As System.Windows.Forms.Button
    Friend WithEvents btn_WrHS_Param As System.Windows.Forms.Button
    Friend WithEvents Label123 As System.Windows.Forms.Label
    ''' <summary>
    ''' The DAC muxes are declared in the order 3, 2, 1, 4. Field order has no effect on layout,
    ''' since tab order and z-order come from how controls are added to their parent. Only the
    ''' suffix ties each mux to its gain and offset boxes.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' The gain and offset boxes hold free text, so a value only matches the Double range fields
    ''' further down after it has been parsed; the box itself enforces no range.
    ''' </summary>
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The gain boxes are declared 4, 3, 1, 2. As with the muxes, only the suffix pairs a box with
    ''' DAC channel 1 to 4.
    ''' </summary>
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    ''' <summary>
    ''' The offset boxes follow the same 4, 3, 1, 2 order and pair with the gain box that has the
    ''' same suffix.
    ''' </summary>
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This field is Private, unlike the Friend fields below, so only code in this class can reach
    ''' it. Its type comes from mod_Structs, and it holds that type's default value until something
    ''' assigns it.
    ''' </summary>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' VB checks Integer arithmetic for overflow by default, so counting past 2,147,483,647 throws
    ''' OverflowException instead of wrapping round.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer
    ''' <summary>
    ''' A Const is compiled in as the literal 40 wherever it is used, and Friend makes it visible to
    ''' the whole assembly. In VB, New T(FriendClass_ciNumberOfModuleInterlocks) gives upper bound
    ''' 40, which means 41 elements with indices 0 to 40. Loops and arrays sized from this constant
    ''' have to agree on which of 40 or 41 they mean.
    ''' </summary>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 40
    ''' <summary>
    ''' A String field starts as Nothing. Len and String.IsNullOrEmpty treat Nothing as empty, but
    ''' calling an instance member such as .Length or .Substring on it throws.
    ''' </summary>
    Friend FriendClass_sFSP001_ModuleStatus As String
    ''' <summary>
    ''' The live readings are Doubles that default to 0.0, so a reading of 0.0 cannot be told apart
    ''' from one that was never written.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' These Friend fields have no property wrapper, so assigning one runs no code. No event fires
    ''' and no label changes until other code copies the value into the matching Label.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    ''' <summary>
    ''' The digital +12.0 V Double is the only power reading with no display label of matching name.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double
    ''' <summary>
    ''' The three temperature Doubles pair by name with lbl_FPGATemperatureValue,
    ''' lbl_RegulatorTemperatureValue and lbl_EnvironmentTemperatureValue.
    ''' </summary>
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' An array field starts as Nothing, so indexing it before an array is assigned throws
    ''' NullReferenceException. Once it is assigned, storing it in another variable shares the same
    ''' array instead of copying it. An index beyond its upper bound throws
    ''' IndexOutOfRangeException, and the type does not tie its length to
    ''' FriendClass_ciNumberOfModuleInterlocks.
    ''' </summary>
    Friend FriendClass_strctInterlockData As mod_Structs.strct_Interlock()

End Class
End Namespace
