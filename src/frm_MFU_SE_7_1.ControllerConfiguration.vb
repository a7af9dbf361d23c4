' Fills in the controller configuration part of the form with its default settings and handles two
' of its controls. The init routine works through the multiplexer controls, the adders' min/max
' controls, the DAC multiplexers, the PI controllers, the slope limiters, the difference
' multipliers, the comparators, the U static value control, the ERL control and the level
' detector. Each block first sets a control's list, selection, visibility flags, name or tooltip,
' and then calls ChangeAllFieldBackColorsToUnchangedFieldContent on that control as its final
' step. The colours used by the live view check box come from the imported mod_Constants module.
' The write button only hands off to SendControllerConfTabParameters.
Imports Power_Config_Advanced.mod_Constants
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Can run more than once without piling up duplicate entries, because each list-based block
    ''' calls Clear before adding its items. The order inside a block matters: the items are added
    ''' first, then the selected index is set against the new list, and the background-colour reset
    ''' comes last, after every value is in place.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        '----------------------------------------------------------------------------------------
        'Initialization of Set value contr.1 (MuxControlSetValue1)
        '----------------------------------------------------------------------------------------

        MuxControlSetValue1.pcboMuxItems.Clear()
        ' The first Add after Clear becomes position 0, so the trailing numbers are the index each
        ' entry gets. Every pcboMuxItems list in this routine starts with "Disabled" at index 0,
        ' which makes a selected index of 0 mean disabled for every multiplexer here.
        MuxControlSetValue1.pcboMuxItems.Add("Disabled") '0
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_A") '1
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_B") '2
        MuxControlSetValue1.pcboMuxItems.Add("SetValue_C") '3
        MuxControlSetValue1.pcboMuxItems.Add("SetValue_D") '4
        MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_A") '5
        MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_B") '6
        MuxControlSetValue1.pcboMuxItems.Add("FunctionGenerator") '7
        ' Controller_1_USIMUX sits at index 8 in the controller 1 lists but at index 10 in the
        ' controller 2 lists, so the same signal has a different index in each multiplexer.
        ' Inserting or removing an entry moves every entry after it.
        MuxControlSetValue1.pcboMuxItems.Add("Controller_1_USIMUX") '8
        MuxControlSetValue1.pcboMuxItems.Add("Controller_2_USIMUX") '9

        ' Index 1 in this freshly built list is "Muxed_SetValue_A", which makes it the default
        ' source for the controller 1 set value.
        MuxControlSetValue1.piMuxSelectedIndex = 1
        ' The expand button is shown, but the control starts collapsed. The inverted-output check
        ' box is also made visible.
        MuxControlSetValue1.pbExpandControlButtonVisible = True
        MuxControlSetValue1.pbchk_ExpandControl = False
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True

        ' The name and tooltip are the user-facing text for this multiplexer. The controller 2
        ' blocks repeat the same wording with the numbers changed.
        MuxControlSetValue1.psControlName = "Set value contr.1"
        MuxControlSetValue1.psToolTip = "The set value of controller 1 is determined with this multiplexer."

        ' Runs only after the items, index, flags and texts have all been set, so the reset
        ' applies to the final default state.
        MuxControlSetValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()


        '----------------------------------------------------------------------------------------
        'Initialization of Actual value contr.1 (MuxControlActualValue1)
        '----------------------------------------------------------------------------------------

        MuxControlActualValue1.pcboMuxItems.Clear()
        MuxControlActualValue1.pcboMuxItems.Add("Disabled") '0
        MuxControlActualValue1.pcboMuxItems.Add("Muxed_SetValue_A") '1
        MuxControlActualValue1.pcboMuxItems.Add("Muxed_SetValue_B") '2
        MuxControlActualValue1.pcboMuxItems.Add("SetValue_C") '3
        MuxControlActualValue1.pcboMuxItems.Add("SetValue_D") '4
        MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_A") '5
        MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_B") '6
        MuxControlActualValue1.pcboMuxItems.Add("FunctionGenerator") '7
        MuxControlActualValue1.pcboMuxItems.Add("Controller_1_USIMUX") '8
        MuxControlActualValue1.pcboMuxItems.Add("Controller_2_USIMUX") '9

        ' Index 5 in this list is "Actual_Value_A", traced as 0 Disabled, 1 Muxed_SetValue_A, 2
        ' Muxed_SetValue_B, 3 SetValue_C, 4 SetValue_D, 5 Actual_Value_A.
        MuxControlActualValue1.piMuxSelectedIndex = 5
        MuxControlActualValue1.pbExpandControlButtonVisible = True
        MuxControlActualValue1.pbchk_ExpandControl = False
        MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True

        MuxControlActualValue1.psControlName = "Actual value contr.1"
        MuxControlActualValue1.psToolTip = "The current value of controller 1 is determined with this multiplexer."

        MuxControlActualValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '----------------------------------------------------------------------------------------
        'Initialization of Set value contr.2 (MuxControlSetValue2)
        '----------------------------------------------------------------------------------------

        MuxControlSetValue2.pcboMuxItems.Clear()
        MuxControlSetValue2.pcboMuxItems.Add("Disabled") '0
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_A") '1
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_B") '2
        MuxControlSetValue2.pcboMuxItems.Add("SetValue_C") '3
        MuxControlSetValue2.pcboMuxItems.Add("SetValue_D") '4
        MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_A") '5
        MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_B") '6
        MuxControlSetValue2.pcboMuxItems.Add("FunctionGenerator") '7

        ' From index 8 on, the controller 2 list differs from the controller 1 lists. It adds
        ' Addermux_1_OUT and Controller_1_Difference, which pushes both USIMUX entries two places
        ' later.
        MuxControlSetValue2.pcboMuxItems.Add("Addermux_1_OUT") '8
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_Difference") '9
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_USIMUX") '10
        MuxControlSetValue2.pcboMuxItems.Add("Controller_2_USIMUX") '11
        ' Only the set value multiplexer of controller 2 offers Controller_1_SetValueMUX, so its
        ' list has 13 entries (0 to 12).
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_SetValueMUX") '12

        ' Index 0 is "Disabled", so controller 2 starts with no set value source, while controller
        ' 1 starts on Muxed_SetValue_A.
        MuxControlSetValue2.piMuxSelectedIndex = 0
        MuxControlSetValue2.pbExpandControlButtonVisible = True
        MuxControlSetValue2.pbchk_ExpandControl = False
        MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True

        MuxControlSetValue2.psControlName = "Set value contr.2"
        MuxControlSetValue2.psToolTip = "The set value of controller 2 is determined with this multiplexer."

        MuxControlSetValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '----------------------------------------------------------------------------------------
        'Initialization of Actual value contr.2 (MuxControlActualValue2)
        '----------------------------------------------------------------------------------------

        MuxControlActualValue2.pcboMuxItems.Clear()
        MuxControlActualValue2.pcboMuxItems.Add("Disabled") '0
        MuxControlActualValue2.pcboMuxItems.Add("Muxed_SetValue_A") '1
        MuxControlActualValue2.pcboMuxItems.Add("Muxed_SetValue_B") '2
        MuxControlActualValue2.pcboMuxItems.Add("SetValue_C") '3
        MuxControlActualValue2.pcboMuxItems.Add("SetValue_D") '4
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_A") '5
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_B") '6
        MuxControlActualValue2.pcboMuxItems.Add("FunctionGenerator") '7

        ' Same first twelve entries as the controller 2 set value list but without
        ' Controller_1_SetValueMUX, so valid indices are 0 to 11.
        MuxControlActualValue2.pcboMuxItems.Add("Addermux_1_OUT") '8
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_Difference") '9
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_USIMUX") '10
        MuxControlActualValue2.pcboMuxItems.Add("Controller_2_USIMUX") '11

        ' Starts at "Disabled", matching the controller 2 set value default.
        MuxControlActualValue2.piMuxSelectedIndex = 0
        MuxControlActualValue2.pbExpandControlButtonVisible = True
        MuxControlActualValue2.pbchk_ExpandControl = False
        MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True

        MuxControlActualValue2.psControlName = "Actual value contr.2"
        MuxControlActualValue2.psToolTip = "The current value of controller 2 is determined with this multiplexer."

        MuxControlActualValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()


        '****************************************************************************************
        'Initialization of muxc_Adder1Summand1
        '****************************************************************************************

        muxc_Adder1Summand1.pcboMuxItems.Clear()
        ' The adder lists carry no index comments. Their positions still follow the order of these
        ' Add calls, starting from 0 for "Disabled".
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
        muxc_Adder1Summand1.piMuxSelectedIndex = 11
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True

        muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"
        muxc_Adder1Summand1.psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."

        muxc_Adder1Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of muxc_Adder1Summand2 
        '****************************************************************************************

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
        ' Summand 2 of adder 1 extends the summand 1 list with the four controller 2 entries at
        ' indices 12 to 15, so its list has 16 entries. It drops Switched_Contr.OUT, which summand
        ' 1 has at index 12.
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_Difference")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_P_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_I_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
        ' Index 0 leaves adder 1's second summand disabled by default.
        muxc_Adder1Summand2.piMuxSelectedIndex = 0
        muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        muxc_Adder1Summand2.pbchk_ExpandControl = False
        muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True

        muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"
        muxc_Adder1Summand2.psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."

        muxc_Adder1Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of muxc_Adder2Summand1 
        '****************************************************************************************

        muxc_Adder2Summand1.pcboMuxItems.Clear()
        ' The adder 2 lists skip the actual values, FunctionGenerator and the difference entries,
        ' so Controller_1_P_Part sits at index 5 here rather than 9 as in the adder 1 lists.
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
        ' The two USIMUX entries end the adder 2 lists at indices 11 and 12.
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_USIMUX")
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Both adder 2 summands start disabled, so adder 2 begins with no inputs selected.
        muxc_Adder2Summand1.piMuxSelectedIndex = 0
        muxc_Adder2Summand1.pbExpandControlButtonVisible = True
        muxc_Adder2Summand1.pbchk_ExpandControl = False
        muxc_Adder2Summand1.pbInvertedOutputCheckBoxVisible = True

        muxc_Adder2Summand1.psControlName = "Adder 2 summand 1"
        muxc_Adder2Summand1.psToolTip = "The summand 1 of adder 2 is determined with this multiplexer."

        muxc_Adder2Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of muxc_Adder2Summand2
        '****************************************************************************************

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

        '****************************************************************************************
        'Initialization of adders (Min/Max controls)
        '****************************************************************************************
        mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."
        mmc_Adder2.psToolTip = "Allows limit setting of adder 2 output voltage."

        '****************************************************************************************
        'Initialization of MuxControlDAC1
        '****************************************************************************************

        MuxControlDAC1.pcboMuxItems.Clear()


        ' The DAC multiplexers use their own source lists, which include signals such as the slope
        ' limiter outputs, ERL_Control_Out and U_Static_Out that the controller multiplexers do
        ' not offer.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_SetValue")
        MuxControlDAC1.pcboMuxItems.Add("Controller_2_SetValue")
        MuxControlDAC1.pcboMuxItems.Add("SetValue_C")
        MuxControlDAC1.pcboMuxItems.Add("SetValue_D")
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


        ' Index 1 is "Controller_1_SetValue", so DAC 1 starts on the controller 1 set value.
        MuxControlDAC1.piMuxSelectedIndex = 1
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        ' Unlike the controller and adder multiplexers, the DAC multiplexers hide the expand
        ' button. Their inverted-output check box stays visible.
        MuxControlDAC1.pbExpandControlButtonVisible = False

        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '****************************************************************************************
        'Initialization of MuxControlDAC2
        '****************************************************************************************

        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        ' DAC 2's list has its own order: index 1 here is "Controller_1_Actual_Value", so the same
        ' index gives a different signal than it does on DAC 1.
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_Actual_Value")
        MuxControlDAC2.pcboMuxItems.Add("SetValue_B")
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
        ' DAC 2's list ends with U_Static_Out at index 14, giving 15 entries, one fewer than DAC
        ' 1.
        MuxControlDAC2.pcboMuxItems.Add("U_Static_Out")

        MuxControlDAC2.piMuxSelectedIndex = 1
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbExpandControlButtonVisible = False

        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialisation of MuxControlDAC3
        '****************************************************************************************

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
        MuxControlDAC3.pcboMuxItems.Add("Adder_Sum_1")
        MuxControlDAC3.pcboMuxItems.Add("Adder_Sum_2")
        MuxControlDAC3.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC3.pcboMuxItems.Add("U_Static_Out")
        MuxControlDAC3.pcboMuxItems.Add("FunctionGenerator")

        ' Index 1 on DAC 3 is "Controller_1_Difference".
        MuxControlDAC3.piMuxSelectedIndex = 1
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbExpandControlButtonVisible = False

        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of MuxControlDAC4
        '****************************************************************************************

        MuxControlDAC4.pcboMuxItems.Clear()
        ' DAC 4 differs from DAC 3 only at indices 1 and 2, which hold the two controller set
        ' values instead of the two differences.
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
        MuxControlDAC4.pcboMuxItems.Add("Adder_Sum_1")
        MuxControlDAC4.pcboMuxItems.Add("Adder_Sum_2")
        MuxControlDAC4.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC4.pcboMuxItems.Add("U_Static_Out")
        MuxControlDAC4.pcboMuxItems.Add("FunctionGenerator")

        ' Index 0 is "Disabled", so DAC 4 is the only DAC that starts with no source. The other
        ' three start at index 1.
        MuxControlDAC4.piMuxSelectedIndex = 0
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbExpandControlButtonVisible = False
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of PiControllerControl1
        '****************************************************************************************
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Clear()
        ' This selection list fills p_mco_P2EnCompInputSel_Items, not pcboMuxItems, and has no
        ' "Disabled" entry. Its seven entries (0 to 6) are all signals.
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")

        ' Index 0 is "Controller 1 Deviation". PI controller 2 uses index 1, "Controller 2
        ' Deviation", so each controller defaults to its own deviation in the same list.
        PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = 0
        PiControllerControl1.pbchk_ExpandControl = False

        PiControllerControl1.psControlName = "PI controller 1"
        ' The expert mode check box is made visible, and both parameters P1 and P2 start at 1.
        PiControllerControl1.pbchk_ExpertMode_Visible = True
        PiControllerControl1.pdP1Value = 1
        PiControllerControl1.pdP2Value = 1

        PiControllerControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialisation of PiControllerControl2
        '****************************************************************************************

        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Clear()
        ' Built identically to PI controller 1's list, so an index means the same entry on both
        ' controllers.
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")


        ' Index 1 is "Controller 2 Deviation".
        PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = 1
        PiControllerControl2.pbchk_ExpandControl = False

        PiControllerControl2.psControlName = "PI controller 2"
        PiControllerControl2.pbchk_ExpertMode_Visible = True
        PiControllerControl2.pdP1Value = 1
        PiControllerControl2.pdP2Value = 1

        PiControllerControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of SlopeLimiterControl_C1 
        '****************************************************************************************

        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        ' Both slope limiters get the same display name.
        SlopeLimiterControl_C1.psControlName = "Slope limiter"
        ' Called directly after the expand flag and name are set, so it runs with those values
        ' already in place.
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()

        ' Called after chk_ExpandControl_DoWork and before the background-colour reset.
        SlopeLimiterControl_C1.ps_ExpertModeCheck()
        SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of SlopeLimiterControl_C2
        '****************************************************************************************

        SlopeLimiterControl_C2.pbchk_ExpandControl = False
        SlopeLimiterControl_C2.psControlName = "Slope limiter"
        ' Same sequence as slope limiter C1: set the flag and name, call chk_ExpandControl_DoWork,
        ' call ps_ExpertModeCheck, then reset the background colours.
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()

        SlopeLimiterControl_C2.ps_ExpertModeCheck()
        SlopeLimiterControl_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of Differencemultiplier
        '****************************************************************************************

        DifferenceMultiplierControl1.pbchk_ExpandControl = False


        ' The tooltip is built from two parts joined by vbCrLf, so it shows as two lines. It is
        ' assigned before piMultiplierSelectedIndex.
        DifferenceMultiplierControl1.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & _
                                                 vbCrLf & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9 'has to be done at last, otherwise all mux tooltips are overwritten
        DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Set up the same way as multiplier 1: collapsed, with the tooltip assigned before the
        ' selected index and the background-colour reset last.
        DifferenceMultiplierControl2.pbchk_ExpandControl = False

        DifferenceMultiplierControl2.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & _
                                                 vbCrLf & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9 'has to be done at last, otherwise all mux tooltips are overwritten
        DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of the DegaussTreshholdComparatorControl
        '****************************************************************************************

        DegaussTreshholdComparatorControl.pbchk_ExpandControl = False
        ' The comparator is set to deactivated before chk_ExpandControl_DoWork runs, so the work
        ' routine runs with that state already set.
        DegaussTreshholdComparatorControl.psControlName = "Degaussing compara."
        DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = False
        DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
        DegaussTreshholdComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of the V5V6ComparatorControl
        '****************************************************************************************

        V5V6ComparatorControl.pbchk_ExpandControl = False
        ' Same sequence as the degaussing comparator: collapsed, named, deactivated, then
        ' chk_ExpandControl_DoWork, then the background-colour reset.
        V5V6ComparatorControl.psControlName = "V5V6 comparator"
        V5V6ComparatorControl.pbchk_ComparatorActivated = False
        V5V6ComparatorControl.chk_ExpandControl_DoWork()

        V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of UStaticValue control
        '****************************************************************************************
        UStaticValueControl.pbchk_ExpandControl = False
        ' Only the expand flag and name are set for the U static value control.
        ' chk_ExpandControl_DoWork is not called for it here.
        UStaticValueControl.psControlName = "U static value"
        UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of the ERLControl
        '****************************************************************************************
        ERLControl.pbchk_ExpandControl = False
        ' The ERL control reuses comparator-style properties. Its two threshold labels are given
        ' their own texts before chk_ExpandControl_DoWork runs.
        ERLControl.psControlName = "ERL control"
        ERLControl.pbchk_ComparatorActivated = False
        ERLControl.psComparatorOffThresholdLabelText = "UERLOn"
        ERLControl.psComparatorOnThresholdLabelText = "UERLSetVal"

        ERLControl.psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."

        ERLControl.chk_ExpandControl_DoWork()
        ERLControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '****************************************************************************************
        'Initialization of the LevelDetectorControl
        '****************************************************************************************

        LevelDetectorControl.psControlName = "Current level detector"
        ' The detector is deactivated before chk_ExpandControl_DoWork runs, as with the
        ' comparators. The background-colour reset follows.
        LevelDetectorControl.pbLevelDetectorActivated = False
        LevelDetectorControl.chk_ExpandControl_DoWork()
        LevelDetectorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The two labels get bitmap images from the project's resources (My.Resources) as their
        ' initial pictures.
        lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25
        lbl_SwitchAdderSummand2.Image = My.Resources.Switch_UD_Empty_29x25

    End Sub


    ''' <summary>
    ''' The handler takes no sender or event arguments, which Visual Basic allows through relaxed
    ''' delegate conversion for a Handles clause. It keeps the check box's colour and text matched
    ''' to its checked state.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        ' The checked state uses the light green constant from mod_Constants. The unchecked state
        ' uses light coral.
        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            ' Whenever the box is unchecked, the coral colour and the "Disabled" text are applied
            ' together, so the two never disagree.
            chk_ControllerLiveView.BackColor = cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
        End If
    End Sub


    ''' <summary>
    ''' The button's only action is the call below, with sender and e left unused.
    ''' </summary>
    Private Sub btn_WriteTabParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteTabParam.Click
        ' All sending of this part's parameters happens in SendControllerConfTabParameters. This
        ' handler adds no checks or follow-up of its own.
        SendControllerConfTabParameters()
    End Sub


End Class
End Namespace
