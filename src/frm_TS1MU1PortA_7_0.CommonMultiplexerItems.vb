' Fills the option lists of the form's multiplexer selector controls, and two lists on
' TS1MU1SetValGenControl, with fixed display texts. EnterAllCommonMultiplexerItems takes no input
' and reads no state. For each control it empties the list reached through pcboMuxItems (or a
' pcbo_mco_ list) and then adds entries one by one, so each text's position comes only from the
' order of the Add calls. Many controls receive identical sequences, such as the 15-entry ADC
' channel list, so a text changed in one copy must be changed in every copy to keep them matching.
Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_0
    Inherits Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters
    '******************************************************************************************************************************************************
    ' Set up Menu's for all boxes that have MUX functionality
    '******************************************************************************************************************************************************

    Private Sub EnterAllCommonMultiplexerItems()
        '**************************************************************************************************************************
        '* Common used boxes                                                                                                      *
        '**************************************************************************************************************************
        'Clear list
        '******************************************************************************************************************************************************
        ' Muxers
        '******************************************************************************************************************************************************
        MuxControlADC_SetVal_C1.pcboMuxItems.Clear()
        ' "Disabled" is added first after the Clear above, so it sits at position 0. Every list in
        ' this method starts this way except the FSP selector at 366. Because entries are appended
        ' strictly in order, inserting or moving a text here shifts the position of every entry
        ' after it.
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("Disabled")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        ' The X connector numbers in the texts are not in rising order (X7, X41, X8, X42, X9, X43,
        ' X22). The list is ordered by channel number, CH1 to CH7, not by connector.
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        ' This closes a 15-entry list: Disabled plus seven channels times two values. The same
        ' sequence is repeated unchanged at 51, 82, 116, 192, 209 and 371, so a given position
        ' names the same channel in all of these controls.
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")

        ' This is the set-value source list for C1. Its first twelve entries, from Disabled to
        ' HighSpeed ADC Ch4, match MuxControl_ActVal_C1 at 68 in both text and order.
        MuxControl_SetVal_C1.pcboMuxItems.Clear()
        MuxControl_SetVal_C1.pcboMuxItems.Add("Disabled")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_032_SetValue_D")
        ' Highspeed_Input_A and _B sit at positions 5 and 6, after Disabled and the four FSP
        ' texts. The same pair appears at the same positions in the C1, C2 and PWM lists.
        MuxControl_SetVal_C1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControl_SetVal_C1.pcboMuxItems.Add("Highspeed_Input_B")
        ' "ADC Mux Out" at position 7 is followed by the four HighSpeed ADC channels at positions
        ' 8 to 11. This block is shared with the C1 actual-value list and both C2 lists.
        MuxControl_SetVal_C1.pcboMuxItems.Add("ADC Mux Out")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch1")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch2")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch3")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch4")
        ' Only MuxControl_SetVal_C1 gets this 13th entry, at position 12. The C1 actual-value list
        ' at 68 stops after the twelve shared entries, so the two C1 lists differ in length by
        ' one.
        MuxControl_SetVal_C1.pcboMuxItems.Add("SetValue from S&H")

        ' The C1 actual-value ADC list gets the same 15 entries as the set-value ADC list at 20.
        ' Picking the same position in either list therefore names the same channel and value
        ' kind.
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

        ' Twelve entries, the same in text and order as the first twelve of MuxControl_SetVal_C1.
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
        ' HighSpeed ADC Ch4 at position 11 is the last entry here. Unlike the C2 lists, this list
        ' does not go on to PI_Controller outputs.
        MuxControl_ActVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch4")

        ' The C2 ADC source lists reuse the C1 sequence as it is, so the C1 and C2 ADC selectors
        ' are position-for-position alike.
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

        ' The C2 set-value list starts with the same twelve entries as the C1 lists (Disabled at 0
        ' through HighSpeed ADC Ch4 at 11). It then appends three PI_Controller1 entries at
        ' positions 12, 13 and 14, for 15 entries in total.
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
        ' Only PI_Controller1's outputs are offered to C2 here; the PI_Controller2 entries appear
        ' in the PWM, sending and DAC lists but not in the C1 or C2 source lists.
        MuxControl_SetVal_C2.pcboMuxItems.Add("PI_Controller1_P")
        MuxControl_SetVal_C2.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_SetVal_C2.pcboMuxItems.Add("PI_Controller1_PI")

        ' The same 15-entry ADC sequence as at 20, 51 and 82.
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

        ' This matches MuxControl_SetVal_C2 entry for entry (15 entries, PI_Controller1 at 12 to
        ' 14), so both C2 selectors choose from one identical list.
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

        ' The PWM set-value list has seven direct sources (Disabled, four FSP texts, two Highspeed
        ' inputs) followed by all six PI_Controller entries, 13 in total. It has no ADC or
        ' HighSpeed ADC entries.
        MuxControlSetPWM_Value.pcboMuxItems.Clear()
        MuxControlSetPWM_Value.pcboMuxItems.Add("Disabled")
        MuxControlSetPWM_Value.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetPWM_Value.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetPWM_Value.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetPWM_Value.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControlSetPWM_Value.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlSetPWM_Value.pcboMuxItems.Add("Highspeed_Input_B")
        'input side conection only possible with function input: PI_Controller="true"
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller1_P")
        ' The PI_Controller1 block runs from position 7 (P, the line after the existing comment)
        ' through 8 (I) to 9 (PI).
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller1_I")
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller1_PI")
        ' PI_Controller2 follows in the same P, I, PI order at positions 10 to 12. Every list in
        ' this method that offers controller outputs keeps this P, I, PI order.
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller2_P")
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller2_I")
        MuxControlSetPWM_Value.pcboMuxItems.Add("PI_Controller2_PI")

        ' This list holds USI slave sources first, then the four FSP set-value texts, 11 entries
        ' in total. It is identical to the list for MuxControl_HighspeedInput_B at 179.
        MuxControl_HighspeedInput_A.pcboMuxItems.Clear()
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Disabled")
        ' Two 20-bit slave entries come first, slave 1 then slave 3, at positions 1 and 2.
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 1(20b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 3(20b)")
        ' The 14-bit entries come as Up/Dw pairs, slave 1's pair at positions 3 and 4 before slave
        ' 3's at 5 and 6.
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 1 Up(14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 1 Dw(14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 3 Up(14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("USI Slave 3 Dw(14b)")
        ' The FSP texts occupy positions 7 to 10, after all six USI entries.
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_032_SetValue_D")

        ' This has the same 11 entries and order as input A, so either input can be pointed at any
        ' of these sources independently.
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

        ' Output ADC selectors A and B both take the standard 15-entry ADC channel sequence,
        ' Disabled first.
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

        ' This list is identical to MuxControl_HighspeedOutputADC_A above.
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

        ' The sending lists hold 16 entries: Disabled, the two ADC mux outputs, six C1 signals
        ' (set, act, deviation, P, I, PI), the same six for C2, and one incoming USI slave at
        ' position 15.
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
        ' The C2 block starts at position 9 and mirrors the C1 block at positions 3 to 8, so each
        ' C2 signal is six positions after its C1 counterpart.
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Set Value C2")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Act Value C2")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("PI_Controller2_P")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("PI_Controller2_I")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("PI_Controller2_PI")
        ' The four sending lists differ only in this last entry, at position 15. Both Up lists
        ' (226, 262) end with USI Slave 1, and both Dw lists (244, 280) end with USI Slave 3,
        ' whichever USI they send on.
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Incoming USI Slave 1(20b)")

        ' The first 15 entries are identical to MuxControl_SendingHS_USI1_Up.
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ADC Mux A Out")  'output of ADC1
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ADC Mux B Out")   'output of ADC2
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Set Value C1")  'simulink set value posical structur PhisicalSignals_C1
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Act Value C1")  'simulink actual value posical structur PhisicalSignals_C1
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Mult. Deviation C1") 'identical with SetValAct_uiCtrlOut_C1
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller1_P")  'input paramter: PI_Controller="true"
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller1_PI") 'identical with     SetValAct_uiCtrlOut_C1
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Set Value C2")  'simulink set value posical structur PhisicalSignals_C2
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Act Value C2")  'simulink actual value posical structur PhisicalSignals_C2
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Mult. Deviation C2") 'identical with SetValAct_uiCtrlOut_C2
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller2_P")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller2_I")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("PI_Controller2_PI") 'identical with SetValAct_uiCtrlOut_C2
        ' This list ends with Slave 3, where the USI1 Up list ends with Slave 1.
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Incoming USI Slave 3(20b)")

        ' This matches MuxControl_SendingHS_USI1_Up in all 16 entries, including the final Slave 1
        ' entry.
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("ADC Mux A Out")  'output of ADC1
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("ADC Mux B Out")   'output of ADC2
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Set Value C1")  'simulink set value posical structur PhisicalSignals_C1
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Act Value C1")  'simulink actual value posical structur PhisicalSignals_C1
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Mult. Deviation C1") 'identical with SetValAct_uiCtrlOut_C1
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller1_P")  'input paramter: PI_Controller="true"
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller1_PI") 'identical with     SetValAct_uiCtrlOut_C1
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Set Value C2")  'simulink set value posical structur PhisicalSignals_C2
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Act Value C2")  'simulink actual value posical structur PhisicalSignals_C2
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Mult. Deviation C2") 'identical with SetValAct_uiCtrlOut_C2
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller2_P")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller2_I")
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("PI_Controller2_PI") 'identical with SetValAct_uiCtrlOut_C2
        ' The last entry at position 15 is the same incoming Slave 1 text as at 242.
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Incoming USI Slave 1(20b)")

        ' This matches MuxControl_SendingHS_USI1_Dw in all 16 entries, including the final Slave 3
        ' entry.
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("ADC Mux A Out")  'output of ADC1
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("ADC Mux B Out")   'output of ADC2
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Set Value C1")  'simulink set value posical structur PhisicalSignals_C1
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Act Value C1")  'simulink actual value posical structur PhisicalSignals_C1
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Mult. Deviation C1") 'identical with SetValAct_uiCtrlOut_C1
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller1_P")  'input paramter: PI_Controller="true"
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller1_PI") 'identical with     SetValAct_uiCtrlOut_C1
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Set Value C2")  'simulink set value posical structur PhisicalSignals_C2
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Act Value C2")  'simulink actual value posical structur PhisicalSignals_C2
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Mult. Deviation C2") 'identical with SetValAct_uiCtrlOut_C2
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller2_P")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller2_I")
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("PI_Controller2_PI") 'identical with SetValAct_uiCtrlOut_C2
        ' The Dw lists for USI1 and USI3 both end here with Slave 3 at position 15.
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Incoming USI Slave 3(20b)")

        ' The DAC1 list has no ADC mux entries. Each channel block has seven entries: set, act,
        ' Slope Limiter, deviation, then P, I, PI. The C1 block is at positions 1 to 7 and the C2
        ' block at 8 to 14, with one FSP text at 15, for 16 in total.
        MuxControlDAC1.pcboMuxItems.Clear()
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Set Value C1")
        MuxControlDAC1.pcboMuxItems.Add("Act Value C1")
        ' Slope Limiter entries appear only in the DAC1 and DAC2 lists. They sit between the
        ' actual value and the deviation, so the deviation and controller entries here are one
        ' position later than in the sending lists.
        MuxControlDAC1.pcboMuxItems.Add("Slope Limiter C1")
        MuxControlDAC1.pcboMuxItems.Add("Mult. Deviation C1")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller1_P")  'input paramter: PI_Controller="true" 'simulink set value
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller1_I")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControlDAC1.pcboMuxItems.Add("Set Value C2")
        MuxControlDAC1.pcboMuxItems.Add("Act Value C2")
        MuxControlDAC1.pcboMuxItems.Add("Slope Limiter C2")
        MuxControlDAC1.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller2_P")  'input paramter: PI_Controller="true" 'simulink set value
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller2_I")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller2_PI")
        ' The final entry at position 15 is the only one that differs between DAC1 and DAC2; DAC2
        ' at 332 ends with a different FSP text.
        MuxControlDAC1.pcboMuxItems.Add("FSP_030_SetValue_A")

        ' The first 15 entries match DAC1's, with the same C1 and C2 blocks.
        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Set Value C1")
        MuxControlDAC2.pcboMuxItems.Add("Act Value C1")
        MuxControlDAC2.pcboMuxItems.Add("Slope Limiter C1")
        MuxControlDAC2.pcboMuxItems.Add("Mult. Deviation C1")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller1_P")  'input paramter: PI_Controller="true" 'simulink set value
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller1_I")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControlDAC2.pcboMuxItems.Add("Set Value C2")
        MuxControlDAC2.pcboMuxItems.Add("Act Value C2")
        MuxControlDAC2.pcboMuxItems.Add("Slope Limiter C2")
        MuxControlDAC2.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller2_P")  'input paramter: PI_Controller="true" 'simulink set value
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller2_I")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller2_PI")
        ' DAC2's single FSP entry, also at position 15.
        MuxControlDAC2.pcboMuxItems.Add("FSP_030_SetValue_B")

        ' The DAC3 list offers back-channel and incoming high-speed sources instead of channel or
        ' controller signals: 12 entries, ending with PWM Set Value at position 11. It is
        ' identical to DAC4 at 348.
        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        ' The ADC mux back channels come first, A then B, at positions 1 and 2.
        MuxControlDAC3.pcboMuxItems.Add("ADC Mux A HS BackCh")
        MuxControlDAC3.pcboMuxItems.Add("ADC Mux B HS BackCh")
        ' The USI back channels follow in the order USI 1 Up, USI 1 Dw, USI 3 Up, USI 3 Dw, at
        ' positions 3 to 6.
        MuxControlDAC3.pcboMuxItems.Add("USI 1 HS BackCh Up")
        MuxControlDAC3.pcboMuxItems.Add("USI 1 HS BackCh Dw")
        MuxControlDAC3.pcboMuxItems.Add("USI 3 HS BackCh Up")
        MuxControlDAC3.pcboMuxItems.Add("USI 3 HS BackCh Dw")
        ' The incoming HS mux entries A and B are at positions 7 and 8, then two FSP texts at 9
        ' and 10.
        MuxControlDAC3.pcboMuxItems.Add("Incoming HS Mux A")
        MuxControlDAC3.pcboMuxItems.Add("Incoming HS Mux B")
        MuxControlDAC3.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlDAC3.pcboMuxItems.Add("FSP_033_SetValue_D")
        ' PWM Set Value is offered only in the DAC3 and DAC4 lists.
        MuxControlDAC3.pcboMuxItems.Add("PWM Set Value")

        ' The same 12 entries in the same order as MuxControl DAC3.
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
        ' The last entry, at position 11, matches DAC3's.
        MuxControlDAC4.pcboMuxItems.Add("PWM Set Value")
        '****************************************************************************************************************************
        ' Others
        '****************************************************************************************************************************
        'MOTION_CONTROL[0]
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Clear()
        ' This list has no Disabled entry, so its four FSP texts occupy positions 0 to 3 rather
        ' than 1 to 4 as in the other lists. Adding a Disabled entry first would shift all four.
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_030_SetValue_A")
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_031_SetValue_B")
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_032_SetValue_C")
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_033_SetValue_D")

        ' The pcbo_mco_Val2Sample_Items list on the same control gets the standard 15-entry ADC
        ' sequence, with Disabled at 0 and channel n at 2n-1 and 2n.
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
        ' This is the last list filled. Any list added to this method should follow the same
        ' clear-then-add pattern, so that a repeated call rebuilds the entries instead of
        ' appending a second copy.
        TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items.Add("ADC_CH7_X22_FltrValue")

    End Sub

End Class
End Namespace
