' Sets up the controller configuration tab of frm_MFU_SE_7_3. ControllerConfiguration_InitControls
' fills each multiplexer control with its list of selectable signal sources and picks a default
' entry by position. It also sets display names, tool tips and which expand and inverted-output
' options are visible, then calls ChangeAllFieldBackColorsToUnchangedFieldContent on each control.
' Two event handlers sit beside it: one recolours and relabels the live-view checkbox when it
' toggles, and one hands the write button's click to SendControllerConfTabParameters. The items of
' a list must be added before its index is selected, because each index points into the list built
' just before it.
Imports ACU_Controls
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants


Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


#Region "Controller Init Routine"
    ''' <summary>
    ''' Every block follows the same order: clear the item list, add the entries in a fixed order,
    ''' select a default by position, set options and text, then call
    ''' ChangeAllFieldBackColorsToUnchangedFieldContent. Because each list is cleared first, running
    ''' this routine again rebuilds the lists instead of appending duplicates. piMuxSelectedIndex
    ''' refers to an entry's position in its list, so inserting or reordering an Add shifts the
    ''' meaning of the default index in that block.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        'Setting up the fields input and mux fields

        'Muxed_SetValue_A"
        'Muxed_SetValue_B"
        'SetValue_C" 
        'SetValue_D"
        'Actual_Value_A" 
        'Actual_Value_B"
        'FunctionGenerator" 
        'Controller_1_USIMUX" 
        'Controller_2_USIMUX" 
        'Controller_1_P_Part"
        'Controller_1_I_Part" 
        'Controller_1_PI_Part" 
        'Controller_2_Difference"
        'Controller_2_P_Part" 
        'Controller_2_I_Part" 
        'Controller_2_PI_Part" 
        'Addermux_1_OUT" 
        'Addermux_2_OUT" 
        'Controller_1_Difference" 
        'Controller_2_SetValueMUX" 
        'Controller_1_SetValueMUX" 
        'Slope_Limiter_C1_OUT" 
        'Slope_Limiter_C2_OUT" 
        'ERL_Control_Out" 
        'U_Static_Out" 
        'DAC_1_USIMUX"
        'DAC_2_USIMUX" 
        'Adder_Sum_1"
        'Adder_Sum_2"

        'Disabled,Muxed_SetValue_A,Muxed_SetValue_B,SetValue_C,SetValue_D,Actual_Value_A,Actual_Value_B,FunctionGenerator
        '                                   Controller_1_USIMUX,Controller_2_USIMUX

        MuxControlSetValue1.pcboMuxItems.Clear()
        ' Entry 0 is Disabled in every multiplexer list built here, so an index of 0 always
        ' selects the disabled source.
        MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlSetValue1.pcboMuxItems.Add("SetValue_C")
        MuxControlSetValue1.pcboMuxItems.Add("SetValue_D")
        MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_A")
        MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_B")
        MuxControlSetValue1.pcboMuxItems.Add("FunctionGenerator")
        ' The two USIMUX entries sit at positions 8 and 9, so this list has ten entries, numbered
        ' 0 to 9.
        MuxControlSetValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlSetValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Index 1 counts from Disabled at 0, so controller 1's set value defaults to
        ' Muxed_SetValue_A.
        MuxControlSetValue1.piMuxSelectedIndex = 1
        ' The expand button is shown but the control starts collapsed, and the inverted-output
        ' checkbox is shown too; the DAC multiplexers further down hide the expand button instead.
        MuxControlSetValue1.pbExpandControlButtonVisible = True
        MuxControlSetValue1.pbchk_ExpandControl = False
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue1.psControlName = "Set value contr.1"
        MuxControlSetValue1.psToolTip = "The set value of controller 1 is determined with this multiplexer."
        ' Comes after every other setting in the block, so whatever this call does to the field
        ' colours applies to the values just assigned.
        MuxControlSetValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Set up Mux for actual controller 1 value multiplexer field
        'Disabled,Muxed_SetValue_A,Muxed_SetValue_B,SetValue_C,SetValue_D,Actual_Value_A,Actual_Value_B,FunctionGenerator
        '                                   Controller_1_USIMUX,Controller_2_USIMUX
        MuxControlActualValue1.pcboMuxItems.Clear()
        ' Same ten entries in the same order as the set-value list of controller 1, so an index
        ' picks the same source in both lists.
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
        ' Index 5 is Actual_Value_A (Disabled 0, Muxed_SetValue_A 1, Muxed_SetValue_B 2,
        ' SetValue_C 3, SetValue_D 4, Actual_Value_A 5), which makes it controller 1's default
        ' actual value.
        MuxControlActualValue1.piMuxSelectedIndex = 5
        MuxControlActualValue1.pbExpandControlButtonVisible = True
        MuxControlActualValue1.pbchk_ExpandControl = False
        MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue1.psControlName = "Actual value contr.1"
        MuxControlActualValue1.psToolTip = "The current value of controller 1 is determined with this multiplexer."
        MuxControlActualValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()


        'Set up Mux for setvalue  controller 2 multiplexer field
        'Disabled,Muxed_SetValue_A,Muxed_SetValue_B,SetValue_C,SetValue_D,Actual_Value_A,Actual_Value_B,FunctionGenerator
        '                                    Addermux_1_OUT,Controller_1_Difference,
        '                                   Controller_1_USIMUX,Controller_2_USIMUX

        MuxControlSetValue2.pcboMuxItems.Clear()
        ' This list holds 13 entries, 0 to 12. Beyond the common eight sources it adds the adder 1
        ' output, controller 1's difference and controller 1's set-value multiplexer output.
        MuxControlSetValue2.pcboMuxItems.Add("Disabled")
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlSetValue2.pcboMuxItems.Add("SetValue_C")
        MuxControlSetValue2.pcboMuxItems.Add("SetValue_D")
        MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_A")
        MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_B")
        MuxControlSetValue2.pcboMuxItems.Add("FunctionGenerator")
        ' From position 8 onward the order departs from the controller 1 lists: Addermux_1_OUT is
        ' 8, Controller_1_Difference 9, and the USIMUX entries move to 10 and 11. The same index
        ' therefore does not pick the same source as in MuxControlSetValue1.
        MuxControlSetValue2.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Controller_1_SetValueMUX appears only in this list; the actual-value list of controller
        ' 2 stops at index 11.
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_SetValueMUX")
        ' Index 0 leaves controller 2's set value on Disabled by default.
        MuxControlSetValue2.piMuxSelectedIndex = 0
        MuxControlSetValue2.pbExpandControlButtonVisible = True
        MuxControlSetValue2.pbchk_ExpandControl = False
        MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue2.psControlName = "Set value contr.2"
        MuxControlSetValue2.psToolTip = "The set value of controller 2 is determined with this multiplexer."
        MuxControlSetValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Set up Mux for actual value
        'Disabled,Muxed_SetValue_A,Muxed_SetValue_B,SetValue_C,SetValue_D,Actual_Value_A,Actual_Value_B,FunctionGenerator
        '                                   Addermux_1_OUT,Controller_1_Difference
        '                                   Controller_1_USIMUX,Controller_2_USIMUX
        MuxControlActualValue2.pcboMuxItems.Clear()
        ' Twelve entries, 0 to 11: the controller 2 set-value list without its last entry.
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
        ' Also defaults to Disabled, so with default settings both inputs of controller 2 start
        ' off.
        MuxControlActualValue2.piMuxSelectedIndex = 0
        MuxControlActualValue2.pbExpandControlButtonVisible = True
        MuxControlActualValue2.pbchk_ExpandControl = False
        MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue2.psControlName = "Actual value contr.2"
        MuxControlActualValue2.psToolTip = "The current value of controller 2 is determined with this multiplexer."
        MuxControlActualValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()


        muxc_Adder1Summand1.pcboMuxItems.Clear()
        'Disabled,Muxed_SetValue_A,Muxed_SetValue_B,SetValue_C,SetValue_D,Actual_Value_A,Actual_Value_B,FunctionGenerator
        '                                    Controller_1_Difference,Controller_1_P_Part,Controller_1_I_Part,Controller_1_PI_Part,
        '                           Switched_Contr.OUT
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
        ' Switched_Contr.OUT is the last entry, index 12, and appears in no other list in this
        ' routine.
        muxc_Adder1Summand1.pcboMuxItems.Add("Switched_Contr.OUT")
        ' Index 11 counts to Controller_1_PI_Part (8 Difference, 9 P, 10 I, 11 PI). Summand 1 of
        ' adder 1 thus defaults to controller 1's PI output, not to the switched output at 12.
        muxc_Adder1Summand1.piMuxSelectedIndex = 11
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"
        muxc_Adder1Summand1.psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        muxc_Adder1Summand2.pcboMuxItems.Clear()
        'Disabled,Muxed_SetValue_A,Muxed_SetValue_B,SetValue_C,SetValue_D,Actual_Value_A,Actual_Value_B,FunctionGenerator
        '                              Controller_1_Difference,Controller_1_P_Part,Controller_1_I_Part,Controller_1_PI_Part,
        '                           Controller_2_Difference,Controller_2_P_Part,Controller_2_I_Part,Controller_2_PI_Part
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
        ' Defaults to Disabled, so by default only summand 1 feeds adder 1.
        muxc_Adder1Summand2.piMuxSelectedIndex = 0
        muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        muxc_Adder1Summand2.pbchk_ExpandControl = False
        muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"
        muxc_Adder1Summand2.psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        muxc_Adder2Summand1.pcboMuxItems.Clear()
        'Disabled,Muxed_SetValue_A,Muxed_SetValue_B,SetValue_C,SetValue_D
        '                              Controller_1_P_Part,Controller_1_I_Part,Controller_1_PI_Part
        '                               Controller_2_P_Part,Controller_2_I_Part,Controller_2_PI_Part
        '                              Controller_1_USIMUX,Controller_2_USIMUX
        muxc_Adder2Summand1.pcboMuxItems.Add("Disabled")
        ' Adder 2's summand lists leave out Actual_Value_A, Actual_Value_B, FunctionGenerator and
        ' both differences. Index 5 here is therefore Controller_1_P_Part, not Actual_Value_A as
        ' in the adder 1 lists.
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
        ' Starts Disabled.
        muxc_Adder2Summand1.piMuxSelectedIndex = 0
        muxc_Adder2Summand1.pbExpandControlButtonVisible = True
        muxc_Adder2Summand1.pbchk_ExpandControl = False
        muxc_Adder2Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder2Summand1.psControlName = "Adder 2 summand 1"
        muxc_Adder2Summand1.psToolTip = "The summand 1 of adder 2 is determined with this multiplexer."
        muxc_Adder2Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Built with the same 13 entries (0 to 12) in the same order as summand 1 of adder 2, so
        ' an index names the same source in both.
        muxc_Adder2Summand2.pcboMuxItems.Clear()
        'Disabled,Muxed_SetValue_A,Muxed_SetValue_B,SetValue_C,SetValue_D
        '                              Controller_1_P_Part,Controller_1_I_Part,Controller_1_PI_Part
        '                           Controller_2_P_Part,Controller_2_I_Part,Controller_2_PI_Part
        '                          Controller_1_USIMUX,Controller_2_USIMUX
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
        ' Both summands of adder 2 start Disabled.
        muxc_Adder2Summand2.piMuxSelectedIndex = 0
        muxc_Adder2Summand2.pbExpandControlButtonVisible = True
        muxc_Adder2Summand2.pbchk_ExpandControl = False
        muxc_Adder2Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder2Summand2.psControlName = "Adder 2 summand 2"
        muxc_Adder2Summand2.psToolTip = "The summand 2 of adder 2 is determined with this multiplexer."
        muxc_Adder2Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Only the tool tips of the two adder limit controls are set in this routine; their other
        ' properties keep the values they already hold.
        mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."
        mmc_Adder2.psToolTip = "Allows limit setting of adder 2 output voltage."

        'Set up Mux for DAC1
        'Disabled,Controller_1_SetValue,Controller_2_SetValue,SetValue_C,SetValue_D,
        '                                Slope_Limiter_C1_OUT,
        '                            Controller_1_Difference,Controller_2_Difference,FunctionGenerator
        '                                DAC_1_USIMUX,DAC_2_USIMUX,
        '                                Controller_1_P_Part,Controller_1_I_Part,Controller_1_PI_Part
        'ERL_Control_Out,U_Static_Out
        MuxControlDAC1.pcboMuxItems.Clear()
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
        ' Index 1 routes Controller_1_SetValue to DAC 1 by default.
        MuxControlDAC1.piMuxSelectedIndex = 1
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        ' Unlike the controller and adder multiplexers, the DAC multiplexers hide the expand
        ' button and get no control name or tool tip here.
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()


        'Disabled,Controller_1_Actual_Value,SetValue_B,Actual_Value_A,Actual_Value_B,
        '                           Slope_Limiter_C2_OUT
        '                           Controller_1_Difference,Controller_2_Difference,
        '                           DAC_1_USIMUX,DAC_2_USIMUX,
        '                           Controller_1_P_Part,Controller_1_I_Part,Controller_1_PI_Part
        'ERL_Control_Out,U_Static_Out
        MuxControlDAC2.pcboMuxItems.Clear()
        ' DAC 2's list is not a copy of DAC 1's. Positions 1 to 5 hold Controller_1_Actual_Value,
        ' SetValue_B, Actual_Value_A, Actual_Value_B and Slope_Limiter_C2_OUT, and there is no
        ' FunctionGenerator, giving 15 entries, 0 to 14.
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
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
        MuxControlDAC2.pcboMuxItems.Add("U_Static_Out")
        ' Index 1 makes Controller_1_Actual_Value the default DAC 2 source, alongside DAC 1's
        ' default of controller 1's set value.
        MuxControlDAC2.piMuxSelectedIndex = 1
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Disabled,Controller_1_Difference,Controller_2_Difference
        '                           DAC_1_USIMUX,DAC_2_USIMUX,
        '                           Controller_1_P_Part,Controller_1_I_Part,Controller_1_PI_Part,
        '                           Controller_2_P_Part,Controller_2_I_Part,Controller_2_PI_Part
        '                           Adder_Sum_1,
        '                           Adder_Sum_2,ERL_Control_Out,U_Static_Out,FunctionGenerator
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
        ' Index 1 is Controller_1_Difference here, because this list has no set-value entries
        ' before it.
        MuxControlDAC3.piMuxSelectedIndex = 1
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Disabled,Controller_1_SetValue,Controller_2_SetValue
        '                           DAC_1_USIMUX,DAC_2_USIMUX,
        '                           Controller_1_P_Part,Controller_1_I_Part,Controller_1_PI_Part
        '                           Controller_2_P_Part,Controller_2_I_Part,Controller_2_PI_Part
        '                           Adder_Sum_1,Adder_Sum_2
        '                           ERL_Control_Out,U_Static_Out
        '                           FunctionGenerator
        MuxControlDAC4.pcboMuxItems.Clear()
        ' DAC 4 matches DAC 3 except at positions 1 and 2, which hold the two controller set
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
        ' DAC 4 is the only DAC that starts Disabled.
        MuxControlDAC4.piMuxSelectedIndex = 0
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbExpandControlButtonVisible = False
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Both PI controllers get the same seven entries for the P2 enable comparator input, in
        ' the same order. Unlike the multiplexers these lists have no Disabled entry, so index 0
        ' is a real signal.
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Clear()
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
        ' Index 0 selects Controller 1 Deviation, so controller 1's comparator defaults to its own
        ' deviation.
        PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = 0
        PiControllerControl1.pbchk_ExpandControl = False
        PiControllerControl1.psControlName = "PI controller 1"
        PiControllerControl1.pbchk_ExpertMode_Visible = True
        ' Combined comparator logic starts off and both P values start at 1.0.
        PiControllerControl1.pbP2LogicCombinedComparatorEnable = False
        PiControllerControl1.pbCoeffSelectorImplemented = True
        PiControllerControl1.pdP1Value = 1.0#
        PiControllerControl1.pdP2Value = 1.0#
        ' Called last here as in the multiplexer blocks, after all values are assigned.
        PiControllerControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()


        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Clear()
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
        ' Index 1 selects Controller 2 Deviation, so each controller defaults to its own
        ' deviation.
        PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = 1
        PiControllerControl2.pbchk_ExpandControl = False
        PiControllerControl2.psControlName = "PI controller 2"
        PiControllerControl2.pbchk_ExpertMode_Visible = True
        PiControllerControl2.pbP2LogicCombinedComparatorEnable = False
        ' Besides the comparator index, this False is the only setting that differs from
        ' controller 1, which sets the coefficient selector flag to True.
        PiControllerControl2.pbCoeffSelectorImplemented = False
        PiControllerControl2.pdP1Value = 1.0#
        PiControllerControl2.pdP2Value = 1.0#
        PiControllerControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Expert-mode visibility and the collapsed state are assigned first, and only then are
        ' chk_ExpandControl_DoWork and ps_ExpertModeCheck called, so both calls run after the
        ' values just set.
        SlopeLimiterControl_C1.pbchk_ExpertModeVisible = True
        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        ' Both slope limiters get the same display name.
        SlopeLimiterControl_C1.psControlName = "Slope limiter"
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.ps_ExpertModeCheck()
        SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same sequence for the C2 limiter as for C1: flags first, then the two calls, then the
        ' colour reset.
        SlopeLimiterControl_C2.pbchk_ExpertModeVisible = True
        SlopeLimiterControl_C2.pbchk_ExpandControl = False
        SlopeLimiterControl_C2.psControlName = "Slope limiter"
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C2.ps_ExpertModeCheck()
        SlopeLimiterControl_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        DifferenceMultiplierControl1.pbchk_ExpandControl = False
        ' The tool tip breaks into two lines with Chr(13) & Chr(10), a carriage return followed by
        ' a line feed.
        DifferenceMultiplierControl1.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & Chr(13) & Chr(10) & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' Both difference multipliers start at multiplier index 9; the item list that this index
        ' points into is not filled in this routine.
        DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9
        DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        DifferenceMultiplierControl2.pbchk_ExpandControl = False
        DifferenceMultiplierControl2.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & Chr(13) & Chr(10) & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9
        DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        'DegaussTreshholdComparatorControl
        DegaussTreshholdComparatorControl.pbchk_ExpandControl = False
        ' The comparator starts collapsed and deactivated, and chk_ExpandControl_DoWork runs only
        ' after both flags are set.
        DegaussTreshholdComparatorControl.psControlName = "Degaussing compara."
        DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = False
        DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
        DegaussTreshholdComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        'V5V6ComparatorControl
        V5V6ComparatorControl.pbchk_ExpandControl = False
        ' Same order as for the degaussing comparator: collapse and deactivate first, then DoWork,
        ' then the colour reset.
        V5V6ComparatorControl.psControlName = "V5V6 comparator"
        V5V6ComparatorControl.pbchk_ComparatorActivated = False
        V5V6ComparatorControl.chk_ExpandControl_DoWork()
        V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        'UStaticValueControl
        UStaticValueControl.pbchk_ExpandControl = False
        ' The U static value control gets only its collapsed state and name, with no DoWork call,
        ' unlike the comparators and slope limiters.
        UStaticValueControl.psControlName = "U static value"
        UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        'ERL Control
        ERLControl.pbchk_ExpandControl = False
        ERLControl.psControlName = "ERL control"
        ERLControl.pbchk_ComparatorActivated = False
        ' The ERL control reuses the comparator threshold labels: the off-threshold field is
        ' captioned UERLOn and the on-threshold field UERLSetVal.
        ERLControl.psComparatorOffThresholdLabelText = "UERLOn"
        ERLControl.psComparatorOnThresholdLabelText = "UERLSetVal"
        ERLControl.psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."
        ' DoWork runs after the labels, tool tip and activation flag are all set.
        ERLControl.chk_ExpandControl_DoWork()
        ERLControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The switch label beside summand 1 of adder 1 takes its starting picture from the project
        ' resources.
        lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25

    End Sub
#End Region

    ''' <summary>
    ''' The Handles clause uses relaxed delegate binding, so the handler can leave out sender and
    ''' event args.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        ' Colour and caption both follow Checked on every toggle, so the checkbox shows its state
        ' by colour and by wording.
        If chk_ControllerLiveView.Checked = True Then
            ' cColorLightGreen and cColorLightCoral come from the imported ProjectWideConstants.
            chk_ControllerLiveView.BackColor = cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            chk_ControllerLiveView.BackColor = cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' Passes the click straight to SendControllerConfTabParameters; sender and e are not used.
    ''' </summary>
    Private Sub btn_WriteTabParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteTabParam.Click
        Me.SendControllerConfTabParameters()
    End Sub
End Class
End Namespace
