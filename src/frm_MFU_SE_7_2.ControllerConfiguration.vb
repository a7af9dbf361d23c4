' Sets up the controller configuration tab of this form. One initialisation routine gives each
' multiplexer, PI controller, slope limiter, comparator and related sub-control its choice list,
' default selection, expand state, caption and tooltip, and calls
' ChangeAllFieldBackColorsToUnchangedFieldContent on each as its last step. Each default index is
' a position in the list built just before it, so the order of Add calls alone fixes what an index
' means, and that meaning differs from one control to the next. The live-view check box handler
' recolours and relabels the box on every toggle. The write button hands the whole tab off to
' SendControllerConfTabParameters.
Option Strict On


Imports System.Windows.Forms.DataVisualization.Charting


Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

#Region "Controller Configuration"

#Region "IReceiveModuleConfiguration - Implementations"
    ''' <summary>
    ''' Brings every sub-control on the controller tab to a fixed starting state. Each multiplexer
    ''' block runs in the same order: clear the choice list, add the entries, pick the default
    ''' index, set visibility flags, caption and tooltip, then call
    ''' ChangeAllFieldBackColorsToUnchangedFieldContent once all values are in place. Every list is
    ''' cleared before it is filled, so running this routine again rebuilds the lists instead of
    ''' appending duplicates.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()



        '***********************************************'
        MuxControlSetValue1.pcboMuxItems.Clear()
        ' Entries are added straight after the list is cleared, so the position comments beside
        ' each Add stay true even on a repeat call.
        MuxControlSetValue1.pcboMuxItems.Add("Disabled")                 '0
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_A")         '1
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_B")         '2
        MuxControlSetValue1.pcboMuxItems.Add("SetValue_C")               '3
        MuxControlSetValue1.pcboMuxItems.Add("SetValue_D")               '4
        MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_A")           '5
        MuxControlSetValue1.pcboMuxItems.Add("Actual_Value_B")           '6
        MuxControlSetValue1.pcboMuxItems.Add("FunctionGenerator")        '7
        MuxControlSetValue1.pcboMuxItems.Add("Controller_1_USIMUX")     '8
        MuxControlSetValue1.pcboMuxItems.Add("Controller_2_USIMUX")     '9
        ' The index is assigned only after the list is rebuilt, so it points into the new entries.
        ' 1 selects Muxed_SetValue_A, making it the default set value source for controller 1.
        MuxControlSetValue1.piMuxSelectedIndex = 1
        MuxControlSetValue1.pbExpandControlButtonVisible = True
        MuxControlSetValue1.pbchk_ExpandControl = False
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue1.psControlName = "Set value contr.1"
        MuxControlSetValue1.psToolTip = "The set value of controller 1 is determined with this multiplexer."
        ' This is kept as the last step of the block so it acts on the defaults assigned above
        ' rather than on the control's earlier content. The same placement is used for every
        ' control in this routine.
        MuxControlSetValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************'
        MuxControlActualValue1.pcboMuxItems.Clear()
        MuxControlActualValue1.pcboMuxItems.Add("Disabled")                 '0
        MuxControlActualValue1.pcboMuxItems.Add("Muxed_SetValue_A")         '1
        MuxControlActualValue1.pcboMuxItems.Add("Muxed_SetValue_B")         '2
        MuxControlActualValue1.pcboMuxItems.Add("SetValue_C")               '3
        MuxControlActualValue1.pcboMuxItems.Add("SetValue_D")               '4
        MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_A")           '5
        MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_B")           '6
        MuxControlActualValue1.pcboMuxItems.Add("FunctionGenerator")        '7
        MuxControlActualValue1.pcboMuxItems.Add("Controller_1_USIMUX")     '8
        MuxControlActualValue1.pcboMuxItems.Add("Controller_2_USIMUX")     '9
        ' This list has the same ten entries as the set value multiplexer, but here index 5 picks
        ' Actual_Value_A as controller 1's default actual value source.
        MuxControlActualValue1.piMuxSelectedIndex = 5
        MuxControlActualValue1.pbExpandControlButtonVisible = True
        MuxControlActualValue1.pbchk_ExpandControl = False
        MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue1.psControlName = "Actual value contr.1"
        MuxControlActualValue1.psToolTip = "The current value of controller 1 is determined with this multiplexer."
        MuxControlActualValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' ''***********************************************'
        MuxControlSetValue2.pcboMuxItems.Clear()
        ' From position 8 on, this list diverges from the controller 1 lists. Addermux_1_OUT and
        ' Controller_1_Difference are inserted, which pushes Controller_1_USIMUX from 8 to 10, and
        ' Controller_1_SetValueMUX is added at 12. Indexes therefore cannot be copied between the
        ' two controllers' multiplexers.
        MuxControlSetValue2.pcboMuxItems.Add("Disabled")                       '0
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_A")               '1
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_B")               '2
        MuxControlSetValue2.pcboMuxItems.Add("SetValue_C")                     '3
        MuxControlSetValue2.pcboMuxItems.Add("SetValue_D")                     '4
        MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_A")                 '5
        MuxControlSetValue2.pcboMuxItems.Add("Actual_Value_B")                 '6
        MuxControlSetValue2.pcboMuxItems.Add("FunctionGenerator")              '7
        MuxControlSetValue2.pcboMuxItems.Add("Addermux_1_OUT")                 '8
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_Difference")       '9
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_USIMUX")           '10
        MuxControlSetValue2.pcboMuxItems.Add("Controller_2_USIMUX")           '11
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_SetValueMUX")      '12

        ' Index 0 is Disabled, so controller 2 has no set value source until one is chosen.
        MuxControlSetValue2.piMuxSelectedIndex = 0
        MuxControlSetValue2.pbExpandControlButtonVisible = True
        MuxControlSetValue2.pbchk_ExpandControl = False
        MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue2.psControlName = "Set value contr.2"
        MuxControlSetValue2.psToolTip = "The set value of controller 2 is determined with this multiplexer."
        MuxControlSetValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' ''***********************************************'
        MuxControlActualValue2.pcboMuxItems.Clear()
        ' This is the controller 2 set value list without the final Controller_1_SetValueMUX
        ' entry, which leaves twelve entries, 0 through 11.
        MuxControlActualValue2.pcboMuxItems.Add("Disabled")                       '0
        MuxControlActualValue2.pcboMuxItems.Add("Muxed_SetValue_A")               '1
        MuxControlActualValue2.pcboMuxItems.Add("Muxed_SetValue_B")               '2
        MuxControlActualValue2.pcboMuxItems.Add("SetValue_C")                     '3
        MuxControlActualValue2.pcboMuxItems.Add("SetValue_D")                     '4
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_A")                 '5
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_B")                 '6
        MuxControlActualValue2.pcboMuxItems.Add("FunctionGenerator")              '7
        MuxControlActualValue2.pcboMuxItems.Add("Addermux_1_OUT")                 '8
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_Difference")        '9
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_USIMUX")            '10
        MuxControlActualValue2.pcboMuxItems.Add("Controller_2_USIMUX")            '11


        MuxControlActualValue2.piMuxSelectedIndex = 0
        MuxControlActualValue2.pbExpandControlButtonVisible = True
        MuxControlActualValue2.pbchk_ExpandControl = False
        MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue2.psControlName = "Actual value contr.2"
        MuxControlActualValue2.psToolTip = "The current value of controller 2 is determined with this multiplexer."
        MuxControlActualValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' ''***********************************************'
        muxc_Adder1Summand1.pcboMuxItems.Clear()
        ' Adder 1 summand 1 offers controller 1 signals only after the common inputs, ending with
        ' Switched_Contr.OUT at 12.
        muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")                  '0
        muxc_Adder1Summand1.pcboMuxItems.Add("Muxed_SetValue_A")          '1
        muxc_Adder1Summand1.pcboMuxItems.Add("Muxed_SetValue_B")          '2
        muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_C")                '3
        muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_D")                '4
        muxc_Adder1Summand1.pcboMuxItems.Add("Actual_Value_A")            '5
        muxc_Adder1Summand1.pcboMuxItems.Add("Actual_Value_B")            '6
        muxc_Adder1Summand1.pcboMuxItems.Add("FunctionGenerator")         '7
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_Difference")  '8
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_P_Part")       '9
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_I_Part")       '10
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_PI_Part")      '11
        muxc_Adder1Summand1.pcboMuxItems.Add("Switched_Contr.OUT") '12

        ' 11 selects Controller_1_PI_Part. This makes summand 1 the only adder input in this
        ' routine that does not start Disabled.
        muxc_Adder1Summand1.piMuxSelectedIndex = 11
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"
        muxc_Adder1Summand1.psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' ''***********************************************'
        muxc_Adder1Summand2.pcboMuxItems.Clear()
        ' Summand 2 shares positions 0 to 11 with summand 1. It then lists the four controller 2
        ' signals at 12 to 15 in place of Switched_Contr.OUT, so index 12 means a different input
        ' on each summand of adder 1.
        muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")                  '0
        muxc_Adder1Summand2.pcboMuxItems.Add("Muxed_SetValue_A")          '1
        muxc_Adder1Summand2.pcboMuxItems.Add("Muxed_SetValue_B")          '2
        muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_C")                '3
        muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_D")                '4
        muxc_Adder1Summand2.pcboMuxItems.Add("Actual_Value_A")            '5
        muxc_Adder1Summand2.pcboMuxItems.Add("Actual_Value_B")            '6
        muxc_Adder1Summand2.pcboMuxItems.Add("FunctionGenerator")         '7
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_Difference")  '8
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_P_Part")       '9
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_I_Part")       '10
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_1_PI_Part")      '11
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_Difference")  '12
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_P_Part")       '13
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_I_Part")       '14
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_PI_Part")      '15

        muxc_Adder1Summand2.piMuxSelectedIndex = 0
        muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        muxc_Adder1Summand2.pbchk_ExpandControl = False
        muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"
        muxc_Adder1Summand2.psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' ''***********************************************'


        muxc_Adder2Summand1.pcboMuxItems.Clear()
        ' Adder 2's summand lists have no actual value entries, so from position 5 they differ
        ' from adder 1. For example, index 5 is Controller_1_P_Part here but Actual_Value_A on
        ' adder 1.
        muxc_Adder2Summand1.pcboMuxItems.Add("Disabled")                  '0
        muxc_Adder2Summand1.pcboMuxItems.Add("Muxed_SetValue_A")          '1
        muxc_Adder2Summand1.pcboMuxItems.Add("Muxed_SetValue_B")          '2
        muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_C")                '3
        muxc_Adder2Summand1.pcboMuxItems.Add("SetValue_D")                '4
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_P_Part")       '5
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_I_Part")       '6
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_PI_Part")      '7
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_P_Part")       '8
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_I_Part")       '9
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_PI_Part")      '10
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_1_USIMUX")       '11
        muxc_Adder2Summand1.pcboMuxItems.Add("Controller_2_USIMUX")       '12

        muxc_Adder2Summand1.piMuxSelectedIndex = 0
        muxc_Adder2Summand1.pbExpandControlButtonVisible = True
        muxc_Adder2Summand1.pbchk_ExpandControl = False
        muxc_Adder2Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder2Summand1.psControlName = "Adder 2 summand 1"
        muxc_Adder2Summand1.psToolTip = "The summand 1 of adder 2 is determined with this multiplexer."
        muxc_Adder2Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************
        muxc_Adder2Summand2.pcboMuxItems.Clear()
        ' The entries and their order match adder 2 summand 1 exactly, so an index selects the
        ' same input on both adder 2 summands.
        muxc_Adder2Summand2.pcboMuxItems.Add("Disabled")               '0
        muxc_Adder2Summand2.pcboMuxItems.Add("Muxed_SetValue_A")       '1
        muxc_Adder2Summand2.pcboMuxItems.Add("Muxed_SetValue_B")       '2
        muxc_Adder2Summand2.pcboMuxItems.Add("SetValue_C")             '3
        muxc_Adder2Summand2.pcboMuxItems.Add("SetValue_D")             '4
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_P_Part")    '5
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_I_Part")    '6
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_PI_Part")   '7
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_P_Part")    '8
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_I_Part")    '9
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_PI_Part")   '10
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_1_USIMUX")   '11
        muxc_Adder2Summand2.pcboMuxItems.Add("Controller_2_USIMUX")   '12

        muxc_Adder2Summand2.piMuxSelectedIndex = 0
        muxc_Adder2Summand2.pbExpandControlButtonVisible = True
        muxc_Adder2Summand2.pbchk_ExpandControl = False
        muxc_Adder2Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder2Summand2.psControlName = "Adder 2 summand 2"
        muxc_Adder2Summand2.psToolTip = "The summand 2 of adder 2 is determined with this multiplexer."
        muxc_Adder2Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************
        mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."
        mmc_Adder2.psToolTip = "Allows limit setting of adder 2 output voltage."

        '***********************************************
        MuxControlDAC1.pcboMuxItems.Clear()
        ' Unlike the controller and adder multiplexers, the DAC multiplexers hide the expand
        ' button and are given no caption or tooltip here.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")                    '0
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_SetValue")       '1
        MuxControlDAC1.pcboMuxItems.Add("Controller_2_SetValue")       '2
        MuxControlDAC1.pcboMuxItems.Add("SetValue_C")                  '3
        MuxControlDAC1.pcboMuxItems.Add("SetValue_D")                  '4
        MuxControlDAC1.pcboMuxItems.Add("Slope_Limiter_C1_OUT")        '5
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_Difference")    '6
        MuxControlDAC1.pcboMuxItems.Add("Controller_2_Difference")    '7
        MuxControlDAC1.pcboMuxItems.Add("FunctionGenerator")           '8
        MuxControlDAC1.pcboMuxItems.Add("DAC_1_USIMUX")              '9
        MuxControlDAC1.pcboMuxItems.Add("DAC_2_USIMUX")              '10
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_P_Part")        '11
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_I_Part")        '12
        MuxControlDAC1.pcboMuxItems.Add("Controller_1_PI_Part")       '13
        MuxControlDAC1.pcboMuxItems.Add("ERL_Control_Out")             '14
        MuxControlDAC1.pcboMuxItems.Add("U_Static_Out")                '15
        ' Index 1 selects Controller_1_SetValue as the default for the first DAC output.
        MuxControlDAC1.piMuxSelectedIndex = 1
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************
        MuxControlDAC2.pcboMuxItems.Clear()
        ' DAC 2's list has fifteen entries, 0 to 14, and includes no FunctionGenerator entry. Its
        ' positions match neither DAC 1 nor DAC 3.
        MuxControlDAC2.pcboMuxItems.Add("Disabled")                 '0
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_Actual_Value") '1
        MuxControlDAC2.pcboMuxItems.Add("SetValue_B")               '2
        MuxControlDAC2.pcboMuxItems.Add("Actual_Value_A")           '3
        MuxControlDAC2.pcboMuxItems.Add("Actual_Value_B")           '4
        MuxControlDAC2.pcboMuxItems.Add("Slope_Limiter_C2_OUT")     '5
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_Difference") '6
        MuxControlDAC2.pcboMuxItems.Add("Controller_2_Difference") '7
        MuxControlDAC2.pcboMuxItems.Add("DAC_1_USIMUX")            '8
        MuxControlDAC2.pcboMuxItems.Add("DAC_2_USIMUX")            '9
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_P_Part")     '10
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_I_Part")     '11
        MuxControlDAC2.pcboMuxItems.Add("Controller_1_PI_Part")   '12
        MuxControlDAC2.pcboMuxItems.Add("ERL_Control_Out")         '13
        MuxControlDAC2.pcboMuxItems.Add("U_Static_Out")            '14
        ' Here index 1 is Controller_1_Actual_Value. DAC 1 and DAC 2 therefore default to
        ' controller 1's set and actual value respectively, even though both use index 1.
        MuxControlDAC2.piMuxSelectedIndex = 1
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************
        MuxControlDAC3.pcboMuxItems.Clear()
        ' DAC 3 and DAC 4 share positions 3 to 15 and differ only at 1 and 2, where DAC 3 lists
        ' the two difference signals and DAC 4 the two set values.
        MuxControlDAC3.pcboMuxItems.Add("Disabled")                      '0
        MuxControlDAC3.pcboMuxItems.Add("Controller_1_Difference")     '1
        MuxControlDAC3.pcboMuxItems.Add("Controller_2_Difference")    '2
        MuxControlDAC3.pcboMuxItems.Add("DAC_1_USIMUX")              '3
        MuxControlDAC3.pcboMuxItems.Add("DAC_2_USIMUX")              '4
        MuxControlDAC3.pcboMuxItems.Add("Controller_1_P_Part")         '5
        MuxControlDAC3.pcboMuxItems.Add("Controller_1_I_Part")         '6
        MuxControlDAC3.pcboMuxItems.Add("Controller_1_PI_Part")        '7
        MuxControlDAC3.pcboMuxItems.Add("Controller_2_P_Part")        '8
        MuxControlDAC3.pcboMuxItems.Add("Controller_2_I_Part")        '9
        MuxControlDAC3.pcboMuxItems.Add("Controller_2_PI_Part")       '10
        MuxControlDAC3.pcboMuxItems.Add("Adder_Sum_1")                   '11
        MuxControlDAC3.pcboMuxItems.Add("Adder_Sum_2")                   '12
        MuxControlDAC3.pcboMuxItems.Add("ERL_Control_Out")                '13
        MuxControlDAC3.pcboMuxItems.Add("U_Static_Out")                   '14
        MuxControlDAC3.pcboMuxItems.Add("FunctionGenerator")              '15
        ' Index 1 selects Controller_1_Difference for DAC 3.
        MuxControlDAC3.piMuxSelectedIndex = 1
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************
        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled")              '0
        MuxControlDAC4.pcboMuxItems.Add("Controller_1_SetValue")              '1
        MuxControlDAC4.pcboMuxItems.Add("Controller_2_SetValue")             '2
        MuxControlDAC4.pcboMuxItems.Add("DAC_1_USIMUX")             '3
        MuxControlDAC4.pcboMuxItems.Add("DAC_2_USIMUX")             '4
        MuxControlDAC4.pcboMuxItems.Add("Controller_1_P_Part")              '5
        MuxControlDAC4.pcboMuxItems.Add("Controller_1_I_Part")               '6
        MuxControlDAC4.pcboMuxItems.Add("Controller_1_PI_Part")               '7
        MuxControlDAC4.pcboMuxItems.Add("Controller_2_P_Part")               '8
        MuxControlDAC4.pcboMuxItems.Add("Controller_2_I_Part")               '9
        MuxControlDAC4.pcboMuxItems.Add("Controller_2_PI_Part")               '10
        MuxControlDAC4.pcboMuxItems.Add("Adder_Sum_1")               '11
        MuxControlDAC4.pcboMuxItems.Add("Adder_Sum_2")               '12
        MuxControlDAC4.pcboMuxItems.Add("ERL_Control_Out")               '13
        MuxControlDAC4.pcboMuxItems.Add("U_Static_Out")               '14
        MuxControlDAC4.pcboMuxItems.Add("FunctionGenerator")               '15
        ' DAC 4 is the only DAC output that starts Disabled; the other three default to index 1.
        MuxControlDAC4.piMuxSelectedIndex = 0
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbExpandControlButtonVisible = False
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************'

        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Clear()
        ' Both PI controllers receive the same seven input choices in the same order, so an index
        ' names the same signal on either control.
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")

        ' 0 selects Controller 1 Deviation for PI controller 1, while PI controller 2 below takes
        ' 1, Controller 2 Deviation. Each controller therefore defaults to its own deviation.
        PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = 0
        PiControllerControl1.pbchk_ExpandControl = False
        PiControllerControl1.psControlName = "PI controller 1"
        PiControllerControl1.pbchk_ExpertMode_Visible = True
        ' Both PI controllers start with P1 and P2 at 1.
        PiControllerControl1.pdP1Value = 1
        PiControllerControl1.pdP2Value = 1
        PiControllerControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Clear()
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")

        PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = 1
        PiControllerControl2.pbchk_ExpandControl = False
        PiControllerControl2.psControlName = "PI controller 2"
        PiControllerControl2.pbchk_ExpertMode_Visible = True
        PiControllerControl2.pdP1Value = 1
        PiControllerControl2.pdP2Value = 1
        PiControllerControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************'
        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        ' The slope limiters get no choice list. The collapsed flag is set before
        ' chk_ExpandControl_DoWork is called, so that call acts on the value just assigned.
        SlopeLimiterControl_C1.psControlName = "Slope limiter"
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        ' Within this routine, only the slope limiters call ps_ExpertModeCheck. It runs after the
        ' expand work and before the field colour call.
        SlopeLimiterControl_C1.ps_ExpertModeCheck()

        SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '***********************************************'
        SlopeLimiterControl_C2.pbchk_ExpandControl = False
        ' Controller 2's slope limiter repeats controller 1's sequence and uses the same caption.
        SlopeLimiterControl_C2.psControlName = "Slope limiter"
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C2.ps_ExpertModeCheck()
        SlopeLimiterControl_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************'
        DifferenceMultiplierControl1.pbchk_ExpandControl = False
        ' The difference multipliers get no list here, so index 9 refers to whatever entries each
        ' control holds itself. Both start at that same index.
        DifferenceMultiplierControl1.psToolTip() = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & vbNewLine & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9
        DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        DifferenceMultiplierControl2.pbchk_ExpandControl = False
        DifferenceMultiplierControl2.psToolTip() = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & vbNewLine & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9
        DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************'
        DegaussTreshholdComparatorControl.pbchk_ExpandControl = False
        ' Each comparator is deactivated before chk_ExpandControl_DoWork runs, so that call sees
        ' both the collapsed and the deactivated state.
        DegaussTreshholdComparatorControl.psControlName = "Degaussing compara."
        DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = False
        DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
        DegaussTreshholdComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************'
        V5V6ComparatorControl.pbchk_ExpandControl = False
        V5V6ComparatorControl.psControlName = "V5V6 comparator"
        V5V6ComparatorControl.pbchk_ComparatorActivated = False
        V5V6ComparatorControl.chk_ExpandControl_DoWork()
        V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************'
        UStaticValueControl.pbchk_ExpandControl = False
        ' The U static value control receives only the collapsed flag and its caption before its
        ' field colours are reset. It has no chk_ExpandControl_DoWork call here, unlike the
        ' comparators.
        UStaticValueControl.psControlName = "U static value"


        UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************'

        ERLControl.pbchk_ExpandControl = False
        ' The ERL control follows the comparator pattern and also relabels its two threshold
        ' fields. All label and tooltip text is set before chk_ExpandControl_DoWork runs.
        ERLControl.psControlName = "ERL control"
        ERLControl.pbchk_ComparatorActivated = False

        ERLControl.psComparatorOffThresholdLabelText = "UERLOn"
        ERLControl.psComparatorOnThresholdLabelText = "UERLSetVal"

        ERLControl.psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."

        ERLControl.chk_ExpandControl_DoWork()
        ERLControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '***********************************************'
        LevelDetectorControl.psControlName = "Current level detector"
        LevelDetectorControl.pbLevelDetectorActivated = False
        LevelDetectorControl.chk_ExpandControl_DoWork()
        LevelDetectorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' As the routine's last step, both adder switch labels get their empty images from the
        ' project resources.
        lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25
        lbl_SwitchAdderSummand2.Image = My.Resources.Switch_UD_Empty_29x25

    End Sub

    ''' <summary>
    ''' The handler takes no parameters, which Visual Basic permits for a Handles clause through
    ''' relaxed delegate conversion. It runs on every change of Checked, in either direction, and
    ''' makes the colour and caption reflect the new state; nothing here changes Checked itself.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        If chk_ControllerLiveView.Checked Then
            ' Both colours come from the project-wide constants, so editing those constants also
            ' changes how this check box looks.
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' The button only forwards to SendControllerConfTabParameters on this form. What is written,
    ''' and how, is decided there rather than in this handler.
    ''' </summary>
    Private Sub btn_WriteTabParam_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteTabParam.Click
        Me.SendControllerConfTabParameters()
    End Sub

#End Region

#End Region


End Class
End Namespace
