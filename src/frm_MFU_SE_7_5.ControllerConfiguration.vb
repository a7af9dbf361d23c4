' Sets up and runs the controller configuration part of the MFU form.
' ControllerConfiguration_InitControls fills the multiplexer, PI controller, slope limiter,
' multiplier, comparator and ERL user controls with their selectable sources and starting values.
' Event handlers then react to the user. The add-to-parameters check box mirrors its state into
' this module's item in the main form's tool strip, located through strctModulePosition. The live
' view check box pushes its state into the controller blocks. The clock button writes the PC time
' to the MFU only after confirmation, and the send button hands off to
' SendControllerConfTabParameters.
Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_5
    Inherits System.Windows.Forms.Form
    Implements Ichk_AddConfigurationToParameters,
                ISendModuleConfiguration

#Region "Fields"
    'fields and controls

#End Region 'Fields

#Region "Methodes"

    ''' <summary>
    ''' Runs whenever the check box flips, whether the user clicked it or code set Checked, so
    ''' colour, caption and the tool strip item always follow the current state.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' Checked means the MFU configuration is included, shown in green; unchecked means it is
        ' left out, shown in yellow.
        If (chk_AddConfigurationToParameters.Checked) Then
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            ' The caption spells out the current choice rather than the action a click would take.
            chk_AddConfigurationToParameters.Text = "Add MFU configuration to parameters"
        Else
            ' The yellow colour flags that this module's configuration will be skipped, so the
            ' user can see it at a glance.
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add MFU configuration to parameters"
        End If

        'change the backcolor of the according control in the mainform tool strip
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, _
                                                                                strctModulePosition.iModuleNr, _
                                                                                chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Sets the MFU real-time clock from the PC clock, but only after the user answers Yes in a
    ''' confirmation dialog; any other answer leaves the clock untouched.
    ''' </summary>
    Private Sub btn_SetMFUSystemClock_Click(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles btn_SetMFURealTimeClock.Click

        ' The dialog settings are gathered in locals first and then passed in one call to
        ' ShowMessage.ShowMsg. The order of these values must match that call's parameter list.
        Dim psMessage As String = "Would you like to set the MFU real-time clock?"
        ' There is no extra info text; the question in psMessage carries the whole prompt.
        Dim pInfoText As String = ""
        Dim pImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Question
        Dim pButtons As ShowMessage.ShowMsgButtons = ShowMessage.ShowMsgButtons.YesNo
        Dim pDefaultButton As ShowMessage.ShowMsgDefaultButton = ShowMessage.ShowMsgDefaultButton.Button1
        Dim psCaption As String = "Set MFU real time clock"
        Dim pFontString As String = "Microsoft Sans Serif"
        Dim piFontSize As Integer = 8

        ' DateTime.Now is read only after the dialog has closed with Yes. The time sent is
        ' therefore the moment of confirmation, not the moment the button was pressed, so time
        ' spent in the dialog does not skew the clock.
        If ShowMessage.ShowMessage.ShowMsg(psMessage, pInfoText, pImage, pButtons, pDefaultButton, psCaption, pFontString, piFontSize) = System.Windows.Forms.DialogResult.Yes Then
            'set the rtc of the mfu
            Call mod_Functions.mod_Functions_SetMFURealTimeClock(DateTime.Now)
        End If
    End Sub

    ''' <summary>
    ''' Puts every controller block on this tab into its starting state. It follows the same pattern
    ''' for each multiplexer: clear the item list, add the sources in a fixed order, pick the
    ''' default by position, set the display options, and finally reset the field colours. Clearing
    ''' first means a repeated call rebuilds the lists instead of appending duplicates.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()

        '--MuxControlSetValue1--------------------------------------------------------------------------------------------
        MuxControlSetValue1.pcboMuxItems.Clear()
        ' The position of each Add matters, because piMuxSelectedIndex below picks an entry by its
        ' place in this list. Inserting or reordering items shifts the meaning of every stored
        ' index.
        MuxControlSetValue1.pcboMuxItems().Add("Disabled")
        MuxControlSetValue1.pcboMuxItems().Add("Muxed_SetValue_A")
        MuxControlSetValue1.pcboMuxItems().Add("Muxed_SetValue_B")
        MuxControlSetValue1.pcboMuxItems().Add("FunctionGenerator")
        MuxControlSetValue1.pcboMuxItems().Add("Controller_1_USIMUX")
        MuxControlSetValue1.pcboMuxItems().Add("Controller_2_USIMUX")
        MuxControlSetValue1.pcboMuxItems().Add("SetValue_A")
        ' Counting from zero as a combo box index does, 0 is Disabled and 1 is Muxed_SetValue_A,
        ' so controller 1 starts with Muxed_SetValue_A as its set value source.
        MuxControlSetValue1.piMuxSelectedIndex = 1
        MuxControlSetValue1.pbExpandControlButtonVisible = True
        MuxControlSetValue1.pbchk_ExpandControl = False
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue1.psControlName = "Set value contr.1"
        MuxControlSetValue1.psToolTip = "The set value of controller 1 is determined with this multiplexer."

        ' Called last in the block, after all defaults are written, so the colouring reflects the
        ' final initial values and not an intermediate one.
        MuxControlSetValue1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--MuxControlSetValue1--------------------------------------------------------------------------------------------

        '--MuxControlActualValue1----------------------------------------------------------------------------------------
        MuxControlActualValue1.pcboMuxItems.Clear()
        ' Same source order as the set value mux of controller 1, with Actual_Value_A/B in place
        ' of Muxed_SetValue_A/B. Index 1 therefore selects Actual_Value_A.
        MuxControlActualValue1.pcboMuxItems.Add("Disabled")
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
        '--MuxControlActualValue1-----------------------------------------------------------------------------------------

        '--MuxControlSetValue2--------------------------------------------------------------------------------------------
        MuxControlSetValue2.pcboMuxItems.Clear()
        ' Controller 2 offers more sources than controller 1, and SetValue_A sits at position 3
        ' here rather than last. The same index therefore means different sources on the two set
        ' value muxes.
        MuxControlSetValue2.pcboMuxItems.Add("Disabled")
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_A")
        MuxControlSetValue2.pcboMuxItems.Add("Muxed_SetValue_B")
        MuxControlSetValue2.pcboMuxItems().Add("SetValue_A")
        MuxControlSetValue2.pcboMuxItems.Add("FunctionGenerator")
        MuxControlSetValue2.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlSetValue2.pcboMuxItems.Add("Controller_1_SetValueMUX")
        ' Index 0 is Disabled, so controller 2 starts with no set value source, unlike controller
        ' 1.
        MuxControlSetValue2.piMuxSelectedIndex = 0
        MuxControlSetValue2.pbExpandControlButtonVisible = True
        MuxControlSetValue2.pbchk_ExpandControl = False
        MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue2.psControlName = "Set value contr.2"
        MuxControlSetValue2.psToolTip = "The set value of controller 2 is determined with this multiplexer."
        MuxControlSetValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--MuxControlSetValue2--------------------------------------------------------------------------------------------

        '--MuxControlActualValue2----------------------------------------------------------------------------------------
        MuxControlActualValue2.pcboMuxItems.Clear()
        ' Ends with SetValue_B, where the controller 1 actual value mux ends with SetValue_A.
        MuxControlActualValue2.pcboMuxItems.Add("Disabled")
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_A")
        MuxControlActualValue2.pcboMuxItems.Add("Actual_Value_B")
        MuxControlActualValue2.pcboMuxItems.Add("FunctionGenerator")
        MuxControlActualValue2.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_1_USIMUX")
        MuxControlActualValue2.pcboMuxItems.Add("Controller_2_USIMUX")
        MuxControlActualValue2.pcboMuxItems.Add("SetValue_B")
        ' Starts at Disabled, matching the controller 2 set value mux.
        MuxControlActualValue2.piMuxSelectedIndex = 0
        MuxControlActualValue2.pbExpandControlButtonVisible = True
        MuxControlActualValue2.pbchk_ExpandControl = False
        MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue2.psControlName = "Actual value contr.2"
        MuxControlActualValue2.psToolTip = "The current value of controller 2 is determined with this multiplexer."
        MuxControlActualValue2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--MuxControlActualValue2-----------------------------------------------------------------------------------------

        '--Adder1Summand1------------------------------------------------------------------------------------------------
        muxc_Adder1Summand1.pcboMuxItems.Clear()
        ' Summand 1 draws from controller 1 signals, and summand 2 below draws from the controller
        ' 2 counterparts.
        muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand1.pcboMuxItems().Add("SetValue_A")
        muxc_Adder1Summand1.pcboMuxItems.Add("Slope_Limiter_C1_OUT")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_Difference")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_PI_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Controller_1_SetValueMUX")
        muxc_Adder1Summand1.pcboMuxItems.Add("Switched_Contr.OUT")
        ' Counting from zero: 0 Disabled, 1 SetValue_A, 2 Slope_Limiter_C1_OUT, 3
        ' Controller_1_Difference, 4 Controller_1_PI_Part. Summand 1 therefore starts on the
        ' controller 1 PI part.
        muxc_Adder1Summand1.piMuxSelectedIndex = 4
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand1.psControlName = "Adder 1 summand 1"
        muxc_Adder1Summand1.psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--Adder1Summand1------------------------------------------------------------------------------------------------

        '--Adder1Summand2------------------------------------------------------------------------------------------------
        muxc_Adder1Summand2.pcboMuxItems.Clear()
        ' This list has six entries and its own order, so an index valid for summand 1 (up to 6)
        ' can be out of range here (up to 5).
        muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand2.pcboMuxItems.Add("SetValue_B")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_Difference")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_PI_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Slope_Limiter_C2_OUT")
        muxc_Adder1Summand2.pcboMuxItems.Add("Controller_2_SetValueMUX")
        ' Summand 2 starts disabled, so by default the adder output is driven by summand 1 alone.
        muxc_Adder1Summand2.piMuxSelectedIndex = 0
        muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        muxc_Adder1Summand2.pbchk_ExpandControl = False
        muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand2.psControlName = "Adder 1 summand 2"
        muxc_Adder1Summand2.psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."
        muxc_Adder1Summand2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--Adder1Summand2------------------------------------------------------------------------------------------------

        '--Adder1-MinMax-------------------------------------------------------------------------------------------------
        mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."
        '--Adder1-MinMax-------------------------------------------------------------------------------------------------

        '--MuxControlDAC1------------------------------------------------------------------------------------------------
        MuxControlDAC1.pcboMuxItems.Clear()
        ' The four DAC muxes each get their own source list. Items with the same name sit at
        ' different positions, for example FunctionGenerator is index 6 here but last on DAC 2 to
        ' 4, so indices cannot be copied between them.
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
        ' Index 1 is Controller_1_SetValue on this DAC.
        MuxControlDAC1.piMuxSelectedIndex = 1
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        ' The DAC muxes keep no expand button and get no name or tooltip here, unlike the
        ' controller muxes above.
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--MuxControlDAC1------------------------------------------------------------------------------------------------

        '--MuxControlDAC2------------------------------------------------------------------------------------------------
        MuxControlDAC2.pcboMuxItems.Clear()
        ' Index 1 here is Controller_1_Actual_Value, so DAC 1 and DAC 2 start by showing
        ' controller 1 set value and actual value side by side.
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
        ' Selects Controller_1_Actual_Value, the second entry of this list.
        MuxControlDAC2.piMuxSelectedIndex = 1
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--MuxControlDAC2------------------------------------------------------------------------------------------------

        '--MuxControlDAC3------------------------------------------------------------------------------------------------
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
        MuxControlDAC3.pcboMuxItems.Add("ERL_Control_Out")
        MuxControlDAC3.pcboMuxItems.Add("U_Static_Out")
        MuxControlDAC3.pcboMuxItems.Add("FunctionGenerator")
        ' Index 1 is Controller_1_Difference on this DAC.
        MuxControlDAC3.piMuxSelectedIndex = 1
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--MuxControlDAC3------------------------------------------------------------------------------------------------

        '--MuxControlDAC4------------------------------------------------------------------------------------------------
        MuxControlDAC4.pcboMuxItems.Clear()
        ' The only DAC list with Controller_Status_Bits, which is its last entry at index 15.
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
        MuxControlDAC4.pcboMuxItems.Add("U_Static_Out")
        MuxControlDAC4.pcboMuxItems.Add("FunctionGenerator")
        MuxControlDAC4.pcboMuxItems.Add("Controller_Status_Bits")
        ' DAC 4 starts disabled, the only DAC whose default is index 0.
        MuxControlDAC4.piMuxSelectedIndex = 0
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbExpandControlButtonVisible = False
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--MuxControlDAC4------------------------------------------------------------------------------------------------

        '--PI-Controller1------------------------------------------------------------------------------------------------
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Clear()
        ' Both PI controllers get the same seven comparator input entries in the same order, so
        ' their indices share meaning.
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl1.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
        ' Index 0 makes PI controller 1 compare on Controller 1 Deviation.
        PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = 0
        PiControllerControl1.pbchk_ExpandControl = False
        PiControllerControl1.psControlName = "PI controller 1"
        PiControllerControl1.pbchk_ExpertMode_Visible = True
        ' The combined comparator logic starts off on both controllers.
        PiControllerControl1.pbP2LogicCombinedComparatorEnable = False
        ' Only PI controller 1 has the coefficient selector enabled; PI controller 2 sets this
        ' False below.
        PiControllerControl1.pbCoeffSelectorImplemented = True
        ' P1 and P2 both start at 1.0 on both controllers.
        PiControllerControl1.pdP1Value = 1.0
        PiControllerControl1.pdP2Value = 1.0
        ' Called after all values above are written, so the starting state becomes the unchanged
        ' baseline.
        PiControllerControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--PI-Controller1------------------------------------------------------------------------------------------------

        '--PI-Controller2------------------------------------------------------------------------------------------------
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Clear()
        ' Same list and order as PI controller 1.
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
        PiControllerControl2.p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
        ' Index 1 makes PI controller 2 compare on Controller 2 Deviation, its own deviation.
        PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = 1
        PiControllerControl2.pbchk_ExpandControl = False
        PiControllerControl2.psControlName = "PI controller 2"
        PiControllerControl2.pbchk_ExpertMode_Visible = True
        PiControllerControl2.pbP2LogicCombinedComparatorEnable = False
        ' Differs from PI controller 1, which has the selector set to True.
        PiControllerControl2.pbCoeffSelectorImplemented = False
        PiControllerControl2.pdP1Value = 1.0
        PiControllerControl2.pdP2Value = 1.0
        PiControllerControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--PI-Controller2------------------------------------------------------------------------------------------------


        '--MP-Plot_deltaSel----------------------------------------------------------------------------------------------
        muxc_MPS_DeltaSel.pcboMuxItems.Clear()
        ' Only two entries, so valid indices are 0 and 1. Index 0 picks the controller 1
        ' deviation.
        muxc_MPS_DeltaSel.pcboMuxItems.Add("Controller 1 Deviation")
        muxc_MPS_DeltaSel.pcboMuxItems.Add("Controller 2 Deviation")
        muxc_MPS_DeltaSel.piMuxSelectedIndex = 0
        muxc_MPS_DeltaSel.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--MP-Plot_deltaSel----------------------------------------------------------------------------------------------

        '--MP-Plot_OutSel------------------------------------------------------------------------------------------------
        muxc_MPS_OutSel.pcboMuxItems.Clear()
        ' Each entry adds one more condition to CompOut. Index 0 keeps the plain comparator
        ' output.
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut")
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & Tripline")
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & CtrlEn")
        muxc_MPS_OutSel.pcboMuxItems.Add("CompOut & Tripline & CtrlEn")
        muxc_MPS_OutSel.piMuxSelectedIndex = 0
        muxc_MPS_OutSel.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--MP-Plot_OutSel------------------------------------------------------------------------------------------------

        '--SlopeLimiter C1-----------------------------------------------------------------------------------------------
        SlopeLimiterControl_C1.pbchk_ExpertModeVisible = True
        ' Collapsed state is set before chk_ExpandControl_DoWork, so that call runs with the value
        ' False already in place.
        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        ' Both slope limiters receive the same display name; the control field, not the name,
        ' tells C1 from C2.
        SlopeLimiterControl_C1.psControlName = ("Slope limiter")
        ' The expand and expert mode routines are called explicitly after their properties are
        ' set, in this order, before the colours are reset.
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.ps_ExpertModeCheck()
        SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--SlopeLimiter C1-----------------------------------------------------------------------------------------------

        '--SlopeLimiter C2-----------------------------------------------------------------------------------------------
        SlopeLimiterControl_C2.pbchk_ExpertModeVisible = True
        ' Same setup sequence as the C1 slope limiter.
        SlopeLimiterControl_C2.pbchk_ExpandControl = False
        SlopeLimiterControl_C2.psControlName = ("Slope limiter")
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C2.ps_ExpertModeCheck()
        SlopeLimiterControl_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--SlopeLimiter C2-----------------------------------------------------------------------------------------------

        '--Multiplicator C1-(DiffBoxC1)----------------------------------------------------------------------------------
        DifferenceMultiplierControl1.pbchk_ExpandControl = False
        ' The tooltip is built from two literals joined by vbCrLf, so it shows on two lines.
        DifferenceMultiplierControl1.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & vbCrLf & _
                                                 "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' Both multiplier controls start at index 9 of their own multiplier list.
        DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9
        '--Multiplicator C1-(DiffBoxC1)----------------------------------------------------------------------------------
        DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '--Multiplicator C2-(DiffBoxC2)----------------------------------------------------------------------------------
        DifferenceMultiplierControl2.pbchk_ExpandControl = False
        DifferenceMultiplierControl2.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & vbCrLf & _
                                                 "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' Same starting index as multiplier 1, so both controllers begin with identical multiplier
        ' settings.
        DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9
        '--Multiplicator C2-(DiffBoxC2)----------------------------------------------------------------------------------
        DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '--DegaussTreshholdComparatorControl-----------------------------------------------------------------------------
        With DegaussTreshholdComparatorControl
            ' The degaussing comparator starts collapsed and deactivated. chk_ExpandControl_DoWork
            ' is called after both flags are set.
            .pbchk_ExpandControl = False
            .psControlName = "Degaussing compara."
            .pbchk_ComparatorActivated = False
            .chk_ExpandControl_DoWork()
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With
        '--DegaussTreshholdComparatorControl-----------------------------------------------------------------------------

        '--V5V6ComparatorControl-----------------------------------------------------------------------------------------
        V5V6ComparatorControl.pbchk_ExpandControl = False
        V5V6ComparatorControl.psControlName = ("V5V6 comparator")
        V5V6ComparatorControl.pbchk_ComparatorActivated = False
        V5V6ComparatorControl.chk_ExpandControl_DoWork()
        V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--V5V6ComparatorControl-----------------------------------------------------------------------------------------

        '--UStaticValueControl-------------------------------------------------------------------------------------------
        UStaticValueControl.pbchk_ExpandControl = False
        UStaticValueControl.psControlName = "U static value"
        UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()
        '--UStaticValueControl-------------------------------------------------------------------------------------------

        '--ERLControl----------------------------------------------------------------------------------------------------
        With ERLControl
            ' The ERL control is set up like the comparators, starting collapsed and deactivated,
            ' but it also relabels its two threshold fields.
            .pbchk_ExpandControl = False
            .psControlName = ("ERL control")
            .pbchk_ComparatorActivated = False
            ' The off threshold field is captioned UERLOn and the on threshold field UERLSetVal.
            .psComparatorOffThresholdLabelText = "UERLOn"
            .psComparatorOnThresholdLabelText = "UERLSetVal"
            .psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."
            ' Called after the threshold labels and tooltip are set, as with the other controls,
            ' so the expand routine sees the final values.
            .chk_ExpandControl_DoWork()
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With
        '--ERLControl----------------------------------------------------------------------------------------------------

        lbl_SwitchV5V6.Image = My.Resources.Switch_LR_Empty_25x29
        lbl_SwitchFiringSignal.Image = My.Resources.Switch_LR_Empty_25x29
        lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_Empty_29x25
        lbl_SwitchFireingSignalPreMux.Image = My.Resources.Switch_UD_Empty_29x25
    End Sub

    ''' <summary>
    ''' Shows the live view state on the check box itself and passes it to the controller blocks.
    ''' sender is cast to CheckBox because this handler is wired only to chk_ControllerLiveView.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        Dim chk_LiveView As CheckBox = CType(sender, CheckBox)
        If chk_LiveView.Checked Then
            ' Green with Enabled text when on, coral with Disabled text when off.
            chk_LiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_LiveView.Text = "Live View Enabled"
        Else
            chk_LiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_LiveView.Text = "Live View Disabled"
        End If

        ' The same Checked value goes to 13 controls: 5 per controller chain, the adder min/max
        ' control and the two comparators. The DAC muxes, adder summand muxes, plot muxes, U
        ' static and ERL controls are not touched here.
        With Me
            ' Controller 1 chain: set value mux, actual value mux, multiplier, PI controller,
            ' slope limiter.
            .MuxControlSetValue1.pbLiveViewEnabled = chk_LiveView.Checked
            .MuxControlActualValue1.pbLiveViewEnabled = chk_LiveView.Checked
            .DifferenceMultiplierControl1.pbLiveViewEnabled = chk_LiveView.Checked
            .PiControllerControl1.pbLiveViewEnabled = chk_LiveView.Checked
            .SlopeLimiterControl_C1.pbLiveViewEnabled = chk_LiveView.Checked

            ' Controller 2 chain, in the same order as controller 1.
            .MuxControlSetValue2.pbLiveViewEnabled = chk_LiveView.Checked
            .MuxControlActualValue2.pbLiveViewEnabled = chk_LiveView.Checked
            .DifferenceMultiplierControl2.pbLiveViewEnabled = chk_LiveView.Checked
            .PiControllerControl2.pbLiveViewEnabled = chk_LiveView.Checked
            .SlopeLimiterControl_C2.pbLiveViewEnabled = chk_LiveView.Checked

            .mmc_Adder.pbLiveViewEnabled = chk_LiveView.Checked

            ' The degaussing and V5V6 comparators follow the live view setting as well.
            .DegaussTreshholdComparatorControl.pbLiveViewEnabled = chk_LiveView.Checked
            .V5V6ComparatorControl.pbLiveViewEnabled = chk_LiveView.Checked

        End With
    End Sub

    ''' <summary>
    ''' Delegates to SendControllerConfTabParameters with True as its only argument.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendTabParam_Click(sender As System.Object, e As System.EventArgs) Handles btn_ControllerConfiguration_SendTabParam.Click
        SendControllerConfTabParameters(True)
    End Sub

#End Region 'Methodes

End Class
End Namespace
