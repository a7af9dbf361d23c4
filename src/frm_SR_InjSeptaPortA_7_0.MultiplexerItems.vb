' Builds the fixed choice lists for the signal selectors on this configuration form. Each selector
' is a control that exposes an item list, a selected index and a reset of its change highlighting.
' A single routine walks the selectors block by block, and each block repeats the same four steps:
' empty the list, add entries in a fixed order, select index 0, then reset the change marking.
' Several selectors get identical lists, but each list is written out separately for its own
' control, so an index names the same entry only among selectors whose blocks match. Each block
' refers only to its own control.
Namespace Power_Config_Advanced
Partial Class frm_SR_InjSeptaPortA_7_0
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every signal selector on this screen with its list of sources and resets it to entry
    ''' 0, "Disabled". Items are picked by position in the list, so the order of the Add calls fixes
    ''' each source's index. Each block then clears the changed-field marking, so a freshly filled
    ''' selector starts out as unchanged content.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()
        ' The list is emptied first, so a repeat call of this routine rebuilds the same entries at
        ' the same indices. Without this step, a second run would append a second copy after the
        ' first, and indices 15 onward would repeat names already at 0 to 14.
        MuxControlADC_SetVal_C1.pcboMuxItems.Clear()
        ' Each block in this routine adds Disabled before anything else. So index 0 means no
        ' source on every selector, and it is the index each block selects at its end.
        MuxControlADC_SetVal_C1.pcboMuxItems.Add("Disabled")
        ' The ADC entries come in pairs per channel, DirValue then FltrValue, so channel n has its
        ' DirValue at index 2n-1 and its FltrValue at 2n. For channel 3 that gives 5 for
        ' ADC_CH3_X8_DirValue and 6 for ADC_CH3_X8_FltrValue, and the list ends at 14 with channel
        ' 7. Inserting an entry anywhere here shifts every later index by one on this selector
        ' only.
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
        ' The index is set only after the list is filled, so that 0 already names the Disabled
        ' entry. This list holds 15 entries, giving valid indices 0 to 14.
        MuxControlADC_SetVal_C1.piMuxSelectedIndex = 0
        ' This comes after the index assignment, so the reset also covers any change marking the
        ' selection at 0 produces. Moving it above the assignment would leave such marking in
        ' place.
        MuxControlADC_SetVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Layout of this list: Disabled 0, FSP_030_SetValue_A through FSP_032_SetValue_D at 1 to
        ' 4, Highspeed_Input_A 5, Highspeed_Input_B 6, ADC Mux Out 7, and HighSpeed ADC Ch1 to Ch4
        ' at 8 to 11.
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
        ' Twelve entries here, so valid indices run from 0 to 11. Index 12 to 14 has no entry on
        ' this selector, although it does on MuxControl_SetVal_C2.
        MuxControl_SetVal_C1.piMuxSelectedIndex = 0
        MuxControl_SetVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' Same fifteen entries in the same order as MuxControlADC_SetVal_C1, so a given index
        ' names the same ADC entry on both selectors. The two blocks are separate copies, and
        ' editing one list does not carry over to the other.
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
        MuxControlADC_ActVal_C1.piMuxSelectedIndex = 0
        MuxControlADC_ActVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' Same twelve entries as MuxControl_SetVal_C1, with indices 0 to 11 and HighSpeed ADC Ch4
        ' last at 11.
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

        ' As in the other blocks, the selection and the reset follow the last Add, so they act on
        ' the finished list.
        MuxControl_ActVal_C1.piMuxSelectedIndex = 0
        MuxControl_ActVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The channel 2 ADC selector repeats the channel 1 ADC list unchanged, so
        ' ADC_CH7_X22_FltrValue is again index 14 and ADC_CH1_X7_DirValue is again 1.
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
        MuxControlADC_SetVal_C2.piMuxSelectedIndex = 0
        MuxControlADC_SetVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The first twelve entries match MuxControl_SetVal_C1 exactly, so indices 0 to 11 mean the
        ' same on both selectors.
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
        ' Unlike the set-value lists for channels 1, 3 and 4, this one continues past HighSpeed
        ' ADC Ch4 with three PI_Controller1 entries at 12, 13 and 14. The same three names sit at
        ' 7, 8 and 9 in MuxControlSetPWM_0_Value. An index therefore cannot be carried from one
        ' selector to another by number alone.
        MuxControl_SetVal_C2.pcboMuxItems.Add("PI_Controller1_P")
        MuxControl_SetVal_C2.pcboMuxItems.Add("PI_Controller1_I")
        MuxControl_SetVal_C2.pcboMuxItems.Add("PI_Controller1_PI")
        ' With the three extra entries, the valid range on this selector is 0 to 14 rather than 0
        ' to 11.
        MuxControl_SetVal_C2.piMuxSelectedIndex = 0
        MuxControl_SetVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' The ADC act-value selector for channel 2 holds the same fifteen entries as the other ADC
        ' selectors in this routine, FltrValue entries at the even indices 2 to 14.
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
        MuxControlADC_ActVal_C2.piMuxSelectedIndex = 0
        MuxControlADC_ActVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The channel 2 act-value selector stops at HighSpeed ADC Ch4, index 11. It therefore has
        ' three entries fewer than MuxControl_SetVal_C2 above, and indices 12 to 14 exist only on
        ' the set-value side.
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
        MuxControl_ActVal_C2.piMuxSelectedIndex = 0
        MuxControl_ActVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' The channel 3 blocks follow the channel 1 pattern: fifteen ADC entries for the ADC
        ' selectors and twelve entries for the others.
        MuxControlADC_SetVal_C3.pcboMuxItems.Clear()
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("Disabled")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        MuxControlADC_SetVal_C3.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")
        MuxControlADC_SetVal_C3.piMuxSelectedIndex = 0
        MuxControlADC_SetVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Indices here match MuxControl_SetVal_C1 one for one, for example Highspeed_Input_B at 6
        ' and ADC Mux Out at 7.
        MuxControl_SetVal_C3.pcboMuxItems.Clear()
        MuxControl_SetVal_C3.pcboMuxItems.Add("Disabled")
        MuxControl_SetVal_C3.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_SetVal_C3.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_SetVal_C3.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_SetVal_C3.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControl_SetVal_C3.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControl_SetVal_C3.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControl_SetVal_C3.pcboMuxItems.Add("ADC Mux Out")
        MuxControl_SetVal_C3.pcboMuxItems.Add("HighSpeed ADC Ch1")
        MuxControl_SetVal_C3.pcboMuxItems.Add("HighSpeed ADC Ch2")
        MuxControl_SetVal_C3.pcboMuxItems.Add("HighSpeed ADC Ch3")
        MuxControl_SetVal_C3.pcboMuxItems.Add("HighSpeed ADC Ch4")
        MuxControl_SetVal_C3.piMuxSelectedIndex = 0
        MuxControl_SetVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same fifteen-entry ADC list, valid indices 0 to 14.
        MuxControlADC_ActVal_C3.pcboMuxItems.Clear()
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("Disabled")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        MuxControlADC_ActVal_C3.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")
        MuxControlADC_ActVal_C3.piMuxSelectedIndex = 0
        MuxControlADC_ActVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same twelve-entry list as the other act-value selectors, valid indices 0 to 11.
        MuxControl_ActVal_C3.pcboMuxItems.Clear()
        MuxControl_ActVal_C3.pcboMuxItems.Add("Disabled")
        MuxControl_ActVal_C3.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_ActVal_C3.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_ActVal_C3.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_ActVal_C3.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControl_ActVal_C3.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControl_ActVal_C3.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControl_ActVal_C3.pcboMuxItems.Add("ADC Mux Out")
        MuxControl_ActVal_C3.pcboMuxItems.Add("HighSpeed ADC Ch1")
        MuxControl_ActVal_C3.pcboMuxItems.Add("HighSpeed ADC Ch2")
        MuxControl_ActVal_C3.pcboMuxItems.Add("HighSpeed ADC Ch3")
        MuxControl_ActVal_C3.pcboMuxItems.Add("HighSpeed ADC Ch4")
        MuxControl_ActVal_C3.piMuxSelectedIndex = 0
        MuxControl_ActVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The channel 4 ADC set-value selector repeats the fifteen ADC entries, ending with
        ' ADC_CH7_X22_FltrValue at 14.
        MuxControlADC_SetVal_C4.pcboMuxItems.Clear()
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("Disabled")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        MuxControlADC_SetVal_C4.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")
        MuxControlADC_SetVal_C4.piMuxSelectedIndex = 0
        MuxControlADC_SetVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Twelve entries matching MuxControl_SetVal_C1, so index 8 is HighSpeed ADC Ch1 here too.
        MuxControl_SetVal_C4.pcboMuxItems.Clear()
        MuxControl_SetVal_C4.pcboMuxItems.Add("Disabled")
        MuxControl_SetVal_C4.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_SetVal_C4.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_SetVal_C4.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_SetVal_C4.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControl_SetVal_C4.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControl_SetVal_C4.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControl_SetVal_C4.pcboMuxItems.Add("ADC Mux Out")
        MuxControl_SetVal_C4.pcboMuxItems.Add("HighSpeed ADC Ch1")
        MuxControl_SetVal_C4.pcboMuxItems.Add("HighSpeed ADC Ch2")
        MuxControl_SetVal_C4.pcboMuxItems.Add("HighSpeed ADC Ch3")
        MuxControl_SetVal_C4.pcboMuxItems.Add("HighSpeed ADC Ch4")
        MuxControl_SetVal_C4.piMuxSelectedIndex = 0
        MuxControl_SetVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' Same fifteen-entry ADC list as the other channels.
        MuxControlADC_ActVal_C4.pcboMuxItems.Clear()
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("Disabled")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH1_X7_DirValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH1_X7_FltrValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH2_X41_DirValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH2_X41_FltrValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH3_X8_DirValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH3_X8_FltrValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH4_X42_DirValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH4_X42_FltrValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH5_X9_DirValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH5_X9_FltrValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH6_X43_DirValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH6_X43_FltrValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH7_X22_DirValue")
        MuxControlADC_ActVal_C4.pcboMuxItems.Add("ADC_CH7_X22_FltrValue")
        MuxControlADC_ActVal_C4.piMuxSelectedIndex = 0
        MuxControlADC_ActVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The last channel act-value selector, with the same twelve entries and valid indices 0 to
        ' 11.
        MuxControl_ActVal_C4.pcboMuxItems.Clear()
        MuxControl_ActVal_C4.pcboMuxItems.Add("Disabled")
        MuxControl_ActVal_C4.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_ActVal_C4.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_ActVal_C4.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_ActVal_C4.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControl_ActVal_C4.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControl_ActVal_C4.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControl_ActVal_C4.pcboMuxItems.Add("ADC Mux Out")
        MuxControl_ActVal_C4.pcboMuxItems.Add("HighSpeed ADC Ch1")
        MuxControl_ActVal_C4.pcboMuxItems.Add("HighSpeed ADC Ch2")
        MuxControl_ActVal_C4.pcboMuxItems.Add("HighSpeed ADC Ch3")
        MuxControl_ActVal_C4.pcboMuxItems.Add("HighSpeed ADC Ch4")
        MuxControl_ActVal_C4.piMuxSelectedIndex = 0
        MuxControl_ActVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' The four PWM selectors share their first seven entries, Disabled through
        ' Highspeed_Input_B at 0 to 6. They differ only in the three entries at 7, 8 and 9, which
        ' name a different PI_Controller number on each selector. They carry no ADC Mux Out or
        ' HighSpeed ADC entries, so index 7 here is not the entry it is on the set-value lists.
        MuxControlSetPWM_0_Value.pcboMuxItems.Clear()
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("Disabled")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("Highspeed_Input_B")
        ' On this selector the PI entries are PI_Controller1_P at 7, PI_Controller1_I at 8 and
        ' PI_Controller1_PI at 9. With ten entries, valid indices run from 0 to 9.
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("PI_Controller1_P")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("PI_Controller1_I")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControlSetPWM_0_Value.piMuxSelectedIndex = 0
        MuxControlSetPWM_0_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same layout using PI_Controller2. Index 7 reads PI_Controller2_P on this selector but
        ' PI_Controller1_P on MuxControlSetPWM_0_Value.
        MuxControlSetPWM_90_Value.pcboMuxItems.Clear()
        MuxControlSetPWM_90_Value.pcboMuxItems.Add("Disabled")
        MuxControlSetPWM_90_Value.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetPWM_90_Value.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetPWM_90_Value.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetPWM_90_Value.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControlSetPWM_90_Value.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlSetPWM_90_Value.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlSetPWM_90_Value.pcboMuxItems.Add("PI_Controller2_P")
        MuxControlSetPWM_90_Value.pcboMuxItems.Add("PI_Controller2_I")
        MuxControlSetPWM_90_Value.pcboMuxItems.Add("PI_Controller2_PI")
        MuxControlSetPWM_90_Value.piMuxSelectedIndex = 0
        MuxControlSetPWM_90_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' PI_Controller3 entries take indices 7 to 9 on this selector, and indices 0 to 6 match
        ' the other PWM selectors.
        MuxControlSetPWM_180_Value.pcboMuxItems.Clear()
        MuxControlSetPWM_180_Value.pcboMuxItems.Add("Disabled")
        MuxControlSetPWM_180_Value.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetPWM_180_Value.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetPWM_180_Value.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetPWM_180_Value.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControlSetPWM_180_Value.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlSetPWM_180_Value.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlSetPWM_180_Value.pcboMuxItems.Add("PI_Controller3_P")
        MuxControlSetPWM_180_Value.pcboMuxItems.Add("PI_Controller3_I")
        MuxControlSetPWM_180_Value.pcboMuxItems.Add("PI_Controller3_PI")
        MuxControlSetPWM_180_Value.piMuxSelectedIndex = 0
        MuxControlSetPWM_180_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' PI_Controller4 entries take indices 7 to 9 here. Across the 0, 90, 180 and 270
        ' selectors, the digit in the PI names rises from 1 to 4.
        MuxControlSetPWM_270_Value.pcboMuxItems.Clear()
        MuxControlSetPWM_270_Value.pcboMuxItems.Add("Disabled")
        MuxControlSetPWM_270_Value.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetPWM_270_Value.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetPWM_270_Value.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetPWM_270_Value.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControlSetPWM_270_Value.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlSetPWM_270_Value.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlSetPWM_270_Value.pcboMuxItems.Add("PI_Controller4_P")
        MuxControlSetPWM_270_Value.pcboMuxItems.Add("PI_Controller4_I")
        MuxControlSetPWM_270_Value.pcboMuxItems.Add("PI_Controller4_PI")
        MuxControlSetPWM_270_Value.piMuxSelectedIndex = 0
        MuxControlSetPWM_270_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The USI entries come first: the two 20b entries at 1 and 2, then the four 14b Up and Dw
        ' entries at 3 to 6. The FSP set values follow at 7 to 10, four higher than where the same
        ' names stand in the set-value and PWM lists.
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
        ' Eleven entries, so valid indices run from 0 to 10.
        MuxControl_HighspeedInput_A.piMuxSelectedIndex = 0
        MuxControl_HighspeedInput_A.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same list as MuxControl_HighspeedInput_A, kept as its own copy, so the two stay aligned
        ' only if both blocks are edited together.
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
        MuxControl_HighspeedInput_B.piMuxSelectedIndex = 0
        MuxControl_HighspeedInput_B.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Uses the same fifteen ADC entries as the channel ADC selectors, from ADC_CH1_X7_DirValue
        ' at 1 through ADC_CH7_X22_FltrValue at 14.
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
        MuxControl_HighspeedOutputADC_A.piMuxSelectedIndex = 0
        MuxControl_HighspeedOutputADC_A.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' Same list as MuxControl_HighspeedOutputADC_A, index for index.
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
        MuxControl_HighspeedOutputADC_B.piMuxSelectedIndex = 0
        MuxControl_HighspeedOutputADC_B.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The four sending selectors share fifteen leading entries. The two ADC Mux outputs sit at
        ' 1 and 2. Then, for C1 and C2 in turn, come Set Value, Act Value, Mult. Deviation and the
        ' three PI_Controller entries. This puts the C1 group at 3 to 8 and the C2 group at 9 to
        ' 14.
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
        ' Index 15, the last entry, is the only one that varies among the four sending selectors.
        ' The Up selectors end with Inc USI Sl1(20b) and the Dw selectors end with Inc USI
        ' Sl3(20b), for USI1 and USI3 alike.
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Inc USI Sl1(20b)")
        ' Sixteen entries, so valid indices run from 0 to 15.
        MuxControl_SendingHS_USI1_Up.piMuxSelectedIndex = 0
        MuxControl_SendingHS_USI1_Up.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same as the USI1 Up list except for the final entry at index 15.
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
        ' Index 15 on this selector is Inc USI Sl3(20b), not the Sl1 entry of the Up selector.
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Inc USI Sl3(20b)")
        MuxControl_SendingHS_USI1_Dw.piMuxSelectedIndex = 0
        MuxControl_SendingHS_USI1_Dw.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same list as MuxControl_SendingHS_USI1_Up, including Inc USI Sl1(20b) at index 15.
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
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Add("Inc USI Sl1(20b)")
        MuxControl_SendingHS_USI3_Up.piMuxSelectedIndex = 0
        MuxControl_SendingHS_USI3_Up.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same list as MuxControl_SendingHS_USI1_Dw, including Inc USI Sl3(20b) at index 15.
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
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Add("Inc USI Sl3(20b)")
        MuxControl_SendingHS_USI3_Dw.piMuxSelectedIndex = 0
        MuxControl_SendingHS_USI3_Dw.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The DAC1 list holds the C1 and C2 groups of the sending selectors, but without the two
        ' ADC Mux entries in front. Each shared name therefore sits two lower here. For example,
        ' Set Value C1 is 3 in the sending lists and 1 here, and PI_Controller2_PI is 14 there and
        ' 12 here.
        MuxControlDAC1.pcboMuxItems.Clear()
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Set Value C1")
        MuxControlDAC1.pcboMuxItems.Add("Act Value C1")
        MuxControlDAC1.pcboMuxItems.Add("Mult. Deviation C1")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller1_P")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller1_I")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControlDAC1.pcboMuxItems.Add("Set Value C2")
        MuxControlDAC1.pcboMuxItems.Add("Act Value C2")
        MuxControlDAC1.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller2_P")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller2_I")
        MuxControlDAC1.pcboMuxItems.Add("PI_Controller2_PI")
        ' Index 13, the last of fourteen entries, is the only place where the DAC1 and DAC2 lists
        ' differ. It is FSP_030_SetValue_A here and FSP_030_SetValue_B on DAC2.
        MuxControlDAC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        ' Fourteen entries, so valid indices run from 0 to 13.
        MuxControlDAC1.piMuxSelectedIndex = 0
        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()



        ' Same entries as MuxControlDAC1 at indices 0 to 12, so both selectors agree on every
        ' index except 13.
        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Set Value C1")
        MuxControlDAC2.pcboMuxItems.Add("Act Value C1")
        MuxControlDAC2.pcboMuxItems.Add("Mult. Deviation C1")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller1_P")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller1_I")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller1_PI")
        MuxControlDAC2.pcboMuxItems.Add("Set Value C2")
        MuxControlDAC2.pcboMuxItems.Add("Act Value C2")
        MuxControlDAC2.pcboMuxItems.Add("Mult. Deviation C2")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller2_P")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller2_I")
        MuxControlDAC2.pcboMuxItems.Add("PI_Controller2_PI")
        MuxControlDAC2.pcboMuxItems.Add("FSP_030_SetValue_B")
        MuxControlDAC2.piMuxSelectedIndex = 0
        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' DAC3 and DAC4 draw on a different set of sources from DAC1 and DAC2. The six
        ' back-channel entries sit at 1 to 6 and the two Incoming HS Mux entries at 7 and 8. Two
        ' FSP set values follow at 9 and 10, and the four PWM Set Value entries take 11 to 14 in
        ' the order added.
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
        MuxControlDAC3.pcboMuxItems.Add("PWM Set Value 0°")
        MuxControlDAC3.pcboMuxItems.Add("PWM Set Value 90°")
        MuxControlDAC3.pcboMuxItems.Add("PWM Set Value 120°")
        MuxControlDAC3.pcboMuxItems.Add("PWM Set Value 270°")
        ' Fifteen entries, so valid indices run from 0 to 14.
        MuxControlDAC3.piMuxSelectedIndex = 0
        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' DAC4 repeats the DAC3 list entry for entry, so the two agree on every index from 0 to
        ' 14.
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
        MuxControlDAC4.pcboMuxItems.Add("PWM Set Value 0°")
        MuxControlDAC4.pcboMuxItems.Add("PWM Set Value 90°")
        MuxControlDAC4.pcboMuxItems.Add("PWM Set Value 120°")
        MuxControlDAC4.pcboMuxItems.Add("PWM Set Value 270°")
        ' An index set on this selector only has meaning against this list. Index 11 is PWM Set
        ' Value 0° here, but PI_Controller2_I on DAC1 and Mult. Deviation C2 on the sending
        ' selectors.
        MuxControlDAC4.piMuxSelectedIndex = 0
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()

    End Sub


End Class
End Namespace
