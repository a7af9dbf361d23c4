Imports Power_Config_Advanced.cls_LVDS_Word
Imports Constants
Imports Errors
Imports mod_Constants
Imports ACU_Controls.ServerExtensions
Imports ACU_Controls.ControlExtensions_1_1
Imports System.Math
Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration

#Region "Declarations"

#End Region

#Region "Init and Load"

#End Region

#Region "Private Functions and Subs"
    Private Sub btn_SetMFUSystemClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetMFURealTimeClock.Click
        ' Button1 is Yes in a Yes/No box, so pressing Enter sets the clock. Any other answer
        ' leaves the unit's clock untouched.
        If ShowMessage.ShowMessage.ShowMsg("Would you like to set the MFU real-time clock?",
                                     "",
                                     ShowMessage.ShowMsgImage.Question,
                                     ShowMessage.ShowMsgButtons.YesNo,
                                     ShowMessage.ShowMsgDefaultButton.Button1,
                                     "Set MFU real time clock", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then

            ' Now is the local time of this PC, not UTC, read at the moment of confirmation. The
            ' unit's clock follows this computer's time zone and accuracy.
            mod_Functions_SetMFURealTimeClock(Now)
        End If
    End Sub

    ''' <summary>
    ''' Initializes all controls of a controller with for example the text and button captions or Items of muxes
    ''' and items of the comboboxes off the dialogue like for example the value "Disabled".
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ControllerConfiguration_InitControls()

        'Hinweis: Muxe bekommen eigene Control-Namen, SetValuewert und Actualwert 1 4 abweichend initialisieren und verwenden;  
        'Setupmuxe für die einzelnen instnaces hier initialisieren
        '-------------------------------------------------------------------------------------------------
        'Init setupmux control controller 1 from instance 1
        With MuxControlSetValue1
            ' The list is cleared before the Adds so that running this setup again rebuilds it
            ' instead of appending a second copy of every entry. The same holds for every mux
            ' below.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C") '<CompReUse008’>
            .pcboMuxItems.Add("SetValue_D") '<CompReUse008’>
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("Controller_1_USIMUX") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_USIMUX") '<CompReUse008’>
            ' The selected index is a position in the list built just above. Inserting or removing
            ' an entry before Muxed_SetValue_A moves this default onto a different source.
            .piMuxSelectedIndex = 1 'Muxed_SetValue_A
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Set value contr.1"
            .psToolTip = "The set value of controller 1 is determined with this multiplexer."
            'Stellt den Default Hintergrund Wert neu ein
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        'Init actualmux control controller 1 from instance 4
        With MuxControlActualValue1
            ' This list is identical to the controller 1 set value list, so index 5 here and index
            ' 1 there name Actual_Value_A and Muxed_SetValue_A in both muxes.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C") '<CompReUse008’>
            .pcboMuxItems.Add("SetValue_D") '<CompReUse008’>
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("Controller_1_USIMUX") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_USIMUX") '<CompReUse008’>
            .piMuxSelectedIndex = 5 'Actual_Value_A
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actual value contr.1" '"Istwertkontrolle 1"
            .psToolTip = "The current value of controller 1 is determined with this multiplexer."
            'Stellt den Default Hintergrund Wert neu ein
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        'Init setupmux control controller 2 from instance 2
        With MuxControlSetValue2

            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C") '<CompReUse008’>
            .pcboMuxItems.Add("SetValue_D") '<CompReUse008’>
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_1_USIMUX") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_USIMUX") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_1_SetValueMUX")
            ' Index 0 is Disabled, so controller 2 gets no set value until one is picked. This
            ' list has entries the controller 1 list lacks, so the same index does not name the
            ' same source in both. Index 8 here is Addermux_1_OUT, while in the controller 1 muxes
            ' it is Controller_1_USIMUX.
            .piMuxSelectedIndex = 0 '<CompReUse008’>
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Set value contr.2"
            .psToolTip = "The set value of controller 2 is determined with this multiplexer."
            'Stellt den Default Hintergrund Wert neu ein
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        'Init actualmux control controller 2 from instance 5
        With MuxControlActualValue2

            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C") '<CompReUse008’>
            .pcboMuxItems.Add("SetValue_D") '<CompReUse008’>
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_1_USIMUX") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_USIMUX") '<CompReUse008’>
            ' Index 0 is Disabled, so by default controller 2 has no actual value either, matching
            ' its set value mux.
            .piMuxSelectedIndex = 0 '<CompReUse008’>
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actual value contr.2"
            .psToolTip = "The current value of controller 2 is determined with this multiplexer."
            'Stellt den Default Hintergrund Wert neu ein
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        'Init Adder 1 muxcontrol for adder 1 summand 1 from instance 8
        With muxc_Adder1Summand1
            ' The first eight entries, Disabled through FunctionGenerator, match the controller
            ' muxes, so indexes 0 to 7 mean the same source there and here.
            .pcboMuxItems.Clear()
            '<CompReUse023>
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C") '<CompReUse008’>
            .pcboMuxItems.Add("SetValue_D") '<CompReUse008’>
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            '</CompReUse023>
            .pcboMuxItems.Add("Controller_1_Difference") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_1_P_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("Switched_Contr.OUT")
            ' Counting from Disabled at 0, index 11 is Controller_1_PI_Part. Adder 1 therefore
            ' starts out fed by the PI output of controller 1.
            .piMuxSelectedIndex = 11 '<CompReUse007con>
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 summand 1"
            .psToolTip = "The summand 1 of adder 1 is determined with this multiplexer."
            'Stellt den Default Hintergrund Wert neu ein
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With
        'Init Adder 1 muxcontrol for adder 1 summand 2 from instance 8
        With muxc_Adder1Summand2
            .pcboMuxItems.Clear()
            '<CompReUse023>
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C") '<CompReUse008’>
            .pcboMuxItems.Add("SetValue_D") '<CompReUse008’>
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            .pcboMuxItems.Add("FunctionGenerator")
            '</CompReUse023>
            .pcboMuxItems.Add("Controller_1_Difference") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_1_P_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            ' Summand 2 adds the controller 2 signals where summand 1 has Switched_Contr.OUT.
            ' Indexes 0 to 11 agree between the two summands, but index 12 is Switched_Contr.OUT
            ' in summand 1 and Controller_2_Difference here.
            .pcboMuxItems.Add("Controller_2_Difference") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_P_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_I_Part")
            .pcboMuxItems.Add("Controller_2_PI_Part")
            ' With summand 2 at Disabled, adder 1 carries only summand 1 under the defaults.
            .piMuxSelectedIndex = 0 '<CompReUse007dis>
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 summand 2"
            .psToolTip = "The summand 2 of adder 1 is determined with this multiplexer."
            'Stellt den Default Hintergrund Wert neu ein
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With
        'Init Adder 2 muxcontrol for adder 2 summand 1 from instance 9
        With muxc_Adder2Summand1
            .pcboMuxItems.Clear()
            '<CompReUse024>
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C") '<CompReUse008’>
            .pcboMuxItems.Add("SetValue_D") '<CompReUse008’>
            '</CompReUse024>
            .pcboMuxItems.Add("Controller_1_P_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("Controller_2_P_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_I_Part")
            .pcboMuxItems.Add("Controller_2_PI_Part")
            .pcboMuxItems.Add("Controller_1_USIMUX") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_USIMUX") '<CompReUse008’>
            .piMuxSelectedIndex = 0 'Setting the default value to Disabled for summand
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True '<CompReUse004con> Changed to True; since this was copied from dialogue section and it was set wrong
            .psControlName = "Adder 2 summand 1"
            .psToolTip = "The summand 1 of adder 2 is determined with this multiplexer."
            'Stellt den Default Hintergrund Wert neu ein
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With
        'Init Adder 2 muxcontrol for adder 2 summand 2 from instance 9
        With muxc_Adder2Summand2
            .pcboMuxItems.Clear()
            '<CompReUse024>
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Muxed_SetValue_A")
            .pcboMuxItems.Add("Muxed_SetValue_B")
            .pcboMuxItems.Add("SetValue_C") '<CompReUse008’>
            .pcboMuxItems.Add("SetValue_D") '<CompReUse008’>
            '</CompReUse024>
            .pcboMuxItems.Add("Controller_1_P_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("Controller_2_P_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_I_Part")
            .pcboMuxItems.Add("Controller_2_PI_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_1_USIMUX") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_USIMUX") '<CompReUse008’>
            .piMuxSelectedIndex = 0 'Setting the default value to Disabled for summand
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True '<CompReUse004con> Changed to True; since this was copied from dialogue section and it was set wrong
            .psControlName = "Adder 2 summand 2"
            .psToolTip = "The summand 2 of adder 2 is determined with this multiplexer."
            'Stellt den Default Hintergrund Wert neu ein
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        mmc_Adder.psToolTip = "Allows limit setting of adder 1 output voltage."
        mmc_Adder2.psToolTip = "Allows limit setting of adder 2 output voltage."
        '-------------------------------------------------------------------------------------------------
        'Muxcontrols für die einzelnen instnaces hier initialisieren
        '-------------------------------------------------------------------------------------------------
        'Init muxcontrol DAC1 from instance 6
        With MuxControlDAC1
            .pcboMuxItems.Clear()
            '<CompReUse026Dis>
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Controller_1_SetValue")
            .pcboMuxItems.Add("Controller_2_SetValue")
            .pcboMuxItems.Add("SetValue_C")
            .pcboMuxItems.Add("SetValue_D")
            '</CompReUse026Dis>
            '<CompReUse026Con>
            .pcboMuxItems.Add("Slope_Limiter_C1_OUT")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_2_Difference")
            '</CompReUse026Con>
            .pcboMuxItems.Add("FunctionGenerator")
            '<CompReUse027>
            .pcboMuxItems.Add("DAC_1_USIMUX")
            .pcboMuxItems.Add("DAC_2_USIMUX")
            '</CompReUse027>
            .pcboMuxItems.Add("Controller_1_P_Part")
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("ERL_Control_Out")
            .pcboMuxItems.Add("U_Static_Out")
            ' Index 1 is Controller_1_SetValue, so DAC1 outputs the set value of controller 1 by
            ' default.
            .piMuxSelectedIndex = 1
            .pbInvertedOutputCheckBoxVisible = True
            .pbExpandControlButtonVisible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        'Init muxcontrol DAC2 from instance 7
        With MuxControlDAC2
            ' DAC2 has its own list with no FunctionGenerator. Its index 1 is
            ' Controller_1_Actual_Value, while index 1 of DAC1 is a set value.
            .pcboMuxItems.Clear()
            '<CompReUse026Dis>
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Controller_1_Actual_Value")
            .pcboMuxItems.Add("SetValue_B")
            .pcboMuxItems.Add("Actual_Value_A")
            .pcboMuxItems.Add("Actual_Value_B")
            '</CompReUse026Dis>
            '<CompReUse026Con>
            .pcboMuxItems.Add("Slope_Limiter_C2_OUT")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_2_Difference")
            '</CompReUse026Con>
            '<CompReUse027>
            .pcboMuxItems.Add("DAC_1_USIMUX")
            .pcboMuxItems.Add("DAC_2_USIMUX")
            '</CompReUse027>
            .pcboMuxItems.Add("Controller_1_P_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("ERL_Control_Out")
            .pcboMuxItems.Add("U_Static_Out")
            .piMuxSelectedIndex = 1 'Initialising to Controller_1_Actual_Value
            .pbInvertedOutputCheckBoxVisible = True
            .pbExpandControlButtonVisible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        'Init muxcontrol DAC3 from instance 8
        With MuxControlDAC3
            ' DAC3 and DAC4 have only Disabled before the controller signals, so their indexes do
            ' not line up with DAC1 or DAC2.
            .pcboMuxItems.Clear()
            '<CompReUse026Dis>
            .pcboMuxItems.Add("Disabled")
            '</CompReUse026Dis>
            '<CompReUse026Con>
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Controller_2_Difference")
            '</CompReUse026Con>
            '<CompReUse027>
            .pcboMuxItems.Add("DAC_1_USIMUX")
            .pcboMuxItems.Add("DAC_2_USIMUX")
            '</CompReUse027>
            .pcboMuxItems.Add("Controller_1_P_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_1_I_Part")
            .pcboMuxItems.Add("Controller_1_PI_Part")
            .pcboMuxItems.Add("Controller_2_P_Part") '<CompReUse008’>
            .pcboMuxItems.Add("Controller_2_I_Part")
            .pcboMuxItems.Add("Controller_2_PI_Part")
            .pcboMuxItems.Add("Adder_Sum_1")
            .pcboMuxItems.Add("Adder_Sum_2")
            .pcboMuxItems.Add("ERL_Control_Out")
            .pcboMuxItems.Add("U_Static_Out")
            .pcboMuxItems.Add("FunctionGenerator")
            .piMuxSelectedIndex = 1 'Initialising to Controller_1_Difference
            .pbInvertedOutputCheckBoxVisible = True
            .pbExpandControlButtonVisible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        'Init muxcontrol DAC4 from instance 9
        With MuxControlDAC4
            .pcboMuxItems.Clear()
            '<CompReUse026Dis>
            .pcboMuxItems.Add("Disabled")
            '</CompReUse026Dis>
            '<CompReUse026Con>
            .pcboMuxItems.Add("Controller_1_SetValue")
            .pcboMuxItems.Add("Controller_2_SetValue")
            '</CompReUse026Con>
            '<CompReUse027>
            .pcboMuxItems.Add("DAC_1_USIMUX")
            .pcboMuxItems.Add("DAC_2_USIMUX")
            '</CompReUse027>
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
            .piMuxSelectedIndex = 0 'Initialising to Disabled
            .pbInvertedOutputCheckBoxVisible = True
            .pbExpandControlButtonVisible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With
        'initialisation of submuxes can be found in ControlPanelconfiguration!!!!!!

        'Changed P2Enable input and its resolution
        'Initialisation of PI controller 1, sub controls, muxes and their respective input sources can be found in PIControllerControl.Designer.vb
        With PiControllerControl1
            ' Both PI controllers get the same seven entries in the same order. An index therefore
            ' means the same input on either controller, and only the selected index differs.
            .p_mco_P2EnCompInputSel_Items.Clear() 'Changed parametrization of P2Enable of PI controllers 1/2S
            .p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation") 'Changed parametrization of P2Enable of PI controllers 1/2S
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation") 'Changed parametrization of P2Enable of PI controllers 1/2S
            .p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out") 'Changed parametrization of P2Enable of PI controllers 1/2S
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value") 'Changed parametrization of P2Enable of PI controllers 1/2S
            .p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value")
            .p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out") 'Changed parametrization of P2Enable of PI controllers 1/2S
            .pi_mco_P2EnCompInputSel_SelectedIndex = 0  'Changed parametrization of P2Enable of PI controllers 1/2S; default value is Controller1 Deviation for PI controller 1
            .pbchk_ExpandControl = False
            .psControlName = "PI controller 1"
            .pbchk_ExpertMode_Visible = True
            ' P1 and P2 both start at 1 for each controller.
            .pdP1Value = 1
            .pdP2Value = 1
            .ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        'Init PI controller 2, sub controls, muxes and their respective input sources can be found in PIControllerControl.Designer.vb
        With PiControllerControl2
            'Changed parametrization of P2Enable of PI controllers 1 and 2
            .p_mco_P2EnCompInputSel_Items.Clear()
            .p_mco_P2EnCompInputSel_Items.Add("Controller 1 Deviation")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Deviation")
            .p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C1 Out")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Set Value")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 1 Act Value")
            .p_mco_P2EnCompInputSel_Items.Add("Controller 2 Act Value") '<CompReUse008’>
            .p_mco_P2EnCompInputSel_Items.Add("Slope Limiter C2 Out")
            ' Index 1 is Controller 2 Deviation. With index 0 on controller 1, each controller's
            ' P2 enable input defaults to its own deviation.
            .pi_mco_P2EnCompInputSel_SelectedIndex = 1 'Changed parametrization of P2Enable of PI controllers 1 and 2
            .pbchk_ExpandControl = False
            .psControlName = "PI controller 2"
            .pbchk_ExpertMode_Visible = True
            .pdP1Value = 1
            .pdP2Value = 1
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        SlopeLimiterControl_C1.psControlName = "Slope limiter"
        ' This is called after pbchk_ExpandControl is set, so it works on the value just assigned.
        ' The comparators and the ERL control below keep the same order: their flags are set
        ' first, then chk_ExpandControl_DoWork runs.
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        ' Of the controls set up here, only the slope limiter gets ps_ExpertModeCheck.
        SlopeLimiterControl_C1.ps_ExpertModeCheck()
        SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        DifferenceMultiplierControl1.pbchk_ExpandControl = False
        DifferenceMultiplierControl1.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 1)" & vbCrLf &
            "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        ' Both difference multipliers start at the same list position, 9.
        DifferenceMultiplierControl1.piMultiplierSelectedIndex = 9
        DifferenceMultiplierControl1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        DifferenceMultiplierControl2.pbchk_ExpandControl = False
        DifferenceMultiplierControl2.psToolTip = "Allows you to select the multiplicand with which the multiplier (deviation controller 2)" & vbCrLf &
            "is multiplied and purely shwon for diagnosis via the DACs or the intenal scope"
        DifferenceMultiplierControl2.piMultiplierSelectedIndex = 9
        DifferenceMultiplierControl2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '4.1. Degaussing Removingcomponent only has U1 in hardware now
        DegaussTreshholdComparatorControl.pbchk_ExpandControl = False
        DegaussTreshholdComparatorControl.psControlName = "Degaussing compara."
        ' The comparator starts deactivated, and that is set before chk_ExpandControl_DoWork runs.
        DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = False
        DegaussTreshholdComparatorControl.chk_ExpandControl_DoWork()
        DegaussTreshholdComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Comparator needed according to <CompReUse033>
        V5V6ComparatorControl.pbchk_ExpandControl = False
        V5V6ComparatorControl.psControlName = "V5V6 comparator"
        V5V6ComparatorControl.pbchk_ComparatorActivated = False
        V5V6ComparatorControl.chk_ExpandControl_DoWork()
        V5V6ComparatorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        UStaticValueControl.pbchk_ExpandControl = False
        UStaticValueControl.psControlName = "U static value"
        UStaticValueControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ERLControl.pbchk_ExpandControl = False
        ERLControl.psControlName = "ERL control"
        ' The ERL comparator also starts deactivated. Only its threshold captions differ from the
        ' other comparators.
        ERLControl.pbchk_ComparatorActivated = False
        ERLControl.psComparatorOffThresholdLabelText = "UERLOn"
        ERLControl.psComparatorOnThresholdLabelText = "UERLSetVal"
        ERLControl.psToolTip = "Gives the possibility to enable/disable and parametrize the Electrical Recover Limiter."
        ERLControl.chk_ExpandControl_DoWork()
        ERLControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' No expand flag is set for the level detector before chk_ExpandControl_DoWork. That call
        ' therefore uses whatever expand state the control already has.
        LevelDetectorControl.psControlName = "Current level detector"
        LevelDetectorControl.pbLevelDetectorActivated = False
        LevelDetectorControl.chk_ExpandControl_DoWork()
        LevelDetectorControl.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Display the switch images in the adder summand labels
        lbl_SwitchAdderSummand1Mux.Image = My.Resources.Resources.Switch_DU_Empty_29x25
        lbl_SwitchAdderSummand2.Image = My.Resources.Resources.Switch_UD_Empty_29x25

    End Sub

    ''' <summary>
    ''' The parameterless signature is accepted for a Handles clause. Only the box's colour and
    ''' caption change here.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
        End If

    End Sub

    ''' <summary>
    ''' This writes only the parameters of this tab, with no confirmation asked first, unlike
    ''' setting the real-time clock.
    ''' </summary>
    Private Sub btn_WriteTabParam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteTabParam.Click
        SendControllerConfTabParameters()
    End Sub

#End Region

#Region "Others"

#End Region


End Class
End Namespace
