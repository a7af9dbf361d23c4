Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_2
    Inherits Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Common Multiplexer Configuration window"
    ''' <summary>
    ''' Fills every multiplexer selection list on this port's window with its fixed set of source
    ''' names. Each list is cleared first, so running this again rebuilds the lists rather than
    ''' appending duplicates. Within a list, the order of the Add calls decides each entry's
    ''' position, so inserting or moving a name shifts every entry after it. The same name can sit
    ''' at a different position in different lists. For example, PI_Controller1_P is entry 12 in the
    ''' C2 set-value list but entry 7 in the PWM list, so one list's positions must not be reused
    ''' for another.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()

        ' Seven ADC channels, each with a direct and a filtered value, after "Disabled" at
        ' position 0, give 15 entries (positions 0 to 14). Channel n has its direct value at 2n-1
        ' and its filtered value at 2n. For example, ADC_CH3_X8_DirValue is at 5 and
        ' ADC_CH3_X8_FltrValue is at 6. The same 15-entry layout is repeated for the C1 and C2 ADC
        ' lists, both high-speed ADC output lists and the Val2Sample list.
        MuxControlADC_SetVal_C1.pcboMuxItems.Clear()
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("Disabled")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")

        ' The C1 set-value list has 13 entries. Position 0 is Disabled, 1 to 4 are the FSP set
        ' values, 5 and 6 are the high-speed inputs, 7 is the ADC mux output, and 8 to 11 are the
        ' high-speed ADC channels.
        MuxControl_SetVal_C1.pcboMuxItems.Clear()
        MuxControl_SetVal_C1.pcboMuxItems.Add("Disabled")

        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControl_SetVal_C1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControl_SetVal_C1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControl_SetVal_C1.pcboMuxItems.Add("ADC Mux Out")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch1")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch2")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch3")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch4")
        ' This entry exists only in the C1 set-value list and takes position 12. The C1
        ' actual-value list stops at 11. In the C2 lists, position 12 holds PI_Controller1_P
        ' instead.
        MuxControl_SetVal_C1.pcboMuxItems.Add("SetValue from S&H")

        MuxControlADC_ActVal_C1.pcboMuxItems.Clear()
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("Disabled")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        MuxControlADC_ActVal_C1.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")

        ' Same first 12 entries as the C1 set-value list, without the final "SetValue from S&H",
        ' so positions run 0 to 11.
        MuxControl_ActVal_C1.pcboMuxItems.Clear()
        MuxControl_ActVal_C1.pcboMuxItems.Add("Disabled")
        MuxControl_ActVal_C1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_ActVal_C1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_ActVal_C1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_ActVal_C1.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControl_ActVal_C1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControl_ActVal_C1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControl_ActVal_C1.pcboMuxItems.Add("ADC Mux Out")
        MuxControl_ActVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch1")
        MuxControl_ActVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch2")
        MuxControl_ActVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch3")
        MuxControl_ActVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch4")

        MuxControlADC_SetVal_C2.pcboMuxItems.Clear()
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("Disabled")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        MuxControlADC_SetVal_C2.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")

        ' The C2 set-value list repeats positions 0 to 11 of the C1 list and then adds controller
        ' 1's outputs at 12 to 14. That gives 15 entries.
        MuxControl_SetVal_C2.pcboMuxItems.Clear()
        MuxControl_SetVal_C2.pcboMuxItems.Add("Disabled")

        MuxControl_SetVal_C2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_SetVal_C2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_SetVal_C2.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_SetVal_C2.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControl_SetVal_C2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControl_SetVal_C2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControl_SetVal_C2.pcboMuxItems.Add("ADC Mux Out")
        MuxControl_SetVal_C2.pcboMuxItems.Add("HighSpeed ADC Ch1")
        MuxControl_SetVal_C2.pcboMuxItems.Add("HighSpeed ADC Ch2")
        MuxControl_SetVal_C2.pcboMuxItems.Add("HighSpeed ADC Ch3")
        MuxControl_SetVal_C2.pcboMuxItems.Add("HighSpeed ADC Ch4")
        MuxControl_SetVal_C2.pcboMuxItems.Add("PI_Controller1_P")
        MuxControl_SetVal_C2.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_SetVal_C2.pcboMuxItems.Add("PI_Controller1_PI")

        MuxControlADC_ActVal_C2.pcboMuxItems.Clear()
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("Disabled")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        MuxControlADC_ActVal_C2.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")

        ' Kept identical to the C2 set-value list: 15 entries with controller 1's outputs at 12 to
        ' 14.
        MuxControl_ActVal_C2.pcboMuxItems.Clear()
        MuxControl_ActVal_C2.pcboMuxItems.Add("Disabled")
        MuxControl_ActVal_C2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_ActVal_C2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_ActVal_C2.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_ActVal_C2.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControl_ActVal_C2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControl_ActVal_C2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControl_ActVal_C2.pcboMuxItems.Add("ADC Mux Out")
        MuxControl_ActVal_C2.pcboMuxItems.Add("HighSpeed ADC Ch1")
        MuxControl_ActVal_C2.pcboMuxItems.Add("HighSpeed ADC Ch2")
        MuxControl_ActVal_C2.pcboMuxItems.Add("HighSpeed ADC Ch3")
        MuxControl_ActVal_C2.pcboMuxItems.Add("HighSpeed ADC Ch4")
        MuxControl_ActVal_C2.pcboMuxItems.Add("PI_Controller1_P")
        MuxControl_ActVal_C2.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_ActVal_C2.pcboMuxItems.Add("PI_Controller1_PI")

        ' The PWM list has no ADC or high-speed ADC sources. It has 13 entries. Position 0 is
        ' Disabled, 1 to 4 are the FSP set values, 5 and 6 are the high-speed inputs, 7 to 9 are
        ' controller 1's outputs and 10 to 12 are controller 2's outputs.
        MuxControlSetPWM_Value.pcboMuxItems.Clear()
        MuxControlSetPWM_Value.pcboMuxItems.Add("Disabled")
        MuxControlSetPWM_Value.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetPWM_Value.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetPWM_Value.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetPWM_Value.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControlSetPWM_Value.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlSetPWM_Value.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller1_P")
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller1_I")
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller2_P")
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller2_I")
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller2_PI")


        ' Both high-speed input lists hold the same 11 entries. Position 0 is Disabled, 1 and 2
        ' are the 20-bit USI slave values, 3 to 6 are the 14-bit up and down halves, and 7 to 10
        ' are the FSP set values.
        MuxControl_HighspeedInput_A.pcboMuxItems.Clear()
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Disabled")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 1(20b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 3(20b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 1 Up(14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 1 Dw(14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 3 Up(14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 3 Dw(14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_032_SetValue_D")

        MuxControl_HighspeedInput_B.pcboMuxItems.Clear()
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Disabled")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("USI Slave 1(20b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("USI Slave 3(20b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("USI Slave 1 Up(14b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("USI Slave 1 Dw(14b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("USI Slave 3 Up(14b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("USI Slave 3 Dw(14b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_032_SetValue_D")

        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Clear()
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("Disabled")

        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")

        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Clear()
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("Disabled")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")

        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("ADC Mux A Out")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("ADC Mux B Out")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Set Value C1")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Act Value C1")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Mult. Deviation C1")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("PI_Controller1_P")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Set Value C2")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Act Value C2")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("PI_Controller2_P")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("PI_Controller2_I")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("PI_Controller2_PI")
        ' Only the last entry, at position 15, differs between the four sending lists. Both "Up"
        ' lists end with incoming USI slave 1, and both "Dw" lists end with incoming USI slave 3.
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Incoming USI Slave 1(20b)")

        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ADC Mux A Out")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ADC Mux B Out")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Set Value C1")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Act Value C1")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Mult. Deviation C1")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller1_P")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Set Value C2")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Act Value C2")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller2_P")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller2_I")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller2_PI")
        ' The "Dw" lists take slave 3 here, while the matching "Up" list above takes slave 1.
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Incoming USI Slave 3(20b)")

        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("ADC Mux A Out")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("ADC Mux B Out")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Set Value C1")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Act Value C1")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Mult. Deviation C1")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller1_P")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Set Value C2")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Act Value C2")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller2_P")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller2_I")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller2_PI")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Incoming USI Slave 1(20b)")

        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("ADC Mux A Out")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("ADC Mux B Out")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Set Value C1")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Act Value C1")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Mult. Deviation C1")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller1_P")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Set Value C2")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Act Value C2")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller2_P")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller2_I")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller2_PI")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Incoming USI Slave 3(20b)")

        ' The first two analog-output lists share 16 entries. Positions 1 to 7 are controller 1's
        ' values, including its slope limiter, and 8 to 14 are the same seven values for
        ' controller 2.
        MuxControlDAC1.pcboMuxItems.Clear()
        MuxControlDAC1.pcboMuxItems.Add("Disabled")

        MuxControlDAC1.pcboMuxItems.Add("Set Value C1")
        MuxControlDAC1.pcboMuxItems.Add("Act Value C1")
        MuxControlDAC1.pcboMuxItems.Add("Slope Limiter C1")
        MuxControlDAC1.pcboMuxItems.Add("Mult. Deviation C1")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller1_P")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller1_I")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControlDAC1.pcboMuxItems.Add("Set Value C2")
        MuxControlDAC1.pcboMuxItems.Add("Act Value C2")
        MuxControlDAC1.pcboMuxItems.Add("Slope Limiter C2")
        MuxControlDAC1.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller2_P")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller2_I")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller2_PI")
        ' Position 15 is the only entry that differs between this list and the next one.
        MuxControlDAC1.pcboMuxItems.Add("FSP_030_SetValue_A")

        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Set Value C1")
        MuxControlDAC2.pcboMuxItems.Add("Act Value C1")
        MuxControlDAC2.pcboMuxItems.Add("Slope Limiter C1")
        MuxControlDAC2.pcboMuxItems.Add("Mult. Deviation C1")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller1_P")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller1_I")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControlDAC2.pcboMuxItems.Add("Set Value C2")
        MuxControlDAC2.pcboMuxItems.Add("Act Value C2")
        MuxControlDAC2.pcboMuxItems.Add("Slope Limiter C2")
        MuxControlDAC2.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller2_P")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller2_I")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller2_PI")
        MuxControlDAC2.pcboMuxItems.Add("FSP_030_SetValue_B")

        ' The last two analog-output lists draw from a different group of sources than the first
        ' two: the high-speed back channels, the incoming high-speed muxes, two FSP set values and
        ' the PWM set value. Both hold the same 12 entries, positions 0 to 11.
        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        MuxControlDAC3.pcboMuxItems.Add("ADC Mux A HS BackCh")
        MuxControlDAC3.pcboMuxItems.Add("ADC Mux B HS BackCh")
        MuxControlDAC3.pcboMuxItems.Add("USI 1 HS BackCh Up")
        MuxControlDAC3.pcboMuxItems.Add("USI 1 HS BackCh Dw")
        MuxControlDAC3.pcboMuxItems.Add("USI 3 HS BackCh Up")
        MuxControlDAC3.pcboMuxItems.Add("USI 3 HS BackCh Dw")
        MuxControlDAC3.pcboMuxItems.Add("Incoming HS Mux A")
        MuxControlDAC3.pcboMuxItems.Add("Incoming HS Mux B")
        MuxControlDAC3.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlDAC3.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlDAC3.pcboMuxItems.Add("PWM Set Value")

        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("ADC Mux A HS BackCh")
        MuxControlDAC4.pcboMuxItems.Add("ADC Mux B HS BackCh")
        MuxControlDAC4.pcboMuxItems.Add("USI 1 HS BackCh Up")
        MuxControlDAC4.pcboMuxItems.Add("USI 1 HS BackCh Dw")
        MuxControlDAC4.pcboMuxItems.Add("USI 3 HS BackCh Up")
        MuxControlDAC4.pcboMuxItems.Add("USI 3 HS BackCh Dw")
        MuxControlDAC4.pcboMuxItems.Add("Incoming HS Mux A")
        MuxControlDAC4.pcboMuxItems.Add("Incoming HS Mux B")
        MuxControlDAC4.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlDAC4.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlDAC4.pcboMuxItems.Add("PWM Set Value")

        ' This list has no "Disabled" entry, so position 0 is already FSP_030_SetValue_A and the
        ' four entries take positions 0 to 3.
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Clear()

        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_030_SetValue_A")
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_031_SetValue_B")
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_032_SetValue_C")
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_033_SetValue_D")


        ' Uses the same 15-entry ADC layout as the ADC mux lists, with Disabled at 0 and channel
        ' n's direct and filtered values at 2n-1 and 2n.
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Clear()

        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("Disabled")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH1_X7_DirValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH1_X7_FltrValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH2_X41_DirValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH2_X41_FltrValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH3_X8_DirValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH3_X8_FltrValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH4_X42_DirValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH4_X42_FltrValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH5_X9_DirValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH5_X9_FltrValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH6_X43_DirValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH6_X43_FltrValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH7_X22_DirValue")
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH7_X22_FltrValue")

    End Sub
#End Region

End Class
End Namespace
