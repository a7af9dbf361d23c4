' Sets up and drives the controller-configuration tab of the frm_MFU_LWL_7_0 form.
' ControllerConfiguration_Init fills each multiplexer control with its selectable source names and
' picks a default entry by position. It also sets captions, tooltips and visibility flags, then
' calls ChangeAllFieldBackColorsToUnchangedFieldContent on each control. The live-view check box
' handler recolors and relabels itself, then copies its checked state into the pbLiveViewEnabled
' property of a fixed set of those controls. The send button hands its work to
' SendControllerConfTabParameters.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_LWL_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Gives every control on the tab its starting state. Each block follows the same order: clear
    ''' the item list, add the entries, choose the default by index, set visibility and expand
    ''' flags, set caption and tooltip, and finish with
    ''' ChangeAllFieldBackColorsToUnchangedFieldContent. Every list is cleared before it is filled,
    ''' so running this method a second time leaves each list with the same entries rather than
    ''' doubled ones.
    ''' </summary>
    Private Sub ControllerConfiguration_Init()
        '#########################################################
        'Control: MuxControlSetValue1----------------------------
        Me.MuxControlSetValue1.pcboMuxItems.Clear()
        ' Entry positions matter: "Disabled" is index 0 and each later Add takes the next index,
        ' so piMuxSelectedIndex below picks by position. Inserting or reordering an entry here
        ' shifts which source a given index selects.
        Me.MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        Me.MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_A")
        Me.MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_B")
        Me.MuxControlSetValue1.pcboMuxItems.Add("FunctionGenerator")
        Me.MuxControlSetValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        Me.MuxControlSetValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        Me.MuxControlSetValue1.pcboMuxItems.Add("SetValue_A")
        ' Index 1 selects "Muxed_SetValue_A", the entry right after "Disabled", so controller 1
        ' starts with a set-value source chosen rather than disabled. The index is written after
        ' the list is filled, so it points at an entry that already exists.
        Me.MuxControlSetValue1.piMuxSelectedIndex = 1
        Me.MuxControlSetValue1.pbExpandControlButtonVisible = True
        ' The expand button is made visible while pbchk_ExpandControl starts False; the same pair
        ' of settings recurs for every other mux here that shows an expand button.
        Me.MuxControlSetValue1.pbchk_ExpandControl = False
        Me.MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlSetValue1.psControlName = "Set value contr.1"
        Me.MuxControlSetValue1.psToolTip = "The set value of controller 1 is determined with this multiplexer."
        ' This call comes last in the block, after every property above it. A new setting for this
        ' control belongs above the call so that it is already in place when the call runs; the
        ' same holds for every block below.
        Me.MuxControlSetValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: MuxControlActualValue1-------------------------
        Me.MuxControlActualValue1.pcboMuxItems.Clear()
        Me.MuxControlActualValue1.pcboMuxItems.Add("Disabled")
        Me.MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_A")
        Me.MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_B")
        Me.MuxControlActualValue1.pcboMuxItems.Add("FunctionGenerator")
        Me.MuxControlActualValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        Me.MuxControlActualValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        Me.MuxControlActualValue1.pcboMuxItems.Add("SetValue_A")
        ' Index 1 is "Actual_Value_A", so controller 1's actual-value mux and its set-value mux
        ' both start on their first non-disabled entry.
        Me.MuxControlActualValue1.piMuxSelectedIndex = 1
        Me.MuxControlActualValue1.pbExpandControlButtonVisible = True
        Me.MuxControlActualValue1.pbchk_ExpandControl = False
        Me.MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlActualValue1.psControlName = "Actual value contr.1"
        Me.MuxControlActualValue1.psToolTip = "The current value of controller 1 is determined with this multiplexer."
        Me.MuxControlActualValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: MuxControlSetValue2----------------------------
        Me.MuxControlSetValue2.pcboMuxItems.Clear()
        Me.MuxControlSetValue2.pcboMuxItems.Add("Disabled")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_A")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_B")
        ' This list orders its entries differently from MuxControlSetValue1: "SetValue_A" sits at
        ' index 3 here but at index 6 there. An index therefore cannot be carried from one
        ' set-value mux to the other.
        Me.MuxControlSetValue2.pcboMuxItems.Add("SetValue_A")
        Me.MuxControlSetValue2.pcboMuxItems.Add("FunctionGenerator")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Addermux_1_OUT")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Controller_1_Difference")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Controller_1_SetValueMUX")
        ' Index 0 is "Disabled", so unlike controller 1, the second controller's set-value mux
        ' starts with no source selected.
        Me.MuxControlSetValue2.piMuxSelectedIndex = 0
        Me.MuxControlSetValue2.pbExpandControlButtonVisible = True
        Me.MuxControlSetValue2.pbchk_ExpandControl = False
        Me.MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlSetValue2.psControlName = "Set value contr.2"
        Me.MuxControlSetValue2.psToolTip = "The set value of controller 2 is determined with this multiplexer."
        Me.MuxControlSetValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: MuxControlActualValue2-------------------------
        Me.MuxControlActualValue2.pcboMuxItems.Clear()
        Me.MuxControlActualValue2.pcboMuxItems.Add("Disabled")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_A")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_B")
        Me.MuxControlActualValue2.pcboMuxItems.Add("FunctionGenerator")
        ' From index 4 on, this list offers "Addermux_1_OUT", "Controller_1_Difference" and
        ' "Controller_1_USIMUX", entries that differ from what MuxControlActualValue1 offers at
        ' the same positions.
        Me.MuxControlActualValue2.pcboMuxItems.Add("Addermux_1_OUT")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Controller_1_Difference")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        Me.MuxControlActualValue2.pcboMuxItems.Add("SetValue_B")
        ' Index 0 again selects "Disabled", matching MuxControlSetValue2, so both muxes of
        ' controller 2 start with no source selected.
        Me.MuxControlActualValue2.piMuxSelectedIndex = 0
        Me.MuxControlActualValue2.pbExpandControlButtonVisible = True
        Me.MuxControlActualValue2.pbchk_ExpandControl = False
        Me.MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlActualValue2.psControlName = "Actual value contr.2"
        Me.MuxControlActualValue2.psToolTip = "The current value of controller 2 is determined with this multiplexer."
        Me.MuxControlActualValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()


        '#########################################################
        'Control: muxc_Adder1Summand1-------------------------
        Me.muxc_Adder1Summand1.pcboMuxItems.Clear()
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_A")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Slope_Limiter_C1_OUT")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_Difference")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_PI_Part")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_SetValueMUX")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Switched_Contr.OUT")
        ' Index 4 counts from "Disabled" at 0: 1 "SetValue_A", 2 "Slope_Limiter_C1_OUT", 3
        ' "Controller_1_Difference", 4 "Controller_1_PI_Part". Adder 1's first summand therefore
        ' defaults to "Controller_1_PI_Part".
        Me.muxc_Adder1Summand1.piMuxSelectedIndex = 4
        Me.muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        Me.muxc_Adder1Summand1.pbchk_ExpandControl = False
        Me.muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        Me.muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"
        Me.muxc_Adder1Summand1.psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."
        Me.muxc_Adder1Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: muxc_Adder1Summand2-------------------------
        Me.muxc_Adder1Summand2.pcboMuxItems.Clear()
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_B")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_Difference")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Slope_Limiter_C2_OUT")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_SetValueMUX")
        ' Summand 2 starts at "Disabled" (index 0), so with these defaults only summand 1 of adder
        ' 1 has a source selected.
        Me.muxc_Adder1Summand2.piMuxSelectedIndex = 0
        Me.muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        Me.muxc_Adder1Summand2.pbchk_ExpandControl = False
        Me.muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
        Me.muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"
        Me.muxc_Adder1Summand2.psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."
        Me.muxc_Adder1Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: mmc_Adder-------------------------
        Me.mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."

        '#########################################################
        'Control: MuxControlDAC1-------------------------
        Me.MuxControlDAC1.pcboMuxItems.Clear()
        Me.MuxControlDAC1.pcboMuxItems.Add("Disabled")
        Me.MuxControlDAC1.pcboMuxItems.Add("Controller_1_SetValue")
        Me.MuxControlDAC1.pcboMuxItems.Add("Controller_2_SetValue")
        Me.MuxControlDAC1.pcboMuxItems.Add("Slope_Limiter_C1_OUT")
        Me.MuxControlDAC1.pcboMuxItems.Add("Controller_1_Difference")
        Me.MuxControlDAC1.pcboMuxItems.Add("Controller_2_Difference")
        Me.MuxControlDAC1.pcboMuxItems.Add("FunctionGenerator")
        Me.MuxControlDAC1.pcboMuxItems.Add("DAC_1_USIMUX")
        Me.MuxControlDAC1.pcboMuxItems.Add("DAC_2_USIMUX")
        Me.MuxControlDAC1.pcboMuxItems.Add("Controller_1_P_Part")
        Me.MuxControlDAC1.pcboMuxItems.Add("Controller_1_I_Part")
        Me.MuxControlDAC1.pcboMuxItems.Add("Controller_1_PI_Part")
        Me.MuxControlDAC1.pcboMuxItems.Add("ERL_Control_Out")
        Me.MuxControlDAC1.pcboMuxItems.Add("PayloadRx_1_data")
        ' The DAC muxes show the inverted-output box but hide the expand button, and they get no
        ' caption or tooltip here. Index 1 selects "Controller_1_SetValue".
        Me.MuxControlDAC1.piMuxSelectedIndex = 1
        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False
        Me.MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: MuxControlDAC2-------------------------
        Me.MuxControlDAC2.pcboMuxItems.Clear()
        Me.MuxControlDAC2.pcboMuxItems.Add("Disabled")
        Me.MuxControlDAC2.pcboMuxItems.Add("Controller_1_Actual_Value")
        Me.MuxControlDAC2.pcboMuxItems.Add("Muxed_SetValue_B")
        Me.MuxControlDAC2.pcboMuxItems.Add("Actual_Value_A")
        Me.MuxControlDAC2.pcboMuxItems.Add("Actual_Value_B")
        Me.MuxControlDAC2.pcboMuxItems.Add("Slope_Limiter_C2_OUT")
        Me.MuxControlDAC2.pcboMuxItems.Add("Controller_1_Difference")
        Me.MuxControlDAC2.pcboMuxItems.Add("Controller_2_Difference")
        Me.MuxControlDAC2.pcboMuxItems.Add("DAC_1_USIMUX")
        Me.MuxControlDAC2.pcboMuxItems.Add("DAC_2_USIMUX")
        Me.MuxControlDAC2.pcboMuxItems.Add("Controller_1_P_Part")
        Me.MuxControlDAC2.pcboMuxItems.Add("Controller_1_I_Part")
        Me.MuxControlDAC2.pcboMuxItems.Add("Controller_1_PI_Part")
        Me.MuxControlDAC2.pcboMuxItems.Add("ERL_Control_Out")
        ' Each DAC list has its own PayloadRx entry, numbered like the DAC. The position of
        ' "FunctionGenerator" differs per list: it is index 6 in DAC1 but index 15 in DAC2, so
        ' indexes are not interchangeable between DAC muxes.
        Me.MuxControlDAC2.pcboMuxItems.Add("PayloadRx_2_data")
        Me.MuxControlDAC2.pcboMuxItems.Add("FunctionGenerator")
        ' Index 1 is "Controller_1_Actual_Value", so DAC2 defaults to controller 1's actual value
        ' while DAC1 defaults to its set value.
        Me.MuxControlDAC2.piMuxSelectedIndex = 1
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False
        Me.MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: MuxControlDAC3-------------------------
        Me.MuxControlDAC3.pcboMuxItems.Clear()
        Me.MuxControlDAC3.pcboMuxItems.Add("Disabled")
        Me.MuxControlDAC3.pcboMuxItems.Add("Controller_1_Difference")
        Me.MuxControlDAC3.pcboMuxItems.Add("Controller_2_Difference")
        Me.MuxControlDAC3.pcboMuxItems.Add("DAC_1_USIMUX")
        Me.MuxControlDAC3.pcboMuxItems.Add("DAC_2_USIMUX")
        Me.MuxControlDAC3.pcboMuxItems.Add("Controller_1_P_Part")
        Me.MuxControlDAC3.pcboMuxItems.Add("Controller_1_I_Part")
        Me.MuxControlDAC3.pcboMuxItems.Add("Controller_1_PI_Part")
        Me.MuxControlDAC3.pcboMuxItems.Add("Controller_2_P_Part")
        Me.MuxControlDAC3.pcboMuxItems.Add("Controller_2_I_Part")
        Me.MuxControlDAC3.pcboMuxItems.Add("Controller_2_PI_Part")
        Me.MuxControlDAC3.pcboMuxItems.Add("Adder_Sum_1")
        Me.MuxControlDAC3.pcboMuxItems.Add("ERL_Control_Out")
        Me.MuxControlDAC3.pcboMuxItems.Add("PayloadRx_3_data")
        Me.MuxControlDAC3.pcboMuxItems.Add("FunctionGenerator")
        ' In this list, index 1 is "Controller_1_Difference", because DAC3 has no set-value
        ' entries ahead of it.
        Me.MuxControlDAC3.piMuxSelectedIndex = 1
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: MuxControlDAC4-------------------------
        Me.MuxControlDAC4.pcboMuxItems.Clear()
        Me.MuxControlDAC4.pcboMuxItems.Add("Disabled")
        Me.MuxControlDAC4.pcboMuxItems.Add("Controller_1_SetValue")
        Me.MuxControlDAC4.pcboMuxItems.Add("Controller_2_SetValue")
        Me.MuxControlDAC4.pcboMuxItems.Add("DAC_1_USIMUX")
        Me.MuxControlDAC4.pcboMuxItems.Add("DAC_2_USIMUX")
        Me.MuxControlDAC4.pcboMuxItems.Add("Controller_1_P_Part")
        Me.MuxControlDAC4.pcboMuxItems.Add("Controller_1_I_Part")
        Me.MuxControlDAC4.pcboMuxItems.Add("Controller_1_PI_Part")
        Me.MuxControlDAC4.pcboMuxItems.Add("Controller_2_P_Part")
        Me.MuxControlDAC4.pcboMuxItems.Add("Controller_2_I_Part")
        Me.MuxControlDAC4.pcboMuxItems.Add("Controller_2_PI_Part")
        Me.MuxControlDAC4.pcboMuxItems.Add("Adder_Sum_1")
        Me.MuxControlDAC4.pcboMuxItems.Add("ERL_Control_Out")
        Me.MuxControlDAC4.pcboMuxItems.Add("PayloadRx_4_data")
        Me.MuxControlDAC4.pcboMuxItems.Add("FunctionGenerator")
        ' Of the four DAC lists, only DAC4's ends with "Controller_Status_Bits", and it lands at
        ' index 15, the last position.
        Me.MuxControlDAC4.pcboMuxItems.Add("Controller_Status_Bits")
        ' Among the four DAC muxes, only DAC4 starts at "Disabled" (index 0); the other three
        ' start at index 1.
        Me.MuxControlDAC4.piMuxSelectedIndex = 0
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False
        Me.MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: PiControllerControl1-------------------------
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Clear()
        ' This comparator-input list has no "Disabled" entry, so every index selects a real input.
        ' PiControllerControl2 gets the same seven entries in the same order.
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")

        ' Index 0 is "Controller 1 Deviation". PiControllerControl2 below uses index 1,
        ' "Controller 2 Deviation", so each PI controller starts on its own controller's
        ' deviation.
        Me.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = 0
        Me.PiControllerControl1.pbchk_ExpandControl = False
        Me.PiControllerControl1.psControlName = "PI controller 1"
        Me.PiControllerControl1.pbchk_ExpertMode_Visible = True
        Me.PiControllerControl1.pbP2LogicCombinedComparatorEnable = False
        ' Only PI controller 1 sets pbCoeffSelectorImplemented to True; PI controller 2 sets it to
        ' False. Both controllers start with pdP1Value and pdP2Value at 1.0 and with
        ' pbP2LogicCombinedComparatorEnable off.
        Me.PiControllerControl1.pbCoeffSelectorImplemented = True
        Me.PiControllerControl1.pdP1Value = 1.0
        Me.PiControllerControl1.pdP2Value = 1.0
        Me.PiControllerControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: PiControllerControl2-------------------------
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Clear()
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
        Me.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = 1
        Me.PiControllerControl2.pbchk_ExpandControl = False
        Me.PiControllerControl2.psControlName = "PI controller 2"
        Me.PiControllerControl2.pbchk_ExpertMode_Visible = True
        Me.PiControllerControl2.pbP2LogicCombinedComparatorEnable = False
        Me.PiControllerControl2.pbCoeffSelectorImplemented = False
        Me.PiControllerControl2.pdP1Value = 1.0
        Me.PiControllerControl2.pdP2Value = 1.0
        Me.PiControllerControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: muxc_MPS_DeltaSel-------------------------
        Me.muxc_MPS_DeltaSel.pcboMuxItems.Clear()
        ' There are only two entries and no "Disabled" choice, so the selection is always one of
        ' the two controller deviations; index 0 picks controller 1.
        Me.muxc_MPS_DeltaSel.pcboMuxItems.Add("Controller 1 Deviation")
        Me.muxc_MPS_DeltaSel.pcboMuxItems.Add("Controller 2 Deviation")
        Me.muxc_MPS_DeltaSel.piMuxSelectedIndex = 0
        Me.muxc_MPS_DeltaSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: muxc_MPS_OutSel-------------------------
        Me.muxc_MPS_OutSel.pcboMuxItems.Clear()
        ' The four output choices combine CompOut with Tripline, CtrlEn, or both; index 0 below
        ' keeps plain "CompOut".
        Me.muxc_MPS_OutSel.pcboMuxItems.Add("CompOut")
        Me.muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & Tripline")
        Me.muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & CtrlEn")
        Me.muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & Tripline & CtrlEn")
        Me.muxc_MPS_OutSel.piMuxSelectedIndex = 0
        Me.muxc_MPS_OutSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: SlopeLimiterControl_C1 -------------------------
        Me.SlopeLimiterControl_C1.pbchk_ExpertModeVisible = True
        Me.SlopeLimiterControl_C1.pbchk_ExpandControl = False
        Me.SlopeLimiterControl_C1.psControlName = "Slope limiter"
        ' chk_ExpandControl_DoWork and ps_ExpertModeCheck are called after pbchk_ExpertModeVisible
        ' and pbchk_ExpandControl are written, so they run with those values already in place.
        ' Moving the calls above the writes would run them against the earlier values.
        Me.SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        Me.SlopeLimiterControl_C1.ps_ExpertModeCheck()
        Me.SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: SlopeLimiterControl_C2 -------------------------
        Me.SlopeLimiterControl_C2.pbchk_ExpertModeVisible = True
        Me.SlopeLimiterControl_C2.pbchk_ExpandControl = False
        ' Both slope limiters get the same caption, "Slope limiter", so the caption alone does not
        ' tell C1 from C2.
        Me.SlopeLimiterControl_C2.psControlName = "Slope limiter"
        Me.SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        Me.SlopeLimiterControl_C2.ps_ExpertModeCheck()
        Me.SlopeLimiterControl_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: DifferenceMultiplierControl1 -------------------------
        Me.DifferenceMultiplierControl1.pbchk_ExpandControl = False
        ' The tooltip is two string literals joined with vbCrLf across a line continuation, so it
        ' shows as two lines.
        Me.DifferenceMultiplierControl1.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & vbCrLf &
         "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' Both difference multipliers are given index 9, so controllers 1 and 2 start with the
        ' same multiplier selection.
        Me.DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9
        Me.DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: DifferenceMultiplierControl2 -------------------------
        Me.DifferenceMultiplierControl2.pbchk_ExpandControl = False
        Me.DifferenceMultiplierControl2.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & vbCrLf &
         "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        Me.DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9
        Me.DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: DegaussTreshholdComparatorControl-------------------------
        Me.DegaussTreshholdComparatorControl.pbchk_ExpandControl = False
        Me.DegaussTreshholdComparatorControl.psControlName = "Degaussing compara."
        ' The comparator starts deactivated. chk_ExpandControl_DoWork comes after both the expand
        ' flag and the activation flag are set, so it runs with both values in place.
        Me.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = False
        Me.DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
        Me.DegaussTreshholdComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: V5V6ComparatorControl-------------------------
        Me.V5V6ComparatorControl.pbchk_ExpandControl = False
        Me.V5V6ComparatorControl.psControlName = "V5V6 comparator"
        ' This follows the same pattern as the degaussing comparator: collapsed, captioned and
        ' deactivated first, then chk_ExpandControl_DoWork.
        Me.V5V6ComparatorControl.pbchk_ComparatorActivated = False
        Me.V5V6ComparatorControl.chk_ExpandControl_DoWork()
        Me.V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: UStaticValueControl-------------------------
        Me.UStaticValueControl.pbchk_ExpandControl = False
        ' The U static value control gets only an expand state and a caption here; it has no item
        ' list and no default index.
        Me.UStaticValueControl.psControlName = "U static value"
        Me.UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: ERLControl-------------------------
        Me.ERLControl.pbchk_ExpandControl = False
        Me.ERLControl.psControlName = "ERL control"
        Me.ERLControl.pbchk_ComparatorActivated = False
        ' The ERL control uses the comparator-style threshold labels, with its own label texts and
        ' the activation flag starting off. As with the other comparators,
        ' chk_ExpandControl_DoWork runs only after all of these are set.
        Me.ERLControl.psComparatorOffThresholdLabelText = "UERLOn"
        Me.ERLControl.psComparatorOnThresholdLabelText = "UERLSetVal"
        Me.ERLControl.psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."
        Me.ERLControl.chk_ExpandControl_DoWork()
        Me.ERLControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '#########################################################
        'Control: Funktionschalter -------------------------

        Me.lbl_SwitchV5V6.Image = My.Resources.Switch_LR_Empty_25x29
        ' These labels show switch pictures. Each is given an "Empty" variant of its switch
        ' resource as its starting image: the LR switches use the 25x29 image, and the DU and UD
        ' switches use the 29x25 image.
        Me.lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_Empty_25x29
        Me.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25

        Me.lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_Empty_29x25

    End Sub

    ''' <summary>
    ''' The Handles clause wires this method only to chk_ControllerLiveView, so casting sender to
    ''' CheckBox holds. Wiring a control of another type to this handler would make CType throw an
    ''' InvalidCastException.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)

        ' A checked box turns green and reads "Live View Enabled"; otherwise it turns coral and
        ' reads "Live View Disabled". The same Checked value is then copied into pbLiveViewEnabled
        ' of thirteen controls. The DAC muxes, adder summand muxes, MPS muxes, U static value and
        ' ERL controls set up in ControllerConfiguration_Init are not among them, so a control
        ' that should follow live view needs its own line here.
        If chk.Checked Then
            chk.BackColor = ProjectWideConstants.cColorLightGreen
            chk.Text = "Live View Enabled"

        Else
            chk.BackColor = ProjectWideConstants.cColorLightCoral
            chk.Text = "Live View Disabled"
        End If

        '#########################################################
        'Control: MuxControlSetValue1----------------------------
        Me.MuxControlSetValue1.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: MuxControlActualValue1-------------------------
        Me.MuxControlActualValue1.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: DifferenceMultiplierControl1-------------------------
        Me.DifferenceMultiplierControl1.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: PiControllerControl1-------------------------
        Me.PiControllerControl1.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: SlopeLimiterControl_C1 -------------------------
        Me.SlopeLimiterControl_C1.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: MuxControlSetValue2----------------------------
        Me.MuxControlSetValue2.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: MuxControlActualValue2-------------------------
        Me.MuxControlActualValue2.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: DifferenceMultiplierControl2-------------------------
        Me.DifferenceMultiplierControl2.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: PiControllerControl2-------------------------
        Me.PiControllerControl2.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: SlopeLimiterControl_C2 -------------------------
        Me.SlopeLimiterControl_C2.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: mmc_Adder-------------------------
        Me.mmc_Adder.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: DegaussTreshholdComparatorControl-------------------------
        Me.DegaussTreshholdComparatorControl.pbLiveViewEnabled = chk.Checked

        '#########################################################
        'Control: V5V6ComparatorControl-------------------------
        Me.V5V6ComparatorControl.pbLiveViewEnabled = chk.Checked

    End Sub

    ''' <summary>
    ''' This handler delegates entirely to SendControllerConfTabParameters, passing True, so any
    ''' change to what this tab sends belongs in that method rather than in the click handler.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendTabParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendTabParam.Click
        SendControllerConfTabParameters(True)
    End Sub
End Class
End Namespace
