' Declares the controls and shared values of a Windows Forms configuration form for one module. A
' tab control carries pages for environment data, interlocks, controllers, high-speed links and
' module settings, filled with labels, text boxes, buttons and ACU_Controls user controls:
' multiplexers, PI controllers, slope limiters, difference multipliers, a PWM control, a set value
' generator and an interlock list. Every control field is declared WithEvents, so handlers in the
' class can attach through Handles clauses and stay attached when a field is reassigned. Friend
' fields hold state any code in the assembly can read or write: a module status string, eight
' power-rail readings, three temperatures, an interlock array and a constant of 32 interlocks. Two
' private fields hold a module position and a timer skip counter.
Imports NationalInstruments.NI4882
Imports System.Threading
Imports System.Collections.Generic
Imports ACU_Controls
Imports System
Imports System.Windows.Forms.DataVisualization.Charting
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.String

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_TS1MU1PortA_7_2 : Inherits System.Windows.Forms.Form : Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' When an IContainer is disposed it disposes every component added to it, so a non-visual
    ''' component registered here, such as a timer or tooltip, is released with it rather than by
    ''' its own Dispose call.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Five TabPage fields are declared in this class: TabEnvironmentData,
    ''' TabInterlockConfiguration, TabControllerConfiguration, TabHighspeedConfiguartion and
    ''' TabModuleConfiguration. Field names keep their spelling as written, so search for them
    ''' exactly as they stand.
    ''' </summary>
    Friend WithEvents Tab_Control_Select As System.Windows.Forms.TabControl
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The temperature display labels pair with the three temperature Double fields further down.
    ''' The environment label is spelled lbl_EnvirementTemperatureValue while its field is
    ''' FriendClass_dEnvironmentTemperatureValue, so a text search for one spelling will not find
    ''' the other.
    ''' </summary>
    Friend WithEvents lbl_EnvirementTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_RegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_FPGATemperatureValue As System.Windows.Forms.Label
    ''' <summary>
    ''' Power-rail readouts: together with lbl_ModuleDigitalPowerPos12_0V they give one value label
    ''' for each of the eight power Double fields, five digital rails and three analog rails.
    ''' </summary>
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
    ''' <summary>
    ''' Caption labels for the rail readouts; with lbl_12V_d there are eight, matching the eight
    ''' value labels one to one.
    ''' </summary>
    Friend WithEvents lbl_1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_12V_a As System.Windows.Forms.Label
    Friend WithEvents lbl_n12V As System.Windows.Forms.Label
    Friend WithEvents lbl_2_75V As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pbx_CardLayout As System.Windows.Forms.PictureBox
    Friend WithEvents TabInterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents TabControllerConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Controller chain 1. The fields ending in _C1 or 1 have a matching set ending in _C2 or 2: a
    ''' PI controller, set-value and actual-value MuxControls, each with an ADC variant, a slope
    ''' limiter, a difference multiplier, and set, actual and to-DAC labels. When a stage is added
    ''' to one chain, keep the other in step so the two stay parallel.
    ''' </summary>
    Friend WithEvents PiController1Control As ACU_Controls.PIControllerControl
    Friend WithEvents MuxControlADC_SetVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents DifferenceMultiplierController1 As ACU_Controls.DifferenceMultiplierControl
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a Tick handler can update these
    ''' labels directly without Invoke. The declaration sets no interval.
    ''' </summary>
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' Set values A to D each pair one TextBox with one send Button. The text box holds a string,
    ''' so it must be parsed before use as a number.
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
    ''' The three time text boxes pair with the lbl_BlockingTime and lbl_ChargingTime labels below.
    ''' tbo_WaitTime2Value has no lbl_ field that carries its own name.
    ''' </summary>
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents tbo_WaitTime2Value As System.Windows.Forms.TextBox
    Friend WithEvents lbl_X41 As System.Windows.Forms.Label
    Friend WithEvents lbl_X42 As System.Windows.Forms.Label
    Friend WithEvents lbl_X43 As System.Windows.Forms.Label
    Friend WithEvents lbl_X9 As System.Windows.Forms.Label
    Friend WithEvents lbl_X8 As System.Windows.Forms.Label
    Friend WithEvents lbl_X7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two live-view check boxes exist: this one for environment data and chk_ControllerLiveView
    ''' for the controllers. Their Checked state is independent of each other.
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
    ''' Send buttons exist for USI1 and USI3 only, each with an up and a down MuxControl and
    ''' matching up and dw labels.
    ''' </summary>
    Friend WithEvents btn_SendingHS_USI1 As System.Windows.Forms.Button
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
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
    Friend WithEvents lbl_ADC_SendingHS_A As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI3_dw As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI3_up As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_dw As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_up As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_B As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_A As System.Windows.Forms.Label
    ''' <summary>
    ''' Eight high-speed MuxControls: up and down sending selections for USI1 and USI3, two
    ''' high-speed inputs (A and B) and two high-speed ADC outputs (A and B). Their lbl_ captions
    ''' use the same A, B, up and dw suffixes.
    ''' </summary>
    Friend WithEvents MuxControl_SendingHS_USI3_Dw As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI3_Up As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI1_Dw As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_B As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedOutputADC_B As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedOutputADC_A As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI1_Up As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_A As ACU_Controls.MuxControl
    Friend WithEvents PiController2Control As ACU_Controls.PIControllerControl
    ''' <summary>
    ''' Module name caption and its editable text box.
    ''' </summary>
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TabModuleConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents lbl_DAC_Gain As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' DAC gain and offset text boxes are numbered 1 to 4 to match MuxControlDAC1 to
    ''' MuxControlDAC4. They are declared out of numeric order; field order has no effect on layout
    ''' or tab order, which come from control properties.
    ''' </summary>
    Friend WithEvents tbo_DAC_Gain_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Gain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Gain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Gain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents tbo_DAC_Offset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Offset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Offset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DAC_Offset_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ModuleDigitalPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_12V_d As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch3 As System.Windows.Forms.Label
    Friend WithEvents lbl_X13 As System.Windows.Forms.Label
    Friend WithEvents lbl_X36 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedChCfg As System.Windows.Forms.Label
    Friend WithEvents lbl_ReceivedHighSpeedData As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHighSpeedData As System.Windows.Forms.Label
    ''' <summary>
    ''' Copying to the clipboard through Windows Forms needs a single-threaded apartment thread,
    ''' which the UI thread of a Windows Forms application normally is.
    ''' </summary>
    Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
    Friend WithEvents lbl_mV As System.Windows.Forms.Label
    ''' <summary>
    ''' The tolerance band text box sits between its caption and the lbl_mV unit label.
    ''' </summary>
    Friend WithEvents tbo_FieldToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tolerance As System.Windows.Forms.Label
    ''' <summary>
    ''' Expected serial numbers for the extension modules on X25 and X28, entered as text and shown
    ''' next to the lbl_ serial labels.
    ''' </summary>
    Friend WithEvents tbo_ExpectedExtensionModuleSN_X28 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedExtensionModuleSN_X25 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExtModID_X25 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtesnionModuleSN_X25 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch1 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_LabelChannel7 As System.Windows.Forms.Label
    Friend WithEvents lbl_LabelChannel6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Comparator readouts for two channels: positive and negative thresholds, their set values,
    ''' the direct value, the filter value and an expected serial number for each. Use the numeric
    ''' suffixes exactly as they stand in each name.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModulePosThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue6 As System.Windows.Forms.Label
    Friend WithEvents tbo_ExpectedComparatorModuleSN7 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ComparatorModuleSN7 As System.Windows.Forms.Label
    Friend WithEvents tbo_ExpectedComparatorModuleSN6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ComparatorModuleSN6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Expected serial number for the TS1MU1 board itself, shown beside lbl_TS1MU1_SN and
    ''' lbl_boardID.
    ''' </summary>
    Friend WithEvents tbo_ExpectedTS1MU1_SN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_boardID As System.Windows.Forms.Label
    Friend WithEvents lbl_TS1MU1_SN As System.Windows.Forms.Label
    Friend WithEvents lbl_X28 As System.Windows.Forms.Label
    Friend WithEvents lbl_X25 As System.Windows.Forms.Label
    ''' <summary>
    ''' Status indicator labels: interlock, parameter checksum, module status, which USI slaves run
    ''' high speed, trip lines and their memories, and controller enable.
    ''' </summary>
    Friend WithEvents lbl_noInterlock As System.Windows.Forms.Label
    Friend WithEvents lbl_ParamCheckSumOK As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_Slave3_is_HS As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_Slave1_is_HS As System.Windows.Forms.Label
    Friend WithEvents lbl_Tripline1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Tripline0 As System.Windows.Forms.Label
    Friend WithEvents lbl_TriplineMem1 As System.Windows.Forms.Label
    Friend WithEvents lbl_TriplineMem0 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI_Tripline As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnabled As System.Windows.Forms.Label
    ''' <summary>
    ''' Writes the DAC setup built from the four DAC MuxControls and the gain and offset text boxes.
    ''' </summary>
    Friend WithEvents btn_SetDACConfiguartion As System.Windows.Forms.Button
    Friend WithEvents lbl_DAC_Conf As System.Windows.Forms.Label
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    ''' <summary>
    ''' Three separate write buttons exist: parameters to RAM, interlock masks to module RAM, and
    ''' btn_WrHS_Param for high-speed parameters.
    ''' </summary>
    Friend WithEvents btn_WriteParamToRAM As System.Windows.Forms.Button
    Friend WithEvents MuxControl_SetVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ADC_MuxSetC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_C1 As System.Windows.Forms.Label
    Friend WithEvents SlopeLimiterControl_C1 As ACU_Controls.SlopeLimiterControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MuxControl_ActVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlADC_ActVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ToDAC_C1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' PWM control with a variable frequency, together with the MuxControl that selects its set
    ''' value.
    ''' </summary>
    Friend WithEvents PwmControlVariableFrequenz_TS1MU1 As ACU_Controls.PWMControlVariableFrequenz
    Friend WithEvents MuxControlSetPWM_Value As ACU_Controls.MuxControl
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_MuxActC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValue_C1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_MuxActC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValue_C2 As System.Windows.Forms.Label
    Friend WithEvents DifferenceMultiplierController2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents SlopeLimiterControl_C2 As ACU_Controls.SlopeLimiterControl
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDAC_C2 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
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
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' A ToolTip supplies hover text per control through SetToolTip; one instance can serve every
    ''' control on the form.
    ''' </summary>
    Friend WithEvents ToolTip_TS1MU1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Value labels for high-speed channels 1 to 4. Caption fields exist only for channels 1 to 3.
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
    Friend WithEvents lbl_Timer2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Set value generator user control specific to the TS1MU1 board.
    ''' </summary>
    Friend WithEvents TS1MU1SetValGenControl As ACU_Controls.TS1MU1SetValGenControl
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents btn_DefineHS_DummyModuleUSI3 As System.Windows.Forms.Button
    Friend WithEvents Label107 As System.Windows.Forms.Label
    ''' <summary>
    ''' Interlock list user control of type InterlocklistControlVII_7_1; the class declares 32
    ''' module interlocks.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    ''' <summary>
    ''' Digital filter delay choice, captioned by lbl_DigitalFilterValue. A ComboBox SelectedIndex
    ''' is -1 while nothing is selected.
    ''' </summary>
    Friend WithEvents cbo_DigFilterDelay As System.Windows.Forms.ComboBox
    Friend WithEvents btn_WrHS_Param As System.Windows.Forms.Button
    ''' <summary>
    ''' Difference readouts for channels 1 and 2.
    ''' </summary>
    Friend WithEvents lbl_DeltaCh2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaCh1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Private, so only this class can read or change the module position.
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' Starts at 0, like every Integer field. VB integer arithmetic is overflow-checked by default,
    ''' so adding 1 at Integer.MaxValue (2,147,483,647) throws OverflowException instead of wrapping
    ''' to a negative number.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    '-------------------------------------------------------------------------------------------
    '--- Declaration of friend variables (Defines, Const,.....
    '-------------------------------------------------------------------------------------------
    'Interlock List
    '--------------
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 32

    'Comparator Info
    '---------------
    'Status  FSP_001
    '----------------
    Friend FriendClass_sFSP001_ModuleStatus As String

    'Power Supply Limits
    '-------------------

    'Values of Power Monitor
    '-----------------------
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Friend Double fields start at 0.0 until assigned, so by value alone a rail that has not been
    ''' read yet looks the same as a real reading of 0 V. No property guards these fields, so any
    ''' code in the assembly can overwrite them without validation or a change event.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModuleDigitalPowerPos12_0V As Double

    ''' <summary>
    ''' Analog rails follow; the negative 12 V rail is the only one of the eight whose name marks it
    ''' as negative.
    ''' </summary>
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double

    'Values of Temperature Monitor
    '-----------------------------

    Friend FriendClass_dFPGATemperatureValue As Double
    ''' <summary>
    ''' Regulator and environment temperatures follow the FPGA temperature and, like the power
    ''' fields, read 0.0 until first assigned.
    ''' </summary>
    Friend FriendClass_dRegulatorTemperatureValue As Double
    ''' <summary>
    ''' The interlock array declared below has no bounds, so it is Nothing until an array is
    ''' assigned, and indexing it before then throws NullReferenceException. The class constant of
    ''' 32 gives the module interlock count.
    ''' </summary>
    Friend FriendClass_dEnvironmentTemperatureValue As Double

    'Define Interlock configuration
    '------------------------------
    Friend FriendClass_strctInterlockData() As strct_Interlock

End Class
End Namespace
