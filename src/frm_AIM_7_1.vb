' Declares the window's state as a Windows Forms form: every control it shows, each held in a
' Friend WithEvents field, plus a few private fields and a constant shared by the form's methods.
' The controls fall into groups tied together by matching suffixes: comparator rows 01–05, 07 and
' 08; entries X1–X6; comparators 5 to 10; four DAC multiplexer controls with their description
' labels; temperature threshold set and actual pairs; serial-number labels; and an interlock list.
' Because the fields are WithEvents, any method of the class can bind to their events through a
' Handles clause, and bFormCompletelyLoaded is the shared switch such handlers use to separate
' setup-time events from user actions. The imports bring the National Instruments NI-488.2 types
' and the shared members of Graphics and Image into scope unqualified. The form implements seven
' interfaces, so callers can work with it through any of them without naming the concrete form
' type.
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports NationalInstruments
Imports NationalInstruments.NI4882
Imports System.Drawing.Graphics
Imports System.Drawing
Imports System.Drawing.Image

Imports Power_Config_Advanced.mod_Constants

Imports System_Constants
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Globals

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend gives every type in the same assembly direct access to these controls. WithEvents
    ''' turns each field into a property whose setter unhooks Handles-bound handlers from the old
    ''' control and hooks them to the new one, so assigning a new control through the field keeps
    ''' its handlers attached.
    ''' </summary>
    Friend WithEvents lbl_ExtesionModuleID_Text As System.Windows.Forms.Label
    ''' <summary>
    ''' Serial-number labels come in caption and value pairs: lbl_AIM_SN_Text goes with
    ''' lbl_AIMReadModuleSN, and lbl_ExtesionModuleID_Text goes with lbl_ExtesionReadModuleSN. The
    ''' Extesion spelling is the declared field name, so code and Handles clauses must use it
    ''' exactly as written.
    ''' </summary>
    Friend WithEvents lbl_ExtesionReadModuleSN As System.Windows.Forms.Label
    Friend WithEvents lbl_AIM_SN_Text As System.Windows.Forms.Label
    Friend WithEvents btn_MigrateReadModuleSNIntoExpectedModuleSN As System.Windows.Forms.Button
    Friend WithEvents lbl_AIMReadModuleSN As System.Windows.Forms.Label
    ''' <summary>
    ''' One interlock-name label exists per comparator row, with suffixes 01 to 05, 07 and 08. A row
    ''' is the set of fields that share one two-digit suffix, so renumbering a row means renaming
    ''' every field in it together.
    ''' </summary>
    Friend WithEvents lbl_InterlockNameComp05 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp04 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp03 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp02 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp01 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator05 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator04 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator03 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator02 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator01 As System.Windows.Forms.Label
    ''' <summary>
    ''' Rows 01 to 04 have two thresholds, a positive and a negative set value declared here. Their
    ''' measured counterparts, together with unfiltered and filtered input readings, follow further
    ''' down under the same suffixes.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue01 As System.Windows.Forms.Label
    ''' <summary>
    ''' Rows 05, 07 and 08 use ON and OFF threshold labels instead of positive and negative ones.
    ''' Code written for rows 01 to 04 therefore cannot serve these rows just by changing the
    ''' suffix, because the field names differ in more than the number.
    ''' </summary>
    Friend WithEvents lbl_ComparatorONThresholdSetValue05 As System.Windows.Forms.Label
    ''' <summary>
    ''' Expected serial numbers are TextBoxes the user can edit, while read serial numbers are
    ''' Labels the user cannot type into, with one of each for rows 01 to 04. lbl_ExpectedModuleSN
    ''' and lbl_ReadModuleSN act as the two column captions.
    ''' </summary>
    Friend WithEvents tbo_ComparatorExpectedModuleSN04 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorExpectedModuleSN03 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorExpectedModuleSN02 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorExpectedModuleSN01 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExpectedModuleSN As System.Windows.Forms.Label
    Friend WithEvents lbl_ReadModuleSN As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorReadModuleSN04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorReadModuleSN02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorReadModuleSN03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorReadModuleSN01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue05 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue05 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdMeasured05 As System.Windows.Forms.Label
    ''' <summary>
    ''' Row 08 carries the full ON and OFF set of labels: set and measured thresholds, unfiltered
    ''' and filtered inputs, a comparator label and an interlock name. Row 07 follows with its OFF
    ''' threshold and name labels.
    ''' </summary>
    Friend WithEvents lbl_ComparatorOFFThresholdSetValue08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdMeasured08 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdMeasured08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue08 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdSetValue08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdSetValue07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdMeasured07 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp07 As System.Windows.Forms.Label
    ''' <summary>
    ''' Within the X group, only X1 and X2 have a TextBox for the negative threshold. All other
    ''' negative thresholds and every positive threshold are declared as labels with a VX suffix.
    ''' </summary>
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each of X1 to X6 has its own enable CheckBox. Setting Checked from code raises
    ''' CheckedChanged just as a click does, which is why handlers need a way to ignore changes made
    ''' while the form is being filled.
    ''' </summary>
    Friend WithEvents chk_ComparatorEnableX6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnableX5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnableX4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnableX3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnableX2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ComparatorEnableX1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNegThresholdSetValueVX1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorPosThresholdSetValueVX2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The six X names sit under the lbl_ComparatorXnName caption. Their suffixes X1 to X6 match
    ''' the checkboxes and VX threshold labels above.
    ''' </summary>
    Friend WithEvents lbl_ComparatorNameX6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameX1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorXnName As System.Windows.Forms.Label
    ''' <summary>
    ''' Four labels carry suffixes A to D, one for each of the four sensor positions.
    ''' </summary>
    Friend WithEvents lbl_ADT7410_ExtTempSensor_D As System.Windows.Forms.Label
    Friend WithEvents lbl_ADT7410_ExtTempSensor_C As System.Windows.Forms.Label
    Friend WithEvents lbl_ADT7410_ExtTempSensor_B As System.Windows.Forms.Label
    Friend WithEvents lbl_ADT7410_ExtTempSensor_A As System.Windows.Forms.Label
    ''' <summary>
    ''' This is one of four buttons whose names begin with Write: comparator settings here, then DAC
    ''' settings, temperature threshold set values and interlock masks further down. Each is a
    ''' separate WithEvents field, so each can have its own Click handler.
    ''' </summary>
    Friend WithEvents btn_WriteComparatorSettingsIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' Three info labels sit beside the comparator section, named for a disabled comparator, an
    ''' equal comparison and an unequal comparison.
    ''' </summary>
    Friend WithEvents lbl_InfoComparatorDisabled As System.Windows.Forms.Label
    Friend WithEvents lbl_InfoComparatorPCAEqualModule As System.Windows.Forms.Label
    Friend WithEvents lbl_InfoComparatorPCAUnequalModule As System.Windows.Forms.Label
    ''' <summary>
    ''' Labels 05_1 to 10_1 cover comparator numbers 5 through 10 inclusive, which is 10 − 5 + 1 = 6
    ''' labels. They sit under lbl_Comparator5To10 and its info label.
    ''' </summary>
    Friend WithEvents lbl_Comparator10_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator09_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator08_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator07_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator06_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator05_1 As System.Windows.Forms.Label
    Friend WithEvents btn_WriteDACSettingsIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_DACMultiplexer As System.Windows.Forms.Label
    Friend WithEvents lbl_InfoComparator5To10 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator5To10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Four MuxControl instances from ACU_Controls are declared in descending order, but each pairs
    ''' by number with lbl_DACnDesc and lbl_DACnDesc2 further down.
    ''' </summary>
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' Temperature thresholds come in three set and actual pairs, for analog regulator, environment
    ''' and FPGA. Each set value is an editable TextBox and each actual value a Label, captioned by
    ''' lbl_Regulators, lbl_Environment and lbl_FPGA.
    ''' </summary>
    Friend WithEvents lbl_TemperaturesThresholdAnalogRegulatorActualValue As System.Windows.Forms.Label
    Friend WithEvents tbo_TemperaturesThresholdAnalogRegulatorSetValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TemperaturesThresholds As System.Windows.Forms.Label
    Friend WithEvents tbo_TemperaturesThresholdEnvironmentSetValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TemperaturesThresholdEnvironmentActualValue As System.Windows.Forms.Label
    Friend WithEvents tbo_TemperaturesThresholdFPGASetValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TemperaturesThresholdFPGAActualValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Regulators As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment As System.Windows.Forms.Label
    Friend WithEvents lbl_FPGA As System.Windows.Forms.Label
    Friend WithEvents btn_WriteTemperaturesThresholdSetValue As System.Windows.Forms.Button
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    ''' <summary>
    ''' The interlock list uses a control type from ACU_Controls whose name ends in the same 7_1 as
    ''' this form. The form's constant ciNumberOfModuleInterlocks is 24.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    ''' <summary>
    ''' The digital filter delay is picked from a ComboBox, captioned by lbl_DigitalFilterValue.
    ''' </summary>
    Friend WithEvents cbo_DigFilterDelay As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The labels ending in Rect are one per section: module name, status, analog and digital
    ''' supply, temperature thresholds, comparators 5 to 10, DAC settings, and further down
    ''' comparators and serial numbers.
    ''' </summary>
    Friend WithEvents lbl_ModuleNameRect As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusRect As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogSupplyRect As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalSupplyRect As System.Windows.Forms.Label
    Friend WithEvents lbl_TemperaturesThresholdsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator5To10Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_DACSettingsRect As System.Windows.Forms.Label
    ''' <summary>
    ''' This first caption set (negative and positive set and measured values, RC-filtered, RAW,
    ''' Name) matches the positive and negative columns of rows 01 to 04.
    ''' </summary>
    Friend WithEvents lbl_ThresholdHeadline1 As System.Windows.Forms.Label
    Friend WithEvents lbl_negSet As System.Windows.Forms.Label
    Friend WithEvents lbl_posSet As System.Windows.Forms.Label
    Friend WithEvents lbl_negMeas As System.Windows.Forms.Label
    Friend WithEvents lbl_posMeas As System.Windows.Forms.Label
    Friend WithEvents lbl_measRCfiltered1 As System.Windows.Forms.Label
    Friend WithEvents lbl_VoltagesHeadline1 As System.Windows.Forms.Label
    Friend WithEvents lbl_measRAW1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Name1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersRect As System.Windows.Forms.Label
    ''' <summary>
    ''' Three picture boxes are named for the three possible orderings of ON and OFF thresholds:
    ''' equal, OFF greater, and ON greater. Exactly one of these orderings holds for any pair of
    ''' values.
    ''' </summary>
    Friend WithEvents pb_On_equal_Off As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Off_greater_On As System.Windows.Forms.PictureBox
    Friend WithEvents pb_On_greater_Off As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' This second caption set (OFF and ON threshold set and measured, RC-filtered, RAW, Name)
    ''' matches the ON and OFF columns of rows 05, 07 and 08.
    ''' </summary>
    Friend WithEvents lbl_Name2 As System.Windows.Forms.Label
    Friend WithEvents lbl_measRAW2 As System.Windows.Forms.Label
    Friend WithEvents lbl_measRCfiltered2 As System.Windows.Forms.Label
    Friend WithEvents lbl_OffThresSet As System.Windows.Forms.Label
    Friend WithEvents lbl_OnThresSet As System.Windows.Forms.Label
    Friend WithEvents lbl_OffThresMeas As System.Windows.Forms.Label
    Friend WithEvents lbl_OnThresMeas As System.Windows.Forms.Label
    Friend WithEvents lbl_VoltagesHeadline2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdHeadline2 As System.Windows.Forms.Label
    ''' <summary>
    ''' DAC description labels come in two series, Desc and Desc2, numbered 1 to 4 to match
    ''' MuxControlDAC1 to MuxControlDAC4.
    ''' </summary>
    Friend WithEvents lbl_DAC1Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC2Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC3Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC4Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC1Desc2 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field belongs to the Desc2 series for DAC 2 despite its prefix. Refer to it by the name
    ''' exactly as declared.
    ''' </summary>
    Friend WithEvents Label4lbl_DAC2Desc2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC3Desc2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC4Desc2 As System.Windows.Forms.Label
    Friend WithEvents pb_DACs As System.Windows.Forms.PictureBox

#Region "Variables"

    ' This variable is set when the form has loaded completly. Because of that, Events occuring during the initialisation process of the Form can be inhibited.
#Disable Warning IDE0044 ' Modifizierer "Readonly" hinzufügen
    ''' <summary>
    ''' As a Boolean field it starts as False, so it reads False throughout construction. Making it
    ''' ReadOnly, as IDE0044 suggests, would forbid assigning it outside the constructor, and then
    ''' it could never become True once loading ends.
    ''' </summary>
    Dim bFormCompletelyLoaded As Boolean
#Enable Warning IDE0044 ' Modifizierer "Readonly" hinzufügen


    ' This variable is the result of the number of comparator instances being displayed in the GUI minus 1. (For UI_BaseFrequency 1000 = 39 and for 5000=7)
    ' The comparator instance reading loop being executed will add one to the checked comparator instance.
    ' Thus during the comparator reading loop, the iSkipTimerExecutionCounter will read 0..38 and finally at 39 = No more comparators to be read and updated
    Dim iSkipTimerExecutionCounter As Integer


#End Region

#Region "Local Constant Declarations"
    ''' <summary>
    ''' Declared with Dim at class level, this field is private to the form and lasts as long as the
    ''' form instance. It is a field that can change, not a Const, even though it sits in the
    ''' constants region.
    ''' </summary>
    Dim strctModulePosition As strct_USIModuleNbrModuleActive

    ' Number of interlocks, speufic to the Module. To be checked in the DB
    Const ciNumberOfModuleInterlocks As Integer = 24

    ' Holds teh configuration of Comparators on the module

#End Region

#Region "DAC Declarations"
    ' Allowed Range for DAC Gain
#End Region
#Region "Regulatores Declarations"
    ' Allowed Range for Module Digital Power 1.2V :
    ' Allowed Range for Module Digital Power 2.5V :
    ' Allowed Range for Module Digital Power 3.3V :
    ' Allowed Range for Module Digital Power 5.0V :
    ' Allowed Range for Module Analog Power 2.75V :
    ' Allowed Range for Module Analog Power 5.0V :
    ' Allowed Range for Module Analog Power 12.0V :
    ' Allowed Range for Module Analog Power -12.0V :

#End Region

End Class
End Namespace
