Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.Form1
Imports Power_Config_Advanced.clsFileHandling
Imports Power_Config_Advanced.clsErrorHandling

Imports Power_Config_Advanced.mod_HelperFunctions
Imports Power_Config_Advanced.clsLanguageHandling
Imports System.ComponentModel
Imports ACU_Controls

Imports ShowMessage
Imports System.Math

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frm_TS1MU1PortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents, so a handler with a Handles clause on one of these
    ''' fields is attached to whatever control the field holds, and assigning a new control to the
    ''' field moves that handler over. Friend access lets any code in the same assembly reach each
    ''' control directly.
    ''' </summary>
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Handles clause on this field receives the button's Click events, and those run on the
    ''' form's UI thread.
    ''' </summary>
    Friend WithEvents btn_SendingHS_USI3 As System.Windows.Forms.Button
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    ''' <summary>
    ''' The A label has a B counterpart, lbl_ADC_SendingHS_B, declared further down among the second
    ''' controller's controls.
    ''' </summary>
    Friend WithEvents lbl_ADC_SendingHS_A As System.Windows.Forms.Label
    ''' <summary>
    ''' The up and dw suffixes on these four labels repeat the Up and Dw suffixes of the sending mux
    ''' controls below. Nothing in the declarations binds a label to a mux control, so any pairing
    ''' depends on where the controls are placed.
    ''' </summary>
    Friend WithEvents lbl_SendingHS_USI3_dw As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI3_up As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_dw As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_up As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_B As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_A As System.Windows.Forms.Label
    ''' <summary>
    ''' Each mux is an ACU_Controls.MuxControl. WithEvents exposes only the events that the library
    ''' type declares to handlers in this class.
    ''' </summary>
    Friend WithEvents MuxControl_SendingHS_USI3_Dw As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI3_Up As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI1_Dw As ACU_Controls.MuxControl
    ''' <summary>
    ''' The B input and both ADC outputs sit between the USI mux controls, so declaration order does
    ''' not follow the A and B naming.
    ''' </summary>
    Friend WithEvents MuxControl_HighspeedInput_B As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedOutputADC_B As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedOutputADC_A As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI1_Up As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_A As ACU_Controls.MuxControl
    ''' <summary>
    ''' The name marks this as the second PI controller. The other controls carrying a C2 or
    ''' Controller2 suffix are declared alongside it further down.
    ''' </summary>
    Friend WithEvents PiController2Control As ACU_Controls.PIControllerControl
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A CheckBox raises CheckedChanged on every toggle, including one made from code, so a handler
    ''' on this field also runs when Checked is set programmatically.
    ''' </summary>
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A TabPage is displayed only after it is added to a TabControl's TabPages collection. The
    ''' controls it hosts become visible through that page.
    ''' </summary>
    Friend WithEvents TabModuleConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' These two header labels title the columns of DAC gain boxes and DAC offset boxes that
    ''' follow.
    ''' </summary>
    Friend WithEvents lbl_DAC_Gain As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' The gain and offset boxes run from 1 to 4, the same suffixes as MuxControlDAC1 to
    ''' MuxControlDAC4. They are declared out of numeric order, which does not change how they pair
    ''' by suffix.
    ''' </summary>
    Friend WithEvents tbo_DAC_Gain_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Gain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Gain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Gain_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Four unnamed labels, numbered 180 to 183, are declared between the gain boxes and the offset
    ''' boxes.
    ''' </summary>
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    ''' <summary>
    ''' The offset boxes repeat the gains' declaration order of 4, 3, 1, 2 and the same suffix
    ''' numbering.
    ''' </summary>
    Friend WithEvents tbo_DAC_Offset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Offset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Offset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Offset_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Label holds only text, so the matching Double field
    ''' FriendClass_dModuleDigitalPowerPos12_0V must be converted to a string before it can be shown
    ''' here.
    ''' </summary>
    Friend WithEvents lbl_ModuleDigitalPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_12V_d As System.Windows.Forms.Label
    ''' <summary>
    ''' The declared constant FriendClass_ciNumberOfModuleInterlocks is 32. That count is the size
    ''' the interlock data in this class is described against.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    Friend WithEvents lbl_HS_Ch3 As System.Windows.Forms.Label
    ''' <summary>
    ''' These labels carry names of the form X followed by a number, the same form as the suffixes
    ''' X28 and X25 on the expected serial-number boxes.
    ''' </summary>
    Friend WithEvents lbl_X13 As System.Windows.Forms.Label
    Friend WithEvents lbl_X36 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedChCfg As System.Windows.Forms.Label
    Friend WithEvents lbl_ReceivedHighSpeedData As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHighSpeedData As System.Windows.Forms.Label
    ''' <summary>
    ''' The handler behind this button runs on the UI thread. The clipboard in Windows Forms can be
    ''' used only from a single-threaded apartment thread.
    ''' </summary>
    Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
    Friend WithEvents lbl_mV As System.Windows.Forms.Label
    ''' <summary>
    ''' Text typed into the tolerance box is a string. Any numeric use of it, in the unit shown by
    ''' lbl_mV, needs parsing that copes with empty or non-numeric input.
    ''' </summary>
    Friend WithEvents tbo_FieldToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tolerance As System.Windows.Forms.Label
    ''' <summary>
    ''' One expected serial-number box exists for each of the two suffixes, X28 and X25. Each holds
    ''' text until something compares or parses it.
    ''' </summary>
    Friend WithEvents tbo_ExpectedExtensionModuleSN_X28 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedExtensionModuleSN_X25 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_MuxActC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValue_C2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The C2 group consists of a difference multiplier, a slope limiter, actual-value and
    ''' set-value mux controls, ADC mux controls and a label marked ToDAC. All of them are controls
    ''' for the second controller.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierController2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents SlopeLimiterControl_C2 As ACU_Controls.SlopeLimiterControl
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDAC_C2 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    ''' <summary>
    ''' The actual-value side and the set-value side each have a plain MuxControl and an ADC
    ''' MuxControl. Both sides follow the same naming pattern.
    ''' </summary>
    Friend WithEvents MuxControl_ActVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlADC_ActVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents lbl_SetValue_C2 As System.Windows.Forms.Label
    Friend WithEvents MuxControl_SetVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ADC_MuxSetC2 As System.Windows.Forms.Label
    Friend WithEvents MuxControlADC_SetVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_SendingHS_B As System.Windows.Forms.Label
    ''' <summary>
    ''' The button name says the write goes into module RAM. The button's handler decides what is
    ''' sent.
    ''' </summary>
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' One ToolTip component can serve every control on the form, with the text attached to each
    ''' control through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip_TS1MU1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The four high-speed channel value labels are declared in the order 2, 1, 3, 4. Their pairing
    ''' is by the channel number in each name, not by position.
    ''' </summary>
    Friend WithEvents lbl_HS_Ch2_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch1_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch3_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch4_Value As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a display label only. Any timer behaviour depends on the code that updates it.
    ''' </summary>
    Friend WithEvents lbl_Timer2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The field carries the same name as its type, ACU_Controls.TS1MU1SetValGenControl.
    ''' </summary>
    Friend WithEvents TS1MU1SetValGenControl As ACU_Controls.TS1MU1SetValGenControl
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents btn_WrHS_Param As System.Windows.Forms.Button
    ''' <summary>
    ''' There are delta labels for channels 1 and 2 only. No delta label is declared for channels 3
    ''' or 4.
    ''' </summary>
    Friend WithEvents lbl_DeltaCh2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaCh1 As System.Windows.Forms.Label

    '------------------------------------------------------------------------------
    '	Handler comments
    '------------------------------------------------------------------------------


    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    'Protocoll flgage
    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    'Intern Objects
    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    'Intern Timer Skip Variables
    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private iSkipTimerExecutionCounter As Integer


    '****************************************************************************
    '*
    '*  Friend Objects
    '*
    '****************************************************************************
    '-----------------------------------------------------------------------------------------
    'Public consts
    '-----------------------------------------------------------------------------------------
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 32

    '-----------------------------------------------------------------------------------------
    'Public variables
    '-----------------------------------------------------------------------------------------
    ' Interlock structure

    ' Modulestatus 
    Friend FriendClass_sFSP001_ModuleStatus As String

    'Max values for electrical values - default to zero

    'Min values for electrical values - default to zero

    'Electrical values
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Each reading holds 0.0 until it is first assigned, which looks the same as a real reading of
    ''' exactly zero volts.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    ''' <summary>
    ''' Each supply reading is a Double with Friend access. Any code in the assembly may read or
    ''' overwrite it directly, without going through the form's methods.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    ''' <summary>
    ''' A label with the matching name, lbl_ModuleDigitalPowerPos12_0V, is declared among the
    ''' controls. This Double is kept separately from that label's text.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos12_0V As Double
    ''' <summary>
    ''' The analog rails are +2.75 V, +12 V and -12 V, and each has its own field. The negative
    ''' rail's name says its expected value is below zero.
    ''' </summary>
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double

    'Max Temperature values - default to zero

    'Min Temperature values - default to zero

    'Temperature values - default to zero
    Friend FriendClass_dFPGATemperatureValue As Double
    ''' <summary>
    ''' Current values exist for FPGA, regulator and environment temperature only; the ADC
    ''' temperature has max and min fields but no current-value field and no display label here.
    ''' </summary>
    Friend FriendClass_dRegulatorTemperatureValue As Double
    ''' <summary>
    ''' As with the supply readings, this temperature is a plain Double that starts at 0.0 and has
    ''' no unit stored alongside it.
    ''' </summary>
    Friend FriendClass_dEnvironmentTemperatureValue As Double

    ''' <summary>
    ''' Declared without bounds, the array is Nothing until ReDim or an assignment gives it
    ''' elements, and indexing it before then throws a NullReferenceException.
    ''' </summary>
    Friend FriendClass_strctInterlockData() As mod_Structs.strct_Interlock



    '****************************************************************************
    '*
    '*  Private Objects
    '*
    '****************************************************************************
    '-----------------------------------------------------------------------------------------
    'Private variables
    '-----------------------------------------------------------------------------------------


    'Min/max values fom DAC

End Class
End Namespace
