Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_SR_InjSeptaPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because the controls are declared WithEvents, assigning a different control to one of these
    ''' fields detaches the Handles-clause handlers from the old control and attaches them to the
    ''' new one. Setting a field to Nothing therefore silently stops its event handlers from
    ''' running.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    ''' <summary>
    ''' A TabPage keeps its controls alive while another page is selected, so labels on a hidden
    ''' page can still have their Text set; the user just does not see the change until that page is
    ''' shown.
    ''' </summary>
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Changing Checked from code raises CheckedChanged just as a click does, so any handler tied
    ''' to this box also runs when the form sets the value itself, for example while applying stored
    ''' settings.
    ''' </summary>
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Label.Text takes a String, so a Double shown here must be formatted first; ToString without
    ''' a format or culture uses the current culture, so 23.5 may appear as 23,5 on a system whose
    ''' decimal separator is a comma.
    ''' </summary>
    Friend WithEvents lbl_EnvirementTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_RegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_FPGATemperatureValue As System.Windows.Forms.Label
    ''' <summary>
    ''' Eight power labels are declared in this class, seven here and lbl_ModuleDigitalPowerPos12_0V
    ''' further down, as many as the eight power Double fields near the end; nothing in the
    ''' declarations ties a label to a field, so each must be assigned on its own.
    ''' </summary>
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
    Friend WithEvents lbl_1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_12V_a As System.Windows.Forms.Label
    Friend WithEvents lbl_n12V As System.Windows.Forms.Label
    Friend WithEvents lbl_2_75V As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PictureBox only draws the Image assigned to it, and its SizeMode decides whether an image
    ''' of another size is clipped, stretched, zoomed or centred.
    ''' </summary>
    Friend WithEvents pbx_CardLayout As System.Windows.Forms.PictureBox
    Friend WithEvents TabInterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents TabControllerConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A Handles clause in this class can name only events that the ACU_Controls types declare, so
    ''' which handlers can be attached to these fields depends on those types.
    ''' </summary>
    Friend WithEvents MuxControlADC_SetVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents DifferenceMultiplierC1 As ACU_Controls.DifferenceMultiplierControl
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop. Tick
    ''' handlers can update the labels directly, and ticks never run concurrently with each other,
    ''' but a slow handler delays later ticks and blocks the window meanwhile.
    ''' </summary>
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' Click is raised for a mouse click, for Space or Enter while the button has focus, and for
    ''' PerformClick, so any send action behind these buttons can be triggered from the keyboard as
    ''' well.
    ''' </summary>
    Friend WithEvents btn_SendSetValueD As System.Windows.Forms.Button
    ''' <summary>
    ''' TextBox.Text is never Nothing; a cleared box gives an empty string, for which
    ''' Integer.TryParse and Double.TryParse return False and leave the result at zero, so an empty
    ''' entry needs its own check wherever zero is a valid value.
    ''' </summary>
    Friend WithEvents tbo_SetValueD As System.Windows.Forms.TextBox
    Friend WithEvents btn_SendSetValueC As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueC As System.Windows.Forms.TextBox
    Friend WithEvents btn_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These boxes accept any characters by default, so text such as 12a reaches the code
    ''' unchanged; TryParse turns it into False, while CInt throws an InvalidCastException and
    ''' Convert.ToInt32 a FormatException.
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
    ''' A Windows Forms timer ticks on the UI thread that owns this check box, so a Tick handler of
    ''' Timer100ms can read Checked directly without Invoke.
    ''' </summary>
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
    ''' <summary>
    ''' Renaming any WithEvents field means renaming every Handles clause that names it; a clause
    ''' that names a field that no longer exists is a compile error, so a missed one is caught at
    ''' build time.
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
    ''' These eight MuxControl fields are separate instances, so a selection made on one has no
    ''' effect on the others unless code copies it across.
    ''' </summary>
    Friend WithEvents MuxControl_SendingHS_USI3_Dw As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI3_Up As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI1_Dw As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_B As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedOutputADC_B As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedOutputADC_A As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_SendingHS_USI1_Up As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_A As ACU_Controls.MuxControl
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    ''' <summary>
    ''' MaxLength defaults to 32767 characters, so the control itself does not limit a module name
    ''' typed here to any shorter length.
    ''' </summary>
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like chk_EnvironmentLiveView, this box can be read from a Tick handler on the UI thread, and
    ''' setting it from code raises CheckedChanged too.
    ''' </summary>
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TabModuleConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents lbl_DAC_Gain As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' The DAC gain and offset text boxes are numbered 1 to 4 and declared in pairs. A value
    ''' entered in one of them is only text, so it must be parsed before it is compared with the
    ''' private minimum and maximum DAC fields.
    ''' </summary>
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declaration order, here 4, 3, 1, 2, has no effect on layout or on the Tab key order; those
    ''' come from each control's Location and TabIndex, so reordering these lines changes nothing at
    ''' run time.
    ''' </summary>
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    ''' <summary>
    ''' The offset boxes follow the same 4, 3, 1, 2 order as the gain boxes, and nothing here
    ''' gathers them into an array, so code that handles them by number has to name each field
    ''' explicitly.
    ''' </summary>
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox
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
    ''' If the handler uses Clipboard.SetText, it must run on the STA thread that runs this form.
    ''' SetText throws on an empty string, and it throws an ExternalException when another process
    ''' holds the clipboard open.
    ''' </summary>
    Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
    Friend WithEvents lbl_mV As System.Windows.Forms.Label
    ''' <summary>
    ''' Text typed here is parsed only by the code that reads it; Double.Parse with the current
    ''' culture reads 1,5 as one and a half on a comma-separator system but not on a point-separator
    ''' one.
    ''' </summary>
    Friend WithEvents tbo_FieldToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tolerance As System.Windows.Forms.Label
    ''' <summary>
    ''' With Integer.TryParse and its default style, leading and trailing spaces and a leading minus
    ''' sign are accepted, so -5 parses unless a range check rejects it, while 2147483648 overflows
    ''' and returns False.
    ''' </summary>
    Friend WithEvents tbo_SetExtesionModuleID_X28 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetExtesionModuleID_X25 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExtModID_X25 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtesionModuleID_X25 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch1 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_LabelChannel7 As System.Windows.Forms.Label
    Friend WithEvents lbl_LabelChannel6 As System.Windows.Forms.Label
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
    Friend WithEvents tbo_ComparatorSetModuleID7 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ComparatorModuleSN7 As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorSetModuleID6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ComparatorModuleSN6 As System.Windows.Forms.Label
    Friend WithEvents tbo_SetSR_InjSeptaID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_boardID As System.Windows.Forms.Label
    Friend WithEvents lbl_SR_InjSeptaReadSN As System.Windows.Forms.Label
    Friend WithEvents lbl_X28 As System.Windows.Forms.Label
    Friend WithEvents lbl_X25 As System.Windows.Forms.Label
    Friend WithEvents lbl_noInterlock As System.Windows.Forms.Label
    ''' <summary>
    ''' A status label shows whatever was last written to it and never clears itself, so an old
    ''' status stays visible until code overwrites it.
    ''' </summary>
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
    Friend WithEvents btn_WriteDACConfiguartion As System.Windows.Forms.Button
    Friend WithEvents lbl_DAC_Conf As System.Windows.Forms.Label
    ''' <summary>
    ''' These are declared in the order 3, 2, 1, 4; as with the DAC text boxes, that order sets
    ''' neither their position nor their tab order.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    ''' <summary>
    ''' Click handlers run on the UI thread, so a slow write inside one freezes the form and holds
    ''' off Timer100ms ticks until it returns.
    ''' </summary>
    Friend WithEvents btn_WriteParamToRAM As System.Windows.Forms.Button
    Friend WithEvents MuxControl_SetVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ADC_MuxSetC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_C1 As System.Windows.Forms.Label
    Friend WithEvents MuxControl_ActVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlADC_ActVal_C1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ToDAC_C1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents MuxControlSetPWM_0_Value As ACU_Controls.MuxControl
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_MuxActC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValue_C1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_SendingHS_B As System.Windows.Forms.Label
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' One ToolTip component serves any number of controls; each control's text is set by calling
    ''' SetToolTip with that control, and a tip appears only for controls that have been given one.
    ''' </summary>
    Friend WithEvents ToolTip_SR_InjSepta As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_HS_Ch2_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch1_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch3_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch4_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Timer2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label
    Friend WithEvents lbl_90Degrees As System.Windows.Forms.Label
    Friend WithEvents lbl_ZeroDegrees As System.Windows.Forms.Label
    Friend WithEvents PWM_GeneratorInjSepta_7_2 As ACU_Controls.PWMControlVariableFrequenz_7_2
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btn_WrHS_Param As System.Windows.Forms.Button
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while no entry is chosen, so reading the
    ''' delay from this box needs a check first; setting SelectedIndex from code raises
    ''' SelectedIndexChanged just as a user choice does.
    ''' </summary>
    Friend WithEvents cbo_DigFilterDelay As System.Windows.Forms.ComboBox
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents lbl_Delta4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Delta3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Delta2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Delta1 As System.Windows.Forms.Label
#End Region

#Region "Private definitions"

    '-------------------------------------------------------
    'bFormCompletelyLoaded informs the other function and sub
    'that all elements are initialized
    '-------------------------------------------------------

    ''' <summary>
    ''' Declared with a structure type, so the field always holds a value and is never Nothing. Its
    ''' members start at their default values until they are assigned.
    ''' </summary>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

    ''' <summary>
    ''' An Integer field starts at zero. As an Integer it overflows with an exception, not a
    ''' wrap-around, if it is only ever incremented past Integer.MaxValue.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

#End Region

    ''' <summary>
    ''' Being a Const, this value is fixed at compile time and copied into every expression that
    ''' uses it. Anything that relies on there being 32 module interlocks has to change together
    ''' with it, and a change takes effect only after a rebuild.
    ''' </summary>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 32
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string. Calling an instance member such as
    ''' Length on it before assignment throws a NullReferenceException.
    ''' </summary>
    Friend FriendClass_sFSP001_ModuleStatus As String

    ''' <summary>
    ''' Friend fields can be written by any code in the same assembly with no validation. A Double
    ''' may also hold NaN, and every comparison with NaN is False, so a check such as d &lt; 1.1 Or
    ''' d &gt; 1.3 lets NaN through unflagged.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    ''' <summary>
    ''' Each Double starts at 0.0, so a rail that has never been assigned looks the same as one that
    ''' reads zero volts.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
    ''' <summary>
    ''' If a temperature is shown with ToString("F1"), it is rounded to one decimal place, so 45.26
    ''' shows as 45.3 while the field keeps full precision.
    ''' </summary>
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    ''' <summary>
    ''' Like the other readings, this starts at 0.0, so a reading of zero degrees and a value never
    ''' assigned cannot be told apart.
    ''' </summary>
    Friend FriendClass_dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' Same rule as the comparator module array: it stays Nothing until it is assigned or sized
    ''' with ReDim. Any loop over it must run only after that, or it throws a
    ''' NullReferenceException.
    ''' </summary>
    Friend FriendClass_strctInterlockData() As mod_Structs.strct_Interlock

End Class
End Namespace
