' Sets up the controller-configuration tab of the form and reacts to its live-view switch and send
' button. ControllerConfiguration_InitControls fills each multiplexer control's source list, picks
' a default entry by list position, and sets the labels, tooltips and visibility flags of the mux,
' PI controller, slope limiter, comparator, multiplier and ERL controls. Each block ends with
' ChangeAllFieldBackColorsToUnchangedFieldContent, so the values just written become the baseline
' shown as unchanged. The live-view handler copies the check box state to twelve of those controls
' and blanks both adder output labels. The send button passes True to
' SendControllerConfTabParameters.
Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds every list and default on the tab. Each mux block runs in the same order: Clear, the
    ''' Adds, the selected index, the flags and text, then the unchanged-colour call. Each default
    ''' index counts into the list just built, so it only makes sense after the Adds.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        ' Setup some MUXs.
        MuxControlSetValue1.pcboMuxItems.Clear()
        ' The list was cleared just above, so running the routine again rebuilds it instead of
        ' appending duplicates. The order of these Adds sets each source's index, so inserting or
        ' moving an entry shifts every later index, including the default chosen below.
        MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlSetValue1.pcboMuxItems.Add("FunctionGenerator")
        MuxControlSetValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlSetValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlSetValue1.pcboMuxItems.Add("SetValue_A")
        MuxControlSetValue1.pcboMuxItems.Add("Adder2_SumOut")
        ' Index 1 is the second Add. It has to come after the list is filled because it points
        ' into that list.
        MuxControlSetValue1.piMuxSelectedIndex = 1     ' "Muxed_SetValue_A"
        MuxControlSetValue1.pbExpandControlButtonVisible = True
        ' The mux starts collapsed, and the expand button shown by the previous line lets the user
        ' open it.
        MuxControlSetValue1.pbchk_ExpandControl = False
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue1.psControlName = "Set value contr.1"
        MuxControlSetValue1.psToolTip = "The set value of controller 1 is determined with this multiplexer."
        ' This runs last in the block so that the selection, flags and texts set above are all
        ' part of the unchanged baseline. Moving a property assignment after this call would leave
        ' it out of that baseline.
        MuxControlSetValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup some MUXs.
        MuxControlActualValue1.pcboMuxItems.Clear()
        ' The actual-value list has seven entries (indices 0 to 6), and none of them is
        ' Adder2_SumOut. The set-value list above has eight entries, so positions are not
        ' interchangeable between the two.
        MuxControlActualValue1.pcboMuxItems.Add("Disabled")
        MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_A")
        MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_B")
        MuxControlActualValue1.pcboMuxItems.Add("FunctionGenerator")
        MuxControlActualValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlActualValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlActualValue1.pcboMuxItems.Add("SetValue_A")
        MuxControlActualValue1.piMuxSelectedIndex = 1    ' "Actual_Value_A"
        MuxControlActualValue1.pbExpandControlButtonVisible = True
        MuxControlActualValue1.pbchk_ExpandControl = False
        MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue1.psControlName = "Actual value contr.1"
        MuxControlActualValue1.psToolTip = "The current value of controller 1 is determined with this multiplexer."
        MuxControlActualValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' Setup some MUXs.
        MuxControlSetValue2.pcboMuxItems.Clear()
        ' Controller 2's set-value list has twelve entries and also offers stages of controller 1
        ' (difference, set-value mux, PI part). SetValue_A sits at index 3 here but at index 6 in
        ' controller 1's list, so an index taken from one list means something else in the other.
        MuxControlSetValue2.pcboMuxItems.Add("Disabled")
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlSetValue2.pcboMuxItems.Add("SetValue_A")
        MuxControlSetValue2.pcboMuxItems.Add("FunctionGenerator")
        MuxControlSetValue2.pcboMuxItems.Add("Adder1_Summand1")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_SetValueMUX")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_PI_Part")
        MuxControlSetValue2.pcboMuxItems.Add("Adder2_SumOut")
        ' Unlike controller 1, whose set-value mux defaults to index 1, controller 2's set-value
        ' mux starts at index 0.
        MuxControlSetValue2.piMuxSelectedIndex = 0                        ' "Disabled"
        MuxControlSetValue2.pbExpandControlButtonVisible = True
        MuxControlSetValue2.pbchk_ExpandControl = False
        MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue2.psControlName = "Set value contr.2"
        MuxControlSetValue2.psToolTip = "The set value of controller 2 is determined with this multiplexer."
        MuxControlSetValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup some MUXs.
        MuxControlActualValue2.pcboMuxItems.Clear()
        ' Nine entries here. This list ends with SetValue_B, where controller 1's actual-value
        ' list ends with SetValue_A.
        MuxControlActualValue2.pcboMuxItems.Add("Disabled")
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_A")
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_B")
        MuxControlActualValue2.pcboMuxItems.Add("FunctionGenerator")
        MuxControlActualValue2.pcboMuxItems.Add("Adder1_Summand1")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlActualValue2.pcboMuxItems.Add("SetValue_B")
        ' Both of controller 2's muxes default to the first entry, matching its set-value mux
        ' above.
        MuxControlActualValue2.piMuxSelectedIndex = 0    ' "Disabled"
        MuxControlActualValue2.pbExpandControlButtonVisible = True
        MuxControlActualValue2.pbchk_ExpandControl = False
        MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue2.psControlName = "Actual value contr.2"
        MuxControlActualValue2.psToolTip = "The current value of controller 2 is determined with this multiplexer."
        MuxControlActualValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' Setup the MUX for the 1st summand of the 1st adder.
        muxc_Adder1Summand1.pcboMuxItems.Clear()
        ' Summand 1 of adder 1 chooses among controller 1 sources and the switched controller
        ' output, seven entries in all.
        muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_A")
        muxc_Adder1Summand1.pcboMuxItems.Add("Slope_Limiter_C1_OUT")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_Difference")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_PI_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_SetValueMUX")
        muxc_Adder1Summand1.pcboMuxItems.Add("Switched_Contr.Out")
        ' Counting the Adds from 0 gives Disabled 0, SetValue_A 1, Slope_Limiter_C1_OUT 2 and
        ' Controller_1_Difference 3, so index 4 is the fifth Add. Reordering the list would
        ' silently change which source is selected.
        muxc_Adder1Summand1.piMuxSelectedIndex = 4                '"Controller_1_PI_Part"
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"
        muxc_Adder1Summand1.psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup the MUX for the 2nd summand of the 1st adder.
        muxc_Adder1Summand2.pcboMuxItems.Clear()
        ' Summand 2 offers controller 2 sources instead. With its default at index 0, adder 1
        ' starts with only summand 1 holding a source.
        muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_B")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_Difference")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Slope_Limiter_C2_OUT")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_SetValueMUX")
        muxc_Adder1Summand2.pcboMuxItems.Add("Muxed_SetValue_B")
        muxc_Adder1Summand2.piMuxSelectedIndex = 0                '"Disabled"
        muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        muxc_Adder1Summand2.pbchk_ExpandControl = False
        muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"
        muxc_Adder1Summand2.psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup the MUX for the 1st summand of the 2nd adder.
        muxc_Adder2Summand1.pcboMuxItems.Clear()
        ' Adder 2's first summand mirrors adder 1's first summand but has eight entries. Instead
        ' of Switched_Contr.Out it offers Controller_2_PI_Part and Muxed_SetValue_A.
        muxc_Adder2Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_A")
        muxc_Adder2Summand1.pcboMuxItems.Add("Slope_Limiter_C1_OUT")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_Difference")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_PI_Part")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_SetValueMUX")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_PI_Part")
        muxc_Adder2Summand1.pcboMuxItems.Add("Muxed_SetValue_A")
        muxc_Adder2Summand1.piMuxSelectedIndex = 0                '"Disabled"
        muxc_Adder2Summand1.pbExpandControlButtonVisible = True
        muxc_Adder2Summand1.pbchk_ExpandControl = False
        muxc_Adder2Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder2Summand1.psControlName = "Adder 2 summand 1"
        muxc_Adder2Summand1.psToolTip = "The summand 1 of adder 22 is determined with this multiplexer."
        muxc_Adder2Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup the MUX for the 2nd summand of the 2nd adder.
        muxc_Adder2Summand2.pcboMuxItems.Clear()
        ' Six entries. Compared with adder 1's second summand, this list has no SetValue_B entry.
        muxc_Adder2Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_Difference")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
        muxc_Adder2Summand2.pcboMuxItems.Add("Slope_Limiter_C2_OUT")
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_SetValueMUX")
        muxc_Adder2Summand2.pcboMuxItems.Add("Muxed_SetValue_B")
        muxc_Adder2Summand2.piMuxSelectedIndex = 0                '"Disabled"
        muxc_Adder2Summand2.pbExpandControlButtonVisible = True
        muxc_Adder2Summand2.pbchk_ExpandControl = False
        muxc_Adder2Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder2Summand2.psControlName = "Adder 2 summand 2"
        muxc_Adder2Summand2.psToolTip = "The summand 2 of adder 2 is determined with this multiplexer."
        muxc_Adder2Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Only the tooltip is set on this control, and its text covers the output limits of both
        ' adders.
        mmc_Adder1_2.psToolTip = "Allows limit setting of adder 1 AND 2 output voltage."

        ' Setup the DAC1-muxes.
        MuxControlDAC1.pcboMuxItems.Clear()
        ' The DAC muxes get no control name and hide the expand button, unlike the controller and
        ' adder muxes. DAC 1 offers fourteen sources and defaults to the second.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_SetValue")
        MuxControlDAC1.pcboMuxItems.Add("Controller_2_SetValue")
        MuxControlDAC1.pcboMuxItems.Add("Slope_Limiter_C1_OUT")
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
        MuxControlDAC1.piMuxSelectedIndex = 1 ' "Controller_1_SetValue"
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        ' This DAC block sets pbInvertedOutputCheckBoxVisible and pbExpandControlButtonVisible but
        ' never assigns pbchk_ExpandControl.
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup the DAC2-muxes.
        MuxControlDAC2.pcboMuxItems.Clear()
        ' DAC 2 has sixteen entries and puts FunctionGenerator last (index 15), where DAC 1 has it
        ' at index 6. Each DAC list numbers the same source differently.
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_Actual_Value")
        MuxControlDAC2.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlDAC2.pcboMuxItems.Add("Actual_Value_A")
        MuxControlDAC2.pcboMuxItems.Add("Actual_Value_B")
        MuxControlDAC2.pcboMuxItems.Add("Slope_Limiter_C2_OUT")
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlDAC2.pcboMuxItems.Add("Controller_2_Difference")
        MuxControlDAC2.pcboMuxItems.Add("DAC_1_USIMUX")
        MuxControlDAC2.pcboMuxItems.Add("DAC_2_USIMUX")
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_P_Part")
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_I_Part")
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_PI_Part")
        MuxControlDAC2.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC2.pcboMuxItems.Add("U_Static_Out")
        MuxControlDAC2.pcboMuxItems.Add("FunctionGenerator")
        MuxControlDAC2.piMuxSelectedIndex = 1 ' "Controller_1_Actual_Value"
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup the DAC3-muxes.
        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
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
        MuxControlDAC3.pcboMuxItems.Add("Adder1_SumOut")
        MuxControlDAC3.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC3.pcboMuxItems.Add("U_Static_Out")
        MuxControlDAC3.pcboMuxItems.Add("FunctionGenerator")
        MuxControlDAC3.pcboMuxItems.Add("Adder2_SumOut")
        MuxControlDAC3.piMuxSelectedIndex = 1 ' "Controller_1_Difference"
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup the DAC4-muxes.
        MuxControlDAC4.pcboMuxItems.Clear()
        ' DAC 4 is the only list here with Controller_Status_Bits, and it starts at index 0.
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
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
        MuxControlDAC4.pcboMuxItems.Add("Adder1_SumOut")
        MuxControlDAC4.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC4.pcboMuxItems.Add("U_Static_Out")
        MuxControlDAC4.pcboMuxItems.Add("FunctionGenerator")
        MuxControlDAC4.pcboMuxItems.Add("Controller_Status_Bits")
        MuxControlDAC4.piMuxSelectedIndex = 0  ' "Disabled"
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbExpandControlButtonVisible = False
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup some PI-controllers.
        ' PI_Controller-Combo-Box "P2En Comparator Signal": controller 1, control 1 and control 2 deviation available
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Clear()
        ' Both PI controllers get the same seven-entry comparator-input list. Controller 1
        ' defaults to index 0, Controller 1 Deviation.
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
        ' The value is an index into the seven items just added, so it must stay between 0 and 6.
        PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = 0
        PiControllerControl1.pbchk_ExpandControl = False
        PiControllerControl1.psControlName = "PI controller 1"
        PiControllerControl1.pbchk_ExpertMode_Visible = True
        PiControllerControl1.pbP2LogicCombinedComparatorEnable = False
        PiControllerControl1.pbCoeffSelectorImplemented = True
        ' Both P values start at 1.0, the same for both controllers.
        PiControllerControl1.pdP1Value = 1.0
        PiControllerControl1.pdP2Value = 1.0
        PiControllerControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' PI_Controller-Combo-Box "P2En Comparator Signal": controller 1, control 1 and control 2 deviation available
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Clear()
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
        ' Controller 2 starts at index 1, Controller 2 Deviation, so each controller's comparator
        ' input defaults to its own deviation.
        PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = 1
        PiControllerControl2.pbchk_ExpandControl = False
        PiControllerControl2.psControlName = "PI controller 2"
        PiControllerControl2.pbchk_ExpertMode_Visible = True
        PiControllerControl2.pbP2LogicCombinedComparatorEnable = False
        PiControllerControl2.pbCoeffSelectorImplemented = False
        PiControllerControl2.pdP1Value = 1.0
        PiControllerControl2.pdP2Value = 1.0
        PiControllerControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setting MPS muxes
        muxc_MPS_DeltaSel.pcboMuxItems.Clear()
        ' The delta selector offers only the two controller deviations and starts on controller
        ' 1's. No name, tooltip or expand flags are set on this mux.
        muxc_MPS_DeltaSel.pcboMuxItems.Add("Controller 1 Deviation")
        muxc_MPS_DeltaSel.pcboMuxItems.Add("Controller 2 Deviation")
        muxc_MPS_DeltaSel.piMuxSelectedIndex = 0
        muxc_MPS_DeltaSel.ChangeAllFieldBackColorsToUnchangedFieldContent()
        muxc_MPS_OutSel.pcboMuxItems.Clear()
        ' The output selector offers four combinations: CompOut alone, or CompOut ANDed with
        ' Tripline, CtrlEn, or both. Index 0 keeps plain CompOut.
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut")
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & Tripline")
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & CtrlEn")
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & Tripline & CtrlEn")
        muxc_MPS_OutSel.piMuxSelectedIndex = 0
        muxc_MPS_OutSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Slope limiter
        SlopeLimiterControl_C1.pbchk_ExpertModeVisible = True
        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        SlopeLimiterControl_C1.psControlName = "Slope limiter"
        ' These two calls come after the expand and expert-mode flags are assigned, so whatever
        ' they do works on the values just set. The mux blocks above make no such calls.
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.ps_ExpertModeCheck()
        SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same setup as slope limiter C1, including the identical display name "Slope limiter".
        SlopeLimiterControl_C2.pbchk_ExpertModeVisible = True
        SlopeLimiterControl_C2.pbchk_ExpandControl = False
        SlopeLimiterControl_C2.psControlName = "Slope limiter"
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C2.ps_ExpertModeCheck()
        SlopeLimiterControl_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup some Difference-Multiplikators.
        DifferenceMultiplierControl1.pbchk_ExpandControl = False
        DifferenceMultiplierControl1.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & vbCrLf & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' The 9 is a position in the multiplier list, not the multiplier itself. The trailing
        ' comment gives the value it selects.
        DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9 ' 1
        DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        DifferenceMultiplierControl2.pbchk_ExpandControl = False
        DifferenceMultiplierControl2.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & vbCrLf & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' Both difference multipliers default to the same list position.
        DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9 ' 1
        DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The degaussing comparator starts collapsed and deactivated. chk_ExpandControl_DoWork is
        ' then called after those flags, in the same order as for the slope limiters.
        DegaussTreshholdComparatorControl.pbchk_ExpandControl = False
        DegaussTreshholdComparatorControl.psControlName = "Degaussing compara."
        DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = False
        DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
        DegaussTreshholdComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' comparator
        V5V6ComparatorControl.pbchk_ExpandControl = False
        V5V6ComparatorControl.psControlName = "V5V6 comparator"
        V5V6ComparatorControl.pbchk_ComparatorActivated = False
        V5V6ComparatorControl.chk_ExpandControl_DoWork()
        V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        ' The static-value control gets only the expand flag and a name, and no DoWork call.
        UStaticValueControl.pbchk_ExpandControl = False
        UStaticValueControl.psControlName = "U static value"
        UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Setup the ERL-Control.
        ERLControl.pbchk_ExpandControl = False
        ERLControl.psControlName = "ERL control"
        ERLControl.pbchk_ComparatorActivated = False
        ' These two assignments give the ERL control's comparator threshold fields the labels
        ' UERLOn and UERLSetVal.
        ERLControl.psComparatorOffThresholdLabelText = "UERLOn"
        ERLControl.psComparatorOnThresholdLabelText = "UERLSetVal"
        ERLControl.psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."
        ' DoWork runs after every ERL property above has been assigned.
        ERLControl.chk_ExpandControl_DoWork()
        ERLControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The four switch labels start on the empty switch images: three left-right images at
        ' 25x29 and one up-down image at 29x25.
        lbl_SwitchV5V6.Image = My.Resources.Switch_LR_Empty_25x29
        lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_Empty_25x29
        lbl_SwitchControllerOutput.Image = My.Resources.Switch_LR_Empty_25x29
        lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_Empty_29x25

    End Sub

    ''' <summary>
    ''' Shows the live-view state through the check box's colour and text, then pushes the Checked
    ''' value to twelve controls. The adder summand muxes, DAC muxes, static-value and ERL controls
    ''' are not part of that set.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        ' DirectCast throws InvalidCastException if sender is not a CheckBox. The Handles clause
        ' wires this handler only to chk_ControllerLiveView.
        Dim chkLiveView As CheckBox = DirectCast(sender, CheckBox)
        If chkLiveView.Checked = True Then
            chkLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chkLiveView.Text = "Live View Enabled"
        Else
            chkLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chkLiveView.Text = "Live View Disabled"
        End If
        MuxControlSetValue1.pbLiveViewEnabled = chkLiveView.Checked
        MuxControlActualValue1.pbLiveViewEnabled = chkLiveView.Checked
        DifferenceMultiplierControl1.pbLiveViewEnabled = chkLiveView.Checked
        PiControllerControl1.pbLiveViewEnabled = chkLiveView.Checked
        SlopeLimiterControl_C1.pbLiveViewEnabled = chkLiveView.Checked
        MuxControlSetValue2.pbLiveViewEnabled = chkLiveView.Checked
        MuxControlActualValue2.pbLiveViewEnabled = chkLiveView.Checked
        DifferenceMultiplierControl2.pbLiveViewEnabled = chkLiveView.Checked
        PiControllerControl2.pbLiveViewEnabled = chkLiveView.Checked
        SlopeLimiterControl_C2.pbLiveViewEnabled = chkLiveView.Checked
        DegaussTreshholdComparatorControl.pbLiveViewEnabled = chkLiveView.Checked
        V5V6ComparatorControl.pbLiveViewEnabled = chkLiveView.Checked
        ' Both adder outputs are reset to the placeholder on every toggle, whether live view was
        ' switched on or off.
        lbl_Adder1_Output.Text = "- - -"
        lbl_Adder2_Output.Text = "- - -"
    End Sub

    ''' <summary>
    ''' Adds nothing of its own. It calls SendControllerConfTabParameters with True, and that method
    ''' decides what the flag means.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendTabParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendTabParam.Click
        SendControllerConfTabParameters(True)
    End Sub

End Class
End Namespace
