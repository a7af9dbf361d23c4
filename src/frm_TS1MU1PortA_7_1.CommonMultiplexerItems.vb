' Fills the selection lists of the form's multiplexer controls, and two lists of a set-value
' generator control, with fixed text entries. A single method visits the controls one after
' another. For each control it empties the item list and then appends the entries in a set order,
' so each entry's position follows from how many entries come before it. No values are read or
' returned, and nothing else is changed. Many controls receive identical lists, so an edit to one
' list may have twins further down that need the same change.
Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes no input and depends on no earlier call in this file. Every block clears its list
    ''' before adding, so running this again rebuilds the same lists instead of appending a second
    ''' copy. Every list except the set-value selector near the end opens with "Disabled", which
    ''' therefore sits at position zero.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()


        ' Fifteen entries: "Disabled" first, then a direct value followed by a filtered value for
        ' each of seven channels. Counting from zero, channel n's direct value lands at 2n−1 and
        ' its filtered value at 2n. For example, channel 3 puts "ADC_CH3_X8_DirValue" at 5 and
        ' "ADC_CH3_X8_FltrValue" at 6. The same fifteen texts are repeated in this order for every
        ' other ADC list below.
        With MuxControlADC_SetVal_C1.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("ADC_CH1_X7_DirValue")
            .Add("ADC_CH1_X7_FltrValue")
            .Add("ADC_CH2_X41_DirValue")
            .Add("ADC_CH2_X41_FltrValue")
            .Add("ADC_CH3_X8_DirValue")
            .Add("ADC_CH3_X8_FltrValue")
            .Add("ADC_CH4_X42_DirValue")
            .Add("ADC_CH4_X42_FltrValue")
            .Add("ADC_CH5_X9_DirValue")
            .Add("ADC_CH5_X9_FltrValue")
            .Add("ADC_CH6_X43_DirValue")
            .Add("ADC_CH6_X43_FltrValue")
            .Add("ADC_CH7_X22_DirValue")
            .Add("ADC_CH7_X22_FltrValue")
        End With

        ' Set-value source list for C1, thirteen entries in all. After "Disabled" come four set
        ' values (positions 1 to 4), two high-speed inputs (5 and 6), the ADC mux output (7), four
        ' high-speed ADC channels (8 to 11) and "SetValue from S&H" at 12.
        With MuxControl_SetVal_C1.pcboMuxItems
            .Clear()

            .Add("Disabled")
            .Add("FSP_030_SetValue_A")
            .Add("FSP_031_SetValue_B")
            .Add("FSP_032_SetValue_C")
            .Add("FSP_032_SetValue_D")

            .Add("Highspeed_Input_A")
            .Add("Highspeed_Input_B")
            .Add("ADC Mux Out")
            .Add("HighSpeed ADC Ch1")
            .Add("HighSpeed ADC Ch2")
            .Add("HighSpeed ADC Ch3")
            .Add("HighSpeed ADC Ch4")
            .Add("SetValue from S&H")

        End With

        ' Same fifteen-entry ADC channel list as the C1 set-value ADC selector, here for the
        ' actual value of C1.
        With MuxControlADC_ActVal_C1.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("ADC_CH1_X7_DirValue")
            .Add("ADC_CH1_X7_FltrValue")
            .Add("ADC_CH2_X41_DirValue")
            .Add("ADC_CH2_X41_FltrValue")
            .Add("ADC_CH3_X8_DirValue")
            .Add("ADC_CH3_X8_FltrValue")
            .Add("ADC_CH4_X42_DirValue")
            .Add("ADC_CH4_X42_FltrValue")
            .Add("ADC_CH5_X9_DirValue")
            .Add("ADC_CH5_X9_FltrValue")
            .Add("ADC_CH6_X43_DirValue")
            .Add("ADC_CH6_X43_FltrValue")
            .Add("ADC_CH7_X22_DirValue")
            .Add("ADC_CH7_X22_FltrValue")
        End With

        ' Matches the C1 set-value list entry for entry but stops after "HighSpeed ADC Ch4". It
        ' therefore has twelve entries (positions 0 to 11) and no "SetValue from S&H" choice.
        With MuxControl_ActVal_C1.pcboMuxItems
            .Clear()

            .Add("Disabled")
            .Add("FSP_030_SetValue_A")
            .Add("FSP_031_SetValue_B")
            .Add("FSP_032_SetValue_C")
            .Add("FSP_032_SetValue_D")

            .Add("Highspeed_Input_A")
            .Add("Highspeed_Input_B")
            .Add("ADC Mux Out")
            .Add("HighSpeed ADC Ch1")
            .Add("HighSpeed ADC Ch2")
            .Add("HighSpeed ADC Ch3")
            .Add("HighSpeed ADC Ch4")

        End With



        ' The C2 ADC selectors repeat the C1 ADC list unchanged.
        With MuxControlADC_SetVal_C2.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("ADC_CH1_X7_DirValue")
            .Add("ADC_CH1_X7_FltrValue")
            .Add("ADC_CH2_X41_DirValue")
            .Add("ADC_CH2_X41_FltrValue")
            .Add("ADC_CH3_X8_DirValue")
            .Add("ADC_CH3_X8_FltrValue")
            .Add("ADC_CH4_X42_DirValue")
            .Add("ADC_CH4_X42_FltrValue")
            .Add("ADC_CH5_X9_DirValue")
            .Add("ADC_CH5_X9_FltrValue")
            .Add("ADC_CH6_X43_DirValue")
            .Add("ADC_CH6_X43_FltrValue")
            .Add("ADC_CH7_X22_DirValue")
            .Add("ADC_CH7_X22_FltrValue")
        End With

        With MuxControl_SetVal_C2.pcboMuxItems
            .Clear()

            .Add("Disabled")
            .Add("FSP_030_SetValue_A")
            .Add("FSP_031_SetValue_B")
            .Add("FSP_032_SetValue_C")
            .Add("FSP_032_SetValue_D")

            .Add("Highspeed_Input_A")
            .Add("Highspeed_Input_B")
            .Add("ADC Mux Out")
            .Add("HighSpeed ADC Ch1")
            .Add("HighSpeed ADC Ch2")
            .Add("HighSpeed ADC Ch3")
            .Add("HighSpeed ADC Ch4")
            .Add("PI_Controller1_P")
            .Add("PI_Controller1_I")
            .Add("PI_Controller1_PI")

        End With

        ' ADC actual-value selector for C2, identical to the other ADC lists.
        With MuxControlADC_ActVal_C2.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("ADC_CH1_X7_DirValue")
            .Add("ADC_CH1_X7_FltrValue")
            .Add("ADC_CH2_X41_DirValue")
            .Add("ADC_CH2_X41_FltrValue")
            .Add("ADC_CH3_X8_DirValue")
            .Add("ADC_CH3_X8_FltrValue")
            .Add("ADC_CH4_X42_DirValue")
            .Add("ADC_CH4_X42_FltrValue")
            .Add("ADC_CH5_X9_DirValue")
            .Add("ADC_CH5_X9_FltrValue")
            .Add("ADC_CH6_X43_DirValue")
            .Add("ADC_CH6_X43_FltrValue")
            .Add("ADC_CH7_X22_DirValue")
            .Add("ADC_CH7_X22_FltrValue")
        End With

        ' Same fifteen entries as the C2 set-value list, so both C2 selectors offer the first PI
        ' controller's outputs at positions 12 to 14.
        With MuxControl_ActVal_C2.pcboMuxItems
            .Clear()

            .Add("Disabled")
            .Add("FSP_030_SetValue_A")
            .Add("FSP_031_SetValue_B")
            .Add("FSP_032_SetValue_C")
            .Add("FSP_032_SetValue_D")

            .Add("Highspeed_Input_A")
            .Add("Highspeed_Input_B")
            .Add("ADC Mux Out")
            .Add("HighSpeed ADC Ch1")
            .Add("HighSpeed ADC Ch2")
            .Add("HighSpeed ADC Ch3")
            .Add("HighSpeed ADC Ch4")
            .Add("PI_Controller1_P")
            .Add("PI_Controller1_I")
            .Add("PI_Controller1_PI")

        End With


        With MuxControlSetPWM_Value.pcboMuxItems

            .Clear()

            .Add("Disabled")
            .Add("FSP_030_SetValue_A")
            .Add("FSP_031_SetValue_B")
            .Add("FSP_032_SetValue_C")
            .Add("FSP_032_SetValue_D")

            .Add("Highspeed_Input_A")
            .Add("Highspeed_Input_B")

            .Add("PI_Controller1_P")
            .Add("PI_Controller1_I")
            .Add("PI_Controller1_PI")

            .Add("PI_Controller2_P")
            .Add("PI_Controller2_I")
            .Add("PI_Controller2_PI")

        End With

        ' Source for high-speed input A, eleven entries. Six USI slave entries sit at positions 1
        ' to 6: the 20b entries for slaves 1 and 3, then the 14b Up and Dw entries. The four set
        ' values follow at 7 to 10.
        With MuxControl_HighspeedInput_A.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("USI Slave 1(20b)")
            .Add("USI Slave 3(20b)")
            .Add("USI Slave 1 Up(14b)")
            .Add("USI Slave 1 Dw(14b)")
            .Add("USI Slave 3 Up(14b)")
            .Add("USI Slave 3 Dw(14b)")
            .Add("FSP_030_SetValue_A")
            .Add("FSP_031_SetValue_B")
            .Add("FSP_032_SetValue_C")
            .Add("FSP_032_SetValue_D")

        End With

        ' Input B gets exactly the same eleven entries, in the same order, as input A.
        With MuxControl_HighspeedInput_B.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("USI Slave 1(20b)")
            .Add("USI Slave 3(20b)")
            .Add("USI Slave 1 Up(14b)")
            .Add("USI Slave 1 Dw(14b)")
            .Add("USI Slave 3 Up(14b)")
            .Add("USI Slave 3 Dw(14b)")
            .Add("FSP_030_SetValue_A")
            .Add("FSP_031_SetValue_B")
            .Add("FSP_032_SetValue_C")
            .Add("FSP_032_SetValue_D")

        End With

        ' Both high-speed ADC output selectors reuse the fifteen-entry ADC list, so a channel
        ' keeps the same position here as in the C1 and C2 ADC selectors.
        With MuxControl_HighspeedOutputADC_A.pcboMuxItems
            .Clear()
            .Add("Disabled")

            .Add("ADC_CH1_X7_DirValue")
            .Add("ADC_CH1_X7_FltrValue")
            .Add("ADC_CH2_X41_DirValue")
            .Add("ADC_CH2_X41_FltrValue")
            .Add("ADC_CH3_X8_DirValue")
            .Add("ADC_CH3_X8_FltrValue")
            .Add("ADC_CH4_X42_DirValue")
            .Add("ADC_CH4_X42_FltrValue")
            .Add("ADC_CH5_X9_DirValue")
            .Add("ADC_CH5_X9_FltrValue")
            .Add("ADC_CH6_X43_DirValue")
            .Add("ADC_CH6_X43_FltrValue")
            .Add("ADC_CH7_X22_DirValue")
            .Add("ADC_CH7_X22_FltrValue")

        End With

        With MuxControl_HighspeedOutputADC_B.pcboMuxItems
            .Clear()
            .Add("Disabled")

            .Add("ADC_CH1_X7_DirValue")
            .Add("ADC_CH1_X7_FltrValue")
            .Add("ADC_CH2_X41_DirValue")
            .Add("ADC_CH2_X41_FltrValue")
            .Add("ADC_CH3_X8_DirValue")
            .Add("ADC_CH3_X8_FltrValue")
            .Add("ADC_CH4_X42_DirValue")
            .Add("ADC_CH4_X42_FltrValue")
            .Add("ADC_CH5_X9_DirValue")
            .Add("ADC_CH5_X9_FltrValue")
            .Add("ADC_CH6_X43_DirValue")
            .Add("ADC_CH6_X43_FltrValue")
            .Add("ADC_CH7_X22_DirValue")
            .Add("ADC_CH7_X22_FltrValue")

        End With


        With MuxControl_SendingHS_USI1_Up.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("ADC Mux A Out")
            .Add("ADC Mux B Out")
            .Add("Set Value C1")
            .Add("Act Value C1")
            .Add("Mult. Deviation C1")
            .Add("PI_Controller1_P")
            .Add("PI_Controller1_I")
            .Add("PI_Controller1_PI")
            .Add("Set Value C2")
            .Add("Act Value C2")
            .Add("Mult. Deviation C2")
            .Add("PI_Controller2_P")
            .Add("PI_Controller2_I")
            .Add("PI_Controller2_PI")

            .Add("Incoming USI Slave 1(20b)")
        End With

        ' Positions 0 to 14 match the Up list. Only position 15 differs, naming incoming slave 3
        ' instead of slave 1.
        With MuxControl_SendingHS_USI1_Dw.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("ADC Mux A Out")
            .Add("ADC Mux B Out")
            .Add("Set Value C1")
            .Add("Act Value C1")
            .Add("Mult. Deviation C1")
            .Add("PI_Controller1_P")
            .Add("PI_Controller1_I")
            .Add("PI_Controller1_PI")
            .Add("Set Value C2")
            .Add("Act Value C2")
            .Add("Mult. Deviation C2")
            .Add("PI_Controller2_P")
            .Add("PI_Controller2_I")
            .Add("PI_Controller2_PI")
            .Add("Incoming USI Slave 3(20b)")
        End With


        ' The USI 3 pair mirrors the USI 1 pair: its Up list ends with slave 1 and its Dw list
        ' with slave 3, both at position 15.
        With MuxControl_SendingHS_USI3_Up.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("ADC Mux A Out")
            .Add("ADC Mux B Out")
            .Add("Set Value C1")
            .Add("Act Value C1")
            .Add("Mult. Deviation C1")
            .Add("PI_Controller1_P")
            .Add("PI_Controller1_I")
            .Add("PI_Controller1_PI")
            .Add("Set Value C2")
            .Add("Act Value C2")
            .Add("Mult. Deviation C2")
            .Add("PI_Controller2_P")
            .Add("PI_Controller2_I")
            .Add("PI_Controller2_PI")
            .Add("Incoming USI Slave 1(20b)")

        End With

        With MuxControl_SendingHS_USI3_Dw.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("ADC Mux A Out")
            .Add("ADC Mux B Out")
            .Add("Set Value C1")
            .Add("Act Value C1")
            .Add("Mult. Deviation C1")
            .Add("PI_Controller1_P")
            .Add("PI_Controller1_I")
            .Add("PI_Controller1_PI")
            .Add("Set Value C2")
            .Add("Act Value C2")
            .Add("Mult. Deviation C2")
            .Add("PI_Controller2_P")
            .Add("PI_Controller2_I")
            .Add("PI_Controller2_PI")

            .Add("Incoming USI Slave 3(20b)")
        End With


        ' DAC 1 source list, sixteen entries. It resembles the sending lists above but drops the
        ' two ADC mux outputs and adds a Slope Limiter entry after each actual value. C1 therefore
        ' occupies 1 to 7 and C2 occupies 8 to 14, and a single set value closes the list at 15.
        With MuxControlDAC1.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("Set Value C1")
            .Add("Act Value C1")
            .Add("Slope Limiter C1")
            .Add("Mult. Deviation C1")
            .Add("PI_Controller1_P")
            .Add("PI_Controller1_I")
            .Add("PI_Controller1_PI")
            .Add("Set Value C2")
            .Add("Act Value C2")
            .Add("Slope Limiter C2")
            .Add("Mult. Deviation C2")
            .Add("PI_Controller2_P")
            .Add("PI_Controller2_I")
            .Add("PI_Controller2_PI")

            .Add("FSP_030_SetValue_A")
        End With

        ' Identical to the DAC 1 list except for the final entry at position 15.
        With MuxControlDAC2.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("Set Value C1")
            .Add("Act Value C1")
            .Add("Slope Limiter C1")
            .Add("Mult. Deviation C1")
            .Add("PI_Controller1_P")
            .Add("PI_Controller1_I")
            .Add("PI_Controller1_PI")
            .Add("Set Value C2")
            .Add("Act Value C2")
            .Add("Slope Limiter C2")
            .Add("Mult. Deviation C2")
            .Add("PI_Controller2_P")
            .Add("PI_Controller2_I")
            .Add("PI_Controller2_PI")
            .Add("FSP_030_SetValue_B")
        End With


        ' DAC 3 source list, twelve entries. The HS BackCh entries for ADC mux A and B and for USI
        ' 1 and 3 fill positions 1 to 6. The incoming HS mux A and B follow at 7 and 8, then two
        ' set values at 9 and 10, and "PWM Set Value" last at 11.
        With MuxControlDAC3.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("ADC Mux A HS BackCh")
            .Add("ADC Mux B HS BackCh")
            .Add("USI 1 HS BackCh Up")
            .Add("USI 1 HS BackCh Dw")
            .Add("USI 3 HS BackCh Up")
            .Add("USI 3 HS BackCh Dw")
            .Add("Incoming HS Mux A")
            .Add("Incoming HS Mux B")
            .Add("FSP_032_SetValue_C")
            .Add("FSP_033_SetValue_D")
            .Add("PWM Set Value")
        End With

        ' Same twelve entries, in the same order, as DAC 3.
        With MuxControlDAC4.pcboMuxItems
            .Clear()
            .Add("Disabled")
            .Add("ADC Mux A HS BackCh")
            .Add("ADC Mux B HS BackCh")
            .Add("USI 1 HS BackCh Up")
            .Add("USI 1 HS BackCh Dw")
            .Add("USI 3 HS BackCh Up")
            .Add("USI 3 HS BackCh Dw")
            .Add("Incoming HS Mux A")
            .Add("Incoming HS Mux B")
            .Add("FSP_032_SetValue_C")
            .Add("FSP_033_SetValue_D")
            .Add("PWM Set Value")
        End With


        ' The only list here without a "Disabled" entry. Its four set values occupy positions 0 to
        ' 3, so the first set value sits at 0 instead of at 1 as in the other lists.
        With TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items
            .Clear()
            .Add("FSP_030_SetValue_A")
            .Add("FSP_031_SetValue_B")
            .Add("FSP_032_SetValue_C")
            .Add("FSP_033_SetValue_D")
        End With


        ' Value-to-sample selector of the set-value generator control, filled with the same
        ' fifteen ADC entries, "Disabled" included at position 0.
        With TS1MU1SetValGenControl.pcbo_mco_Val2Sample_Items
            .Clear()
            .Add("Disabled")
            .Add("ADC_CH1_X7_DirValue")
            .Add("ADC_CH1_X7_FltrValue")
            .Add("ADC_CH2_X41_DirValue")
            .Add("ADC_CH2_X41_FltrValue")
            .Add("ADC_CH3_X8_DirValue")
            .Add("ADC_CH3_X8_FltrValue")
            .Add("ADC_CH4_X42_DirValue")
            .Add("ADC_CH4_X42_FltrValue")
            .Add("ADC_CH5_X9_DirValue")
            .Add("ADC_CH5_X9_FltrValue")
            .Add("ADC_CH6_X43_DirValue")
            .Add("ADC_CH6_X43_FltrValue")
            .Add("ADC_CH7_X22_DirValue")
            .Add("ADC_CH7_X22_FltrValue")
        End With


    End Sub


End Class
End Namespace
