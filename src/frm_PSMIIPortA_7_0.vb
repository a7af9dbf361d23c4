#Region " Imports Statements "

Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.Win32

Imports System.ComponentModel
Imports System.Threading

#End Region ' Imports Statements

Namespace Power_Config_Advanced
''' <summary>
''' This form contains the configurations for a comparator and regulator module.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_PSMIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Among the fields declared here, only channel 7 has negative-threshold, direct, filter and
    ''' positive-threshold value labels. The comparator name boxes cover channels 1 to 7, so showing
    ''' these values for any other channel takes four new Label fields.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The numbered Label fields here are 18, 21, 26, 30, 31 and 36. The numbers skip and say
    ''' nothing about what a label shows, so find the label to change by the text it displays, not
    ''' by its number.
    ''' </summary>
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field is typed as ACU_Controls.MinMaxControl even though its name says adder. Only that
    ''' type's members are available on it, so go by the declared type when reading or wiring it.
    ''' </summary>
    Friend WithEvents AdderControl2 As ACU_Controls.MinMaxControl
    ''' <summary>
    ''' These two MuxControls are numbered 3 and 4, while the MinMaxControl beside them is numbered
    ''' 2. The digits do not line up, so they give no basis for pairing these fields with each
    ''' other.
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
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may write to this form's
    ''' labels without Invoke. No tick arrives while the UI thread is busy, and a long handler
    ''' delays the next one. The interval comes from wherever the timer is configured, not from its
    ''' name.
    ''' </summary>
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' Each set-value box A to D has a send button with the same letter. They are declared D, C,
    ''' then both buttons B and A before the A and B boxes, so pair them by letter. A box's Text is
    ''' a string that may be empty: CDbl("") throws InvalidCastException, while Double.TryParse("",
    ''' x) returns False and sets x to 0.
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
    ''' A button's Click reaches code only through a Handles clause or AddHandler. Because the field
    ''' is WithEvents, assigning another Button to it unhooks Handles-bound handlers from the old
    ''' instance and hooks them to the new one. Subscriptions made with AddHandler stay on the old
    ''' instance.
    ''' </summary>
    Friend WithEvents btn_WriteConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' Three of these four timing boxes have an lbl_ field with the matching suffix in the block
    ''' below; tbo_WaitTime2Value has no such partner among these fields. Each box holds text, so
    ''' any numeric timing must be parsed from it, and parsing can fail on empty or non-numeric
    ''' input.
    ''' </summary>
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents tbo_WaitTime2Value As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These status labels are Friend, so any code in the assembly can set their Text. A WinForms
    ''' control must still be changed on the thread that created it. A write from a worker thread
    ''' raises InvalidOperationException while Control.CheckForIllegalCrossThreadCalls is True,
    ''' which is its default when a debugger is attached.
    ''' </summary>
    Friend WithEvents lbl_Parameter As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_Warnings As System.Windows.Forms.Label
    Friend WithEvents lbl_Errors As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSumm As System.Windows.Forms.Label
    Friend WithEvents lbl_NoInterlock As System.Windows.Forms.Label
    Friend WithEvents lbl_PowerSupplyStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' Label52 down to Label45 are declared in descending order without 49, and Label49 is declared
    ''' much further down. The numbers tell neither declaration order nor grouping.
    ''' </summary>
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged fires both when the user clicks and when code assigns Checked, so a handler
    ''' cannot tell the two apart without a separate flag. Assigning the value the box already has
    ''' raises no event. The same holds for chk_ControllerLiveView.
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
    ''' Five MuxControls share the PilotController prefix: one for the set value and four lettered A
    ''' to D. The set-value boxes use the same letters, but nothing in these declarations ties the
    ''' two sets together.
    ''' </summary>
    Friend WithEvents MuxControlPilotControllerSetValue As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerA As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerB As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerC As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPilotControllerD As ACU_Controls.MuxControl
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are the only fields of type PilotControllerControl and LimitControllerControl in this
    ''' class, so searching for either type name leads straight to its single instance.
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
    ''' The digits in these four names disagree (3, 3, 1 and 2), so they do not show which controls
    ''' belong to the same chain. The Controller5 group further down uses one number throughout.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierControl3 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiControllerControl3 As ACU_Controls.PIControllerControl
    Friend WithEvents MuxControlPESetValue1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlPEActualValue2 As ACU_Controls.MuxControl
    Friend WithEvents Label136 As System.Windows.Forms.Label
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
    ''' Among the fields declared here, send buttons exist for ports 5 and 6 in each board-to-board
    ''' direction, and for ports 1 and 3 on buttons without B2B in the name. A loop over port
    ''' numbers must allow for the numbers that have no button.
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
    ''' This master-to-slave set has six mux controls: four numbered 1 to 4, and two ADC ones
    ''' numbered 1 and 2 on their own count. They are declared 4, 3, 2, ADC 2, ADC 1, 1.
    ''' BtB_ADCMasterToSlaveMuxControl1 and BtB_MasterToSlaveMuxControl1 are distinct fields, so do
    ''' not merge them by their shared digit.
    ''' </summary>
    Friend WithEvents BtB_MasterToSlaveMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl1 As ACU_Controls.MuxControl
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
    ''' This set mirrors the master-to-slave one: four numbered mux controls plus two ADC ones,
    ''' again in the order 4, 3, 2, ADC 2, ADC 1, 1. Only the Slave/Master order in the prefix tells
    ''' the two sets apart.
    ''' </summary>
    Friend WithEvents BtB_SlaveToMasterMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' Input and output controls 1 to 4 are interleaved in descending order, with the two
    ''' return-channel controls placed just before number 1. VB identifiers ignore case, so the
    ''' HighSpeed and Highspeed spellings compile either way, but a case-sensitive text search finds
    ''' only one of them.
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
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Activity labels exist for master ports 1 to 6, but for slave ports only 1, 2, 5 and 6. Code
    ''' that loops over port numbers cannot assume a slave label exists for ports 3 and 4.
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
    Friend WithEvents TABModuleConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents Label151 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is one offset label for all four offset boxes. No matching lbl_DACGain field is
    ''' declared beside the gain boxes.
    ''' </summary>
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' Four gain boxes and four offset boxes serve DAC channels 1 to 4. They are declared in the
    ''' order 4, 3, 1, 2, which is not channel order, so address them by name and never by their
    ''' position in this list.
    ''' </summary>
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CDbl and Double.Parse read these strings with the current culture. "1,5" therefore gives 1.5
    ''' under a comma-decimal culture, but 15 under en-US, where the comma groups thousands. That 15
    ''' would fall far outside the 0.0 to 2.0 gain range.
    ''' </summary>
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    ''' <summary>
    ''' An empty or unreadable offset box makes Double.TryParse return False and leave its output at
    ''' 0.0. Zero lies inside the offset range and at the low edge of the gain range, so a False
    ''' result that goes unchecked looks like a valid setting.
    ''' </summary>
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents LimitControlNEGDIFLabel As System.Windows.Forms.Label
    Friend WithEvents LimitControlPOSDIFLabel As System.Windows.Forms.Label
    Friend WithEvents LimitControlPOSPartLabel As System.Windows.Forms.Label
    Friend WithEvents LimitControlNEGPartLabel As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of the two ADCs has two value labels, declared 2-1, 2-2, 1-2, 1-1. In each name the
    ''' first digit is the ADC and the second the value, so address them by name.
    ''' </summary>
    Friend WithEvents lbl_HsADC2Value1 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC2Value2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC1Value2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HsADC1Value1 As System.Windows.Forms.Label
    Friend WithEvents btn_PrepareForReset As System.Windows.Forms.Button
    Friend WithEvents PwmControl_PF As ACU_Controls.PWMControlVariableFrequenz
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    ''' <summary>
    ''' Four trip-line status labels, numbered 1 to 4 and declared in reverse order.
    ''' </summary>
    Friend WithEvents lbl_StatusTripLine4 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine3 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine2 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine1 As System.Windows.Forms.Label
    ''' <summary>
    ''' No FriendClass_ Double has a matching name: the only +12 V field below is
    ''' FriendClass_dModuleAnalogPowerPos12_0V. There is no digital +12 V field among them to feed
    ''' this label.
    ''' </summary>
    Friend WithEvents lbl_ModuleDigitalPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of the two boxes names a pair of high-speed ADC channels: one covers channels 1 and 2,
    ''' the other channels 3 and 4.
    ''' </summary>
    Friend WithEvents tbo_HighspeedADCNameCh34 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_HighspeedADCNameCh12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Name boxes for comparator channels 1 to 7, declared even channels first, then odd. Match
    ''' each box to its channel by the number in its name.
    ''' </summary>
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
    Friend WithEvents btn_InterlockReset As System.Windows.Forms.Button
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
    ''' Two more MinMaxControls named as adders. Here the digit 5 is used across the whole group:
    ''' four mux inputs from Adder1Mux1 to Adder2Mux2, a PIControllerControl, a
    ''' DifferenceMultiplierControl, and set-value and actual-value mux controls. These names can be
    ''' grouped by digit, unlike the group numbered 3.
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
    Friend WithEvents lbl_ReceivedHighSpeedData As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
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
    Friend WithEvents lbl_PTF_orizBarDwn As System.Windows.Forms.Label
    Friend WithEvents lbl_PTF_vertBar As System.Windows.Forms.Label
    Friend WithEvents lbl_STF_orizBar As System.Windows.Forms.Label
    Friend WithEvents lbl_STF_Cfg As System.Windows.Forms.Label
    Friend WithEvents lbl_PTF_Cfg As System.Windows.Forms.Label
    Friend WithEvents lbl_PTF_orizBarUp As System.Windows.Forms.Label
    Friend WithEvents lbl_PTF_Node As System.Windows.Forms.Label
    Friend WithEvents lbl_FiringSignals As System.Windows.Forms.Label
    ''' <summary>
    ''' This MuxControl field uses the muxc_ prefix rather than a name containing MuxControl. A
    ''' search for every mux field has to cover both patterns or it will skip this one.
    ''' </summary>
    Friend WithEvents muxc_STFPTF_FiringSignalsCfg As ACU_Controls.MuxControl
    Friend WithEvents Label229 As System.Windows.Forms.Label
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents btn_SetDACConfiguartion As System.Windows.Forms.Button
    Friend WithEvents Label123 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are also declared out of order (3, 2, 1, 4). The digit in the name, not the position,
    ''' identifies the DAC.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents btn_WrHS_Param As System.Windows.Forms.Button

#Region " User Defined Events "
#End Region ' User Defined Events

#Region "Constants (Form)"

    ''' <summary>
    ''' Range for a DAC gain entry, and the minimum must stay below the maximum. For example, 1.5
    ''' lies inside 0.0 to 2.0, while 2.5 and -0.1 lie outside. Being Const, these cannot change at
    ''' run time; the FriendClass_ gain fields below are separate, assignable values.
    ''' </summary>
    Private Const cdMinDACGainValue As Double = 0.0
    ''' <summary>
    ''' Both limits are Doubles, so a parsed entry is compared in floating point. With an inclusive
    ''' check (&gt;= and &lt;=), 2.0 passes and 2.0000001 fails; with a strict &lt;, the maximum
    ''' itself would be rejected.
    ''' </summary>
    Private Const cdMaxDACGainValue As Double = 2.0

    ''' <summary>
    ''' Range for a DAC offset entry, symmetric about zero, so 9.5 and -9.5 lie inside and 10.5 lies
    ''' outside. The maximum is declared first, which has no effect on the values.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10.0
    ''' <summary>
    ''' The offset range spans 20.0 units. The values -10.0, 0.0 and 10.0 are exact in binary
    ''' floating point, so an entry parsed from "10" or "-10" compares equal to its limit instead of
    ''' landing just beyond it.
    ''' </summary>
    Private Const cdMinDACOffsetValue As Double = -10.0
#End Region ' Constants (Form)

#Region "Counter iSkipTimerExecutionCounter"

    ''' <summary>
    ''' This field is Private, so only this class reaches it, across all of its partial
    ''' declarations. It sits in the counter region, but its type, strct_USIModuleNbrModuleActive,
    ''' is not a counter.
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' Integer starting at 0. VB checks integer overflow by default, so incrementing it without a
    ''' reset raises OverflowException past 2,147,483,647 unless those checks are switched off for
    ''' the project.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

#End Region

#Region " Friend Variables "


    ''' <summary>
    ''' Being a Const, the value is the same for every instance and is fixed at build time. A
    ''' zero-based array sized from it takes an upper bound one lower: 32 interlocks fit ReDim
    ''' x(31), and a loop over them runs For i = 0 To 31.
    ''' </summary>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 32

    ''' <summary>
    ''' Starts as Nothing, not as an empty string. The VB = operator treats Nothing and "" as equal,
    ''' but calling a member such as Length on it throws until a string has been stored.
    ''' </summary>
    Friend FriendClass_sFSP001_ModuleStatus As String

    ''' <summary>
    ''' Friend, so any code in this assembly can read or write these values without going through
    ''' the form. A Double is 64 bits, so in a 32-bit process a write on another thread is not
    ''' guaranteed to be atomic against a read on the UI thread.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Every Double here holds 0.0 until it is assigned, so a value read before the first update
    ''' cannot be told apart from a real 0 V reading. For example,
    ''' FriendClass_dModuleAnalogPowerNeg12_0V reads 0.0 at start, not a negative value. The sign
    ''' lives only in the field name.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos5_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double

    ''' <summary>
    ''' The temperatures share that default: 0.0 until written, which looks like a valid reading
    ''' rather than a missing one. These are plain fields with no change event, so anything
    ''' displaying them has to read them again, for example on each timer tick.
    ''' </summary>
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double

    ' Interlocks
    Friend FriendClass_strctInterlockData() As strct_Interlock


#End Region

End Class
End Namespace
