' Fills the controller configuration tab's selector controls with their source lists and picks a
' default entry for each. It also sets each control's caption, tooltip, expand state and expert
' options, then marks the fields as unchanged. ControllerConfiguration_InitControls does all of
' this setup in one pass. Default indexes count from 0 within the list built just before them, and
' each multiplexer has its own list. The same source name can therefore sit at different positions
' in different multiplexers. Two event handlers follow: one recolors and relabels the live view
' checkbox, and one hands the write button off to SendControllerConfTabParameters.
Imports System.Timers
Imports System.Math
Imports System.Drawing
Imports Power_Config_Advanced.mod_MFU_Main
Imports System.IO

Imports System.Xml.XPath

Imports System.Windows.Forms

Imports ZedGraph
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_MFU_7_2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each block follows the same order: clear the items, add them, choose the default index, set
    ''' flags and texts, and call ChangeAllFieldBackColorsToUnchangedFieldContent last. Because of
    ''' that last call, the defaults written here show as unchanged content rather than as edits.
    ''' Inserting or reordering an Add line shifts the meaning of every later index in that list,
    ''' including the default chosen below it.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()

        '********************************************
        ' Initializing of PI controller 1
        '********************************************
        ' Muxes
        With MuxControlSetValue1

            ' Items of multiplexer set value 1
            .pcboMuxItems.Clear()
            ' The list is cleared before the adds, so calling this method again rebuilds it
            ' instead of appending duplicates. "Disabled" stays at index 0 in every multiplexer
            ' list of this method.
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C")
            .pcboMuxItems.Add("SetValue_D")
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("Controller_1_USIMUX")
            .pcboMuxItems.Add("Controller_2_USIMUX")

            ' Default setting
            .piMuxSelectedIndex = 1

            ' Further settings
            .pbExpandControlButtonVisible = True
            ' The default chosen just above is index 1, which is "Muxed_SetValue_A", the second of
            ' these ten entries. It is set after the list is rebuilt, so it indexes into the new
            ' items.
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Set value contr.1"
            .psToolTip = "The set value of controller 1 is determined with this multiplexer."
            ' This call comes after all properties are assigned, so the unchanged marking covers
            ' the default values just written.
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        ' The list matches the set value 1 list entry for entry, but the default here is index 5,
        ' which traces to "Actual_Value_A".
        With MuxControlActualValue1

            ' Items of multiplexer actual value 1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C")
            .pcboMuxItems.Add("SetValue_D")
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("Controller_1_USIMUX")
            .pcboMuxItems.Add("Controller_2_USIMUX")

            ' Default setting
            .piMuxSelectedIndex = 5

            ' Further settings
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actual value contr.1"
            .psToolTip = "The current value of controller 1 is determined with this multiplexer."
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With


        '********************************************
        ' Initializing of PI controller 2
        '********************************************
        ' Muxes
        With MuxControlSetValue2

            ' Items of multiplexer set value 2
            .pcboMuxItems.Clear()
            ' Controller 2's set value list inserts "Addermux_1_OUT" and "Controller_1_Difference"
            ' at 8 and 9. This moves "Controller_1_USIMUX" from position 8, where it sits for
            ' controller 1, to 10. Its default of 0 leaves it on "Disabled".
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C")
            .pcboMuxItems.Add("SetValue_D")
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_1_USIMUX")
            .pcboMuxItems.Add("Controller_2_USIMUX")
            ' This entry is the thirteenth, at index 12, and appears only in this list. The actual
            ' value 2 list below stops at 12 entries without it.
            .pcboMuxItems.Add("Controller_1_SetValueMUX")

            ' Default setting
            .piMuxSelectedIndex = 0

            ' Further settings
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Set value contr.2"
            .psToolTip = "The set value of controller 2 is determined with this multiplexer."
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With
        ' Apart from lacking "Controller_1_SetValueMUX", the list matches set value 2. Its default
        ' of 0 also starts it on "Disabled".
        With MuxControlActualValue2

            ' Items of multiplexer actual value 2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C")
            .pcboMuxItems.Add("SetValue_D")
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_1_USIMUX")
            .pcboMuxItems.Add("Controller_2_USIMUX")

            ' Default setting
            .piMuxSelectedIndex = 0

            ' Further settings
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actual value contr.2"
            .psToolTip = "The current value of controller 2 is determined with this multiplexer."
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        '*************************************************
        ' Initializing of first adder (summing the errors)
        '*************************************************

        ' Muxes
        With muxc_Adder1Summand1

            ' Items of adder 1 summand 1 multiplexer
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C")
            .pcboMuxItems.Add("SetValue_D")
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_1_P_Part")
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            ' This entry is index 12 and is the only one among these lists that offers the
            ' switched controller output.
            .pcboMuxItems.Add("Switched_Contr.OUT")

            ' Default setting
            .piMuxSelectedIndex = 11

            ' Further settings
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 summand 1"
            .psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        ' Muxes
        With muxc_Adder1Summand2

            ' Items of adder 1 summand 2 multiplexer
            .pcboMuxItems.Clear()
            ' Summand 2 keeps the first twelve entries of summand 1 but puts the four controller 2
            ' entries at 12–15 instead of the switched output. Its default of 0 leaves it on
            ' "Disabled".
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C")
            .pcboMuxItems.Add("SetValue_D")
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_1_P_Part")
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("Controller_2_Difference")
            .pcboMuxItems.Add("Controller_2_P_Part")
            .pcboMuxItems.Add("Controller_2_I_Part")
            .pcboMuxItems.Add("Controller_2_PI_Part")

            ' Default setting
            .piMuxSelectedIndex = 0

            ' Further settings
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 summand 2"
            .psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        '*************************************************
        ' Initializing of second adder (summing the controller src)
        '*************************************************

        ' Muxes
        With muxc_Adder2Summand1

            ' Items of adder 2 summand 1 multiplexer
            .pcboMuxItems.Clear()
            ' The adder 2 lists skip the actual values and the function generator.
            ' "Controller_1_P_Part" is therefore index 5 here, against 9 in the adder 1 lists.
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C")
            .pcboMuxItems.Add("SetValue_D")
            .pcboMuxItems.Add("Controller_1_P_Part")
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("Controller_2_P_Part")
            .pcboMuxItems.Add("Controller_2_I_Part")
            .pcboMuxItems.Add("Controller_2_PI_Part")
            .pcboMuxItems.Add("Controller_1_USIMUX")
            .pcboMuxItems.Add("Controller_2_USIMUX")

            ' Default setting
            .piMuxSelectedIndex = 0

            ' Further settings
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 2 summand 1"
            .psToolTip = "The summand 1 of adder 2 is determined with this multiplexer."
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        ' This list is identical to summand 1 of adder 2, so an index names the same source in
        ' both. Both start at 0, "Disabled".
        With muxc_Adder2Summand2

            ' Items of adder 2 summand 2 multiplexer
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C")
            .pcboMuxItems.Add("SetValue_D")
            .pcboMuxItems.Add("Controller_1_P_Part")
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("Controller_2_P_Part")
            .pcboMuxItems.Add("Controller_2_I_Part")
            .pcboMuxItems.Add("Controller_2_PI_Part")
            .pcboMuxItems.Add("Controller_1_USIMUX")
            .pcboMuxItems.Add("Controller_2_USIMUX")

            ' Default setting
            .piMuxSelectedIndex = 0

            ' Further settings
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 2 summand 2"
            .psToolTip = "The summand 2 of adder 2 is determined with this multiplexer."
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        ' Tooltips for min-max controls
        mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."
        ' Only the tooltips of the two adder limit controls are set here. Their limit values keep
        ' whatever the controls hold.
        mmc_Adder2.psToolTip = "Allows limit setting of adder 2 output voltage."

        '****************************************************
        ' Initializing remaining within the DAC path 
        '****************************************************

        ' First DAC path
        With MuxControlDAC1

            ' The DAC multiplexers get no control name, and their expand button is hidden further
            ' down. Only the list, the default and the inverted-output checkbox are configured.
            ' The default of 1 here is "Controller_1_SetValue".
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Controller_1_SetValue")
            .pcboMuxItems.Add("Controller_2_SetValue")
            .pcboMuxItems.Add("SetValue_C")
            .pcboMuxItems.Add("SetValue_D")
            .pcboMuxItems.Add("Slope_Limiter_OUT")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_2_Difference")
            ' "FunctionGenerator" is index 8 in this list, index 15 in DAC 3 and DAC 4, and index
            ' 7 in the controller multiplexers. A stored index therefore cannot be carried from
            ' one multiplexer to another.
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("DAC_1_USIMUX")
            .pcboMuxItems.Add("DAC_2_USIMUX")
            .pcboMuxItems.Add("Controller_1_P_Part")
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("ERL_Control_Out")
            .pcboMuxItems.Add("U_Static_Out")

            ' Default setting
            .piMuxSelectedIndex = 1

            ' Further settings
            .pbInvertedOutputCheckBoxVisible = True
            .pbExpandControlButtonVisible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        ' Second DAC path
        With MuxControlDAC2


            ' This list has 15 entries. It offers "SetValue_B" and both actual values but no
            ' function generator or controller 2 parts. Its default of 1 is
            ' "Controller_1_Actual_Value".
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Controller_1_Actual_Value")
            .pcboMuxItems.Add("SetValue_B")
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("Slope_Limiter_OUT")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_2_Difference")
            .pcboMuxItems.Add("DAC_1_USIMUX")
            .pcboMuxItems.Add("DAC_2_USIMUX")
            .pcboMuxItems.Add("Controller_1_P_Part")
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("ERL_Control_Out")
            .pcboMuxItems.Add("U_Static_Out")

            'Default setting
            .piMuxSelectedIndex = 1

            'Further Einstellungen
            .pbInvertedOutputCheckBoxVisible = True
            .pbExpandControlButtonVisible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        ' Third DAC path
        With MuxControlDAC3

            ' DAC 3 lists both adder sums at 11 and 12 and the function generator last at 15. Its
            ' default of 1 traces to "Controller_1_Difference".
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_2_Difference")
            .pcboMuxItems.Add("DAC_1_USIMUX")
            .pcboMuxItems.Add("DAC_2_USIMUX")
            .pcboMuxItems.Add("Controller_1_P_Part")
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("Controller_2_P_Part")
            .pcboMuxItems.Add("Controller_2_I_Part")
            .pcboMuxItems.Add("Controller_2_PI_Part")
            .pcboMuxItems.Add("Adder_Sum_1")
            .pcboMuxItems.Add("Adder_Sum_2")
            .pcboMuxItems.Add("ERL_Control_Out")
            .pcboMuxItems.Add("U_Static_Out")
            .pcboMuxItems.Add("FunctionGenerator")

            'Default setting
            .piMuxSelectedIndex = 1

            'Further Einstellungen
            .pbInvertedOutputCheckBoxVisible = True
            .pbExpandControlButtonVisible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        ' Fouth DAC path
        With MuxControlDAC4

            ' DAC 4 has the same length and tail as DAC 3, but it starts with the two controller
            ' set values instead of the differences. Its default of 0 leaves this output on
            ' "Disabled".
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Controller_1_SetValue")
            .pcboMuxItems.Add("Controller_2_SetValue")
            .pcboMuxItems.Add("DAC_1_USIMUX")
            .pcboMuxItems.Add("DAC_2_USIMUX")
            .pcboMuxItems.Add("Controller_1_P_Part")
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("Controller_2_P_Part")
            .pcboMuxItems.Add("Controller_2_I_Part")
            .pcboMuxItems.Add("Controller_2_PI_Part")
            .pcboMuxItems.Add("Adder_Sum_1")
            .pcboMuxItems.Add("Adder_Sum_2")
            .pcboMuxItems.Add("ERL_Control_Out")
            .pcboMuxItems.Add("U_Static_Out")
            .pcboMuxItems.Add("FunctionGenerator")

            'Default setting
            .piMuxSelectedIndex = 0

            'Further Einstellungen
            .pbInvertedOutputCheckBoxVisible = True
            .pbExpandControlButtonVisible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With


        '********************************************
        ' Remaining PI Controler parameters
        '********************************************

        With PiControllerControl1
            ' These six entries feed the P2 enable comparator input. Controller 1 defaults to
            ' index 0, "Controller 1 Deviation", and controller 2 below defaults to index 1,
            ' "Controller 2 Deviation", so each controller starts on its own deviation.
            .p_mco_P2EnCompInputSel_Items.Clear()
            .p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 1 Set Value (SL)")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
            .pi_mco_P2EnCompInputSel_SelectedIndex = 0
            ' Further settings
            .pbchk_ExpandControl = False
            .psControlName = "PI controller 1"
            .pbchk_ExpertMode_Visible = True
            ' The combined comparator and the coefficient selector start off, and both P values
            ' start at 1. The second controller receives the same values.
            .pbP2LogicCombinedComparatorEnable = False
            .pbCoeffSelectorImplemented = False
            .pdP1Value = 1
            .pdP2Value = 1
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        ' Only the name and the comparator input default differ from the block for controller 1.
        With PiControllerControl2
            .p_mco_P2EnCompInputSel_Items.Clear()
            .p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 1 Set Value (SL)")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
            .pi_mco_P2EnCompInputSel_SelectedIndex = 1
            ' Further settings
            .pbchk_ExpandControl = False
            .psControlName = "PI controller 2"
            .pbchk_ExpertMode_Visible = True
            .pbP2LogicCombinedComparatorEnable = False
            .pbCoeffSelectorImplemented = False
            .pdP1Value = 1
            .pdP2Value = 1
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        '********************************************
        ' Slope limiter 
        '********************************************
        With SlopeLimiterControl
            ' The collapse flag and the name are set before chk_ExpandControl_DoWork and
            ' ps_ExpertModeCheck run, so those calls act on the state just assigned. This is the
            ' only block here that calls ps_ExpertModeCheck.
            .pbchk_ExpandControl = False
            .psControlName = "Slope limiter"
            .chk_ExpandControl_DoWork()
            .ps_ExpertModeCheck()
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        '********************************************
        ' Differential multipliers 
        '********************************************
        With DifferenceMultiplierControl1
            .pbchk_ExpandControl = False
            .psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & _
                                vbNewLine & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
            ' Index 9 selects from the multiplier control's own list, which is not filled in this
            ' method. Its meaning depends on that control's items, and controller 2 below uses the
            ' same index.
            .piMultiplierSelectedIndex = 9
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        With DifferenceMultiplierControl2
            .pbchk_ExpandControl = False
            .psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & _
                                vbNewLine & "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
            .piMultiplierSelectedIndex = 9
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        '********************************************
        ' Comparators
        '********************************************
        With DegaussTreshholdComparatorControl
            ' The comparator starts deactivated. chk_ExpandControl_DoWork is called after that
            ' flag and the collapse flag are set, so it sees both.
            .pbchk_ExpandControl = False
            .psControlName = "Degaussing compara."
            .pbchk_ComparatorActivated = False
            .chk_ExpandControl_DoWork()
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        ' This uses the same pattern as the degaussing comparator: collapsed, deactivated, then
        ' DoWork, then the unchanged marking.
        With V5V6ComparatorControl
            .pbchk_ExpandControl = False
            .psControlName = "V5V6 comparator"
            .pbchk_ComparatorActivated = False
            .chk_ExpandControl_DoWork()
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        '********************************************
        ' U static value
        '********************************************
        With UStaticValueControl
            .pbchk_ExpandControl = False
            .psControlName = "U static value"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        ' Electrical recover limit
        With ERLControl
            ' The ERL control reuses the comparator layout. It starts deactivated and has its two
            ' threshold labels renamed before DoWork runs.
            .pbchk_ExpandControl = False
            .psControlName = "ERL control"
            .pbchk_ComparatorActivated = False
            .psComparatorOffThresholdLabelText = "UERLOn"
            .psComparatorOnThresholdLabelText = "UERLSetVal"
            .psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."
            .chk_ExpandControl_DoWork()
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        '********************************************
        ' Current level detector
        '********************************************
        With LevelDetectorControl
            ' Unlike the other expandable controls, this block does not assign
            ' pbchk_ExpandControl. Its DoWork call therefore acts on whatever expand state the
            ' control already holds.
            .psControlName = "Current level detector"
            .pbLevelDetectorActivated = False
            .chk_ExpandControl_DoWork()
            .ChangeAllFieldBackColorsToUnchangedFieldContent()


        End With

        'labels

        '*********
        lbl_SwitchAdderSummand1Mux.Image = My.Resources.Resources.Switch_DU_Empty_29x25
        ' Both adder switch labels start with the empty switch images from the project resources,
        ' one of them drawn down-up and the other up-down.
        lbl_SwitchAdderSummand2.Image = My.Resources.Resources.Switch_UD_Empty_29x25

    End Sub
    ''' <summary>
    ''' Toggles the enable state label
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        ' The handler takes no parameters, which VB allows with Handles through relaxed delegate
        ' conversion. It only changes color and text, switching between light green with "Enabled"
        ' and light coral with "Disabled".
        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' Sends the controller configuration tab parameters
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_WriteTabParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteTabParam.Click
        ' The button does no work of its own. Everything sent for this tab comes from
        ' SendControllerConfTabParameters.
        SendControllerConfTabParameters()
    End Sub

End Class
End Namespace
