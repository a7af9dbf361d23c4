' Sets up the controller configuration tab of the frm_MFU_7_0 form: it fills every multiplexer, PI
' controller, slope limiter, comparator, value and level detector control with its selectable
' items, starting selection and labels, and recolours and relabels the live view checkbox whenever
' it is toggled. ControllerConfiguration_InitControls must run before the user works with these
' controls, because each multiplexer's item list is cleared and rebuilt there, and the selected
' index set right after it refers to a position in that new list. Each control block ends by
' calling ChangeAllFieldBackColorsToUnchangedFieldContent after all of its values are set, so
' those field colours are based on the finished defaults and not on half-set values. A click on
' the write button is passed straight to SendControllerConfTabParameters.
Namespace Power_Config_Advanced
Partial Class frm_MFU_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Init and Close Methods"
#Region "Methods for initialising / closing the whole form"

    ''' <summary>
    ''' Builds every control on the tab from scratch. Each multiplexer list is cleared before items
    ''' are added, so calling this a second time rebuilds the lists rather than appending
    ''' duplicates. The order inside each block is always the same: fill the list, pick the index,
    ''' set visibility flags, name and tooltip, then refresh field colours. Keep that order, because
    ''' an index set before its list is filled would point at the wrong entry or at no entry. A
    ''' list's order is also its index table, so inserting an item anywhere except the end shifts
    ''' every later index, including any stored configuration that relies on those indices.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        '####################################################################################################
        'Init of major controls (they are largely designed and this init does not interfere with FileVersion architecture)
        MuxControlSetValue1.pcboMuxItems.Clear()
        ' These ten items give controller 1's set value multiplexer indices 0 (Disabled) to 9
        ' (Controller_2_USIMUX). The actual value multiplexer of controller 1 below repeats the
        ' same list, so one index means the same source in both.
        MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlSetValue1.pcboMuxItems.Add("SetValue_C")
        MuxControlSetValue1.pcboMuxItems.Add("SetValue_D")
        MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_A")
        MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_B")
        MuxControlSetValue1.pcboMuxItems.Add("FunctionGenerator")
        MuxControlSetValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlSetValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Counting Disabled as 0, index 1 picks Muxed_SetValue_A as the default set value source
        ' for controller 1.
        MuxControlSetValue1.piMuxSelectedIndex = 1
        ' The expand button is shown, but the control starts collapsed because pbchk_ExpandControl
        ' is False.
        MuxControlSetValue1.pbExpandControlButtonVisible = True
        MuxControlSetValue1.pbchk_ExpandControl = False
        ' Each input multiplexer shows its inverted output checkbox, so the user can invert the
        ' chosen signal.
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True

        ' psControlName and psToolTip are the only fields that differ between the two controller 1
        ' multiplexers apart from the default index.
        MuxControlSetValue1.psControlName = "Set value contr.1"
        MuxControlSetValue1.psToolTip = "The set value of controller 1 is determined with this multiplexer."
        ' Called last, once the items, index, flags and texts are all in place.
        MuxControlSetValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        MuxControlActualValue1.pcboMuxItems.Clear()
        MuxControlActualValue1.pcboMuxItems.Add("Disabled")
        MuxControlActualValue1.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlActualValue1.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlActualValue1.pcboMuxItems.Add("SetValue_C")
        MuxControlActualValue1.pcboMuxItems.Add("SetValue_D")
        MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_A")
        MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_B")
        MuxControlActualValue1.pcboMuxItems.Add("FunctionGenerator")
        MuxControlActualValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlActualValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Index 5 works out as Disabled 0, Muxed_SetValue_A 1, Muxed_SetValue_B 2, SetValue_C 3,
        ' SetValue_D 4, Actual_Value_A 5, so controller 1 reads Actual_Value_A by default.
        MuxControlActualValue1.piMuxSelectedIndex = 5
        MuxControlActualValue1.pbExpandControlButtonVisible = True
        MuxControlActualValue1.pbchk_ExpandControl = False
        MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue1.psControlName = "Actual value contr.1"
        MuxControlActualValue1.psToolTip = "The current value of controller 1 is determined with this multiplexer."
        MuxControlActualValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Controller 2's set value list holds 13 entries. It inserts Addermux_1_OUT and
        ' Controller_1_Difference at positions 8 and 9 and adds Controller_1_SetValueMUX at 12.
        ' Because of this, Controller_1_USIMUX sits at index 10 here but at index 8 in controller
        ' 1's list, so an index cannot be copied from one controller's multiplexer to the other's.
        MuxControlSetValue2.pcboMuxItems.Clear()
        MuxControlSetValue2.pcboMuxItems.Add("Disabled")
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlSetValue2.pcboMuxItems.Add("SetValue_C")
        MuxControlSetValue2.pcboMuxItems.Add("SetValue_D")
        MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_A")
        MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_B")
        MuxControlSetValue2.pcboMuxItems.Add("FunctionGenerator")
        MuxControlSetValue2.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_SetValueMUX")
        ' Index 0 means controller 2's set value starts as Disabled.
        MuxControlSetValue2.piMuxSelectedIndex = 0
        MuxControlSetValue2.pbExpandControlButtonVisible = True
        MuxControlSetValue2.pbchk_ExpandControl = False
        MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue2.psControlName = "Set value contr.2"
        MuxControlSetValue2.psToolTip = "The set value of controller 2 is determined with this multiplexer."
        MuxControlSetValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' This is the same list as controller 2's set value multiplexer without the final
        ' Controller_1_SetValueMUX, so it has 12 entries (0 to 11) and the indices of its shared
        ' entries match.
        MuxControlActualValue2.pcboMuxItems.Clear()
        MuxControlActualValue2.pcboMuxItems.Add("Disabled")
        MuxControlActualValue2.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlActualValue2.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlActualValue2.pcboMuxItems.Add("SetValue_C")
        MuxControlActualValue2.pcboMuxItems.Add("SetValue_D")
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_A")
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_B")
        MuxControlActualValue2.pcboMuxItems.Add("FunctionGenerator")
        MuxControlActualValue2.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Controller 2's actual value also starts as Disabled, so by default only controller 1
        ' gets both inputs.
        MuxControlActualValue2.piMuxSelectedIndex = 0
        MuxControlActualValue2.pbExpandControlButtonVisible = True
        MuxControlActualValue2.pbchk_ExpandControl = False
        MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue2.psControlName = "Actual value contr.2"
        MuxControlActualValue2.psToolTip = "The current value of controller 2 is determined with this multiplexer."
        MuxControlActualValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        muxc_Adder1Summand1.pcboMuxItems.Clear()
        muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand1.pcboMuxItems.Add("Muxed_SetValue_A")
        muxc_Adder1Summand1.pcboMuxItems.Add("Muxed_SetValue_B")
        muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_C")
        muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_D")
        muxc_Adder1Summand1.pcboMuxItems.Add("Actual_Value_A")
        muxc_Adder1Summand1.pcboMuxItems.Add("Actual_Value_B")
        muxc_Adder1Summand1.pcboMuxItems.Add("FunctionGenerator")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_Difference")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_P_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_I_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_PI_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Switched_Contr.OUT")
        ' Index 11 selects Controller_1_PI_Part, so adder 1 sums controller 1's PI output by
        ' default.
        muxc_Adder1Summand1.piMuxSelectedIndex = 11
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"
        muxc_Adder1Summand1.psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        muxc_Adder1Summand2.pcboMuxItems.Clear()
        muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand2.pcboMuxItems.Add("Muxed_SetValue_A")
        muxc_Adder1Summand2.pcboMuxItems.Add("Muxed_SetValue_B")
        muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_C")
        muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_D")
        muxc_Adder1Summand2.pcboMuxItems.Add("Actual_Value_A")
        muxc_Adder1Summand2.pcboMuxItems.Add("Actual_Value_B")
        muxc_Adder1Summand2.pcboMuxItems.Add("FunctionGenerator")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_Difference")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_P_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_I_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_PI_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_Difference")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_P_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_I_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
        ' Summand 2 starts Disabled, so by default adder 1 carries only summand 1.
        muxc_Adder1Summand2.piMuxSelectedIndex = 0
        muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        muxc_Adder1Summand2.pbchk_ExpandControl = False
        muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"
        muxc_Adder1Summand2.psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The adder 2 lists leave out the actual values and the function generator. Index 5 here
        ' is Controller_1_P_Part, not Actual_Value_A as in the adder 1 lists, and the USIMUX
        ' sources take the last two positions, 11 and 12.
        muxc_Adder2Summand1.pcboMuxItems.Clear()
        muxc_Adder2Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder2Summand1.pcboMuxItems.Add("Muxed_SetValue_A")
        muxc_Adder2Summand1.pcboMuxItems.Add("Muxed_SetValue_B")
        muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_C")
        muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_D")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_P_Part")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_I_Part")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_PI_Part")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_P_Part")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_I_Part")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_PI_Part")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_USIMUX")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Both adder 2 summands start Disabled.
        muxc_Adder2Summand1.piMuxSelectedIndex = 0
        muxc_Adder2Summand1.pbExpandControlButtonVisible = True
        muxc_Adder2Summand1.pbchk_ExpandControl = False
        muxc_Adder2Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder2Summand1.psControlName = "Adder 2 summand 1"
        muxc_Adder2Summand1.psToolTip = "The summand 1 of adder 2 is determined with this multiplexer."
        muxc_Adder2Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        muxc_Adder2Summand2.pcboMuxItems.Clear()
        muxc_Adder2Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder2Summand2.pcboMuxItems.Add("Muxed_SetValue_A")
        muxc_Adder2Summand2.pcboMuxItems.Add("Muxed_SetValue_B")
        muxc_Adder2Summand2.pcboMuxItems.Add("SetValue_C")
        muxc_Adder2Summand2.pcboMuxItems.Add("SetValue_D")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_P_Part")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_I_Part")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_PI_Part")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_P_Part")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_I_Part")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_USIMUX")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_USIMUX")
        muxc_Adder2Summand2.piMuxSelectedIndex = 0
        muxc_Adder2Summand2.pbExpandControlButtonVisible = True
        muxc_Adder2Summand2.pbchk_ExpandControl = False
        muxc_Adder2Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder2Summand2.psControlName = "Adder 2 summand 2"
        muxc_Adder2Summand2.psToolTip = "The summand 2 of adder 2 is determined with this multiplexer."
        muxc_Adder2Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'furhter init on the controls (Tooltips, etc.)
        mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."
        ' Only the tooltips of the two adder limit controls are set here; their other values are
        ' left as the controls already hold them.
        mmc_Adder2.psToolTip = "Allows limit setting of adder 2 output voltage."

        'init view direct communication
        MuxControlDAC1.pcboMuxItems.Clear()
        ' The DAC multiplexers use their own lists, which start at Disabled 0 but differ from the
        ' input multiplexers after that. Here index 1 is Controller_1_SetValue, and DAC1 has 16
        ' entries, ending at U_Static_Out 15.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_SetValue")
        MuxControlDAC1.pcboMuxItems.Add("Controller_2_SetValue")
        MuxControlDAC1.pcboMuxItems.Add("SetValue_C")
        MuxControlDAC1.pcboMuxItems.Add("SetValue_D")
        MuxControlDAC1.pcboMuxItems.Add("Slope_Limiter_OUT")
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlDAC1.pcboMuxItems.Add("Controller_2_Difference")
        MuxControlDAC1.pcboMuxItems.Add("FunctionGenerator")
        MuxControlDAC1.pcboMuxItems.Add("DAC_1_USIMUX")
        MuxControlDAC1.pcboMuxItems.Add("DAC_2_USIMUX")
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_P_Part")
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_I_Part")
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_PI_Part")
        MuxControlDAC1.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC1.pcboMuxItems.Add("U_Static_Out")
        ' Index 1 routes Controller_1_SetValue to DAC1 by default.
        MuxControlDAC1.piMuxSelectedIndex = 1
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        ' DAC multiplexers hide the expand button and get no name or tooltip here, unlike the
        ' controller and adder multiplexers.
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        ' DAC2 has 15 entries, and index 1 is Controller_1_Actual_Value. Together with DAC1, the
        ' default puts controller 1's set value and actual value on the first two DACs.
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_Actual_Value")
        MuxControlDAC2.pcboMuxItems.Add("SetValue_B")
        MuxControlDAC2.pcboMuxItems.Add("Actual_Value_A")
        MuxControlDAC2.pcboMuxItems.Add("Actual_Value_B")
        MuxControlDAC2.pcboMuxItems.Add("Slope_Limiter_OUT")
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlDAC2.pcboMuxItems.Add("Controller_2_Difference")
        MuxControlDAC2.pcboMuxItems.Add("DAC_1_USIMUX")
        MuxControlDAC2.pcboMuxItems.Add("DAC_2_USIMUX")
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_P_Part")
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_I_Part")
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_PI_Part")
        MuxControlDAC2.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC2.pcboMuxItems.Add("U_Static_Out")
        ' Index 1 selects Controller_1_Actual_Value on DAC2.
        MuxControlDAC2.piMuxSelectedIndex = 1
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        ' DAC3 and DAC4 both have 16 entries and end with FunctionGenerator at 15. They also offer
        ' Adder_Sum_1 and Adder_Sum_2 (11 and 12 on DAC3) for viewing the adder outputs.
        MuxControlDAC3.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlDAC3.pcboMuxItems.Add("Controller_2_Difference")
        MuxControlDAC3.pcboMuxItems.Add("DAC_1_USIMUX")
        MuxControlDAC3.pcboMuxItems.Add("DAC_2_USIMUX")
        MuxControlDAC3.pcboMuxItems.Add("Controller_1_P_Part")
        MuxControlDAC3.pcboMuxItems.Add("Controller_1_I_Part")
        MuxControlDAC3.pcboMuxItems.Add("Controller_1_PI_Part")
        MuxControlDAC3.pcboMuxItems.Add("Controller_2_P_Part")
        MuxControlDAC3.pcboMuxItems.Add("Controller_2_I_Part")
        MuxControlDAC3.pcboMuxItems.Add("Controller_2_PI_Part")
        MuxControlDAC3.pcboMuxItems.Add("Adder_Sum_1")
        MuxControlDAC3.pcboMuxItems.Add("Adder_Sum_2")
        MuxControlDAC3.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC3.pcboMuxItems.Add("U_Static_Out")
        MuxControlDAC3.pcboMuxItems.Add("FunctionGenerator")
        ' Index 1 sends Controller_1_Difference to DAC3 by default.
        MuxControlDAC3.piMuxSelectedIndex = 1
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()
        'Init of DAC4 muxcontrol
        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        ' DAC4's list differs from DAC3's only at positions 1 and 2, which hold the two controller
        ' set values instead of the two differences.
        MuxControlDAC4.pcboMuxItems.Add("Controller_1_SetValue")
        MuxControlDAC4.pcboMuxItems.Add("Controller_2_SetValue")
        MuxControlDAC4.pcboMuxItems.Add("DAC_1_USIMUX")
        MuxControlDAC4.pcboMuxItems.Add("DAC_2_USIMUX")
        MuxControlDAC4.pcboMuxItems.Add("Controller_1_P_Part")
        MuxControlDAC4.pcboMuxItems.Add("Controller_1_I_Part")
        MuxControlDAC4.pcboMuxItems.Add("Controller_1_PI_Part")
        MuxControlDAC4.pcboMuxItems.Add("Controller_2_P_Part")
        MuxControlDAC4.pcboMuxItems.Add("Controller_2_I_Part")
        MuxControlDAC4.pcboMuxItems.Add("Controller_2_PI_Part")
        MuxControlDAC4.pcboMuxItems.Add("Adder_Sum_1")
        MuxControlDAC4.pcboMuxItems.Add("Adder_Sum_2")
        MuxControlDAC4.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC4.pcboMuxItems.Add("U_Static_Out")
        MuxControlDAC4.pcboMuxItems.Add("FunctionGenerator")
        ' DAC4 starts Disabled.
        MuxControlDAC4.piMuxSelectedIndex = 0
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbExpandControlButtonVisible = False
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'init PI_controllers
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Clear()
        ' The six items of the selector for each PI controller's P2EnCompInputSel are in the same
        ' order for both controllers. This keeps the indices the same on both, so 0 is controller
        ' 1 deviation and 1 is controller 2 deviation.
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Set Value (SL)")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        ' Index 0 ties PI controller 1 to its own deviation by default.
        PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = 0
        PiControllerControl1.pbchk_ExpandControl = False
        PiControllerControl1.psControlName = "PI controller 1"
        ' The expert mode checkbox is made visible for both PI controllers.
        PiControllerControl1.pbchk_ExpertMode_Visible = True
        ' The # suffix makes these literals Double. Both P values start at 1.0 on each controller.
        PiControllerControl1.pdP1Value = 1.0#
        PiControllerControl1.pdP2Value = 1.0#
        PiControllerControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Clear()
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Set Value (SL)")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        ' Index 1 gives PI controller 2 its own deviation by default, mirroring controller 1.
        PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = 1
        PiControllerControl2.pbchk_ExpandControl = False
        PiControllerControl2.psControlName = "PI controller 2"
        PiControllerControl2.pbchk_ExpertMode_Visible = True
        PiControllerControl2.pdP1Value = 1.0#
        PiControllerControl2.pdP2Value = 1.0#
        PiControllerControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'init slope limiter
        SlopeLimiterControl.pbchk_ExpandControl = False
        SlopeLimiterControl.psControlName = "Slope limiter"
        ' chk_ExpandControl_DoWork is called after the collapsed flag and name are set. Keep that
        ' order if it is meant to act on these new settings.
        SlopeLimiterControl.chk_ExpandControl_DoWork()
        ' The slope limiter is the only control here that also calls ps_ExpertModeCheck during
        ' init.
        SlopeLimiterControl.ps_ExpertModeCheck()
        SlopeLimiterControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'init the difference multipliers
        DifferenceMultiplierControl1.pbchk_ExpandControl = False
        ' The tooltip is built from two strings joined by vbCrLf, so it shows on two lines.
        DifferenceMultiplierControl1.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & vbCrLf & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' Both difference multipliers use the same default index. Their item lists are not filled
        ' here, so the meaning of index 9 comes from the lists the controls already hold.
        DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9 'set value C
        DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        DifferenceMultiplierControl2.pbchk_ExpandControl = False
        DifferenceMultiplierControl2.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & vbCrLf & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9 'set value C
        DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        DegaussTreshholdComparatorControl.pbchk_ExpandControl = False
        DegaussTreshholdComparatorControl.psControlName = "Degaussing compara."
        ' The degauss comparator starts deactivated, and its expand work runs afterwards, so it
        ' acts on the off state.
        DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = False
        DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
        DegaussTreshholdComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'init valuecontrols
        V5V6ComparatorControl.pbchk_ExpandControl = False
        V5V6ComparatorControl.psControlName = "V5V6 comparator"
        ' The V5V6 comparator follows the same pattern: collapsed, deactivated, then expand work,
        ' then colour refresh.
        V5V6ComparatorControl.pbchk_ComparatorActivated = False
        V5V6ComparatorControl.chk_ExpandControl_DoWork()
        V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        UStaticValueControl.pbchk_ExpandControl = False
        UStaticValueControl.psControlName = "U static value"
        ' The U static value control gets only collapse, name and colour refresh, with no expand
        ' work call.
        UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ERLControl.pbchk_ExpandControl = False
        ERLControl.psControlName = "ERL control"
        ERLControl.pbchk_ComparatorActivated = False
        ' The ERL threshold labels are set as given: the off threshold label reads UERLOn and the
        ' on threshold label reads UERLSetVal.
        ERLControl.psComparatorOffThresholdLabelText = "UERLOn"
        ERLControl.psComparatorOnThresholdLabelText = "UERLSetVal"
        ERLControl.psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."
        ' Expand work runs after the labels and tooltip are set, so the ERL control is fully
        ' configured before it is laid out.
        ERLControl.chk_ExpandControl_DoWork()
        ERLControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The level detector is the only control here with no pbchk_ExpandControl assignment, so
        ' its collapsed state is whatever it already holds when chk_ExpandControl_DoWork runs.
        LevelDetectorControl.psControlName = "Current level detector"
        LevelDetectorControl.pbLevelDetectorActivated = False
        LevelDetectorControl.chk_ExpandControl_DoWork()
        LevelDetectorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###########################################################################################
        'Set the button images  ******************************************************************
        lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25
        ' The two adder summand switch labels get different switch images from the project
        ' resources.
        lbl_SwitchAdderSummand2.Image = My.Resources.Switch_UD_Empty_29x25
        'End of button images ********************************************************************
        '###########################################################################################

    End Sub

#End Region ' "Methods for initialising / closing the whole form"
#End Region ' "Init and Close Methods"

#Region "Live View Actions"

    ''' <summary>
    ''' The handler has no parameters, which VB's relaxed delegate conversion allows for the
    ''' CheckedChanged event. It only changes the checkbox's own colour and text, so the toggle is
    ''' visible to the user.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        ' Checked shows light green with "Live View Enabled".
        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            ' Unchecked shows light coral with "Live View Disabled", using ProjectWideConstants so
            ' the colours match the rest of the application.
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
        End If
    End Sub


#End Region ' "Live View Actions"

#Region "Event listeners for module_SQUIDcontrols"
    'This tab communicates directly with the module

    Private Sub btn_WriteTabParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteTabParam.Click
        '*************************************************************************************************
        ' A new common click for controller configuration tab calculates and goes the data to the module
        '*************************************************************************************************

        SendControllerConfTabParameters()

    End Sub
#End Region

End Class
End Namespace
