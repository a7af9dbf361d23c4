' Sets up the controller-configuration page of the form: it fills the option lists of the
' multiplexer, PI controller, slope limiter, comparator and related user controls, picks a default
' entry for each, and sets their names, tooltips and expand or expert-mode flags. Each control
' block follows the same order: clear the list, add the options, choose a default index, set
' display flags, then reset the field colours to the unchanged state. Separately, the live-view
' check box updates its own colour and caption when toggled. The write button passes control to
' SendControllerConfTabParameters, which sends this tab's parameters.
Imports NationalInstruments.VisaNS
Imports System.Math
Imports System.Runtime.InteropServices
Imports ZedGraph
Imports System.Drawing.Drawing2D
Imports Message_Box

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_4
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Module specific constant region"
    'None
#End Region

#Region "Module specific variables region"
    'None
#End Region

#Region "Controller configuration module"
    ''' <summary>
    ''' Builds the default state of every configuration control on this tab, one control at a time.
    ''' Each selected index counts positions in the list built just above it, so inserting, removing
    ''' or reordering an Add line changes which source that default points to. The same source name
    ''' can sit at different positions in different lists. For example, FunctionGenerator is entry 7
    ''' for the controller muxes, entry 8 for DAC 1 and entry 15 for DAC 3, so an index never
    ''' carries over from one control to another.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()

        '###################################################################################################
        '########################### USIMUX SET CONTROL INPUT FOR SETVALUE LATER ###########################
        '###################################################################################################
        Me.MuxControlSetValue1.pcboMuxItems.Clear()
        ' The list is cleared before the adds, so running this initialisation again rebuilds the
        ' ten entries instead of appending a second copy. Disabled is added first so it takes
        ' index 0 in this list and in every mux list below.
        Me.MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        Me.MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_A")
        Me.MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_B")
        Me.MuxControlSetValue1.pcboMuxItems.Add("SetValue_C")
        Me.MuxControlSetValue1.pcboMuxItems.Add("SetValue_D")
        Me.MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_A")
        Me.MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_B")
        Me.MuxControlSetValue1.pcboMuxItems.Add("FunctionGenerator")
        Me.MuxControlSetValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        Me.MuxControlSetValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Counting from Disabled at 0, index 1 selects Muxed_SetValue_A as the default set-value
        ' source for controller 1.
        Me.MuxControlSetValue1.piMuxSelectedIndex = 1

        ' The mux shows its expand button but starts collapsed. Unlike the slope limiter and
        ' comparator blocks further down, no chk_ExpandControl_DoWork call follows for the muxes.
        Me.MuxControlSetValue1.pbExpandControlButtonVisible = True
        Me.MuxControlSetValue1.pbchk_ExpandControl = False
        Me.MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True

        ' Name and tooltip are plain display text shown on the control and do not affect which
        ' source is selected.
        Me.MuxControlSetValue1.psControlName = "Set value contr.1"

        Me.MuxControlSetValue1.psToolTip = "The set value of controller 1 is determined with this multiplexer."

        ' Each block ends with this call once its list, selection and flags are in place, so the
        ' unchanged colouring is applied to the final defaults and not to an intermediate state.
        Me.MuxControlSetValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '######################### USIMUX ACT CONTROL INPUT FOR ACTUAL VALUE LATER #########################
        '###################################################################################################
        Me.MuxControlActualValue1.pcboMuxItems.Clear()
        ' This list is identical to the controller 1 set-value list, so the same index refers to
        ' the same source in both.
        Me.MuxControlActualValue1.pcboMuxItems.Add("Disabled")
        Me.MuxControlActualValue1.pcboMuxItems.Add("Muxed_SetValue_A")
        Me.MuxControlActualValue1.pcboMuxItems.Add("Muxed_SetValue_B")
        Me.MuxControlActualValue1.pcboMuxItems.Add("SetValue_C")
        Me.MuxControlActualValue1.pcboMuxItems.Add("SetValue_D")
        Me.MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_A")
        Me.MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_B")
        Me.MuxControlActualValue1.pcboMuxItems.Add("FunctionGenerator")
        Me.MuxControlActualValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        Me.MuxControlActualValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Index 5 selects Actual_Value_A: 0 Disabled, 1 Muxed_SetValue_A, 2 Muxed_SetValue_B, 3
        ' SetValue_C, 4 SetValue_D, 5 Actual_Value_A.
        Me.MuxControlActualValue1.piMuxSelectedIndex = 5

        Me.MuxControlActualValue1.pbExpandControlButtonVisible = True
        Me.MuxControlActualValue1.pbchk_ExpandControl = False
        Me.MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True

        Me.MuxControlActualValue1.psControlName = "Actual value contr.1"

        Me.MuxControlActualValue1.psToolTip = "The current value of controller 1 is determined with this multiplexer."

        Me.MuxControlActualValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '########################### USIMUX SET CONTROL INPUT FOR SETVALUE LATER ###########################
        '###################################################################################################
        Me.MuxControlSetValue2.pcboMuxItems.Clear()
        ' Controller 2's set-value list has 13 entries. After FunctionGenerator it adds
        ' Addermux_1_OUT and Controller_1_Difference, which shifts the two USIMUX entries to
        ' indexes 10 and 11 instead of 8 and 9 as in controller 1's lists.
        Me.MuxControlSetValue2.pcboMuxItems.Add("Disabled")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_A")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_B")
        Me.MuxControlSetValue2.pcboMuxItems.Add("SetValue_C")
        Me.MuxControlSetValue2.pcboMuxItems.Add("SetValue_D")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_A")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_B")
        Me.MuxControlSetValue2.pcboMuxItems.Add("FunctionGenerator")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Addermux_1_OUT")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Controller_1_Difference")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        Me.MuxControlSetValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Controller_1_SetValueMUX is offered only in this list, not in controller 2's
        ' actual-value list, so the two controller 2 lists have different lengths: 13 here and 12
        ' there.
        Me.MuxControlSetValue2.pcboMuxItems.Add("Controller_1_SetValueMUX")
        ' Index 0 means controller 2's set-value input starts as Disabled.
        Me.MuxControlSetValue2.piMuxSelectedIndex = 0

        Me.MuxControlSetValue2.pbExpandControlButtonVisible = True
        Me.MuxControlSetValue2.pbchk_ExpandControl = False
        Me.MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True

        Me.MuxControlSetValue2.psControlName = "Set value contr.2"

        Me.MuxControlSetValue2.psToolTip = "The set value of controller 2 is determined with this multiplexer."

        Me.MuxControlSetValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '######################### USIMUX ACT CONTROL INPUT FOR ACTUAL VALUE LATER #########################
        '###################################################################################################
        Me.MuxControlActualValue2.pcboMuxItems.Clear()
        ' Same order as the controller 2 set-value list minus its last entry, so indexes 0 to 11
        ' name the same sources in both lists.
        Me.MuxControlActualValue2.pcboMuxItems.Add("Disabled")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Muxed_SetValue_A")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Muxed_SetValue_B")
        Me.MuxControlActualValue2.pcboMuxItems.Add("SetValue_C")
        Me.MuxControlActualValue2.pcboMuxItems.Add("SetValue_D")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_A")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_B")
        Me.MuxControlActualValue2.pcboMuxItems.Add("FunctionGenerator")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Addermux_1_OUT")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Controller_1_Difference")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        Me.MuxControlActualValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Controller 2's actual-value input also starts Disabled, so by default only controller 1
        ' has both inputs routed.
        Me.MuxControlActualValue2.piMuxSelectedIndex = 0

        Me.MuxControlActualValue2.pbExpandControlButtonVisible = True
        Me.MuxControlActualValue2.pbchk_ExpandControl = False
        Me.MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True

        Me.MuxControlActualValue2.psControlName = "Actual value contr.2"

        Me.MuxControlActualValue2.psToolTip = "The current value of controller 2 is determined with this multiplexer."

        Me.MuxControlActualValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '################################### ADDER 1 SUMMAND 1 MULTIPLEXER #################################
        '###################################################################################################
        Me.muxc_Adder1Summand1.pcboMuxItems.Clear()
        ' Adder 1 summand 1 can take controller 1's internal signals (difference, P, I, PI parts),
        ' as well as the switched controller output and the controller 1 slope limiter output.
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Muxed_SetValue_A")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Muxed_SetValue_B")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_C")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_D")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Actual_Value_A")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Actual_Value_B")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("FunctionGenerator")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_Difference")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_P_Part")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_I_Part")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_PI_Part")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Switched_Contr.OUT")
        Me.muxc_Adder1Summand1.pcboMuxItems.Add("Slope_Limiter_C1_OUT")
        Me.muxc_Adder1Summand1.piMuxSelectedIndex = 11

        Me.muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        Me.muxc_Adder1Summand1.pbchk_ExpandControl = False
        Me.muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True

        Me.muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"

        Me.muxc_Adder1Summand1.psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."

        Me.muxc_Adder1Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '################################### ADDER 1 SUMMAND 2 MULTIPLEXER #################################
        '###################################################################################################
        Me.muxc_Adder1Summand2.pcboMuxItems.Clear()
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Muxed_SetValue_A")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Muxed_SetValue_B")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_C")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_D")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Actual_Value_A")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Actual_Value_B")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("FunctionGenerator")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_Difference")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_P_Part")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_I_Part")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_PI_Part")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_Difference")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_P_Part")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_I_Part")
        Me.muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
        ' Starts Disabled, so with these defaults adder 1 has only summand 1, the controller 1 PI
        ' part, as an input.
        Me.muxc_Adder1Summand2.piMuxSelectedIndex = 0

        Me.muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        Me.muxc_Adder1Summand2.pbchk_ExpandControl = False
        Me.muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True

        Me.muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"

        Me.muxc_Adder1Summand2.psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."

        Me.muxc_Adder1Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '################################### ADDER 2 SUMMAND 1 MULTIPLEXER #################################
        '###################################################################################################
        Me.muxc_Adder2Summand1.pcboMuxItems.Clear()
        ' Adder 2 lists have no actual values, no function generator and no difference signals.
        ' After SetValue_D at index 4, the controller 1 parts follow at indexes 5 to 7, the
        ' controller 2 parts at 8 to 10 and the two USIMUX entries at 11 and 12.
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Disabled")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Muxed_SetValue_A")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Muxed_SetValue_B")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_C")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_D")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_P_Part")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_I_Part")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_PI_Part")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_P_Part")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_I_Part")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_PI_Part")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_USIMUX")
        Me.muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Both adder 2 summands start Disabled.
        Me.muxc_Adder2Summand1.piMuxSelectedIndex = 0

        Me.muxc_Adder2Summand1.pbExpandControlButtonVisible = True
        Me.muxc_Adder2Summand1.pbchk_ExpandControl = False
        Me.muxc_Adder2Summand1.pbInvertedOutputCheckBoxVisible = True

        Me.muxc_Adder2Summand1.psControlName = "Adder 2 summand 1"

        Me.muxc_Adder2Summand1.psToolTip = "The summand 1 of adder 2 is determined with this multiplexer."

        Me.muxc_Adder2Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '################################### ADDER 2 SUMMAND 2 MULTIPLEXER #################################
        '###################################################################################################
        Me.muxc_Adder2Summand2.pcboMuxItems.Clear()
        ' Same 13 entries in the same order as adder 2 summand 1, so an index means the same
        ' source for both summands.
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Disabled")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Muxed_SetValue_A")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Muxed_SetValue_B")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("SetValue_C")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("SetValue_D")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_P_Part")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_I_Part")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_PI_Part")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_P_Part")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_I_Part")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_USIMUX")
        Me.muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_USIMUX")
        ' Index 0 is Disabled here as well.
        Me.muxc_Adder2Summand2.piMuxSelectedIndex = 0

        Me.muxc_Adder2Summand2.pbExpandControlButtonVisible = True
        Me.muxc_Adder2Summand2.pbchk_ExpandControl = False
        Me.muxc_Adder2Summand2.pbInvertedOutputCheckBoxVisible = True

        Me.muxc_Adder2Summand2.psControlName = "Adder 2 summand 2"

        Me.muxc_Adder2Summand2.psToolTip = "The summand 2 of adder 2 is determined with this multiplexer."
        Me.muxc_Adder2Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Only the tooltips of the two adder limit controls are set; their values keep whatever
        ' state the controls themselves start with.
        Me.mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."
        Me.mmc_Adder2.psToolTip = "Allows limit setting of adder 2 output voltage."


        '******************************************************************************
        Me.MuxControlDAC1.pcboMuxItems.Clear()
        ' DAC 1's list starts with the two controller set values and also offers the DAC USIMUX
        ' signals, ERL output and U static output, for 16 entries in all.
        Me.MuxControlDAC1.pcboMuxItems.Add("Disabled")
        Me.MuxControlDAC1.pcboMuxItems.Add("Controller_1_SetValue")
        Me.MuxControlDAC1.pcboMuxItems.Add("Controller_2_SetValue")
        Me.MuxControlDAC1.pcboMuxItems.Add("SetValue_C")
        Me.MuxControlDAC1.pcboMuxItems.Add("SetValue_D")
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
        Me.MuxControlDAC1.pcboMuxItems.Add("U_Static_Out")
        ' Index 1 routes Controller_1_SetValue to DAC 1 by default.
        Me.MuxControlDAC1.piMuxSelectedIndex = 1

        Me.MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        ' The DAC muxes hide the expand button, and no control name or tooltip is set for them,
        ' unlike the controller and adder muxes above.
        Me.MuxControlDAC1.pbExpandControlButtonVisible = False

        Me.MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()


        Me.MuxControlDAC2.pcboMuxItems.Clear()
        ' DAC 2's list is built from actual values and differences. It offers Slope_Limiter_C2_OUT
        ' where DAC 1 offers Slope_Limiter_C1_OUT, and it has 15 entries, with no
        ' FunctionGenerator.
        Me.MuxControlDAC2.pcboMuxItems.Add("Disabled")
        Me.MuxControlDAC2.pcboMuxItems.Add("Controller_1_Actual_Value")
        Me.MuxControlDAC2.pcboMuxItems.Add("SetValue_B")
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
        Me.MuxControlDAC2.pcboMuxItems.Add("U_Static_Out")
        ' Index 1 routes Controller_1_Actual_Value to DAC 2 by default, so DAC 1 and DAC 2
        ' together output controller 1's set and actual values.
        Me.MuxControlDAC2.piMuxSelectedIndex = 1
        Me.MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlDAC2.pbExpandControlButtonVisible = False

        Me.MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()


        Me.MuxControlDAC3.pcboMuxItems.Clear()
        ' DAC 3's list has no set or actual values. It starts with the two difference signals and
        ' adds both adder sums, giving 16 entries with FunctionGenerator last at index 15.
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
        Me.MuxControlDAC3.pcboMuxItems.Add("Adder_Sum_2")
        Me.MuxControlDAC3.pcboMuxItems.Add("ERL_Control_Out")
        Me.MuxControlDAC3.pcboMuxItems.Add("U_Static_Out")
        Me.MuxControlDAC3.pcboMuxItems.Add("FunctionGenerator")
        ' Index 1 routes Controller_1_Difference to DAC 3 by default.
        Me.MuxControlDAC3.piMuxSelectedIndex = 1
        Me.MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlDAC3.pbExpandControlButtonVisible = False
        Me.MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()


        Me.MuxControlDAC4.pcboMuxItems.Clear()
        ' DAC 4's list matches DAC 3's except that indexes 1 and 2 are the two controller set
        ' values instead of the two differences.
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
        Me.MuxControlDAC4.pcboMuxItems.Add("Adder_Sum_2")
        Me.MuxControlDAC4.pcboMuxItems.Add("ERL_Control_Out")
        Me.MuxControlDAC4.pcboMuxItems.Add("U_Static_Out")
        Me.MuxControlDAC4.pcboMuxItems.Add("FunctionGenerator")
        ' DAC 4 starts Disabled, the only DAC with no default signal.
        Me.MuxControlDAC4.piMuxSelectedIndex = 0
        Me.MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        Me.MuxControlDAC4.pbExpandControlButtonVisible = False


        Me.MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()


        '**************************************************************************************************************************

        '###################################################################################################
        '##################################### PI CONTROLLER 1 CONTROL #####################################
        '###################################################################################################
        'P2EN comparator in controller 1
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Clear()
        ' These seven entries are the input choices of the P2EN comparator inside PI controller 1.
        ' The same list, in the same order, is built for controller 2 below.
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        Me.PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
        ' Index 0 makes controller 1's comparator watch Controller 1 Deviation.
        Me.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = 0

        Me.PiControllerControl1.pbchk_ExpandControl = False

        Me.PiControllerControl1.psControlName = "PI controller 1"

        Me.PiControllerControl1.pbchk_ExpertMode_Visible = True
        ' The combined comparator logic starts switched off for both controllers.
        Me.PiControllerControl1.pbP2LogicCombinedComparatorEnable = False
        ' Only controller 1 is marked as having the coefficient selector; controller 2 sets this
        ' to False below, so the two PI controls differ here.
        Me.PiControllerControl1.pbCoeffSelectorImplemented = True
        ' Both P values start at 1 for both controllers.
        Me.PiControllerControl1.pdP1Value = 1
        Me.PiControllerControl1.pdP2Value = 1

        Me.PiControllerControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '##################################### PI CONTROLLER 2 CONTROL #####################################
        '###################################################################################################
        'P2EN comparator in controller 2
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Clear()
        ' Identical list to controller 1's, so indexes mean the same input for both comparators.
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        Me.PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
        ' Index 1 makes controller 2's comparator watch Controller 2 Deviation, so each controller
        ' compares its own deviation by default.
        Me.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = 1

        Me.PiControllerControl2.pbchk_ExpandControl = False

        Me.PiControllerControl2.psControlName = "PI controller 2"

        Me.PiControllerControl2.pbchk_ExpertMode_Visible = True
        Me.PiControllerControl2.pbP2LogicCombinedComparatorEnable = False
        ' Coefficient selector not available on controller 2.
        Me.PiControllerControl2.pbCoeffSelectorImplemented = False
        Me.PiControllerControl2.pdP1Value = 1
        Me.PiControllerControl2.pdP2Value = 1

        Me.PiControllerControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()


        '###################################################################################################
        '##################################### SLOPE LIMITER CONTROL 1 #####################################
        '###################################################################################################
        Me.SlopeLimiterControl_C1.pbchk_ExpertModeVisible = True
        ' The collapsed state is set before chk_ExpandControl_DoWork is called at the end of this
        ' block, so that routine runs with the new False value.
        Me.SlopeLimiterControl_C1.pbchk_ExpandControl = False

        Me.SlopeLimiterControl_C1.psControlName = "Slope limiter"

        ' Called explicitly after the flags above, so the expand and expert-mode handling acts on
        ' the values just set.
        Me.SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        Me.SlopeLimiterControl_C1.ps_ExpertModeCheck()

        Me.SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '##################################### SLOPE LIMITER CONTROL 2 #####################################
        '###################################################################################################
        Me.SlopeLimiterControl_C2.pbchk_ExpertModeVisible = True
        Me.SlopeLimiterControl_C2.pbchk_ExpandControl = False

        Me.SlopeLimiterControl_C2.psControlName = "Slope limiter"

        ' Same sequence as for slope limiter 1: set flags, then call the expand routine and the
        ' expert-mode check, then reset the colours.
        Me.SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        Me.SlopeLimiterControl_C2.ps_ExpertModeCheck()
        Me.SlopeLimiterControl_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '#################################### Difference Multiplier 1 ######################################
        '###################################################################################################
        Me.DifferenceMultiplierControl1.pbchk_ExpandControl = False
        ' The tooltip is split over two lines with vbCrLf; the same text, apart from the
        ' controller number, is used for multiplier 2.
        Me.DifferenceMultiplierControl1.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & vbCrLf & _
            "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' No multiplicand list is built in this method, so index 9 selects from the entries the
        ' multiplier control holds itself. Both multipliers use the same index.
        Me.DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9
        Me.DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '#################################### Difference Multiplier 2 ######################################
        '###################################################################################################
        Me.DifferenceMultiplierControl2.pbchk_ExpandControl = False
        Me.DifferenceMultiplierControl2.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & vbCrLf & _
            "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' Same default index as multiplier 1.
        Me.DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9
        Me.DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '######################################## degauss comparator #######################################
        '###################################################################################################
        Me.DegaussTreshholdComparatorControl.pbchk_ExpandControl = False
        ' The degaussing comparator starts collapsed and deactivated. Its expand routine is then
        ' run so the control shows the collapsed state.
        Me.DegaussTreshholdComparatorControl.psControlName = "Degaussing compara."
        Me.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = False
        Me.DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
        Me.DegaussTreshholdComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '######################################### V5 V6 comparator ########################################
        '###################################################################################################
        Me.V5V6ComparatorControl.pbchk_ExpandControl = False
        Me.V5V6ComparatorControl.psControlName = "V5V6 comparator"
        ' The V5V6 comparator follows the same sequence and also starts deactivated.
        Me.V5V6ComparatorControl.pbchk_ComparatorActivated = False
        Me.V5V6ComparatorControl.chk_ExpandControl_DoWork()
        Me.V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '###################################################################################################
        '########################################## U static value #########################################
        '###################################################################################################
        Me.UStaticValueControl.pbchk_ExpandControl = False
        ' The U static value control gets only a name and a collapsed state; no expand routine is
        ' called for it.
        Me.UStaticValueControl.psControlName = "U static value"
        Me.UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '########################################## ERL Control ############################################
        '###################################################################################################
        Me.ERLControl.pbchk_ExpandControl = False
        ' The ERL control starts with its comparator deactivated.
        Me.ERLControl.psControlName = "ERL control"
        Me.ERLControl.pbchk_ComparatorActivated = False
        ' The two threshold captions are replaced with ERL-specific labels; this changes only the
        ' displayed text.
        Me.ERLControl.psComparatorOffThresholdLabelText = "UERLOn"
        Me.ERLControl.psComparatorOnThresholdLabelText = "UERLSetVal"
        Me.ERLControl.psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."
        ' The expand routine runs after the captions and tooltip are set, then the colour reset
        ' comes last, as in the other blocks.
        Me.ERLControl.chk_ExpandControl_DoWork()
        Me.ERLControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '###################################################################################################
        '####################### SwitchDynamicUsed Control 1 Image ########################################
        '###################################################################################################
        Me.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25

    End Sub

    ''' <summary>
    ''' The handler takes no parameters, which VB accepts with a Handles clause. It only changes the
    ''' box's colour and caption to match its checked state; nothing else is started or stopped
    ''' here.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        'Here all needed custom settings are added depending on the state change
        'This can be everything happening with the control like changing display or so on

        If Me.chk_ControllerLiveView.Checked Then
            'BackColor => green
            Me.chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            ' Checked gives a green background with an Enabled caption.
            Me.chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            'BackColor => red
            Me.chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            ' Unchecked gives the light coral colour with a Disabled caption. Because both
            ' branches set the colour and text, the box always shows its current state after each
            ' change.
            Me.chk_ControllerLiveView.Text = "Live View Disabled"
        End If

    End Sub

    ''' <summary>
    ''' The write button ignores sender and e.
    ''' </summary>
    Private Sub btn_WriteTabParam_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteTabParam.Click
        ' All the sending work is in SendControllerConfTabParameters; this click handler adds no
        ' checks of its own.
        SendControllerConfTabParameters()
    End Sub
#End Region


End Class

End Namespace
