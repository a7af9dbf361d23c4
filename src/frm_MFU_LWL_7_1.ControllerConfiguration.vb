' Sets up the controller-configuration tab of the form and reacts to two of its buttons.
' ControllerConfiguration_Init fills the source lists of the multiplexer controls for both
' controllers, the adder, four DAC outputs and the MPS selectors. It then picks a default entry in
' each list and sets names, tooltips and expand states on the PI controller, slope limiter,
' multiplier, comparator and ERL controls. Each control ends with a call that resets its field
' colours, after its defaults are in place. The live-view checkbox passes its state to a fixed set
' of these controls, and the send button hands off to SendControllerConfTabParameters.
Option Explicit On
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Controller Configuration"
    ''' <summary>
    ''' Every list is cleared before it is filled, so calling this again rebuilds the lists without
    ''' duplicate entries and puts every selection back to its default. Each selected index assigned
    ''' below must fall inside the list built just before it.
    ''' </summary>
    Private Sub ControllerConfiguration_Init()
        'Controller 1-----------------------------------------------------------------------------------
        MuxControlSetValue1.pcboMuxItems.Clear()
        ' The order of these Add calls fixes the position of each entry. Inserting or reordering
        ' an entry shifts the index of everything after it, including the defaults set here.
        MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlSetValue1.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlSetValue1.pcboMuxItems.Add("FunctionGenerator")
        MuxControlSetValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlSetValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlSetValue1.pcboMuxItems.Add("SetValue_A")
        ' Positions count from zero in the order of the Add calls, as a combo box does, so index 1
        ' selects Muxed_SetValue_A, the second entry.
        MuxControlSetValue1.piMuxSelectedIndex = 1
        MuxControlSetValue1.pbExpandControlButtonVisible = True
        MuxControlSetValue1.pbchk_ExpandControl = False
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue1.psControlName = "Set value contr.1"
        MuxControlSetValue1.psToolTip = "The set value of controller 1 is determined with this multiplexer."
        ' Comes after every default of this block is set, so the colour reset reflects the
        ' finished state of the control. The same ordering is kept in every block below.
        MuxControlSetValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        MuxControlActualValue1.pcboMuxItems.Clear()
        MuxControlActualValue1.pcboMuxItems.Add("Disabled")
        ' This list matches the set-value list of controller 1 in length and position, except for
        ' the two value names. Index 1 therefore selects Actual_Value_A.
        MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_A")
        MuxControlActualValue1.pcboMuxItems.Add("Actual_Value_B")
        MuxControlActualValue1.pcboMuxItems.Add("FunctionGenerator")
        MuxControlActualValue1.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlActualValue1.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlActualValue1.pcboMuxItems.Add("SetValue_A")
        MuxControlActualValue1.piMuxSelectedIndex = 1
        MuxControlActualValue1.pbExpandControlButtonVisible = True
        MuxControlActualValue1.pbchk_ExpandControl = False
        MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue1.psControlName = "Actual value contr.1"
        MuxControlActualValue1.psToolTip = "The current value of controller 1 is determined with this multiplexer."
        MuxControlActualValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Controller 2-----------------------------------------------------------------------------------
        MuxControlSetValue2.pcboMuxItems.Clear()
        ' Controller 2 has its own ordering. SetValue_A sits at index 3 here but at index 6 in
        ' controller 1's list, so an index can't be copied from one mux to another.
        MuxControlSetValue2.pcboMuxItems.Add("Disabled")
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlSetValue2.pcboMuxItems.Add("SetValue_A")
        MuxControlSetValue2.pcboMuxItems.Add("FunctionGenerator")
        MuxControlSetValue2.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_SetValueMUX")
        ' Index 0 is Disabled, so the set-value source of controller 2 starts switched off, unlike
        ' controller 1.
        MuxControlSetValue2.piMuxSelectedIndex = 0
        MuxControlSetValue2.pbExpandControlButtonVisible = True
        MuxControlSetValue2.pbchk_ExpandControl = False
        MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue2.psControlName = "Set value contr.2"
        MuxControlSetValue2.psToolTip = "The set value of controller 2 is determined with this multiplexer."
        MuxControlSetValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        MuxControlActualValue2.pcboMuxItems.Clear()
        ' Nine entries, indexes 0 to 8, ending with SetValue_B rather than SetValue_A. It starts
        ' on Disabled like the set-value mux above.
        MuxControlActualValue2.pcboMuxItems.Add("Disabled")
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_A")
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_B")
        MuxControlActualValue2.pcboMuxItems.Add("FunctionGenerator")
        MuxControlActualValue2.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlActualValue2.pcboMuxItems.Add("SetValue_B")
        MuxControlActualValue2.piMuxSelectedIndex = 0
        MuxControlActualValue2.pbExpandControlButtonVisible = True
        MuxControlActualValue2.pbchk_ExpandControl = False
        MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue2.psControlName = "Actual value contr.2"
        MuxControlActualValue2.psToolTip = "The current value of controller 2 is determined with this multiplexer."
        MuxControlActualValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Adder Mux--------------------------------------------------------------------------------------
        muxc_Adder1Summand1.pcboMuxItems.Clear()
        ' The summand 1 sources are tied to controller 1, and the summand 2 list below offers the
        ' matching controller 2 sources.
        muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand1.pcboMuxItems.Add("SetValue_A")
        muxc_Adder1Summand1.pcboMuxItems.Add("Slope_Limiter_C1_OUT")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_Difference")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_PI_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_SetValueMUX")
        muxc_Adder1Summand1.pcboMuxItems.Add("Switched_Contr.OUT")
        ' Worked position: Disabled 0, SetValue_A 1, Slope_Limiter_C1_OUT 2,
        ' Controller_1_Difference 3, Controller_1_PI_Part 4. Adder summand 1 therefore starts on
        ' the controller 1 PI part.
        muxc_Adder1Summand1.piMuxSelectedIndex = 4
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"
        muxc_Adder1Summand1.psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        muxc_Adder1Summand2.pcboMuxItems.Clear()
        muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_B")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_Difference")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Slope_Limiter_C2_OUT")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_SetValueMUX")
        ' Summand 2 starts Disabled, so by default the adder takes only summand 1.
        muxc_Adder1Summand2.piMuxSelectedIndex = 0
        muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        muxc_Adder1Summand2.pbchk_ExpandControl = False
        muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"
        muxc_Adder1Summand2.psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Only the tooltip of mmc_Adder is set here; its other settings are not touched by this
        ' method.
        mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."

        'DAC1-----------------------------------------------------------------------------------
        MuxControlDAC1.pcboMuxItems.Clear()
        ' The DAC muxes hide the expand button and get no name or tooltip in this method, unlike
        ' the controller and adder muxes above.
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
        MuxControlDAC1.pcboMuxItems.Add("PayloadRx_1_data")
        ' Index 1 selects Controller_1_SetValue.
        MuxControlDAC1.piMuxSelectedIndex = 1
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'DAC2-----------------------------------------------------------------------------------
        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        ' DAC2 has its own ordering and list length (16 entries) and its own PayloadRx_2_data
        ' entry. Index 1 here means Controller_1_Actual_Value.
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
        MuxControlDAC2.pcboMuxItems.Add("PayloadRx_2_data")
        MuxControlDAC2.pcboMuxItems.Add("FunctionGenerator")
        MuxControlDAC2.piMuxSelectedIndex = 1
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'DAC3-----------------------------------------------------------------------------------
        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        ' DAC3 lists no set or actual values. Index 1 selects Controller_1_Difference.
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
        MuxControlDAC3.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC3.pcboMuxItems.Add("PayloadRx_3_data")
        MuxControlDAC3.pcboMuxItems.Add("FunctionGenerator")
        MuxControlDAC3.piMuxSelectedIndex = 1
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'DAC4-----------------------------------------------------------------------------------
        MuxControlDAC4.pcboMuxItems.Clear()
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
        MuxControlDAC4.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC4.pcboMuxItems.Add("PayloadRx_4_data")
        MuxControlDAC4.pcboMuxItems.Add("FunctionGenerator")
        ' Only the DAC4 list offers Controller_Status_Bits, as its last entry at index 15.
        MuxControlDAC4.pcboMuxItems.Add("Controller_Status_Bits")
        ' DAC4 is the one DAC output that starts Disabled.
        MuxControlDAC4.piMuxSelectedIndex = 0
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbExpandControlButtonVisible = False
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'P1 PI controller control 1
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Clear()
        ' Both PI controls get the same seven comparator-input entries, so the same index names
        ' the same source on either control.
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
        ' Controller 1 starts on its own deviation (index 0). Controller 2 below uses index 1,
        ' "Controller 2 Deviation".
        PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = 0
        PiControllerControl1.pbchk_ExpandControl = False

        PiControllerControl1.psControlName = "PI controller 1"
        PiControllerControl1.pbchk_ExpertMode_Visible = True
        PiControllerControl1.pbP2LogicCombinedComparatorEnable = False
        ' Only PI controller 1 has the coefficient selector set; controller 2 sets it to False
        ' further down.
        PiControllerControl1.pbCoeffSelectorImplemented = True
        ' Both P values of both PI controls start at 1.0.
        PiControllerControl1.pdP1Value = 1.0
        PiControllerControl1.pdP2Value = 1.0
        PiControllerControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'P2 PI controller control 2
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
        PiControllerControl2.pbP2LogicCombinedComparatorEnable = False
        PiControllerControl2.pbCoeffSelectorImplemented = False
        PiControllerControl2.pdP1Value = 1.0
        PiControllerControl2.pdP2Value = 1.0
        PiControllerControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'MPS2 Mux
        muxc_MPS_DeltaSel.pcboMuxItems.Clear()
        ' Two entries, so only index 0 or 1 is valid for this mux.
        muxc_MPS_DeltaSel.pcboMuxItems.Add("Controller 1 Deviation")
        muxc_MPS_DeltaSel.pcboMuxItems.Add("Controller 2 Deviation")
        muxc_MPS_DeltaSel.piMuxSelectedIndex = 0
        muxc_MPS_DeltaSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'MPS2 Mux
        muxc_MPS_OutSel.pcboMuxItems.Clear()
        ' The four entries combine CompOut with Tripline and/or CtrlEn. Index 0, plain CompOut, is
        ' the default.
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut")
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & Tripline")
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & CtrlEn")
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & Tripline & CtrlEn")
        muxc_MPS_OutSel.piMuxSelectedIndex = 0
        muxc_MPS_OutSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Slope limiter control controller 1
        SlopeLimiterControl_C1.pbchk_ExpertModeVisible = True
        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        SlopeLimiterControl_C1.psControlName = "Slope limiter"

        ' Runs after the expand flag and name are assigned, so the work it does sees those values.
        ' The expert-mode check follows it, and the colour reset comes last.
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.ps_ExpertModeCheck()
        SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Slope limiter limiter control controller 2
        SlopeLimiterControl_C2.pbchk_ExpertModeVisible = True
        SlopeLimiterControl_C2.pbchk_ExpandControl = False
        ' Both slope limiters get the same display name, so the two controls show the same caption
        ' on the form.
        SlopeLimiterControl_C2.psControlName = "Slope limiter" 'Slope Limiter 2
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C2.ps_ExpertModeCheck()
        SlopeLimiterControl_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Difference multiplyer control controller 1
        DifferenceMultiplierControl1.pbchk_ExpandControl = False
        ' Chr(13) & Chr(10) puts a carriage return and line feed into the tooltip, splitting it
        ' over two lines.
        DifferenceMultiplierControl1.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & Chr(13) & Chr(10) &
                                                  "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' Both multiplier controls default to list position 9; the entries behind that index are
        ' defined inside the control.
        DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9
        DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Difference multiplyer control controller 2
        DifferenceMultiplierControl2.pbchk_ExpandControl = False
        DifferenceMultiplierControl2.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & Chr(13) & Chr(10) &
                                                "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9
        DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Degauss-Treshhold comparator (YD-Debugging via U0AdderIn)
        DegaussTreshholdComparatorControl.pbchk_ExpandControl = False
        DegaussTreshholdComparatorControl.psControlName = "Degaussing compara."
        DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = False  'If true multiplexers may be set to the Comparator output
        ' Called after the comparator is turned off and the control is collapsed, so both settings
        ' are in place when it runs.
        DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
        DegaussTreshholdComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Set up the same way as the degaussing comparator: collapsed, named and not activated.
        V5V6ComparatorControl.pbchk_ExpandControl = False
        V5V6ComparatorControl.psControlName = "V5V6 comparator"
        V5V6ComparatorControl.pbchk_ComparatorActivated = False
        V5V6ComparatorControl.chk_ExpandControl_DoWork()
        V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Only collapsed and named here; no live-view flag is set for it in the handler below.
        UStaticValueControl.pbchk_ExpandControl = False
        UStaticValueControl.psControlName = "U static value"
        UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'ERL control
        ERLControl.pbchk_ExpandControl = False
        ERLControl.psControlName = "ERL control"
        ERLControl.pbchk_ComparatorActivated = False
        ' These assignments only set the label text for the two thresholds of the ERL control.
        ERLControl.psComparatorOffThresholdLabelText = "UERLOn"
        ERLControl.psComparatorOnThresholdLabelText = "UERLSetVal"
        ERLControl.psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."
        ERLControl.chk_ExpandControl_DoWork()
        ERLControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Init switches
        lbl_SwitchV5V6.Image = My.Resources.Switch_LR_Empty_25x29
        ' Each switch label starts with an image resource whose name marks it Empty, sized as the
        ' resource name states.
        lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_Empty_25x29
        lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25
        lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_Empty_29x25
    End Sub

    ''' <summary>
    ''' Shows the checkbox state through its colour and text, then copies Checked to the live-view
    ''' flag of thirteen controls. The DAC muxes, adder summand muxes, MPS muxes,
    ''' UStaticValueControl and ERLControl are not among them, so a control that should follow live
    ''' view needs its own line here.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        ' DirectCast throws if sender is not a CheckBox. The Handles clause attaches this method
        ' only to chk_ControllerLiveView.
        Dim ledChkBox As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If ledChkBox.Checked Then
            ledChkBox.BackColor = ProjectWideConstants.cColorLightGreen
            ledChkBox.Text = "Live View Enabled"
        Else
            ledChkBox.BackColor = ProjectWideConstants.cColorLightCoral
            ledChkBox.Text = "Live View Disabled"
        End If
        ' Controller 1's controls are set first, then controller 2's, then the adder and the two
        ' comparators. All of them receive the same Checked value.
        MuxControlSetValue1.pbLiveViewEnabled = ledChkBox.Checked
        MuxControlActualValue1.pbLiveViewEnabled = ledChkBox.Checked
        DifferenceMultiplierControl1.pbLiveViewEnabled = ledChkBox.Checked
        PiControllerControl1.pbLiveViewEnabled = ledChkBox.Checked
        SlopeLimiterControl_C1.pbLiveViewEnabled = ledChkBox.Checked
        MuxControlSetValue2.pbLiveViewEnabled = ledChkBox.Checked
        MuxControlActualValue2.pbLiveViewEnabled = ledChkBox.Checked
        DifferenceMultiplierControl2.pbLiveViewEnabled = ledChkBox.Checked
        PiControllerControl2.pbLiveViewEnabled = ledChkBox.Checked
        SlopeLimiterControl_C2.pbLiveViewEnabled = ledChkBox.Checked
        mmc_Adder.pbLiveViewEnabled = ledChkBox.Checked
        DegaussTreshholdComparatorControl.pbLiveViewEnabled = ledChkBox.Checked
        V5V6ComparatorControl.pbLiveViewEnabled = ledChkBox.Checked
    End Sub
#End Region

    ''' <summary>
    ''' The tab's parameters are sent through SendControllerConfTabParameters. What the True
    ''' argument does is decided inside that method.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendTabParam_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendTabParam.Click
        SendControllerConfTabParameters(True)
    End Sub

End Class
End Namespace
