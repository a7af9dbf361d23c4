' Fills the selection lists of a TS1MU1 module form's multiplexer controls and sets up its
' controller, PWM and interlock-list controls. It turns the user's choices into hex payloads that
' are queued as "WR" requests for the module addressed by strctModulePosition. The interlock list
' control works as a cursor: code sets piInterlockBitIndex, reads or copies data for that one
' entry, and moves on. So InitInterlockListControl must have built the 32 entries before the mask
' writes, the channel label update or the live refresh use them. A timer polls the module with
' "RD" requests for whichever tab is selected, gated by that tab's live view check box and by the
' state of the USB send buffer. Typed values are validated in Leave handlers, which the set value
' send buttons also call directly so the text they encode has been checked first.
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_2
    Inherits Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Common Multiplexer Configuration window"
    ''' <summary>
    ''' Loads the item texts into every multiplexer combo list on the form, plus the two selection
    ''' lists of TS1MU1SetValGenControl. Each block clears its list before adding, so calling this
    ''' again rebuilds the lists rather than appending duplicates. The lists differ per control:
    ''' among the set and actual value multiplexers, for example, only the C2 ones offer
    ''' PI_Controller1 outputs. The high-speed and DAC writes send selections through
    ''' f_sMuxSelectedIndexAsHexValue, so inserting or reordering entries shifts what those writes
    ''' carry.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()

        ' The ADC selection lists here and below all use the same 15 entries: "Disabled", then a
        ' direct and a filtered value for each of the seven ADC channels, in channel order 1 to 7.
        MuxControlADC_SetVal_C1.pcboMuxItems.Clear()
        ' "Disabled" is the first entry of every list filled here except the FSP set value
        ' selector, so index 0 means no source for those controls.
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

        ' Set value C1 can take one of the FSP set values, a high-speed input, the ADC multiplexer
        ' output or one of four high-speed ADC channels, giving 13 entries in all.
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
        ' Only this list has the "SetValue from S&H" entry; the actual value C1 list below stops
        ' after "HighSpeed ADC Ch4" with 12 entries.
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

        ' Same entries as the set value C1 list minus its last one, so indices 0 to 11 name the
        ' same source in both lists.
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

        ' The C2 ADC lists repeat the C1 ADC lists entry for entry.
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
        ' The three PI_Controller1 outputs follow the entries shared with the C1 list, at indices
        ' 12 to 14, so the C2 set and actual value lists offer the first controller's output.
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


        ' Both high-speed input lists offer the incoming USI slave 1 and slave 3 words as the 20b,
        ' Up and Dw items the texts name, followed by the FSP set values; they have 11 entries
        ' each.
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

        ' The two high-speed ADC output lists use the same 15 ADC entries as the controller ADC
        ' lists.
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

        ' The four back-channel sending lists share 15 entries: "Disabled", both ADC multiplexer
        ' outputs, and six signals per controller (set value, actual value, multiplied deviation
        ' and the three PI outputs). Only the 16th entry differs between them.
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
        ' The Up lists of USI 1 and USI 3 end with the incoming USI slave 1 word, and the Dw lists
        ' end with the incoming USI slave 3 word.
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

        ' DAC 1 and DAC 2 offer seven signals per controller, including the slope limiter output
        ' that the sending lists lack, plus one FSP entry at the end, for 16 entries.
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
        ' This last entry is the only one that differs between the DAC 1 and DAC 2 lists.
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

        ' DAC 3 and DAC 4 share a different 12-entry list. It holds the high-speed back channels,
        ' the incoming high-speed multiplexers, two FSP set values and the PWM set value.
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

        ' This list has no "Disabled" entry, so index 0 is "FSP_030_SetValue_A". InitAllControls
        ' sets pi_mco_FSPSetValueSel_SelectedIndex to 0, which picks that entry once the list has
        ' been filled here.
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Clear()

        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_030_SetValue_A")
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_031_SetValue_B")
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_032_SetValue_C")
        TS1MU1SetValGenControl.pcbo_mco_FSPSetValueSel_Items.Add("FSP_033_SetValue_D")


        ' The value-to-sample list uses the same 15 ADC entries as the ADC multiplexers.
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

#Region "Environment data and interlock list"
    ''' <summary>
    ''' Recomputes the interlock name prefix on every keystroke in the module name box, so the
    ''' prefix always follows the current text.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbo_ModuleName.TextChanged

        ' ToString("X0") writes each number as uppercase hex with no padding. Module name "PS" at
        ' USI 3, module 10 gives the prefix "PS 3A"; USI 1, module 2 gives "PS 12".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString() + " " + strctModulePosition.iUSINr.ToString("X0") + strctModulePosition.iModuleNr.ToString("X0")

    End Sub

    ''' <summary>
    ''' Shows the environment live view state by colour and caption. The timer reads
    ''' chk_EnvironmentLiveView.Checked to decide whether to poll the environment data.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged

        Dim ChkBoxTemp As CheckBox

        ' The sender is cast instead of the box being named, so the handler works for any check
        ' box it is attached to. A sender that is not a CheckBox throws InvalidCastException.
        ChkBoxTemp = DirectCast(sender, CheckBox)
        If ChkBoxTemp.Checked = True Then
            ChkBoxTemp.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            ChkBoxTemp.Text = "Live View Enabled"
        Else
            ChkBoxTemp.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            ChkBoxTemp.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' Builds a plain-text summary of the module serial numbers and its MDS information, then puts
    ''' it on the clipboard.
    ''' </summary>
    Private Sub SendDataToCipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click

        Dim strTemp As String = ""


        ' The first line carries the TS1MU1 serial number as currently shown on the form, followed
        ' by a line break.
        strTemp = "TS1MU1 Module S/N: " & lbl_TS1MU1_SN.Text & ControlChars.NewLine

        ' Produces seven comparator lines numbered 1 to 7; Format(n, "0") gives "1" for module 1
        ' with no padding.
        For iModuleCounter As Integer = 0 To 6

            ' Each label is found by name in TabEnvironmentData.Controls, so
            ' lbl_ComparatorModuleSN1 to lbl_ComparatorModuleSN7 must sit directly on that tab
            ' page. The key lookup does not search nested containers, and it returns Nothing for a
            ' missing name, which then fails on .Text.
            strTemp = strTemp & "Comparator module " & Format(iModuleCounter + 1, "0") & " S/N: " & DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format(iModuleCounter + 1, "0")), Label).Text & ControlChars.NewLine

        Next

        ' The MDS text for this module's USI and module number follows the last comparator line's
        ' line break.
        strTemp = strTemp & mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)


        ' strTemp always starts with the fixed serial number caption, so it is never empty, which
        ' Clipboard.SetText requires.
        My.Computer.Clipboard.SetText(strTemp)

    End Sub

    ''' <summary>
    ''' Validates and reformats the field tolerance band when the box loses focus.
    ''' </summary>
    Private Sub FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave

        ' Bounds are passed upper first, as in the ±11 V set value checks: here 1000 and 0, with
        ' "mV" as unit. The box keeps whatever text the check returns.
        tbo_FieldToleranceBand.Text = mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The tolerance value must not", "mV", "00", "Value check failed", False)

    End Sub

    ''' <summary>
    ''' Marks in green or yellow whether this module's configuration goes into the parameters, and
    ''' mirrors the choice on the main form.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged


        If chk_AddConfigurationToParameters.Checked = True Then

            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add TS1MU1 configuration to parameters"

        Else

            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add TS1MU1 configuration to parameters"

        End If


        ' The main form colours its direct-access tool strip item for this USI and module number
        ' from the checked state, so the two stay in step whenever the box changes.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

    ''' <summary>
    ''' Builds the 32 interlock entries in bit order 0 to 31: 14 comparators, two unused bits, eight
    ''' optical interlocks, the quench detection entry, four electrical interlocks, two USI
    ''' high-speed entries and a last unused bit. Every property of the control's current entry is
    ''' set before each AddNewInterlockToAllLists call, so nothing carries over from the previous
    ''' entry. A new entry added here needs the full set too.
    ''' </summary>
    Private Sub InitInterlockListControl()


        Dim iBitIndex As Integer


        ' ReDim gives FriendClass_strctInterlockData 33 slots, indices 0 to 32, and discards
        ' earlier contents. The timer later reads slots 0 to
        ' FriendClass_ciNumberOfModuleInterlocks - 1 from it.
        ReDim FriendClass_strctInterlockData(32)

        ' The four special-bit combo boxes of the interlock control are hidden for this module.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False

        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        ' Sets four trip lines, matching the four connectable and connected flags set on each
        ' entry below.
        InterlocklistControl.piMaxNumberOfTripLines = 4

        ' The new interlock model is forced on and its check box hidden, so
        ' WriteFSP011_InterlockMasksConfiguration takes its three-mask branch.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Bits 0 to 13 are comparator interlocks. They support digital filtering and conditional
        ' enable, capture pending and memorized states, and connect to all four trip lines.
        For iBitIndex = 0 To 13

            InterlocklistControl.piInterlockType = 1                              ' 1 = comparator interlock type
            ' Numbering starts at 1: bit 0 is "Comparator 01" and bit 13 is "Comparator 14".
            InterlocklistControl.psInterlockName = "Comparator " & Format(iBitIndex + 1, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
            InterlocklistControl.pbHWDisableJumperAvailable = False                   ' By default no hardware disable is available
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            ' Even bits get a positive threshold and odd bits a negative one, so bits 0 and 1 pair
            ' up. The timer's even/odd split onto comparator modules and the even-bit channel
            ' labels in InterlocklistUpdate rely on this pairing.
            If iBitIndex Mod 2 = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True   ' Beim FSP011 ist der 1. Wert positiv der 2. negativ usw...
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
            End If
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
            InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            ' The properties act as a staging area: this call takes the values currently set,
            ' which is why the loop sets all of them again for each bit.
            InterlocklistControl.AddNewInterlockToAllLists()

        Next iBitIndex

        ' Bits 14 and 15 are unused: the type is 0 and every capability and trip-line flag is
        ' False.
        For iBitIndex = 14 To 15

            InterlocklistControl.piInterlockType = 0                              ' 0 = unused interlock type
            ' Unlike the comparators, the name uses the bit index itself, giving "Unused Bit14"
            ' and "Unused Bit15".
            InterlocklistControl.psInterlockName = "Unused Bit" & Format(iBitIndex, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False                       ' other interlocks are unused
            InterlocklistControl.pbHWDisableJumperAvailable = False                   ' By default no hardware disable is available
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            ' Trip-line connections cannot be edited for unused bits, and none are set.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
            InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            InterlocklistControl.AddNewInterlockToAllLists()

        Next iBitIndex

        ' Bits 16 to 23 are optical interlocks (type 3). They also have a hardware disable jumper
        ' and are marked armed by it in both set and actual value.
        For iBitIndex = 16 To 23

            InterlocklistControl.piInterlockType = 3                              ' 3 = optical interlock type
            ' Subtracting 15 numbers them from 1: bit 16 is "Optical Interlock 01" and bit 23 is
            ' "Optical Interlock 08".
            InterlocklistControl.psInterlockName = "Optical Interlock " & Format(iBitIndex - 15, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
            InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        '===========================================================================================================================================================

        InterlocklistControl.piInterlockType = 3                              ' 3 = optical interlock type
        ' Added after bit 23 and before the electrical loop, this single entry takes bit 24. It
        ' uses the optical type 3 and the same flags as the optical interlocks.
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = True
        InterlocklistControl.pbInterlockConnectedToTripline3 = True
        InterlocklistControl.pbInterlockConnectedToTripline4 = True
        InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
        InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        ' Keep this call between the two loops, because moving it changes which bit the quench
        ' detection entry occupies.
        InterlocklistControl.AddNewInterlockToAllLists()

        '===========================================================================================================================================================

        For iBitIndex = 25 To 28

            ' Bits 25 to 28 are electrical interlocks (type 2) with hardware jumpers.
            InterlocklistControl.piInterlockType = 2                              ' 2 = electrical interlock type
            ' Subtracting 24 numbers them from 1: bit 25 is "Electrical Interlock 01" and bit 28
            ' is "Electrical Interlock 04".
            InterlocklistControl.psInterlockName = "Electrical Interlock " & Format(iBitIndex - 24, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
            InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()

        Next iBitIndex

        '==============================================================================
        InterlocklistControl.piInterlockType = 7                              ' 7 = FGC3 Setting Active interlock type.
        ' Bit 29, type 7, holds the USI slave 3 high-speed entry. It captures neither pending nor
        ' memorized states, so WriteFSP011_InterlockMasksConfiguration passes True for it to both
        ' capture masks.
        InterlocklistControl.psInterlockName = "USI_Slave3_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
        InterlocklistControl.pbHWDisableJumperAvailable = False                   ' By default no hardware disable is available
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        ' Its trip-line connections are fixed off and not editable, while conditional enable and
        ' digital filter support stay on.
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
        InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        '==============================================================================

        InterlocklistControl.piInterlockType = 7                              ' 7 = FGC3 Setting Active interlock type.
        ' Bit 30 holds the USI slave 1 high-speed entry, with the same settings as bit 29.
        InterlocklistControl.psInterlockName = "USI_Slave1_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
        InterlocklistControl.pbHWDisableJumperAvailable = False                   ' By default no hardware disable is available
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
        InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        '==============================================================================

        InterlocklistControl.piInterlockType = 0                              ' 0 = unused interlock type
        ' Bit 31, the last entry, is unused like bits 14 and 15.
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False                      ' other interlocks are unused
        InterlocklistControl.pbHWDisableJumperAvailable = False                   ' By default no hardware disable is available
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
        InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        ' With this call the list holds 32 entries.
        InterlocklistControl.AddNewInterlockToAllLists()

    End Sub

    ''' <summary>
    ''' Queues two writes for the module: the interlock masks first, then the digital filter
    ''' settings.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click


        ' Both methods walk the interlock list through the control's read cursor, so afterwards
        ' piInterlockBitIndex is left at the last index read.
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP094_DigitalFilterSettings()

    End Sub

    ''' <summary>
    ''' Packs three per-interlock flags into masks and queues them as one FSP011 write. For each
    ''' index, the control's entry is read and its term is added to each mask.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()

        Dim lbitMaskCapturePendingInterlock As Long
        Dim lbitMaskCaptureMemorizedInterlock As Long
        Dim lbitMaskInterlockSupportsConditionalEnable As Long

        Dim iInterlockBitIndex As Integer

        ' The masks start at zero because each index only adds its own term. Each index runs once,
        ' so no term is added twice.
        lbitMaskCapturePendingInterlock = 0
        lbitMaskCaptureMemorizedInterlock = 0
        lbitMaskInterlockSupportsConditionalEnable = 0

        ' Reads as many entries as FriendClass_ciNumberOfModuleInterlocks gives, from index 0
        ' upward.
        For iInterlockBitIndex = 0 To FriendClass_ciNumberOfModuleInterlocks - 1

            InterlocklistControl.piInterlockBitIndex = iInterlockBitIndex
            ' Reading loads the entry at piInterlockBitIndex into the control's properties, so the
            ' index must be set first.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' The capture flags are inverted: True goes into the pending and memorized masks for
            ' interlocks that do not capture. With the defaults from InitInterlockListControl,
            ' only bits 14, 15, 29, 30 and 31 pass True here.
            lbitMaskCapturePendingInterlock = lbitMaskCapturePendingInterlock + mod_Functions_GenerateBitValue(iInterlockBitIndex, Not InterlocklistControl.pbCapturePendingInterlock)
            lbitMaskCaptureMemorizedInterlock = lbitMaskCaptureMemorizedInterlock + mod_Functions_GenerateBitValue(iInterlockBitIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ' This mask is not inverted. It follows pbInterlockConditionallyEnabled, which
            ' InitInterlockListControl sets False for every entry.
            lbitMaskInterlockSupportsConditionalEnable = lbitMaskInterlockSupportsConditionalEnable + mod_Functions_GenerateBitValue(iInterlockBitIndex, InterlocklistControl.pbInterlockConditionallyEnabled)

        Next iInterlockBitIndex

        ' With the new model the payload has three 8-digit groups: conditional enable first, then
        ' memorized, then pending. The older form drops the conditional enable group and sends
        ' only the last two.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lbitMaskInterlockSupportsConditionalEnable, 8) & mod_Convert_LongToHexString(lbitMaskCaptureMemorizedInterlock, 8) & mod_Convert_LongToHexString(lbitMaskCapturePendingInterlock, 8))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lbitMaskCaptureMemorizedInterlock, 8) & mod_Convert_LongToHexString(lbitMaskCapturePendingInterlock, 8))
        End If


    End Sub

    ''' <summary>
    ''' Copies the displayed names of the even interlock bits 0 to 12 onto the seven channel labels
    ''' whenever the interlock list raises UpdateInterlockList. Renaming a comparator in the list
    ''' therefore renames its channel.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList

        InterlocklistControl.piInterlockBitIndex = 0
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        ' Channel n shows bit 2 × (n − 1): bit 0 for channel 1 and bit 12 for channel 7. The odd
        ' bits, which hold the negative thresholds, are not shown.
        lbl_LabelChannel1.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel2.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel3.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel4.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel5.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 10
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel6.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 12
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel7.Text = InterlocklistControl.psInterlockTFTDisplayedName

    End Sub

    ''' <summary>
    ''' Sets captions, tool tips, expanded state and visibility options of the controller-tab
    ''' controls, then forces one live view update. All these controls start collapsed.
    ''' </summary>
    Private Sub InitAllControls()
        '===========================================================================================================================

        ' Die Controls der MC Page wie Multiplexer usw
        MuxControlADC_SetVal_C1.pbExpandControlButtonVisible = True
        MuxControlADC_SetVal_C1.pbchk_ExpandControl = False
        MuxControlADC_SetVal_C1.pbInvertedOutputCheckBoxVisible = False ' In the case of ADC multiplexers, inverted outputs are not possible
        MuxControlADC_SetVal_C1.psControlName = "ADC SetValue Contr.1"
        MuxControlADC_SetVal_C1.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer"
        ' The tool tip text goes both to the control's own psToolTip and to the form's
        ' ToolTip_TS1MU1 for the control itself.
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_SetVal_C1, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer")

        MuxControlADC_SetVal_C2.pbExpandControlButtonVisible = True
        MuxControlADC_SetVal_C2.pbchk_ExpandControl = False
        MuxControlADC_SetVal_C2.pbInvertedOutputCheckBoxVisible = False                                    ' In the case of ADC multiplexers, inverted outputs are not possible
        MuxControlADC_SetVal_C2.psControlName = "ADC SetValue Contr.2"
        MuxControlADC_SetVal_C2.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C2 multiplexer"
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_SetVal_C2, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C2 multiplexer")

        MuxControlADC_ActVal_C1.pbExpandControlButtonVisible = True
        MuxControlADC_ActVal_C1.pbchk_ExpandControl = False
        MuxControlADC_ActVal_C1.pbInvertedOutputCheckBoxVisible = False                                    ' In the case of ADC multiplexers, inverted outputs are not possible
        MuxControlADC_ActVal_C1.psControlName = "ADC ActValue Contr.1"
        MuxControlADC_ActVal_C1.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C1 multiplexer"
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_ActVal_C1, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C1 multiplexer")

        MuxControlADC_ActVal_C2.pbExpandControlButtonVisible = True
        MuxControlADC_ActVal_C2.pbchk_ExpandControl = False
        MuxControlADC_ActVal_C2.pbInvertedOutputCheckBoxVisible = False                                    ' In the case of ADC multiplexers, inverted outputs are not possible
        MuxControlADC_ActVal_C2.psControlName = "ADC ActValue Contr.2"
        MuxControlADC_ActVal_C2.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C2 multiplexer"
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_ActVal_C2, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C2 multiplexer")

        MuxControl_SetVal_C1.pbExpandControlButtonVisible = True
        MuxControl_SetVal_C1.pbchk_ExpandControl = False
        MuxControl_SetVal_C1.pbInvertedOutputCheckBoxVisible = True
        MuxControl_SetVal_C1.psControlName = "SetValue Contr.1"
        MuxControl_SetVal_C1.psToolTip = "This multiplexer selects one input as SetValue C1"
        ToolTip_TS1MU1.SetToolTip(MuxControl_SetVal_C1, "This multiplexer selects one input as SetValue C1")

        ' The set value generator starts collapsed but can still be expanded, and its delta-I and
        ' actual value comparator indicators are hidden. "Samp.Thr" replaces the delta-I off
        ' threshold label.
        TS1MU1SetValGenControl.pbchk_ExpandControl = False
        TS1MU1SetValGenControl.pbExpandControlPossible = True                                                                   ' This property needs to be True for the main control
        TS1MU1SetValGenControl.pbDeltaIComparatorActiveVisible = False
        TS1MU1SetValGenControl.pbActVal_IComparatorActiveVisible = False
        TS1MU1SetValGenControl.pi_mco_FSPSetValueSel_SelectedIndex = 0
        TS1MU1SetValGenControl.psDeltaIOffThrLabelText = "Samp.Thr"

        MuxControl_SetVal_C2.pbExpandControlButtonVisible = True
        MuxControl_SetVal_C2.pbchk_ExpandControl = False
        MuxControl_SetVal_C2.pbInvertedOutputCheckBoxVisible = True
        MuxControl_SetVal_C2.psControlName = "SetValue Contr.2"
        MuxControl_SetVal_C2.psToolTip = "This multiplexer selects one input as SetValue C2"
        ToolTip_TS1MU1.SetToolTip(MuxControl_SetVal_C2, "This multiplexer selects one input as SetValue C2")

        MuxControl_ActVal_C1.pbExpandControlButtonVisible = True
        MuxControl_ActVal_C1.pbchk_ExpandControl = False
        MuxControl_ActVal_C1.pbInvertedOutputCheckBoxVisible = True
        MuxControl_ActVal_C1.psControlName = "ActValue Contr.1"
        MuxControl_ActVal_C1.psToolTip = "This multiplexer selects one input as ActValue C1"
        ToolTip_TS1MU1.SetToolTip(MuxControl_ActVal_C1, "This multiplexer selects one input as ActValue C1")

        MuxControl_ActVal_C2.pbExpandControlButtonVisible = True
        MuxControl_ActVal_C2.pbchk_ExpandControl = False
        MuxControl_ActVal_C2.pbInvertedOutputCheckBoxVisible = True
        MuxControl_ActVal_C2.psControlName = "ActValue Contr.2"
        MuxControl_ActVal_C2.psToolTip = "This multiplexer selects one input as ActValue C2"
        ToolTip_TS1MU1.SetToolTip(MuxControl_ActVal_C2, "This multiplexer selects one input as ActValue C2")


        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        SlopeLimiterControl_C1.psControlName = "Slope limiter Contr.1"
        ' chk_ExpandControl_DoWork runs right after the collapsed state is set, so the slope
        ' limiter applies it at once; ps_ExpertModeCheck then runs on that layout.
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.ps_ExpertModeCheck()


        SlopeLimiterControl_C2.pbchk_ExpandControl = False
        SlopeLimiterControl_C2.psControlName = "Slope limiter Contr.2"
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C2.ps_ExpertModeCheck()
        '--------------------------------------------------------------------------------------------

        PiController1Control.pbchk_ExpandControl = False
        PiController1Control.pbExpandControlPossible = True                                                                         ' This property needs to be True for the main control
        PiController1Control.psControlName = "PI Controller 1"
        ' Both PI controllers start with the static value comparator off and the expert mode check
        ' box hidden.
        PiController1Control.pbStaticValueOutComparatorEnable = False
        PiController1Control.pbchk_ExpertMode_Visible = False

        PiController2Control.pbchk_ExpandControl = False
        PiController2Control.pbExpandControlPossible = True                                                                         ' This property needs to be True for the main control
        PiController2Control.psControlName = "PI Controller 2"
        PiController2Control.pbStaticValueOutComparatorEnable = False
        PiController2Control.pbchk_ExpertMode_Visible = False
        '--------------------------------------------------------------------------------------------

        MuxControlSetPWM_Value.pbExpandControlButtonVisible = True
        MuxControlSetPWM_Value.pbchk_ExpandControl = False
        ' Unlike the ADC multiplexers, the PWM input multiplexer shows the inverted-output check
        ' box.
        MuxControlSetPWM_Value.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetPWM_Value.psControlName = "PWM Controller Input"
        MuxControlSetPWM_Value.psToolTip = "This multiplexer selects the PWM Controller Input signal"
        ToolTip_TS1MU1.SetToolTip(MuxControlSetPWM_Value, "This multiplexer selects the PWM Controller Input signal")

        PwmControlVariableFrequenz_TS1MU1.pbchk_ExpandControl = False
        PwmControlVariableFrequenz_TS1MU1.psControlName = "PWM Control"

        ' Setting True and then False makes CheckedChanged fire at least once whatever the
        ' designer value was, because WinForms raises it only on a real change. The form therefore
        ' always starts with controller live view disabled and the controls updated to that state.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False
    End Sub

    ''' <summary>
    ''' Builds the 32-bit mask of the interlocks whose digital filter is off and the delay code from
    ''' cbo_DigFilterDelay, then queues both in one write (as the SR injection septa 7.1 form does for
    ''' its 40 interlocks).
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        ' Int64 is used because bit 31 alone is more than Integer.MaxValue.
        Dim lDigitalFilter_Disable_mask As Int64 = 0
        ' The delay code is a power of ten computed as a Double and converted to Long on
        ' assignment.
        Dim lDigitalFilter_Delay_mask As Long
        Dim Index As Integer

        ' Uses the same read-cursor walk as the mask write, adding one term per interlock index.
        For Index = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = Index
            'Get interlock data and write it into the associated array
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' The flag is inverted, so this index's bit follows a disabled digital filter.
            lDigitalFilter_Disable_mask = lDigitalFilter_Disable_mask + mod_Functions_GenerateBitValue(Index, Not (InterlocklistControl.pbInterlockDigitalFilterIsEnabled))
        Next

        ' For example, SelectedIndex 3 gives 10 ^ 2 = 100, sent as "0064". With nothing selected
        ' the index is −1, which falls into Case Else and gives 10 ^ −2 = 0.01, stored as 0.
        Select Case cbo_DigFilterDelay.SelectedIndex
            Case 0
                lDigitalFilter_Delay_mask = 0
            Case Else
                ' Index 0 sends 0, and index n above 0 sends 10^(n-1), as four hex digits.
                lDigitalFilter_Delay_mask = 10 ^ (cbo_DigFilterDelay.SelectedIndex - 1)
        End Select

        ' The payload is the 32-bit mask as 8 hex digits followed by the delay as 4 hex digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_InputFilterDelay_USI_Slave_1", mod_Convert_LongToHexString(lDigitalFilter_Disable_mask, 8) & mod_Convert_LongToHexString(lDigitalFilter_Delay_mask, 4))
    End Sub

    ''' <summary>
    ''' Copies the serial numbers read from the comparator modules 1 to 5 and from the extension
    ''' modules at X25 and X28 into the expected serial number boxes, as the labels show them.
    ''' </summary>
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        ' Names are composed and looked up in TabEnvironmentData.Controls, so the label and text
        ' box names must match controls placed directly on that tab page. A missing name returns
        ' Nothing and the cast result fails on .Text.
        Dim iLoopVar32 As Int32
        For iLoopVar32 = 0 To 4
            ' (iLoopVar32 + 1).ToString("0") gives "1" to "5", so loop index 0 pairs
            ' lbl_ComparatorModuleSN1 with tbo_ExpectedComparatorModuleSN1.
            CType((TabEnvironmentData.Controls.Item("tbo_ExpectedComparatorModuleSN" + (iLoopVar32 + 1).ToString("0"))), TextBox).Text = CType((TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSN" + (iLoopVar32 + 1).ToString("0"))), System.Windows.Forms.Label).Text
        Next
        ' The two extension module serial numbers are copied by direct field reference, not by
        ' name lookup.
        tbo_ExpectedExtensionModuleSN_X25.Text = lbl_ExtesnionModuleSN_X25.Text
        tbo_ExpectedExtensionModuleSN_X28.Text = lbl_ExtesnionModuleSN_X28.Text
    End Sub
#End Region

#Region "Controller, set values, high-speed channels, DAC settings and live view"
    ''' <summary>
    ''' change color of LiveView checkbox
    ''' and enable/disable all updating procedures for all controls according to LiveView checkbox value
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged

        ' Both branches set the same 15 controls, so a control added to one list belongs in the
        ' other as well.
        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
            'enable updating on the controllers on the Controller Tab
            MuxControlADC_SetVal_C1.pbLiveViewEnabled = True
            MuxControl_SetVal_C1.pbLiveViewEnabled = True
            MuxControlADC_ActVal_C1.pbLiveViewEnabled = True
            MuxControl_ActVal_C1.pbLiveViewEnabled = True
            SlopeLimiterControl_C1.pbLiveViewEnabled = True
            DifferenceMultiplierController1.pbLiveViewEnabled = True
            PiController1Control.pbLiveViewEnabled = True
            MuxControlADC_SetVal_C2.pbLiveViewEnabled = True
            MuxControl_SetVal_C2.pbLiveViewEnabled = True
            MuxControlADC_ActVal_C2.pbLiveViewEnabled = True
            MuxControl_ActVal_C2.pbLiveViewEnabled = True
            SlopeLimiterControl_C2.pbLiveViewEnabled = True
            DifferenceMultiplierController2.pbLiveViewEnabled = True
            PiController2Control.pbLiveViewEnabled = True
            MuxControlSetPWM_Value.pbLiveViewEnabled = True
            'end
        Else
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
            'disable updating on the controllers on the Controller Tab
            MuxControlADC_SetVal_C1.pbLiveViewEnabled = False
            MuxControl_SetVal_C1.pbLiveViewEnabled = False
            MuxControlADC_ActVal_C1.pbLiveViewEnabled = False
            MuxControl_ActVal_C1.pbLiveViewEnabled = False
            SlopeLimiterControl_C1.pbLiveViewEnabled = False
            DifferenceMultiplierController1.pbLiveViewEnabled = False
            PiController1Control.pbLiveViewEnabled = False
            MuxControlADC_SetVal_C2.pbLiveViewEnabled = False
            MuxControl_SetVal_C2.pbLiveViewEnabled = False
            MuxControlADC_ActVal_C2.pbLiveViewEnabled = False
            MuxControl_ActVal_C2.pbLiveViewEnabled = False
            SlopeLimiterControl_C2.pbLiveViewEnabled = False
            DifferenceMultiplierController2.pbLiveViewEnabled = False
            PiController2Control.pbLiveViewEnabled = False
            MuxControlSetPWM_Value.pbLiveViewEnabled = False
            'end
        End If
        ' The set value generator's live view is switched off in both cases, regardless of the
        ' check box. After the flags, the expand work routine reruns for the 14 controller-chain
        ' controls so their new live view flag takes effect; MuxControlSetPWM_Value gets only the
        ' flag.
        TS1MU1SetValGenControl.pbLiveViewEnabled = False
        'update all changes made above by calling the control expand timer process
        MuxControlADC_SetVal_C1.chk_ExpandControl_DoWork()
        MuxControl_SetVal_C1.chk_ExpandControl_DoWork()
        MuxControlADC_ActVal_C1.chk_ExpandControl_DoWork()
        MuxControl_ActVal_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        DifferenceMultiplierController1.chk_ExpandControl_DoWork()
        PiController1Control.chk_ExpandControl_DoWork()
        MuxControlADC_SetVal_C2.chk_ExpandControl_DoWork()
        MuxControl_SetVal_C2.chk_ExpandControl_DoWork()
        MuxControlADC_ActVal_C2.chk_ExpandControl_DoWork()
        MuxControl_ActVal_C2.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        DifferenceMultiplierController2.chk_ExpandControl_DoWork()
        PiController2Control.chk_ExpandControl_DoWork()

    End Sub

    ''' <summary>
    ''' Runs the set value check first, through the Leave handler with the box as sender, so the
    ''' encoded value is the checked and reformatted text. The B, C and D buttons below do the same.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_SendSetValueA.Click
        'check value first and save to module
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        ' The text is converted to Double and encoded with the conversion arguments used for every
        ' set value and DAC offset write in this form: width 6, limits 11 and −11.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueB_Click() Handles btn_SendSetValueB.Click
        'check value first and save to module
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueC_Click() Handles btn_SendSetValueC.Click
        'check value first and save to module
        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueD_Click() Handles btn_SendSetValueD.Click
        'check value first and save to module
        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Range-checks a set value text against −11 to 11 V and writes back the returned text,
    ''' formatted "0.00". The check is skipped until bFormCompletelyLoaded is set, so Leave events
    ''' during loading leave the text unchanged. If a send button calls this before loading
    ''' completes, the unchecked text is encoded.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        If bFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, System.Windows.Forms.TextBox)
            ' The cast needs a TextBox sender, which holds for the wired Leave events and for the
            ' direct calls from the send buttons.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 11.0, -11.0, "The Setvalue must not", "V", "0.00", "Value check failed", False)
        End If
    End Sub

    Private Sub btn_WriteParamToRAM_Click() Handles btn_WriteParamToRAM.Click
        SendModuleParameters(False)
    End Sub

    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI3.Click
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    ''' <summary>
    ''' Queues the two high-speed multiplexer writes. Each payload is the selected entries' hex
    ''' values concatenated, last multiplexer first.
    ''' </summary>
    Private Sub WriteHighSpeedParam()
        ' The FSP103 order is USI 3 Dw, USI 3 Up, USI 1 Dw, USI 1 Up, ADC output B, ADC output A.
        ' There is no separator, so each field's position in the string is all that identifies it.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_USI_Slave_1_Backchannel_InputSourceSelectionMultiplexer", MuxControl_SendingHS_USI3_Dw.f_sMuxSelectedIndexAsHexValue & MuxControl_SendingHS_USI3_Up.f_sMuxSelectedIndexAsHexValue & MuxControl_SendingHS_USI1_Dw.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                            MuxControl_SendingHS_USI1_Up.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedOutputADC_B.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedOutputADC_A.f_sMuxSelectedIndexAsHexValue)
        ' FSP104 likewise puts input B before input A.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP104_USI_Slave_1_HighSpeed_InputSourceSelectionMultiplexer", MuxControl_HighspeedInput_B.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedInput_A.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' Writes only the high-speed selections; DAC and interlock settings have their own buttons.
    ''' </summary>
    Private Sub btn_WrHS_Param_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WrHS_Param.Click
        WriteHighSpeedParam()
    End Sub

    ''' <summary>
    ''' Checks a DAC gain box against dMinDACGainValue and dMaxDACGainValue and formats it to four
    ''' decimals, using the box's name in the messages.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DAC_Gain_1.Leave, tbo_DAC_Gain_2.Leave, tbo_DAC_Gain_3.Leave, tbo_DAC_Gain_4.Leave
        Dim tbo As TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim sName As String
        ' Strings.Right drops the first four characters, the "tbo_" prefix. "tbo_DAC_Gain_2" gives
        ' "DAC_Gain_2", so the message reads "The DAC_Gain_2 value must not" and the title reads
        ' "DAC DAC_Gain_2".
        sName = Strings.Right(tbo.Name, Len(tbo.Name) - 4)
        ' As with the set values, nothing is checked until the form has finished loading.
        If bFormCompletelyLoaded Then
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, dMaxDACGainValue, dMinDACGainValue, "The " & sName & " value must not", "", "0.0000", "DAC " & sName, False)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same check to the DAC offset boxes with the offset limits; the name comes out
    ''' the same way, for example "DAC_Offset_3".
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DAC_Offset_1.Leave, tbo_DAC_Offset_2.Leave, tbo_DAC_Offset_3.Leave, tbo_DAC_Offset_4.Leave
        Dim tbo As TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim sName As String
        sName = Strings.Right(tbo.Name, Len(tbo.Name) - 4)
        If bFormCompletelyLoaded Then
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, dMaxDACOffsetValue, dMinDACOffsetValue, "The " & sName & " value must not", "", "0.0000", "DAC " & sName, False)
        End If
    End Sub

    ''' <summary>
    ''' Queues the DAC configuration as two writes: FSP100 with the invert flags and source
    ''' selections, and FSP101 with a gain and an offset per channel, going from channel 4 down to
    ''' 1. Each gain is multiplied by 4194304 and rounded by CLng, so 1.0 becomes 4194304 (hex
    ''' 400000) and 0.25 becomes 1048576 (hex 100000). Each offset uses the same conversion as the
    ''' set values.
    ''' </summary>
    Private Sub WriteDAC_Settings()
        Dim lBitValue As Long = 0
        'write FSP100
        lBitValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        ' Index arguments 0 to 3 belong to DAC 1 to 4 respectively.
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' The FSP100 payload starts with lBitValue as two hex digits, followed by the selections
        ' of DAC 4, 3, 2 and 1 in that order, with no separators.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_USI_Slave_1_DACSourceSelectMux", mod_Convert_LongToHexString(lBitValue, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)
        'write FSP101
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_USI_Slave_1_DACGain_Offset", mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_4.Text) * 4194304), 6) & _
                                                                                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_4.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                                                                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_3.Text) * 4194304), 6) & _
                                                                                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_3.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                                                                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_2.Text) * 4194304), 6) & _
                                                                                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_2.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                                                                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_1.Text) * 4194304), 6) & _
                                                                                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_1.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub SetDACConfiguartion() Handles btn_SetDACConfiguartion.Click
        WriteDAC_Settings()
    End Sub

    ''' <summary>
    ''' Each tick decides whether to queue read requests for the selected tab. Nothing is queued
    ''' while the USB device is closed, flash programming is active, or parameters are being written
    ''' into the send buffer.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As System.EventArgs) Handles Timer100ms.Tick
        'is opertaor typing anything on the keyboard or computer is hanging due to any other reason --> don't send parameters
        If ProjectWideVariables.bFT_DeviceOpen And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
            ' The fuller the send buffer, the more ticks are skipped. With the buffer 30 percent
            ' full, 30 ticks pass with only the counter rising, and the 31st proceeds and resets
            ' it. At 0 percent no tick is skipped.
            If iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter += 1
                Exit Sub
            End If
            iSkipTimerExecutionCounter = 0
            ' Reads are queued only for a window that is not minimized and is the active one, and
            ' only when bit 16 (value 65536) of this module's attributes is set. VB's And
            ' evaluates all three operands, so the attribute array is indexed even when the window
            ' is minimized.
            If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) Then
                ' The tab is matched by name; a tab not listed here queues nothing.
                Select Case Tab_Control_Select.SelectedTab.Name
                    Case TabEnvironmentData.Name 'Environment Data
                        If chk_EnvironmentLiveView.Checked Then
                            ' Queues seven reads: status, serial number, supply monitoring, poti
                            ' values, comparator values, temperatures and the high-speed ADC
                            ' value.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_HS_ADC_Value_USI_Slave_1", "")
                        End If ' set all actual values (read only)
                    Case TabInterlockConfiguration.Name 'Interlock Configuration 
                        'set all actual values also against PC freeze!
                        If WindowState <> FormWindowState.Minimized Then
                            ' Besides three reads, the interlock tab pushes the actual values held
                            ' in the form's arrays into the list control on each tick. The values
                            ' copied are the arrays' contents at this moment; the reads queued
                            ' just before have only entered the buffer.
                            If InterlocklistControl.pbchk_LiveView_Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks_USI_Slave_1", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable_USI_Slave_1", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues_USI_Slave_1", "")
                                For iCounter As Int32 = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
                                    Select Case iCounter
                                        ' An even index i takes comparator module i / 2's positive
                                        ' adjusted threshold, and an odd index takes module (i −
                                        ' 1) / 2's negative one. Index 8 gives module 4 positive;
                                        ' index 5 gives module 2 negative. Indices not in these
                                        ' lists leave the property as set in the previous pass.
                                        Case 0, 2, 4, 6, 8, 10, 12
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(CInt(iCounter / 2)).dPosAdjustedThresholdValue
                                        Case 1, 3, 5, 7, 9, 11
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(CInt((iCounter - 1) / 2)).dNegAdjustedThresholdValue
                                    End Select
                                    ' The pending, memorized and jumper-armed states come from
                                    ' FriendClass_strctInterlockData at the same index.
                                    InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(iCounter).bInterlockNotPending
                                    InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(iCounter).bInterlockNotMemorized
                                    InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(iCounter).bInterlockArmedByHWJumperActualValue
                                    ' The bit index is set after the values and just before the
                                    ' copy, which applies them to that entry.
                                    InterlocklistControl.piInterlockBitIndex = iCounter
                                    InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()
                                Next iCounter
                                ' The list is redrawn once after all entries are copied, not once
                                ' per entry.
                                InterlocklistControl.RefreshInterlockList()
                            End If
                        End If
                    Case TabControllerConfiguration.Name 'Controller Configuration
                        ' On the controller tab, the four controller value blocks are read, but
                        ' only while the controller live view is on.
                        If chk_ControllerLiveView.Checked Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_Controller_Values", "")
                        End If
                End Select

            End If
        End If
    End Sub

#End Region

End Class
End Namespace
