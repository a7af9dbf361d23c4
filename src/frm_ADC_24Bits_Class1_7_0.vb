Imports System.Threading
Imports ZedGraph
Imports NationalInstruments.NI4882
Imports System.Runtime.InteropServices
Imports itextsharp.text.pdf
Imports System.Drawing.Printing


Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADC_24Bits_Class1_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread. Handlers may update the labels directly,
    ''' but a slow handler stalls the whole form.
    ''' </summary>
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' Friend WithEvents fields like this one let handlers declared with a Handles clause attach to
    ''' whatever control the field currently holds. Assigning a different control moves those
    ''' handlers to it, and while the field is Nothing none of them run.
    ''' </summary>
    Friend WithEvents TabInterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents TabTemperatureControl As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A ZedGraphControl keeps its curves in a GraphPane, and added points generally show only
    ''' after the axes are recalculated and the control is redrawn. Filling the curve alone leaves
    ''' the chart looking unchanged.
    ''' </summary>
    Friend WithEvents ZGC_Temp As ZedGraph.ZedGraphControl
    ''' <summary>
    ''' A Label's Text is a String, so any controller figure shown here has to be formatted first.
    ''' The chosen format decides how much precision the user sees.
    ''' </summary>
    Friend WithEvents lbl_Display_PI_Controller_PI_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_PI_Controller_I_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_PI_Controller_P_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_DisplayDifferenceInV As System.Windows.Forms.Label
    Friend WithEvents lbl_DisplayDifferenceInC As System.Windows.Forms.Label
    ''' <summary>
    ''' Set and actual value sit in separate labels, and nothing in these declarations ties them
    ''' together. Each one keeps its last text until code refreshes it on its own.
    ''' </summary>
    Friend WithEvents lbl_Display_Set_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_Actual_Value As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox accepts any characters, so the value typed here arrives as a String that may be
    ''' empty or non-numeric. It has to be validated before it becomes a number.
    ''' </summary>
    Friend WithEvents tbo_SetValue_A As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The control's type comes from the ACU_Controls library. Because the field is WithEvents,
    ''' events that control raises can reach this form's Handles-clause handlers.
    ''' </summary>
    Friend WithEvents PiControllerControl As ACU_Controls.PIControllerControl
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Button Click handlers run on the UI thread, so long work inside one blocks the form until it
    ''' returns. That includes delaying the Timer100ms ticks.
    ''' </summary>
    Friend WithEvents btn_ReadConfig As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Click also fires from keyboard activation and from PerformClick, not only from a mouse
    ''' press.
    ''' </summary>
    Friend WithEvents btn_SetConfiguration As System.Windows.Forms.Button
    Friend WithEvents lbl_SetValueA As System.Windows.Forms.Label
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage keeps its controls whether or not it is selected. Labels on a hidden page can
    ''' still be written to; they are simply not visible.
    ''' </summary>
    Friend WithEvents TabCalibration As System.Windows.Forms.TabPage
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Text written to a label stays until it is overwritten, so a value that is not refreshed
    ''' keeps showing the last reading.
    ''' </summary>
    Friend WithEvents lbl_MeasuredADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValueADC As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdPosUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_InputVoltagePosUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdPosFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_InputValuePosFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdNegUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_AnalogRegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_InputValueNegUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdNegFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_InputValueNegFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorInputVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
    Friend WithEvents lbl_SuppliesAnalog As System.Windows.Forms.Label
    Friend WithEvents lbl_SuppliesDigital As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorThreshold As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' SelectedTab is Nothing only while the TabControl has no pages. Code reacting to a page
    ''' switch cannot rely on the previous page still being visible.
    ''' </summary>
    Friend WithEvents ADCTabControl As System.Windows.Forms.TabControl
    ''' <summary>
    ''' CheckedChanged is raised both by a user click and by code setting Checked. A handler cannot
    ''' tell the two apart without extra state.
    ''' </summary>
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Checked is a plain Boolean that tick handlers can read on each pass without locking, since
    ''' the timer and the checkbox both live on the UI thread.
    ''' </summary>
    Friend WithEvents chk_TemperaturesLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text never returns Nothing, but it can be an empty string, so the module name may be
    ''' blank.
    ''' </summary>
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CompPosUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_CompNegFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_CompPosFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_CompNegUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumberHeadline As System.Windows.Forms.Label
    Friend WithEvents TabDatalogger As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Comparators As System.Windows.Forms.Label
    ''' <summary>
    ''' The interlock list is an ACU_Controls type, so its layout and events are defined there. This
    ''' form only holds the reference.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_Environment_ADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Comparator As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_DigitalSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_AnalogSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleSerialNumber As System.Windows.Forms.Label
    ''' <summary>
    ''' These status labels only show text. Whatever bit or flag they reflect has to be turned into
    ''' a String by the code that updates them.
    ''' </summary>
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_Interlocks As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Status As System.Windows.Forms.Label
    ''' <summary>
    ''' The calibration user control is hosted like any other control. As a WithEvents field, its
    ''' events can be handled by this form.
    ''' </summary>
    Friend WithEvents UserControl_ADCCalibration As uc_ADCCalibration
    Friend WithEvents lbl_Errors As System.Windows.Forms.Label
    Friend WithEvents lbl_Warnings As System.Windows.Forms.Label
    Friend WithEvents lbl_Parameters As System.Windows.Forms.Label


#Region "Module Variables"

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    'Temperature Controller Configuration
    Private iTemperatureGraphCounter As Integer

    ''' <summary>
    ''' Integer fields start at 0, so this counter begins from zero for every new instance of the
    ''' form.
    ''' </summary>
    Dim iSkipTimerExecutionCounter As Integer

    'PI-Controller

    'Class positions
    Dim strctModulePosition As strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' Friend lets any code in the same assembly read or replace this value, so no single member of
    ''' the form owns its updates.
    ''' </summary>
    Friend FriendClass_strctTemperaturControlPIController As strct_TemperaturControlPIController


#End Region

#Region "Friend Class Variables"

    ''' <summary>
    ''' A Const is substituted at compile time, so the interlock count is five for every instance.
    ''' It cannot vary per module at run time.
    ''' </summary>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 5

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    'ADC Measured Values
    Friend FriendClass_dMainADCValue As Double

    ''' <summary>
    ''' Every Double field in this group starts at 0.0. A reader cannot tell a measured zero from a
    ''' value that was never received.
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
    ''' The four thresholds are separate Double fields with no shared lock. A reader on another
    ''' thread could see some of them updated and others not yet.
    ''' </summary>
    Friend FriendClass_dThresholdAnIntlkPosDirect As Double
    Friend FriendClass_dThresholdAnIntlkPosFilter As Double
    Friend FriendClass_dThresholdAnIntlkNegDirect As Double
    Friend FriendClass_dThresholdAnIntlkNegFilter As Double

    ''' <summary>
    ''' The first field's prefix differs from its siblings, but it is declared Double like them. It
    ''' defaults and converts the same way they do.
    ''' </summary>
    Friend FriendClass_cInputAnIntlkPosDirect As Double
    Friend FriendClass_dInputAnIntlkPosFilter As Double
    Friend FriendClass_dInputAnIntlkNegDirect As Double
    Friend FriendClass_dInputAnIntlkNegFilter As Double

    ''' <summary>
    ''' Temperatures are stored as bare Doubles with no unit in the type. The unit exists only in
    ''' the code that fills and formats them.
    ''' </summary>
    Friend FriendClass_dDigitalRegulatorTemperatureValue As Double
    Friend FriendClass_dAnalogRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double
    Friend FriendClass_dADCTemperatureValue As Double
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    'Interlock control variables
    Friend FriendClass_strctInterlockData() As strct_Interlock


    ''' <summary>
    ''' ULong is unsigned 64-bit, so every status bit up to bit 63 fits. Visual Basic checks integer
    ''' conversions, so assigning a negative signed value here throws an OverflowException rather
    ''' than wrapping.
    ''' </summary>
    Friend FriendClass_ulFSP001_ModuleStatus As ULong

    ''' <summary>
    ''' Starts as Nothing, not as an empty string. Concatenation with &amp; treats Nothing as empty,
    ''' but calling members such as Length on it throws.
    ''' </summary>
    Friend sModuleSerialNumber As String

#End Region

End Class
End Namespace
