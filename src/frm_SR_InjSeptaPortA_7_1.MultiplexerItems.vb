' Fills the drop-down lists of the form's multiplexer selector controls with the fixed names of
' the signals each selector can route, then sets each selector back to its first entry. One
' routine walks through the selectors one after another, and each gets the same four steps: empty
' its item list, add the names in order, set its selected index to 0, and call its colour refresh.
' The only state touched is each selector's own item list and selected index. The order of the
' steps matters because the index points to a position in the list that was just built. The
' selectors are grouped as four control loops, four PWM thresholds, high-speed inputs and ADC
' outputs, four USI sending channels and four DAC outputs.
Namespace Power_Config_Advanced
Partial Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Rebuilds every selector's list from nothing. Each list is cleared before its names are
    ''' added, so calling this more than once gives the same lists instead of doubled ones: the
    ''' 15-entry ADC list stays at 15 rather than growing to 30. Each selector ends on index 0,
    ''' which in every list here is "Disabled", so after the call no selector points at a signal
    ''' until one is picked. Any code that reads a selector's index depends on the Add order below:
    ''' inserting a name in the middle moves the index of every name after it.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()

        '*********************************************************************************************
        '*** Control Loop #1 ***
        '*********************************************************************************************

        'ADC_SetVal_Inv_C1 = GMA_PI_EXT_Inputs
        ' RegMux
        MuxControlADC_SetVal_C1.pcboMuxItems.Clear()
        ' The ADC list gives each of the seven channels two entries, a direct value and then a
        ' filtered value, in channel order after "Disabled". Channel n therefore sits at index
        ' 2n-1 (direct) and 2n (filtered). Worked through: channel 5 direct is index 9, channel 5
        ' filtered is index 10, and channel 7 filtered is the last entry at index 14, for 15
        ' entries in all. The same 15 names in the same order are used for all eight loop ADC
        ' selectors and the two high-speed ADC output selectors, so one index means the same
        ' channel on each of them.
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
        ' The index is set only after the list is complete, so it points at an entry that exists.
        ' Here 0 lands on "Disabled", the first name added above.
        MuxControlADC_SetVal_C1.piMuxSelectedIndex = 0
        ' The colour refresh runs last for this selector, after both the list and the index are
        ' final, so it sees the settled state and not a half-built list.
        MuxControlADC_SetVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'SetVal_C1 = GMA_PI_Inputs
        ' RegMux
        MuxControl_SetVal_C1.pcboMuxItems.Clear()
        ' The loop input list has 12 entries, indices 0 to 11. Index 0 is Disabled, 1 to 4 are the
        ' four FSP set values, 5 and 6 are the two high-speed inputs, 7 is the ADC mux output, and
        ' 8 to 11 are the four high-speed ADC channels. The same 12 names in the same order are
        ' used for the set and actual value selectors of loops 1, 3 and 4 and for the actual value
        ' selector of loop 2. An index taken from one of them therefore names the same source on
        ' the others.
        MuxControl_SetVal_C1.pcboMuxItems.Add("Disabled")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_SetVal_C1.pcboMuxItems.Add("FSP_032_SetValue_D")
        ' Indices 5 and 6 have the same names as the sources fed by the
        ' MuxControl_HighspeedInput_A and _B selectors, whose lists are filled further down.
        MuxControl_SetVal_C1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControl_SetVal_C1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControl_SetVal_C1.pcboMuxItems.Add("ADC Mux Out")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch1")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch2")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch3")
        MuxControl_SetVal_C1.pcboMuxItems.Add("HighSpeed ADC Ch4")
        ' Resetting to 0 drops any earlier choice on this selector, because the list it pointed
        ' into was just rebuilt.
        MuxControl_SetVal_C1.piMuxSelectedIndex = 0
        MuxControl_SetVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'ADC_ActVal_Inv_C1 = GMA_PI_EXT_Inputs
        ' RegMux
        MuxControlADC_ActVal_C1.pcboMuxItems.Clear()
        ' This is the same 15-entry ADC list as the loop 1 set value ADC selector. Loop 1's set
        ' value and actual value can still come from different channels: for example, the set
        ' value from index 1 (channel 1 direct) and the actual value from index 14 (channel 7
        ' filtered).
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
        ' Index 0 is "Disabled" here as well, so loop 1's actual value ADC selector starts
        ' unassigned.
        MuxControlADC_ActVal_C1.piMuxSelectedIndex = 0
        MuxControlADC_ActVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'ActVal_C1 = GMA_PI_Inputs
        ' RegMux
        MuxControl_ActVal_C1.pcboMuxItems.Clear()
        ' The order matches the loop 1 set value list index for index, so the same index selects
        ' the same named source on either selector. For example, 8 is high-speed ADC channel 1 on
        ' both.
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
        ' This leaves loop 1's actual value input on "Disabled", matching its set value input
        ' reset a few steps earlier.
        MuxControl_ActVal_C1.piMuxSelectedIndex = 0
        MuxControl_ActVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '*********************************************************************************************
        '*** Control Loop #2 ***
        '*********************************************************************************************

        'ADC_SetVal_Inv_C2 = GMA_PI_EXT_Inputs
        ' RegMux
        MuxControlADC_SetVal_C2.pcboMuxItems.Clear()
        ' Loop 2 repeats the loop 1 ADC list unchanged. Indices 0 to 14 keep the same channel
        ' meaning, so 3 is still channel 2 direct and 4 is channel 2 filtered.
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

        'SetVal_C2 = GMA_PI_Inputs
        ' RegMux
        MuxControl_SetVal_C2.pcboMuxItems.Clear()
        ' The loop 2 set value list starts with the same 12 entries as the other loop input lists,
        ' in the same order. Only the three names added at its end are new.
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
        ' With 15 entries here, valid indices run from 0 to 14. That is three more than on the
        ' other loop input selectors, and 0 is still Disabled.
        MuxControl_SetVal_C2.piMuxSelectedIndex = 0
        ' The refresh comes after the longer list and its reset index are in place, as in every
        ' other block.
        MuxControl_SetVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'ADC_ActVal_Inv_C2 = GMA_PI_EXT_Inputs
        ' RegMux
        MuxControlADC_ActVal_C2.pcboMuxItems.Clear()
        ' This is the loop 2 actual value ADC selector, with the same 15 channel entries. For
        ' example, index 12 is channel 6 filtered.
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
        ' Index 0 leaves loop 2's actual value ADC selector on "Disabled" until a channel is
        ' picked.
        MuxControlADC_ActVal_C2.piMuxSelectedIndex = 0
        MuxControlADC_ActVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'ActVal_C2 = GMA_PI_Inputs
        ' RegMux
        MuxControl_ActVal_C2.pcboMuxItems.Clear()
        ' Loop 2's actual value list stops at index 11 and has no controller 1 entries. Only the
        ' set value side of loop 2 gets them, so an index of 12 to 14 is valid only on the set
        ' value selector.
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
        ' This resets loop 2's actual value input to "Disabled", the first of its 12 entries.
        MuxControl_ActVal_C2.piMuxSelectedIndex = 0
        MuxControl_ActVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '*********************************************************************************************
        '*** Control Loop #3 ***
        '*********************************************************************************************

        'ADC_SetVal_Inv_C3 = GMA_PI_EXT_Inputs
        ' RegMux
        MuxControlADC_SetVal_C3.pcboMuxItems.Clear()
        ' Loop 3's set value ADC selector uses the shared 15-entry list. For example, channel 4
        ' direct is 2×4-1 = 7 and channel 4 filtered is 8.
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
        ' This starts loop 3's set value ADC selector on "Disabled".
        MuxControlADC_SetVal_C3.piMuxSelectedIndex = 0
        MuxControlADC_SetVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'SetVal_C3 = GMA_PI_Inputs
        ' RegMux
        MuxControl_SetVal_C3.pcboMuxItems.Clear()
        ' Loop 3's set value list is the plain 12-entry form. Unlike loop 2's, it has no
        ' controller outputs, so its highest valid index is 11, high-speed ADC channel 4.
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
        ' Index 0 is applied only after all 12 names exist.
        MuxControl_SetVal_C3.piMuxSelectedIndex = 0
        MuxControl_SetVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'ADC_ActVal_Inv_C3 = GMA_PI_EXT_Inputs
        ' RegMux
        MuxControlADC_ActVal_C3.pcboMuxItems.Clear()
        ' Loop 3's actual value ADC selector uses the same list. For example, channel 6 direct is
        ' 2×6-1 = 11.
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
        ' This resets loop 3's actual value ADC selector to "Disabled".
        MuxControlADC_ActVal_C3.piMuxSelectedIndex = 0
        MuxControlADC_ActVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'ActVal_C3 = GMA_PI_Inputs
        ' RegMux
        MuxControl_ActVal_C3.pcboMuxItems.Clear()
        ' Loop 3's actual value list is identical to its set value list, so 7 is the ADC mux
        ' output on both.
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
        ' This leaves loop 3's actual value input on its first entry, "Disabled".
        MuxControl_ActVal_C3.piMuxSelectedIndex = 0
        MuxControl_ActVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        '*********************************************************************************************
        '*** Control Loop #4 ***
        '*********************************************************************************************

        'ADC_SetVal_Inv_C4 = GMA_PI_EXT_Inputs
        ' RegMux
        MuxControlADC_SetVal_C4.pcboMuxItems.Clear()
        ' Loop 4's set value ADC selector uses the shared ADC list. For example, channel 1
        ' filtered is 2×1 = 2.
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
        ' This starts loop 4's set value ADC selector on "Disabled".
        MuxControlADC_SetVal_C4.piMuxSelectedIndex = 0
        MuxControlADC_SetVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'SetVal_C4 = GMA_PI_Inputs
        ' RegMux
        MuxControl_SetVal_C4.pcboMuxItems.Clear()
        ' Loop 4's set value list is the plain 12-entry form used by loops 1 and 3.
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
        ' Index 0 is applied after the 12 names, as in the earlier loops.
        MuxControl_SetVal_C4.piMuxSelectedIndex = 0
        MuxControl_SetVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'ADC_ActVal_Inv_C4 = GMA_PI_EXT_Inputs
        ' RegMux
        MuxControlADC_ActVal_C4.pcboMuxItems.Clear()
        ' Loop 4's actual value ADC selector uses the same 15 names in the same order. For
        ' example, channel 3 direct is 5.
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
        ' This resets loop 4's actual value ADC selector to "Disabled".
        MuxControlADC_ActVal_C4.piMuxSelectedIndex = 0
        MuxControlADC_ActVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'ActVal_C4 = GMA_PI_Inputs
        ' RegMux
        MuxControl_ActVal_C4.pcboMuxItems.Clear()
        ' Loop 4's actual value list is the plain 12-entry form. This is the last of the eight
        ' loop input selectors to be filled.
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
        ' After this reset, every loop input selector in the routine stands on index 0.
        MuxControl_ActVal_C4.piMuxSelectedIndex = 0
        MuxControl_ActVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'SetVal_PWM_Treshold_MainGate1/2/3/4 = PWM_Controller1234_Threshold
        ' RegMux
        MuxControlSetPWM_0_Value.pcboMuxItems.Clear()
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("Disabled")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("FSP_032_SetValue_D")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("PI_Controller1_P")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("PI_Controller1_I")
        MuxControlSetPWM_0_Value.pcboMuxItems.Add("PI_Controller1_PI")
        ' This resets the 0 threshold selector to "Disabled", the first of its 10 entries.
        MuxControlSetPWM_0_Value.piMuxSelectedIndex = 0
        MuxControlSetPWM_0_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'SetVal_PWM_Treshold_MainGate5/6/7/8 = PWM_Controller5678_Threshold
        ' RegMux
        MuxControlSetPWM_90_Value.pcboMuxItems.Clear()
        ' This has the same layout as the 0 selector, but indices 7 to 9 name controller 2 instead
        ' of controller 1. The pairing follows the selector's number: 0 goes with controller 1, 90
        ' with 2, 180 with 3 and 270 with 4.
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
        ' Valid indices on this selector run from 0 to 9, the same range as on the other three
        ' threshold selectors.
        MuxControlSetPWM_90_Value.piMuxSelectedIndex = 0
        MuxControlSetPWM_90_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'SetVal_PWM_Treshold_MainGate9/10/11/12 = PWM_Controller9101112_Thres
        ' RegMux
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
        ' This resets the 180 threshold selector to "Disabled".
        MuxControlSetPWM_180_Value.piMuxSelectedIndex = 0
        MuxControlSetPWM_180_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'SetVal_PWM_Treshold_MainGate13/14/15/16 = PWM_Controller13141516_Thres
        ' RegMux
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
        ' This resets the last threshold selector, so all four start on "Disabled".
        MuxControlSetPWM_270_Value.piMuxSelectedIndex = 0
        MuxControlSetPWM_270_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' #### High Speed Multiplexers ####

        'CorBoxHSPort_A_Adr = RegMuxCorBoxHSPort_A_Data_USI
        ' RegMux HighSpeed_;Input_A
        MuxControl_HighspeedInput_A.pcboMuxItems.Clear()
        ' The high-speed input lists have 11 entries. Index 0 is Disabled, 1 and 2 are the 20-bit
        ' words of USI slave 1 and slave 3, 3 to 6 are the 14-bit Up and Dw entries of those two
        ' slaves, and 7 to 10 are the four FSP set values. For example, index 4 is slave 1 Dw at
        ' 14 bits and index 2 is slave 3 at 20 bits.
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
        ' Index 0 leaves high-speed input A unassigned.
        MuxControl_HighspeedInput_A.piMuxSelectedIndex = 0
        MuxControl_HighspeedInput_A.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'CorBoxHSPort_B_Adr = RegMuxCorBoxHSPort_B_Data_USI
        ' RegMux HighSpeed_;Input_B
        MuxControl_HighspeedInput_B.pcboMuxItems.Clear()
        ' Input B offers the same 11 names in the same order as input A. Both high-speed inputs
        ' can therefore be pointed at the same USI source, or at different ones, by index alone.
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
        ' This resets input B to "Disabled", matching input A.
        MuxControl_HighspeedInput_B.piMuxSelectedIndex = 0
        MuxControl_HighspeedInput_B.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'CorBoxHSPort_A_Adr = RegMuxCorBoxHSPort_B_Data_ADC
        ' RegMux HighSpeed_OutputADC_A
        MuxControl_HighspeedOutputADC_A.pcboMuxItems.Clear()
        ' The high-speed ADC output selector reuses the 15-entry ADC list with the same mapping:
        ' channel n is at 2n-1 for direct and 2n for filtered.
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
        ' This starts high-speed ADC output A on "Disabled".
        MuxControl_HighspeedOutputADC_A.piMuxSelectedIndex = 0
        MuxControl_HighspeedOutputADC_A.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'CorBoxHSPort_B_Adr = RegMuxCorBoxHSPort_B_Data_ADC
        ' RegMux HighSpeed_OutputADC_B
        MuxControl_HighspeedOutputADC_B.pcboMuxItems.Clear()
        ' Output B has the same 15 entries as output A, so the two outputs can carry the same ADC
        ' channel or two different ones.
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
        ' This resets output B to "Disabled".
        MuxControl_HighspeedOutputADC_B.piMuxSelectedIndex = 0
        MuxControl_HighspeedOutputADC_B.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Corbox USI
        'DivCReg3Byte = RSM_USI1_Up
        ' RegMux Corbox USI 1 Up
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Clear()
        ' The USI sending lists have 17 entries. Index 0 is Disabled, 1 and 2 are the two ADC mux
        ' outputs, 3 to 8 are six loop 1 signals (set value, actual value, multiplied deviation,
        ' P, I, PI), 9 to 14 are the same six for loop 2, and 15 is an incoming USI word. Loop k's
        ' signal at offset j (0 to 5) is at index 3 + 6(k-1) + j. For example, loop 2's PI output
        ' is 3 + 6 + 5 = 14.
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
        ' Index 15 is the only position where the four USI lists differ. USI 1 Up and USI 3 Up end
        ' with slave 1's incoming 20-bit word, and USI 1 Dw and USI 3 Dw end with slave 3's.
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Inc USI Sl1(20b)")
        ' Valid indices on each USI sending selector run from 0 to 15. Index 0 is Disabled.
        MuxControl_SendingHS_USI1_Up.piMuxSelectedIndex = 0
        MuxControl_SendingHS_USI1_Up.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Corbox USI
        'MuxControl_SendingHS_USI1_Dw = RSM_USI1_Dw
        ' RegMux Corbox USI 1 Dw
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Clear()
        ' USI 1 Dw matches USI 1 Up for indices 0 to 14. Only the final entry changes.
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
        ' Here index 15 names slave 3's incoming word. The same index on USI 1 Up names slave 1's.
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Inc USI Sl3(20b)")
        ' This resets USI 1 Dw to "Disabled".
        MuxControl_SendingHS_USI1_Dw.piMuxSelectedIndex = 0
        MuxControl_SendingHS_USI1_Dw.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Corbox USI
        'DivCReg3Byte = RSM_USI3_Up
        ' RegMux Corbox USI 3 Up
        MuxControl_SendingHS_USI3_Up.pcboMuxItems.Clear()
        ' USI 3 Up has the same 17 names as USI 1 Up, including slave 1's incoming word at 15.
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
        ' This starts USI 3 Up on "Disabled".
        MuxControl_SendingHS_USI3_Up.piMuxSelectedIndex = 0
        MuxControl_SendingHS_USI3_Up.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Corbox USI
        'MuxControl_SendingHS_USI3_Dw = RSM_USI3_Dw
        ' RegMux Corbox USI 3 Dw
        MuxControl_SendingHS_USI3_Dw.pcboMuxItems.Clear()
        ' USI 3 Dw has the same 17 names as USI 1 Dw, including slave 3's incoming word at 15.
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
        ' After this reset, all four USI sending selectors stand on index 0.
        MuxControl_SendingHS_USI3_Dw.piMuxSelectedIndex = 0
        MuxControl_SendingHS_USI3_Dw.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'OutputDA1_Data_Reg --> FSP_030_SetValue_A (via RegMux)

        ' #### DAC Multiplexers ####
        ' RegMux DAC1Multiplexers
        'OutputDA1_Data_Reg
        MuxControlDAC1.pcboMuxItems.Clear()
        ' The DAC 1 and DAC 2 lists have 14 entries, 0 to 13: Disabled, then the six loop 1
        ' signals at 1 to 6, the six loop 2 signals at 7 to 12, and one FSP set value at 13. These
        ' lists have no ADC mux entries, so each loop signal sits two places lower than in the USI
        ' sending lists. For example, the loop 1 set value is 1 here but 3 there.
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
        MuxControlDAC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        ' Valid indices on DAC 1 run from 0 to 13, and 0 leaves it on "Disabled".
        MuxControlDAC1.piMuxSelectedIndex = 0
        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'OutputDA2_Data_Reg --> FSP_030_SetValue_A (via RegMux)
        ' RegMux DAC2Multiplexers
        'OutputDA2_Data_Reg
        MuxControlDAC2.pcboMuxItems.Clear()
        ' DAC 2 matches DAC 1 for indices 0 to 12.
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
        ' Index 13 is the only entry where DAC 2's list differs from DAC 1's. Here it carries the
        ' _B name, while on DAC 1 it carries the _A name.
        MuxControlDAC2.pcboMuxItems.Add("FSP_030_SetValue_B")
        ' This resets DAC 2 to "Disabled".
        MuxControlDAC2.piMuxSelectedIndex = 0
        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'OutputDA3_Data_Reg --> FSP_030_SetValue_A (via RegMux)
        ' RegMux DAC3Multiplexers
        'OutputDA3_Data_Reg
        MuxControlDAC3.pcboMuxItems.Clear()
        ' DAC 3 and DAC 4 draw from a different set of sources than DAC 1 and DAC 2. Their 15
        ' entries are: 0 Disabled, 1 and 2 the ADC mux back channels, 3 to 6 the four USI back
        ' channels (1 Up, 1 Dw, 3 Up, 3 Dw), 7 and 8 the incoming high-speed muxes, 9 and 10 two
        ' FSP set values, and 11 to 14 four PWM set values. In this routine, loop and controller
        ' signals are offered only on DAC 1 and DAC 2.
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
        ' The PWM set value entries take indices 11 to 14 in the order they are added, so the
        ' third of them is index 13.
        MuxControlDAC3.pcboMuxItems.Add("PWM Set Value 0°")
        MuxControlDAC3.pcboMuxItems.Add("PWM Set Value 90°")
        MuxControlDAC3.pcboMuxItems.Add("PWM Set Value 120°")
        MuxControlDAC3.pcboMuxItems.Add("PWM Set Value 270°")
        ' Valid indices on DAC 3 run from 0 to 14, and 0 is Disabled.
        MuxControlDAC3.piMuxSelectedIndex = 0
        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'OutputDA4_Data_Reg --> FSP_030_SetValue_A (via RegMux)
        ' RegMux DAC4Multiplexers
        ' RegMux Corbox
        MuxControlDAC4.pcboMuxItems.Clear()
        ' DAC 4 repeats DAC 3's 15 names in the same order, so indices 0 to 14 mean the same
        ' source on both.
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
        ' This is the last reset in the routine. When it returns, every selector filled here
        ' stands on "Disabled".
        MuxControlDAC4.piMuxSelectedIndex = 0
        ' This is the final colour refresh, run after DAC 4's list and index are set, like the
        ' refresh that closes every other block.
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()
    End Sub

End Class
End Namespace
