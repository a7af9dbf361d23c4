' Prepares the controller-configuration part of the form: a single initialisation routine fills
' the source list of every multiplexer control, names each control, sets which of its optional
' check boxes are shown, and collapses it. It also sets start values on the PWM, water-valve,
' water-measurement and PI-controller controls. Every list is cleared before it is filled, so
' rerunning the routine does not duplicate entries, and an entry's position is the number of
' entries added before it. Several lists share entry texts at different positions, so a position
' that is correct in one list names a different source in another. The routine ends by flipping
' the live-view check box so that a CheckedChanged event is raised at least once and the box is
' left unchecked.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Only writes control state and reads none, so the order of the blocks does not matter to the
    ''' result. It must run after the designer has created the controls, because every statement
    ''' dereferences a control field and the water-measurement loop looks controls up by name.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()


        With muxc_SetValueC1
            ' Clearing first keeps a second call from appending a second copy of the list. Without
            ' it, every entry after the first copy would sit at a shifted position.
            .pcboMuxItems.Clear()
            ' In all source lists here except the two optical-output selectors, Disabled is entry
            ' 0. Code that treats position 0 as off depends on this entry staying first.
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")             'Setvalue
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("Ctrl_2_P_Part")                  ' P Part
            .pcboMuxItems.Add("Ctrl_2_I_Part")                  ' I Part
            .pcboMuxItems.Add("Ctrl_2_PI_Part")                 ' PI Part
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")         ' Transmitted to ICM-Slave 1
            .pcboMuxItems.Add("HSPort_Sl2_Rec(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")         ' Transmitted to ICM-Slave 2
            ' These four settings are repeated for each signal multiplexer. The inverted-output
            ' check box is shown on the controller, adder, PWM, water-valve and Ud-correction
            ' multiplexers, but hidden on the USI and optical-output selectors further down.
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Setvalue Contr.1"
        End With

        With muxc_ActualValueC1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")      ' Only for direct test purposes (FSP Values)
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)")
            .pcboMuxItems.Add("ADT7410_CH_A")            ' AD Card Temperature Channel A
            .pcboMuxItems.Add("ADT7410_CH_B")            ' AD Card Temperature Channel B
            .pcboMuxItems.Add("ADT7410_CH_C")            ' AD Card Temperature Channel C
            .pcboMuxItems.Add("ADT7410_CH_D")            ' AD Card Temperature Channel D
            .pcboMuxItems.Add("Waterflow_CH1")           ' Waterflow Controller Channel Ch1
            .pcboMuxItems.Add("Waterflow_CH2")           ' Waterflow Controller Channel Ch2
            .pcboMuxItems.Add("Ctrl_2_PI_Part")          ' PI Part from Controller 2
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue Contr.1"
        End With

        With muxc_SetValueC2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")             'Setvalue
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("Ctrl_1_P_Part")                  ' P Part
            .pcboMuxItems.Add("Ctrl_1_I_Part")                  ' I Part
            .pcboMuxItems.Add("Ctrl_1_PI_Part")                 ' PI Part
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")         ' Transmitted to ICM-Slave 1
            .pcboMuxItems.Add("HSPort_Sl2_Rec(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")         ' Transmitted to ICM-Slave 2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Setvalue Contr.2"
        End With

        With muxc_ActualValueC2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")      ' Only for direct test purposes (FSP Values)
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("HSPort_Sl2_Received(20b)")
            .pcboMuxItems.Add("ADT7410_CH_A")            ' AD Card Temperature Channel A
            .pcboMuxItems.Add("ADT7410_CH_B")            ' AD Card Temperature Channel B
            .pcboMuxItems.Add("ADT7410_CH_C")            ' AD Card Temperature Channel C
            .pcboMuxItems.Add("ADT7410_CH_D")            ' AD Card Temperature Channel D
            .pcboMuxItems.Add("Ctrl_1_P_Part")           ' P Part
            .pcboMuxItems.Add("Ctrl_1_I_Part")           ' I Part
            .pcboMuxItems.Add("Ctrl_1_PI_Part")          ' PI Part from Controller 1
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl2_Rec(14b Up)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue Contr.2"
        End With

        ' The two adder-input lists have 13 entries, numbered 0 to 12, with no AdderSumOut entry,
        ' so an adder cannot be fed from its own sum.
        With muxc_Adder1Summand1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")                     ' 0
            .pcboMuxItems.Add("FSP_030_SetValue_A")           ' 1   Fault Simulator Port Value A (ICM-SLAVE-2 --> ICMIII-Master SetValue_A)
            .pcboMuxItems.Add("FSP_031_SetValue_B")           ' 2   FSP Value B
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")     ' 3   From ICM-Slave 1 (20b)
            ' The Unused placeholder holds position 4, so the controller parts stay at 5 to 10 as
            ' they do in the PWM, water-valve and Ud setvalue lists.
            .pcboMuxItems.Add("Unused")                       ' 4
            .pcboMuxItems.Add("Ctrl_1_P_Part")                ' 5
            .pcboMuxItems.Add("Ctrl_1_I_Part")                ' 6
            .pcboMuxItems.Add("Ctrl_1_PI_Part")               ' 7
            .pcboMuxItems.Add("Ctrl_2_P_Part")                ' 8
            .pcboMuxItems.Add("Ctrl_2_I_Part")                ' 9
            .pcboMuxItems.Add("Ctrl_2_PI_Part")               ' 10
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")  ' 11
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")   ' 12
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 In 1"
        End With

        With muxc_Adder1Summand2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")                       ' 0
            .pcboMuxItems.Add("FSP_030_SetValue_A")             ' 1   Fault Simulator Port Value A (ICM-SLAVE-2 --> ICMIII-Master SetValue_A)
            .pcboMuxItems.Add("FSP_031_SetValue_B")             ' 2   FSP Value B
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")       ' 3   From ICM-Slave 1 (20b)
            .pcboMuxItems.Add("Unused")                         ' 4
            ' The controller blocks are swapped compared with input 1, with Controller 2 at 5 to 7
            ' and Controller 1 at 8 to 10. For example, position 5 selects Ctrl_1_P_Part on input
            ' 1 but Ctrl_2_P_Part on input 2.
            .pcboMuxItems.Add("Ctrl_2_P_Part")                  ' 5
            .pcboMuxItems.Add("Ctrl_2_I_Part")                  ' 6
            .pcboMuxItems.Add("Ctrl_2_PI_Part")                 ' 7
            .pcboMuxItems.Add("Ctrl_1_P_Part")                  ' 8
            .pcboMuxItems.Add("Ctrl_1_I_Part")                  ' 9
            .pcboMuxItems.Add("Ctrl_1_PI_Part")                 ' 10
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")    ' 11
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")     ' 12

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 In 2"
        End With

        With muxc_PWMSetValue_0
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")              ' Only for direct test purposes (FSP Values)
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            ' Ud Correction fills position 4, where the water-valve and Ud setvalue lists have
            ' Unused. Apart from that entry, the three 14-entry lists are the same, with
            ' AdderSumOut at 11 and the slave-1 split words at 12 and 13.
            .pcboMuxItems.Add("Ud Correction")                   ' From separate Ud-Correction Block
            .pcboMuxItems.Add("Ctrl_1_P_Part")                   ' P Part
            .pcboMuxItems.Add("Ctrl_1_I_Part")                   ' I Part
            .pcboMuxItems.Add("Ctrl_1_PI_Part")                  ' PI Part
            .pcboMuxItems.Add("Ctrl_2_P_Part")                   ' P Part
            .pcboMuxItems.Add("Ctrl_2_I_Part")                   ' I Part
            .pcboMuxItems.Add("Ctrl_2_PI_Part")                  ' PI Part
            .pcboMuxItems.Add("AdderSumOut")                     ' Used for HSPort-Test (Set for 20 Bit Transmission)
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")          ' Transmitted to ICM-Slave 1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "PWM In"
        End With

        ' The PWM and water-valve controls are only collapsed and named, because their entries are
        ' not filled here.
        pwmc_PWM1.pbchk_ExpandControl = False ' Collapse by default Ch. ICMIII_7_5_09
        ' Start values are 2.0 for the output frequency and a range of -10.0 to +10.0 for Uo.
        pwmc_PWM1.pdOutputFrequency = 2.0# : pwmc_PWM1.pdUoMaxValue = 10.0# : pwmc_PWM1.pdUoMinValue = -10.0#   ' Default Basic Parameters
        pwmc_PWM1.psControlName = "PWM Control"
        ' Runs after the three default assignments above. If it were moved before them, those
        ' assignments would come after the background-colour reset instead of before it.
        pwmc_PWM1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        With muxc_WaterValve
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")              ' Only for direct test purposes (FSP Values)
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")        ' From ICM-Slave 1 (20b)
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("Ctrl_1_P_Part")                   ' P Part
            .pcboMuxItems.Add("Ctrl_1_I_Part")                   ' I Part
            .pcboMuxItems.Add("Ctrl_1_PI_Part")                  ' PI Part
            .pcboMuxItems.Add("Ctrl_2_P_Part")                   ' P Part
            .pcboMuxItems.Add("Ctrl_2_I_Part")                   ' I Part
            .pcboMuxItems.Add("Ctrl_2_PI_Part")                  ' PI Part
            .pcboMuxItems.Add("AdderSumOut")                     ' Used for HSPort-Test (Set for 20 Bit Transmission)
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")          ' Transmitted to ICM-Slave 1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Watervalve In"
        End With

        wvc_WaterValveControl.psControlName = "Water Valve Control"
        wvc_WaterValveControl.pbchk_ExpandControl = False ' Collapse by default Ch. ICMIII_7_5_09

        Dim li_WaterFlowSensor = 1
        'make all water measurement controls collaps able.
        Do While li_WaterFlowSensor <= 2
            ' ToString("00") pads the counter, so the keys are WaterMeasurementControl01 and
            ' WaterMeasurementControl02. Controls.Item(String) only searches the direct children
            ' of the tab page and returns Nothing when no name matches, which makes the property
            ' access throw. DirectCast throws if the found control is another type. The lookup is
            ' repeated for each of the three properties.
            DirectCast(Me.tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & li_WaterFlowSensor.ToString("00")), ACU_Controls.WaterMeasurementControl).pbLiveViewEnabled = True
            DirectCast(Me.tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & li_WaterFlowSensor.ToString("00")), ACU_Controls.WaterMeasurementControl).pbExpandControlPossible = True
            DirectCast(Me.tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & li_WaterFlowSensor.ToString("00")), ACU_Controls.WaterMeasurementControl).pbchk_ExpandControl = False
            ' The loop runs for sensors 1 and 2 only. A third water-measurement control would need
            ' the bound of 2 raised, and it would also need a matching name on the tab page.
            li_WaterFlowSensor += 1
        Loop

        With MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            ' ADC n appears as Direct at position 2n-1 and Filter at 2n. For example, ADC_3_Filter
            ' is at 2·3 = 6. The same layout of positions 1 to 10 is used in all four USI lists
            ' and in the Ud actual-value list.
            .pcboMuxItems.Add("ADC_1_Direct")
            .pcboMuxItems.Add("ADC_1_Filter")
            .pcboMuxItems.Add("ADC_2_Direct")
            .pcboMuxItems.Add("ADC_2_Filter")
            .pcboMuxItems.Add("ADC_3_Direct")
            .pcboMuxItems.Add("ADC_3_Filter")
            .pcboMuxItems.Add("ADC_4_Direct")
            .pcboMuxItems.Add("ADC_4_Filter")
            .pcboMuxItems.Add("ADC_5_Direct")
            .pcboMuxItems.Add("ADC_5_Filter")
            ' Upper-word lists carry Controller_1_Difference, Addermux_1_OUT, PWM_Mux_Out and
            ' Ud_Corr_SetValue at 11 to 14. Each list has 16 entries, numbered 0 to 15.
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("PWM_Mux_Out")
            .pcboMuxItems.Add("Ud_Corr_SetValue")
            ' Entry 15 of an upper-word list is the matching slave's received upper 14 bits, while
            ' the lower-word lists end with the lower 13 bits.
            .pcboMuxItems.Add("HSPort_Sl1_Received(14b Up)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI Sl1 Highword Ch."
        End With


        With MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ADC_1_Direct")
            .pcboMuxItems.Add("ADC_1_Filter")
            .pcboMuxItems.Add("ADC_2_Direct")
            .pcboMuxItems.Add("ADC_2_Filter")
            .pcboMuxItems.Add("ADC_3_Direct")
            .pcboMuxItems.Add("ADC_3_Filter")
            .pcboMuxItems.Add("ADC_4_Direct")
            .pcboMuxItems.Add("ADC_4_Filter")
            .pcboMuxItems.Add("ADC_5_Direct")
            .pcboMuxItems.Add("ADC_5_Filter")
            ' Lower-word lists differ from the upper ones at 11 to 14: Ud_Corr_Out,
            ' Addermux_1_OUT, Ud_Corr_SetValue and Addermux_2_OUT. For example, Ud_Corr_SetValue
            ' is position 14 in an upper list but 13 here, and Addermux_2_OUT is only offered in
            ' the lower lists.
            .pcboMuxItems.Add("Ud_Corr_Out")        ' Ud Corr Out
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("Ud_Corr_SetValue")
            .pcboMuxItems.Add("Addermux_2_OUT")
            .pcboMuxItems.Add("HSPort_Sl1_Received(13b Low)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI Sl1 Lowword Ch."
        End With


        With MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ADC_1_Direct")
            .pcboMuxItems.Add("ADC_1_Filter")
            .pcboMuxItems.Add("ADC_2_Direct")
            .pcboMuxItems.Add("ADC_2_Filter")
            .pcboMuxItems.Add("ADC_3_Direct")
            .pcboMuxItems.Add("ADC_3_Filter")
            .pcboMuxItems.Add("ADC_4_Direct")
            .pcboMuxItems.Add("ADC_4_Filter")
            .pcboMuxItems.Add("ADC_5_Direct")
            .pcboMuxItems.Add("ADC_5_Filter")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("PWM_Mux_Out")
            .pcboMuxItems.Add("Ud_Corr_SetValue")
            ' The slave-2 lists match the slave-1 lists entry for entry, except that the last
            ' entry refers to slave 2.
            .pcboMuxItems.Add("HSPort_Sl2_Received(14b Up)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI Sl2 Highword Ch."
        End With


        With MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ADC_1_Direct")
            .pcboMuxItems.Add("ADC_1_Filter")
            .pcboMuxItems.Add("ADC_2_Direct")
            .pcboMuxItems.Add("ADC_2_Filter")
            .pcboMuxItems.Add("ADC_3_Direct")
            .pcboMuxItems.Add("ADC_3_Filter")
            .pcboMuxItems.Add("ADC_4_Direct")
            .pcboMuxItems.Add("ADC_4_Filter")
            .pcboMuxItems.Add("ADC_5_Direct")
            .pcboMuxItems.Add("ADC_5_Filter")
            .pcboMuxItems.Add("Ud_Corr_Out")        ' Ud Corr Out
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("Ud_Corr_SetValue")
            .pcboMuxItems.Add("Addermux_2_OUT")
            .pcboMuxItems.Add("HSPort_Sl2_Received(13b Low)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI Sl2 Lowword Ch."
        End With


        ' Initialize Ud-Correction
        ' 1: Set Ud ID

        ' Initialization Phase (Automatically executed)
        ' 2: set xi_min: Give Minimum current of 1.5 I_rated
        ' 3: set xi_max: Give maximum current upto which we want to compensate
        ' 4: En_slope_crit = 1% of I_rated
        ' 5: Delta vector = 16384/(1/60 * fN*(Hz)*T_abtast* n_samples_halbwelle)

        'Ud Corr Parameters
        With muxc_UdCorrection_0_ActualValue
            ' The Ud actual value has 14 entries, numbered 0 to 13. ADC entries take positions 1
            ' to 10 as in the USI lists, followed by FSP A at 11, FSP B at 12 and AdderSumOut at
            ' 13. None of the high-speed-port entries are offered here.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")                      ' Selected Input 0 for control part
            .pcboMuxItems.Add("ADC_1_Direct")                  ' ADC 1 Direct
            .pcboMuxItems.Add("ADC_1_Filter")                  ' ADC 1 Filter
            .pcboMuxItems.Add("ADC_2_Direct")                  ' ADC 2 Direct
            .pcboMuxItems.Add("ADC_2_Filter")                  ' ADC 2 Filter
            .pcboMuxItems.Add("ADC_3_Direct")                  ' ADC 3 Direct
            .pcboMuxItems.Add("ADC_3_Filter")                  ' ADC 3 Filter
            .pcboMuxItems.Add("ADC_4_Direct")                  ' ADC 4 Direct
            .pcboMuxItems.Add("ADC_4_Filter")                  ' ADC 4 Filter
            .pcboMuxItems.Add("ADC_5_Direct")                  ' ADC 5 Direct
            .pcboMuxItems.Add("ADC_5_Filter")                  ' ADC 5 Filter
            .pcboMuxItems.Add("FSP_030_SetValue_A")            ' FSP Value A
            .pcboMuxItems.Add("FSP_031_SetValue_B")            ' FSP Value B
            .pcboMuxItems.Add("AdderSumOut")                   ' Adder Block

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "UD Value"
        End With

        With muxc_UdCorrection_0_CtrlValue
            .pcboMuxItems.Clear()
            ' Gives the same 14 entries at the same positions as the water-valve input list.
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")              ' Only for direct test purposes (FSP Values)
            .pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("Ctrl_1_P_Part")                   ' P Part
            .pcboMuxItems.Add("Ctrl_1_I_Part")                   ' I Part
            .pcboMuxItems.Add("Ctrl_1_PI_Part")                  ' PI Part
            .pcboMuxItems.Add("Ctrl_2_P_Part")                   ' P Part
            .pcboMuxItems.Add("Ctrl_2_I_Part")                   ' I Part
            .pcboMuxItems.Add("Ctrl_2_PI_Part")                  ' PI Part
            .pcboMuxItems.Add("AdderSumOut")                     ' Used for HSPort-Test (Set for 20 Bit Transmission)
            .pcboMuxItems.Add("HSPort_Sl1_Rec(13b Low)")
            .pcboMuxItems.Add("HSPort_Sl1_Rec(14b Up)")          ' Transmitted to ICM-Slave 1

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "UD Setvalue"
        End With

        ' Both PI controllers are collapsed and named. Each also has its static output comparator
        ' switched off and its expert-mode check box hidden.
        With picc_PIController1
            .pbchk_ExpandControl = False
            .psControlName = "PI Controller 1"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        With picc_PIController2
            .pbchk_ExpandControl = False
            .psControlName = "PI Controller 2"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        With muxc_ICM_D63_OptSigSel
            .pcboMuxItems.Clear()
            ' The two optical-output selectors have only two entries: Tripline Status at 0 and
            ' Reset at 1. Unlike the other lists, they have no Disabled entry.
            .pcboMuxItems.Add("Tripline Status")
            .pcboMuxItems.Add("Reset")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ICM_LastOptOut"
            ' The same text is set both on the control's own tooltip property and through the
            ' form's ToolTip component. Editing one without the other would leave the two tooltips
            ' different.
            .psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset"
            ToolTip_ICMIII.SetToolTip(Me.muxc_ICM_D63_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset")
        End With


        With muxc_OptExtD14_OptSigSel
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Tripline Status")
            .pcboMuxItems.Add("Reset")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "OptExtension_LastOptOut"
            .psToolTip = "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset"
            ' Repeats the tooltip pairing above for the Optical Extension selector, using its own
            ' text in both places.
            ToolTip_ICMIII.SetToolTip(Me.muxc_OptExtD14_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last Optical Extension module optical output signal between TRIPLINE OK and Reset")
        End With

        ' CheckedChanged is only raised when the value actually changes. Setting True and then
        ' False therefore raises it at least once, whatever the starting state: once if the box
        ' was already checked, twice if it was not. Either way, the box ends up unchecked.
        chk_ControllerLiveView.Checked = True   ' Toggle to final view
        chk_ControllerLiveView.Checked = False
    End Sub
End Class
End Namespace
