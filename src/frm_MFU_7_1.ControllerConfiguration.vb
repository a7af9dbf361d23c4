Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_MFU_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


    ''' <summary>
    ''' Fills every selector list on the tab and writes its default. Each list starts with Clear(),
    ''' so calling this again replaces the entries instead of appending duplicates. The defaults are
    ''' then applied again over any earlier selection. Each If (True) block always runs; it only
    ''' groups the settings of one part.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        '****************************************************************
        'Multiplexer controllers:
        '****************************************************************
        'PI control 1, 2
        If (True) Then
            'Set Value Control 1: 
            MuxControlSetValue1.pcboMuxItems.Clear()
            ' "Disabled" is index 0 of every multiplexer list filled in this method, so a selected
            ' index of 0 picks it in each of them. The PI controller lists further down are the
            ' exception and have no such entry.
            MuxControlSetValue1.pcboMuxItems.Add("Disabled")
            ' The set value list of controller 1 has ten entries, indices 0 to 9, so a
            ' piMuxSelectedIndex above 9 has no matching entry in it.
            MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_A")
            MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_B")
            MuxControlSetValue1.pcboMuxItems.Add("SetValue_C")
            MuxControlSetValue1.pcboMuxItems.Add("SetValue_D")
            MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_A")
            MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_B")
            MuxControlSetValue1.pcboMuxItems.Add("FunctionGenerator")
            ' The two USIMUX entries sit at 8 and 9 here. In both controller 2 lists they move to
            ' 10 and 11, because Addermux_1_OUT and Controller_1_Difference are inserted at 8 and
            ' 9 there.
            MuxControlSetValue1.pcboMuxItems.Add("Controller_1_USIMUX")
            ' Controller_2_USIMUX is the last entry in both controller 1 lists, at index 9.
            MuxControlSetValue1.pcboMuxItems.Add("Controller_2_USIMUX")
            ' Each piMuxSelectedIndex is a position in the list filled just above, so it has to be
            ' set after the Add calls. Here 1 is "Muxed_SetValue_A". Reordering the entries
            ' quietly moves the default to another signal.
            MuxControlSetValue1.piMuxSelectedIndex = 1
            ' The controller and adder multiplexers show the expand button but start with its
            ' checkbox cleared. The DAC multiplexers further down hide the button instead.
            MuxControlSetValue1.pbExpandControlButtonVisible = True
            MuxControlSetValue1.pbchk_ExpandControl = False
            ' All twelve multiplexer controls filled in this method get the inverted output
            ' checkbox made visible, the four DAC multiplexers included.
            MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True
            ' psControlName and psToolTip are set for the four controller and four adder
            ' multiplexers only. Each text names its controller or adder, and the summand where
            ' there is one.
            MuxControlSetValue1.psControlName = "Set value contr.1"
            MuxControlSetValue1.psToolTip = "The set value of controller 1 is determined with this multiplexer."
            ' Kept as the last call of each block, after all defaults are written. The same order
            ' holds in every block below.
            MuxControlSetValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
            '****************************************************************
            'Actual Value Multiplexer 1:
            MuxControlActualValue1.pcboMuxItems.Clear()
            ' This list repeats the ten entries of the set value list above in the same order, so
            ' indices 0 to 9 name the same signal in both controller 1 multiplexers.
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
            ' Index 5 is "Actual_Value_A". This list has the same order as the set value list of
            ' controller 1.
            MuxControlActualValue1.piMuxSelectedIndex = 5
            ' The expand and inverted output settings are the same as for the set value
            ' multiplexer of controller 1. Only the name and tooltip differ.
            MuxControlActualValue1.pbExpandControlButtonVisible = True
            MuxControlActualValue1.pbchk_ExpandControl = False
            MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True
            MuxControlActualValue1.psControlName = "Actual value contr.1"
            MuxControlActualValue1.psToolTip = "The current value of controller 1 is determined with this multiplexer."
            MuxControlActualValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
            'Set Value Control 2: 
            MuxControlSetValue2.pcboMuxItems.Clear()
            ' The controller 2 set value list is longer than the controller 1 lists. It keeps
            ' indices 0 to 7 unchanged and then inserts Addermux_1_OUT at 8 and
            ' Controller_1_Difference at 9.
            MuxControlSetValue2.pcboMuxItems.Add("Disabled")
            MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_A")
            MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_B")
            MuxControlSetValue2.pcboMuxItems.Add("SetValue_C")
            MuxControlSetValue2.pcboMuxItems.Add("SetValue_D")
            MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_A")
            MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_B")
            MuxControlSetValue2.pcboMuxItems.Add("FunctionGenerator")
            ' Addermux_1_OUT appears only in the two controller 2 lists, so neither controller 1
            ' multiplexer can select it.
            MuxControlSetValue2.pcboMuxItems.Add("Addermux_1_OUT")
            MuxControlSetValue2.pcboMuxItems.Add("Controller_1_Difference")
            MuxControlSetValue2.pcboMuxItems.Add("Controller_1_USIMUX")
            ' Controller_2_USIMUX is index 11 here, and Controller_1_SetValueMUX follows at 12.
            MuxControlSetValue2.pcboMuxItems.Add("Controller_2_USIMUX")
            ' Only the controller 2 set value list has this thirteenth entry. The two controller 2
            ' lists agree for indices 0 to 11, so index 12 is valid only here.
            MuxControlSetValue2.pcboMuxItems.Add("Controller_1_SetValueMUX")
            ' The set value of controller 2 starts on index 0, "Disabled", while the set value of
            ' controller 1 starts on index 1.
            MuxControlSetValue2.piMuxSelectedIndex = 0
            MuxControlSetValue2.pbExpandControlButtonVisible = True
            MuxControlSetValue2.pbchk_ExpandControl = False
            MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True
            MuxControlSetValue2.psControlName = "Set value contr.2"
            MuxControlSetValue2.psToolTip = "The set value of controller 2 is determined with this multiplexer."
            MuxControlSetValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
            'Actual Value Multiplexer 2:
            MuxControlActualValue2.pcboMuxItems.Clear()
            ' This list holds the same entries in the same order as the controller 2 set value
            ' list but stops before Controller_1_SetValueMUX, so its highest valid index is 11.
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
            ' Both controller 2 multiplexers start on "Disabled". Both controller 1 multiplexers
            ' start on an entry other than "Disabled".
            MuxControlActualValue2.piMuxSelectedIndex = 0
            MuxControlActualValue2.pbExpandControlButtonVisible = True
            MuxControlActualValue2.pbchk_ExpandControl = False
            MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True
            MuxControlActualValue2.psControlName = "Actual value contr.2"
            MuxControlActualValue2.psToolTip = "The current value of controller 2 is determined with this multiplexer."
            MuxControlActualValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
            '****************************************************************
            '*****************************************************************************************************************************************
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
            ' Traced through the Add calls above, index 11 is "Controller_1_PI_Part". This is the
            ' only adder summand in the method that does not start on "Disabled".
            muxc_Adder1Summand1.piMuxSelectedIndex = 11
            muxc_Adder1Summand1.pbExpandControlButtonVisible = True
            muxc_Adder1Summand1.pbchk_ExpandControl = False
            muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
            muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"
            muxc_Adder1Summand1.psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."
            muxc_Adder1Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
            '****************************************************************
            '*****************************************************************************************************************************************
            '*****************************************************************************************************************************************
            muxc_Adder1Summand2.pcboMuxItems.Clear()
            ' The second summand list has sixteen entries, 0 to 15. Its indices 0 to 11 match the
            ' first summand list exactly, so a selection in that range names the same source in
            ' both.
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
            ' Controller_2_PI_Part at 15 is the highest valid index of this list.
            muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
            ' Index 0 is "Disabled". The second summand of adder 1 also offers the controller 2
            ' terms at 12 to 15, which the first summand does not. The first summand has
            ' "Switched_Contr.OUT" at 12 instead.
            muxc_Adder1Summand2.piMuxSelectedIndex = 0
            ' The expand, inverted output and naming settings follow summand 1. Only the name and
            ' tooltip text differ.
            muxc_Adder1Summand2.pbExpandControlButtonVisible = True
            muxc_Adder1Summand2.pbchk_ExpandControl = False
            muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
            muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"
            muxc_Adder1Summand2.psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."
            muxc_Adder1Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
            '****************************************************************
            '*****************************************************************************************************************************************
            muxc_Adder2Summand1.pcboMuxItems.Clear()
            ' Adder 2 summand 1 has thirteen entries, 0 to 12. Indices 0 to 4 hold the same set
            ' value entries as every controller and adder list above.
            muxc_Adder2Summand1.pcboMuxItems.Add("Disabled")
            muxc_Adder2Summand1.pcboMuxItems.Add("Muxed_SetValue_A")
            muxc_Adder2Summand1.pcboMuxItems.Add("Muxed_SetValue_B")
            muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_C")
            muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_D")
            ' From here on, the adder 2 lists leave out Actual_Value_A/B, FunctionGenerator and
            ' the difference entries. The same index therefore names a different source than in
            ' the adder 1 lists: 5 is Controller_1_P_Part here but Actual_Value_A there.
            muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_P_Part")
            muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_I_Part")
            muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_PI_Part")
            muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_P_Part")
            muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_I_Part")
            muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_PI_Part")
            ' The two USIMUX entries are at 11 and 12 in the adder 2 lists. The controller 1 lists
            ' hold them at 8 and 9, and the controller 2 lists at 10 and 11.
            muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_USIMUX")
            muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_USIMUX")
            ' Index 0 is "Disabled", and both summands of adder 2 start there.
            muxc_Adder2Summand1.piMuxSelectedIndex = 0

            muxc_Adder2Summand1.pbExpandControlButtonVisible = True
            muxc_Adder2Summand1.pbchk_ExpandControl = False
            muxc_Adder2Summand1.pbInvertedOutputCheckBoxVisible = True
            muxc_Adder2Summand1.psControlName = "Adder 2 summand 1"
            muxc_Adder2Summand1.psToolTip = "The summand 1 of adder 2 is determined with this multiplexer."
            muxc_Adder2Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
            '****************************************************************
            '*****************************************************************************************************************************************
            muxc_Adder2Summand2.pcboMuxItems.Clear()
            ' Summand 2 of adder 2 repeats the thirteen entries of summand 1 in the same order.
            ' Unlike adder 1, the two adder 2 summands give each index from 0 to 12 the same
            ' meaning.
            muxc_Adder2Summand2.pcboMuxItems.Add("Disabled")
            muxc_Adder2Summand2.pcboMuxItems.Add("Muxed_SetValue_A")
            muxc_Adder2Summand2.pcboMuxItems.Add("Muxed_SetValue_B")
            muxc_Adder2Summand2.pcboMuxItems.Add("SetValue_C")
            muxc_Adder2Summand2.pcboMuxItems.Add("SetValue_D")
            ' Controller_1_P_Part is at 5 here, as in summand 1 of adder 2.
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
            '****************************************************************
            '****************************************************************
            '*****************************************************************************************************************************************
            mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."
            ' mmc_Adder and mmc_Adder2 get only a tooltip in this method. No list, name, expand
            ' state or back colour reset is applied to them here.
            mmc_Adder2.psToolTip = "Allows limit setting of adder 2 output voltage."
            '****************************************************************
            '****************************************************************
            '*****************************************************************************************************************************************
            'DAC1
            MuxControlDAC1.pcboMuxItems.Clear()
            ' DAC1 has sixteen entries, 0 to 15. Its indices 1 and 2 are the two controller set
            ' values, which appear only in DAC1 and DAC4.
            MuxControlDAC1.pcboMuxItems.Add("Disabled")
            MuxControlDAC1.pcboMuxItems.Add("Controller_1_SetValue")
            MuxControlDAC1.pcboMuxItems.Add("Controller_2_SetValue")
            MuxControlDAC1.pcboMuxItems.Add("SetValue_C")
            MuxControlDAC1.pcboMuxItems.Add("SetValue_D")
            MuxControlDAC1.pcboMuxItems.Add("Slope_Limiter_OUT")
            MuxControlDAC1.pcboMuxItems.Add("Controller_1_Difference")
            MuxControlDAC1.pcboMuxItems.Add("Controller_2_Difference")
            ' The DAC lists do not share one order. FunctionGenerator is index 8 here and index 15
            ' in DAC3 and DAC4, and DAC2 has no such entry. A position chosen for one DAC does not
            ' carry over to another.
            MuxControlDAC1.pcboMuxItems.Add("FunctionGenerator")
            ' DAC_1_USIMUX and DAC_2_USIMUX are at 9 and 10 here, at 8 and 9 in DAC2, and at 3 and
            ' 4 in DAC3 and DAC4.
            MuxControlDAC1.pcboMuxItems.Add("DAC_1_USIMUX")
            MuxControlDAC1.pcboMuxItems.Add("DAC_2_USIMUX")
            MuxControlDAC1.pcboMuxItems.Add("Controller_1_P_Part")
            MuxControlDAC1.pcboMuxItems.Add("Controller_1_I_Part")
            MuxControlDAC1.pcboMuxItems.Add("Controller_1_PI_Part")
            MuxControlDAC1.pcboMuxItems.Add("ERL_Control_Out")
            MuxControlDAC1.pcboMuxItems.Add("U_Static_Out")
            ' Index 1 is "Controller_1_SetValue" here. DAC2 starts on "Controller_1_Actual_Value",
            ' DAC3 on "Controller_1_Difference" and DAC4 on "Disabled".
            MuxControlDAC1.piMuxSelectedIndex = 1
            MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
            ' The DAC muxes show no expand button and get no name or tooltip here, unlike the
            ' controller and adder muxes.
            MuxControlDAC1.pbExpandControlButtonVisible = False
            MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
            '****************************************************************
            '*****************************************************************************************************************************************
            'DAC2
            MuxControlDAC2.pcboMuxItems.Clear()
            ' DAC2 is the only DAC list with fifteen entries, 0 to 14. It is also the only list
            ' here that names "SetValue_B" and "Controller_1_Actual_Value". The other lists use
            ' "Muxed_SetValue_B" and have no controller actual value entry.
            MuxControlDAC2.pcboMuxItems.Add("Disabled")
            MuxControlDAC2.pcboMuxItems.Add("Controller_1_Actual_Value")
            MuxControlDAC2.pcboMuxItems.Add("SetValue_B")
            MuxControlDAC2.pcboMuxItems.Add("Actual_Value_A")
            MuxControlDAC2.pcboMuxItems.Add("Actual_Value_B")
            ' Slope_Limiter_OUT is at index 5 in both DAC1 and DAC2 and is absent from DAC3 and
            ' DAC4.
            MuxControlDAC2.pcboMuxItems.Add("Slope_Limiter_OUT")
            ' Controller_1_Difference and Controller_2_Difference share indices 6 and 7 in DAC1
            ' and DAC2, but sit at 1 and 2 in DAC3.
            MuxControlDAC2.pcboMuxItems.Add("Controller_1_Difference")
            MuxControlDAC2.pcboMuxItems.Add("Controller_2_Difference")
            MuxControlDAC2.pcboMuxItems.Add("DAC_1_USIMUX")
            MuxControlDAC2.pcboMuxItems.Add("DAC_2_USIMUX")
            MuxControlDAC2.pcboMuxItems.Add("Controller_1_P_Part")
            MuxControlDAC2.pcboMuxItems.Add("Controller_1_I_Part")
            MuxControlDAC2.pcboMuxItems.Add("Controller_1_PI_Part")
            MuxControlDAC2.pcboMuxItems.Add("ERL_Control_Out")
            MuxControlDAC2.pcboMuxItems.Add("U_Static_Out")
            MuxControlDAC2.piMuxSelectedIndex = 1
            MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
            MuxControlDAC2.pbExpandControlButtonVisible = False
            MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
            '****************************************************************
            '*****************************************************************************************************************************************
            'DAC3
            MuxControlDAC3.pcboMuxItems.Clear()
            ' DAC3 has sixteen entries, 0 to 15. It leaves out the set value, actual value and
            ' slope limiter entries that DAC1 and DAC2 carry.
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
            ' Adder_Sum_1 and Adder_Sum_2 appear only in DAC3 and DAC4, at indices 11 and 12 in
            ' both.
            MuxControlDAC3.pcboMuxItems.Add("Adder_Sum_1")
            MuxControlDAC3.pcboMuxItems.Add("Adder_Sum_2")
            MuxControlDAC3.pcboMuxItems.Add("ERL_Control_Out")
            MuxControlDAC3.pcboMuxItems.Add("U_Static_Out")
            MuxControlDAC3.pcboMuxItems.Add("FunctionGenerator")
            MuxControlDAC3.piMuxSelectedIndex = 1
            MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
            MuxControlDAC3.pbExpandControlButtonVisible = False
            MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
            '****************************************************************
            '*****************************************************************************************************************************************
            'DAC4
            MuxControlDAC4.pcboMuxItems.Clear()
            ' DAC4 matches DAC3 from index 3 to 15, from DAC_1_USIMUX through FunctionGenerator.
            ' Only indices 1 and 2 differ: DAC4 has the two controller set values there, as DAC1
            ' does, where DAC3 has the two differences.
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
            ' Index 0 is "Disabled". DAC4 is the only DAC multiplexer that starts there.
            MuxControlDAC4.piMuxSelectedIndex = 0
            MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
            MuxControlDAC4.pbExpandControlButtonVisible = False
            MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()
            '****************************************************************
        End If
        '****************************************************************
        'PI controller
        If (True) Then
            ' The PI controllers expose their list and selection under different property names
            ' from the multiplexer controls. The entries are in p_mco_P2EnCompInputSel_Items and
            ' the position is in pi_mco_P2EnCompInputSel_SelectedIndex.
            PiControllerControl1.p_mco_P2EnCompInputSel_Items.Clear()
            ' Both PI controller lists are filled in the same order, so an index names the same
            ' signal in either. Controller 1 starts on its own deviation at 0.
            PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
            ' The six entries alternate between the controllers. The even indices 0, 2 and 4 are
            ' controller 1 and the odd indices 1, 3 and 5 are controller 2, for deviation, set
            ' value and actual value in turn.
            PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation") 'V 5.3
            PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Set Value (SL)")
            PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value") 'V 5.3 required for proper tracking
            PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
            PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value") 'V 5.3
            ' Valid positions run from 0 to 5, since this list has six entries and no "Disabled"
            ' choice.
            PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = 0
            PiControllerControl1.pbchk_ExpandControl = False
            PiControllerControl1.psControlName = "PI controller 1"
            ' Both PI controllers get the expert mode checkbox made visible. No other control in
            ' this method has this setting.
            PiControllerControl1.pbchk_ExpertMode_Visible = True
            ' pdP1Value and pdP2Value start at 1.0 on both PI controllers. They are written before
            ' the back colour reset, like every other default in the block.
            PiControllerControl1.pdP1Value = 1.0
            PiControllerControl1.pdP2Value = 1.0
            PiControllerControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

            PiControllerControl2.p_mco_P2EnCompInputSel_Items.Clear()
            PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation") 'V 5.3
            PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
            PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Set Value (SL)") 'V 5.3 Controller1 SV required for Compensation
            PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
            PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value") 'V 5.3 Controller1 ActVal required for Compensation
            ' "Controller 2 Act Value" is the last entry here, index 5, as in the controller 1
            ' list.
            PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
            ' Index 1 is "Controller 2 Deviation", the deviation of this controller. This mirrors
            ' controller 1 starting on its own deviation.
            PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = 1
            ' In this block, controller 2 differs from controller 1 only in its selected index and
            ' its name. The expand, expert mode and P values are the same.
            PiControllerControl2.pbchk_ExpandControl = False
            PiControllerControl2.psControlName = "PI controller 2"
            PiControllerControl2.pbchk_ExpertMode_Visible = True 'V 5.3
            PiControllerControl2.pdP1Value = 1.0
            PiControllerControl2.pdP2Value = 1.0
            PiControllerControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        End If
        '****************************************************************
        'Slope Limiter
        If (True) Then
            ' The slope limiter gets no list, selected index or tooltip here, only its collapsed
            ' state and its name.
            SlopeLimiterControl.pbchk_ExpandControl = False
            SlopeLimiterControl.psControlName = "Slope limiter"
            ' Called after pbchk_ExpandControl is assigned. The comparators and the level detector
            ' below use the same order: flags first, then chk_ExpandControl_DoWork, then the back
            ' colour reset.
            SlopeLimiterControl.chk_ExpandControl_DoWork()
            ' Only the slope limiter runs ps_ExpertModeCheck in this method.
            SlopeLimiterControl.ps_ExpertModeCheck()
            SlopeLimiterControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        End If
        '****************************************************************
        'Difference Multiplier
        If (True) Then

            ' The difference multipliers get no psControlName here, unlike most controls in this
            ' method. They get a tooltip instead.
            DifferenceMultiplierControl1.pbchk_ExpandControl = False
            ' vbCrLf is a carriage return and line feed, so the tooltip shows as two lines,
            ' breaking after the description of the multiplier.
            DifferenceMultiplierControl1.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & vbCrLf & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
            ' Both difference multipliers start on position 9 of the multiplicand list that the
            ' control itself provides. No entries are added to that list here.
            DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9
            DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

            ' The multiplier of controller 2 gets the same collapsed state, index 9 and back
            ' colour reset as controller 1. Only the deviation named in the tooltip differs.
            DifferenceMultiplierControl2.pbchk_ExpandControl = False
            DifferenceMultiplierControl2.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & vbCrLf & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
            DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9
            DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        End If
        '****************************************************************
        'DegaussTreshholdComparator
        If (True) Then
            ' The degaussing comparator gets no tooltip here. It starts collapsed and with
            ' pbchk_ComparatorActivated cleared.
            DegaussTreshholdComparatorControl.pbchk_ExpandControl = False
            DegaussTreshholdComparatorControl.psControlName = "Degaussing compara."
            DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = False
            ' The activation flag and the collapsed state are both set before
            ' chk_ExpandControl_DoWork, the same order as for the slope limiter.
            DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
            DegaussTreshholdComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        End If

        '****************************************************************
        'V5V6_Comparator
        If (True) Then
            ' The V5V6 comparator follows the degaussing comparator step for step, and only its
            ' name differs.
            V5V6ComparatorControl.pbchk_ExpandControl = False
            V5V6ComparatorControl.psControlName = "V5V6 comparator"
            V5V6ComparatorControl.pbchk_ComparatorActivated = False
            V5V6ComparatorControl.chk_ExpandControl_DoWork()
            V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        End If

        '****************************************************************
        'UStaticValueControl
        If (True) Then
            ' U static value gets neither an activation flag nor a chk_ExpandControl_DoWork call,
            ' unlike the comparators. Only its collapsed state, name and back colour reset are
            ' set.
            UStaticValueControl.pbchk_ExpandControl = False
            UStaticValueControl.psControlName = "U static value"
            UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        End If
        '****************************************************************
        'ERLControl
        If (True) Then
            ' The ERL control takes the same first steps as the other two comparators and then
            ' adds threshold label texts and a tooltip.
            ERLControl.pbchk_ExpandControl = False
            ERLControl.psControlName = "ERL control"
            ' The comparator starts with pbchk_ComparatorActivated cleared, as on the degaussing
            ' and V5V6 comparators.
            ERLControl.pbchk_ComparatorActivated = False
            ' These two label texts are set only for the ERL control. The degaussing and V5V6
            ' comparators keep the labels their control shows.
            ERLControl.psComparatorOffThresholdLabelText = "UERLOn"
            ' The off threshold label gets "UERLOn" and the on threshold label gets "UERLSetVal",
            ' as assigned on these two lines.
            ERLControl.psComparatorOnThresholdLabelText = "UERLSetVal"
            ERLControl.psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."

            ' chk_ExpandControl_DoWork runs after the labels and the tooltip are written, so it
            ' follows every property assigned in this block.
            ERLControl.chk_ExpandControl_DoWork()
            ERLControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        End If
        '****************************************************************
        'LevelDetector
        If (True) Then
            ' psControlName is the only text set for the level detector; no tooltip is given.
            LevelDetectorControl.psControlName = "Current level detector"
            ' The level detector starts deactivated, like the three comparators, before
            ' chk_ExpandControl_DoWork runs. It gets no pbchk_ExpandControl assignment here.
            LevelDetectorControl.pbLevelDetectorActivated = False
            ' Called after pbLevelDetectorActivated is cleared, in the same place it takes for the
            ' comparators.
            LevelDetectorControl.chk_ExpandControl_DoWork()
            LevelDetectorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        End If
        '****************************************************************
        'Init Controls
        If (True) Then

            ' Both adder switch labels start on the empty switch images from the project
            ' resources.
            lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25 'global resource
            ' The two labels get different images: DU for summand 1 and UD for summand 2. Each
            ' My.Resources property returns the image stored under that name in the project
            ' resources.
            lbl_SwitchAdderSummand2.Image = My.Resources.Switch_UD_Empty_29x25 'global resource 
        End If

    End Sub


    ''' <summary>
    ''' Keeps the checkbox colour and text in step with Checked. Both branches set both properties,
    ''' so neither is left over from the previous state.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        ' The handler declares no parameters, which Visual Basic accepts for a Handles clause. It
        ' reads the new state from the control itself, so it runs the same way whether Checked was
        ' changed by a click or by code.
        If (chk_ControllerLiveView.Checked) Then
            ' The checked state pairs green with "Live View Enabled". Both colours are read from
            ' mod_Constants.ProjectWideConstants and are not defined here.
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            ' The unchecked state pairs coral with "Live View Disabled".
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' Sender and e are not used. The click only starts the send of this tab's parameters.
    ''' </summary>
    Private Sub btn_WriteTabParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteTabParam.Click
        ' The send starts directly on the click. Nothing here validates or confirms the values
        ' first, and the live view checkbox is not consulted.
        SendControllerConfTabParameters()
    End Sub

End Class
End Namespace
