' Prepares the signal-routing controls on the controller configuration tab and the optical output
' selector tab. A single private routine does all the work: for each multiplexer control it clears
' the selectable source list, adds the entries in a fixed order, makes the expand button visible,
' collapses the control and sets its caption. The PWM, water valve, water flow and PI controller
' controls get fixed defaults instead of lists. The order of every list matters, because inserting
' or removing an entry moves every entry after it to a new position. The live view checkbox is
' toggled last, so its change handling runs once the controls are set up.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_3
    Inherits Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region " Initialize controls values"


#Region " *** Controller configuration tab *** "

    ''' <summary>
    ''' Each multiplexer list is cleared before it is filled, so calling this routine again rebuilds
    ''' the lists rather than appending duplicates. Nothing here depends on values loaded from a
    ''' module. Only static choices, captions and collapsed states are set.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
#Region " Controller "
        ' The list for the controller 1 set value has 12 entries, and "Disabled" is first. Every
        ' controller, adder, PWM, valve, USI and Ud list starts with "Disabled". Only the two
        ' optical selectors further down leave it out.
        muxc_SetValueC1.pcboMuxItems.Clear()
        muxc_SetValueC1.pcboMuxItems.Add("Disabled")
        muxc_SetValueC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_SetValueC1.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_SetValueC1.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_SetValueC1.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_SetValueC1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        ' Slave 1 appears as a full 20-bit entry and as separate low and upper words. Slave 2
        ' follows with the same three forms, so both lists end on the same pattern.
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(20b)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_SetValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
        ' Every controller multiplexer shows its expand button and starts collapsed. Its inverted
        ' output checkbox is also shown. The USI multiplexers further down hide that checkbox.
        muxc_SetValueC1.pbExpandControlButtonVisible = True
        muxc_SetValueC1.pbchk_ExpandControl = False
        muxc_SetValueC1.pbInvertedOutputCheckBoxVisible = True
        muxc_SetValueC1.psControlName = "Setvalue Contr.1"

        ' The actual value list for controller 1 has 16 entries. It adds the four ADT7410 channels
        ' and the two water flow channels, and from controller 2 it offers only the PI part.
        ' Positions 10 and 11 hold Waterflow_CH1 and Waterflow_CH2 here. In the controller 2 list
        ' the same positions hold Ctrl_1_P_Part and Ctrl_1_I_Part.
        muxc_ActualValueC1.pcboMuxItems.Clear()
        muxc_ActualValueC1.pcboMuxItems.Add("Disabled")
        muxc_ActualValueC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_ActualValueC1.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl2_Received(20b)")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_A")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_B")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_C")
        muxc_ActualValueC1.pcboMuxItems.Add("ADT7410_CH_D")
        muxc_ActualValueC1.pcboMuxItems.Add("Waterflow_CH1")
        muxc_ActualValueC1.pcboMuxItems.Add("Waterflow_CH2")
        muxc_ActualValueC1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_ActualValueC1.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
        muxc_ActualValueC1.pbExpandControlButtonVisible = True
        muxc_ActualValueC1.pbchk_ExpandControl = False

        muxc_ActualValueC1.pbInvertedOutputCheckBoxVisible = True
        muxc_ActualValueC1.psControlName = "Actualvalue Contr.1"

        ' The controller 2 set value list mirrors the controller 1 list entry for entry. The only
        ' difference is positions 5 to 7, which swap Ctrl_2 for Ctrl_1.
        muxc_SetValueC2.pcboMuxItems.Clear()
        muxc_SetValueC2.pcboMuxItems.Add("Disabled")
        muxc_SetValueC2.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_SetValueC2.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_SetValueC2.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_SetValueC2.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_SetValueC2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl2_Rec(20b)")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_SetValueC2.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")

        muxc_SetValueC2.pbExpandControlButtonVisible = True
        muxc_SetValueC2.pbchk_ExpandControl = False
        muxc_SetValueC2.pbInvertedOutputCheckBoxVisible = True
        muxc_SetValueC2.psControlName = "Setvalue Contr.2"

        ' The controller 2 actual value list also has 16 entries, but it has no water flow
        ' channels. After ADT7410_CH_D it lists all three controller 1 parts, so the slave entries
        ' start at position 13, the same position as in the controller 1 list.
        muxc_ActualValueC2.pcboMuxItems.Clear()
        muxc_ActualValueC2.pcboMuxItems.Add("Disabled")
        muxc_ActualValueC2.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_ActualValueC2.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl2_Received(20b)")
        muxc_ActualValueC2.pcboMuxItems.Add("ADT7410_CH_A")
        muxc_ActualValueC2.pcboMuxItems.Add("ADT7410_CH_B")
        muxc_ActualValueC2.pcboMuxItems.Add("ADT7410_CH_C")
        muxc_ActualValueC2.pcboMuxItems.Add("ADT7410_CH_D")
        muxc_ActualValueC2.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_ActualValueC2.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_ActualValueC2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
        muxc_ActualValueC2.pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")

        muxc_ActualValueC2.pbExpandControlButtonVisible = True
        muxc_ActualValueC2.pbchk_ExpandControl = False
        muxc_ActualValueC2.pbInvertedOutputCheckBoxVisible = True
        muxc_ActualValueC2.psControlName = "Actualvalue Contr.2"


#End Region

#Region " Adders "
        muxc_Adder1Summand1.pcboMuxItems.Clear()
        muxc_Adder1Summand1.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand1.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_Adder1Summand1.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_Adder1Summand1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_Adder1Summand1.pcboMuxItems.Add("Unused")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_Adder1Summand1.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_Adder1Summand1.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_Adder1Summand1.pbExpandControlButtonVisible = True
        muxc_Adder1Summand1.pbchk_ExpandControl = False
        muxc_Adder1Summand1.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand1.psControlName = "Adder 1 In 1"

        ' This list is identical to Adder 1 In 1, which gives both summands the same choices in
        ' the same order.
        muxc_Adder1Summand2.pcboMuxItems.Clear()
        muxc_Adder1Summand2.pcboMuxItems.Add("Disabled")
        muxc_Adder1Summand2.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_Adder1Summand2.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_Adder1Summand2.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_Adder1Summand2.pcboMuxItems.Add("Unused")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_Adder1Summand2.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_Adder1Summand2.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_Adder1Summand2.pbExpandControlButtonVisible = True
        muxc_Adder1Summand2.pbchk_ExpandControl = False
        muxc_Adder1Summand2.pbInvertedOutputCheckBoxVisible = True
        muxc_Adder1Summand2.psControlName = "Adder 1 In 2"
#End Region

#Region " PWM Config "
        ' The PWM input list has 14 entries. It matches the adder list, except that position 5 is
        ' "Ud Correction" instead of "Unused" and "AdderSumOut" is added at position 12. The adder
        ' output can feed the PWM, but it is not offered as an adder input.
        muxc_PWMSetValue_0.pcboMuxItems.Clear()
        muxc_PWMSetValue_0.pcboMuxItems.Add("Disabled")
        muxc_PWMSetValue_0.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_PWMSetValue_0.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_PWMSetValue_0.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ud Correction")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_PWMSetValue_0.pcboMuxItems.Add("AdderSumOut")
        muxc_PWMSetValue_0.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_PWMSetValue_0.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_PWMSetValue_0.pbExpandControlButtonVisible = True
        muxc_PWMSetValue_0.pbchk_ExpandControl = False
        muxc_PWMSetValue_0.pbInvertedOutputCheckBoxVisible = True
        muxc_PWMSetValue_0.psControlName = "PWM In"

        ' The PWM control starts collapsed, with an output frequency of 2.0 and an output range
        ' from -10.0 to 10.0.
        pwmc_PWM1.pbchk_ExpandControl = False
        pwmc_PWM1.pdOutputFrequency = 2.0R
        pwmc_PWM1.pdUoMaxValue = 10.0R
        pwmc_PWM1.pdUoMinValue = -10.0R

        pwmc_PWM1.psControlName = "PWM Control"

        ' This call comes after the four default assignments above, so any change it makes to
        ' field back colours applies to the values just set. Moving it above them would leave
        ' those later assignments out of it.
        pwmc_PWM1.ChangeAllFieldBackColorsToUnchangedFieldContent()
#End Region


#Region " Water Valve Config "
        ' The water valve input list is the same 14-entry list as the PWM input. The only
        ' difference is position 5, which is "Unused" here rather than "Ud Correction".
        muxc_WaterValve.pcboMuxItems.Clear()
        muxc_WaterValve.pcboMuxItems.Add("Disabled")
        muxc_WaterValve.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_WaterValve.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_WaterValve.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_WaterValve.pcboMuxItems.Add("Unused")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_WaterValve.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_WaterValve.pcboMuxItems.Add("AdderSumOut")
        muxc_WaterValve.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_WaterValve.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_WaterValve.pbExpandControlButtonVisible = True
        muxc_WaterValve.pbchk_ExpandControl = False
        muxc_WaterValve.pbInvertedOutputCheckBoxVisible = True
        muxc_WaterValve.psControlName = "Watervalve In"

        ' The valve control gets only a caption and a collapsed state. It has no source list of
        ' its own; its input comes through the Watervalve In multiplexer above.
        wvc_WaterValveControl.psControlName = "Water Valve Control"
        wvc_WaterValveControl.pbchk_ExpandControl = False

#End Region

#Region " Water Flow configuration "

        ' ToString("00") turns 1 and 2 into "01" and "02", so the loop addresses
        ' WaterMeasurementControl01 and WaterMeasurementControl02 by name. The string indexer of a
        ' ControlCollection searches only the direct children of TabWaterFlowConfiguration. If no
        ' child has that name, it returns Nothing and the property set throws. If the control
        ' found is of another type, DirectCast throws.
        Dim i_Ctrl As Integer
        For i_Ctrl = 1 To 2
            ' Each pass enables live view, allows expanding and then collapses the control. Each
            ' of these three settings looks the control up again by name.
            DirectCast(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & i_Ctrl.ToString("00")), ACU_Controls.WaterMeasurementControl).pbLiveViewEnabled = True
            DirectCast(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & i_Ctrl.ToString("00")), ACU_Controls.WaterMeasurementControl).pbExpandControlPossible = True
            DirectCast(TabWaterFlowConfiguration.Controls("WaterMeasurementControl" & i_Ctrl.ToString("00")), ACU_Controls.WaterMeasurementControl).pbchk_ExpandControl = False
        Next

#End Region

        ' The USI multiplexers choose what each slave port transmits. They list the five ADC
        ' channels twice, once as direct values and once as filtered values, and they hide the
        ' inverted output checkbox. The upper word list has 16 entries and ends with the slave's
        ' own received upper word.
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Clear()
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("Disabled")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("ADC_1_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("ADC_1_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("ADC_2_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("ADC_2_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("ADC_3_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("ADC_3_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("ADC_4_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("ADC_4_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("ADC_5_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("ADC_5_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("PWM_Mux_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("Ud_Corr_SetValue")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pcboMuxItems.Add("HSPort_Sl1_Received(14b Up)")
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.psControlName = "USI Sl1 Highword Ch."

        ' The lower word list matches the upper word list up to ADC_5_Filter. From position 12 on
        ' it offers Ud_Corr_Out, Addermux_1_OUT, Ud_Corr_SetValue, Addermux_2_OUT and the received
        ' low word. Addermux_1_OUT is at position 13 in both lists, but Ud_Corr_SetValue is at
        ' position 15 in the upper list and position 14 here.
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Clear()
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("Disabled")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("ADC_1_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("ADC_1_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("ADC_2_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("ADC_2_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("ADC_3_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("ADC_3_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("ADC_4_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("ADC_4_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("ADC_5_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("ADC_5_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("Ud_Corr_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("Ud_Corr_SetValue")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("Addermux_2_OUT")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pcboMuxItems.Add("HSPort_Sl1_Received(13b Low)")
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.psControlName = "USI Sl1 Lowword Ch."

        ' The slave 2 upper and lower lists repeat the slave 1 lists. Only the last entry differs,
        ' naming the slave 2 received word instead.
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Clear()
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("Disabled")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("ADC_1_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("ADC_1_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("ADC_2_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("ADC_2_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("ADC_3_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("ADC_3_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("ADC_4_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("ADC_4_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("ADC_5_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("ADC_5_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("Controller_1_Difference")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("PWM_Mux_Out")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("Ud_Corr_SetValue")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pcboMuxItems.Add("HSPort_Sl2_Received(14b Up)")
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.psControlName = "USI Sl2 Highword Ch."

        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Clear()
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("Disabled")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("ADC_1_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("ADC_1_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("ADC_2_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("ADC_2_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("ADC_3_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("ADC_3_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("ADC_4_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("ADC_4_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("ADC_5_Direct")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("ADC_5_Filter")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("Ud_Corr_Out")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("Addermux_1_OUT")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("Ud_Corr_SetValue")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("Addermux_2_OUT")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pcboMuxItems.Add("HSPort_Sl2_Received(13b Low)")
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.psControlName = "USI Sl2 Lowword Ch."

#Region "  Ud_ControlLoop  "
        ' The Ud actual value list has 14 entries. The ADC channels come right after "Disabled",
        ' followed by the two FSP set values and AdderSumOut. This list offers no high-speed port
        ' or controller part at all.
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Clear()
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("Disabled")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_1_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_1_Filter")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_2_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_2_Filter")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_3_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_3_Filter")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_4_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_4_Filter")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_5_Direct")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("ADC_5_Filter")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_UdCorrection_0_ActualValue.pcboMuxItems.Add("AdderSumOut")


        muxc_UdCorrection_0_ActualValue.pbExpandControlButtonVisible = True
        muxc_UdCorrection_0_ActualValue.pbchk_ExpandControl = False
        muxc_UdCorrection_0_ActualValue.pbInvertedOutputCheckBoxVisible = True
        muxc_UdCorrection_0_ActualValue.psControlName = "UD Value"


        ' The Ud set value list repeats the 14-entry water valve list, with "Unused" at position
        ' 5.
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Clear()
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Disabled")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Unused")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_1_P_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_1_I_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_1_PI_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_2_P_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_2_I_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("Ctrl_2_PI_Part")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("AdderSumOut")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
        muxc_UdCorrection_0_CtrlValue.pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
        muxc_UdCorrection_0_CtrlValue.pbExpandControlButtonVisible = True
        muxc_UdCorrection_0_CtrlValue.pbchk_ExpandControl = False
        muxc_UdCorrection_0_CtrlValue.pbInvertedOutputCheckBoxVisible = True
        muxc_UdCorrection_0_CtrlValue.psControlName = "UD Setvalue"

#End Region

#Region " PI Controler"

        ' Both PI controllers start collapsed, with the static value output comparator disabled
        ' and the expert mode checkbox hidden. Controller 2 receives exactly the same settings.
        picc_PIController1.pbchk_ExpandControl = False
        picc_PIController1.psControlName = "PI Controller 1"
        picc_PIController1.pbStaticValueOutComparatorEnable = False
        picc_PIController1.pbchk_ExpertMode_Visible = False

        picc_PIController2.pbchk_ExpandControl = False
        picc_PIController2.psControlName = "PI Controller 2"
        picc_PIController2.pbStaticValueOutComparatorEnable = False
        picc_PIController2.pbchk_ExpertMode_Visible = False

#End Region


#End Region

#Region " *** Optical output and module reset selectors configuration tab *** "

        ' The optical selectors have just two entries and no "Disabled" entry, so position 1 is
        ' "Tripline Status" and position 2 is "Reset".
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Clear()
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_ICM_D63_OptSigSel.pcboMuxItems.Add("Reset")

        muxc_ICM_D63_OptSigSel.pbExpandControlButtonVisible = True
        muxc_ICM_D63_OptSigSel.pbchk_ExpandControl = False

        muxc_ICM_D63_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_ICM_D63_OptSigSel.psControlName = "ICM_LastOptOut"
        ' The same text goes into the control's own psToolTip and into the form's ToolTip
        ' component. Change both together, or the two hints will disagree.
        muxc_ICM_D63_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset"
        ToolTip_ICMIII.SetToolTip(muxc_ICM_D63_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset")

        muxc_OptExtD14_OptSigSel.pcboMuxItems.Clear()
        muxc_OptExtD14_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_OptExtD14_OptSigSel.pcboMuxItems.Add("Reset")

        muxc_OptExtD14_OptSigSel.pbExpandControlButtonVisible = True
        muxc_OptExtD14_OptSigSel.pbchk_ExpandControl = False

        muxc_OptExtD14_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_OptExtD14_OptSigSel.psControlName = "OptExtension_LastOptOut"
        ' This repeats the ICM selector's two-place tooltip for the optical extension module
        ' selector. Here too both copies must change together.
        muxc_OptExtD14_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset"
        ToolTip_ICMIII.SetToolTip(muxc_OptExtD14_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset")

#End Region


#Region " *** Controller live view *** "

        ' Assigning True and then False always leaves live view off. A Windows Forms CheckBox
        ' raises CheckedChanged only when the value actually changes. If the box was unchecked,
        ' both assignments raise the event. If it was already checked, only the second one does.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False

#End Region

    End Sub


#End Region

End Class
End Namespace
