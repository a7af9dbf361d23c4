' Fills the choice lists of the form's multiplexer selector controls with fixed text entries,
' inside one private routine of a partial form class. Every list is first cleared and then rebuilt
' by Add calls in a fixed order, so calling the routine again yields the same lists instead of
' doubled ones, and the order of the calls alone decides each entry's position. Selectors held in
' named fields are filled directly. Numbered families on the highspeed configuration tab are found
' by rebuilding each member's name from a prefix and a digit. Some of these families get one extra
' entry per member after their shared loop, which works only because that step runs after the
' loop's Clear and before the prefix variable is reassigned.
Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_2
    Inherits System.Windows.Forms.Form

    'This function sets all common known Module MultiplexerItems in every MultiplexerControl on the HMi GUI Panel
    'If one of the MultiplexerControl is used - the defined items in this function are shown.
    Private Sub EnterAllCommonMultiplexerItems()

        'x459 Controller 1 Analog Outputs
        MuxControlController1SetValue.pcboMuxItems.Clear()
        ' Position 0 of this list is "Disabled", followed by one set-value source, four highspeed
        ' inputs, four HS_ADC inputs and a last ADC-value entry: 11 entries at positions 0 to 10.
        ' The Clear call above runs first so a repeated call replaces the entries rather than
        ' appending to them; without it a second call would leave 22 entries with every name
        ' twice.
        MuxControlController1SetValue.pcboMuxItems.Add("Disabled")
        MuxControlController1SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_D")
        ' The four HS_ADC entries at positions 6 to 9 carry a connector label after the name, and
        ' that label is part of the added text, so any comparison against the displayed text has
        ' to include it.
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlController1SetValue.pcboMuxItems.Add("ADCVal C1 As SetValue")

        ' Same layout as the set-value list above, differing only in the last entry at position
        ' 10, which reads "As ActValue" instead of "As SetValue"; because the first ten positions
        ' are identical, a given position from 0 to 9 names the same source in both lists.
        MuxControlController1ActualValue.pcboMuxItems.Clear()
        MuxControlController1ActualValue.pcboMuxItems.Add("Disabled")
        MuxControlController1ActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADCVal C1 As ActValue")

        ' The four adder selectors of controller 1 share one 13-entry list: "Disabled" at 0,
        ' module set values A to D at 1 to 4, highspeed inputs A to D at 5 to 8, the two PI parts
        ' at 9 and 10, and controller 2's two adder outputs at 11 and 12. Controller 1's own adder
        ' outputs are not among the choices.
        MuxControlController1Adder1Mux1.pcboMuxItems.Clear()
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Disabled")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Contr.2 Adder 2 Out")

        ' Identical to the list for the first multiplexer of adder 1, so either input of an adder
        ' can select any of the same 13 sources; an edit to one of these four lists has to be
        ' repeated in the other three to keep them matching.
        MuxControlController1Adder1Mux2.pcboMuxItems.Clear()
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Disabled")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Contr.2 Adder 2 Out")

        ' Adder 2 of controller 1 gets the same 13 entries as adder 1, in the same order, so
        ' position 11, for example, means controller 2's adder 1 output on every one of the four
        ' controller 1 adder selectors.
        MuxControlController1Adder2Mux1.pcboMuxItems.Clear()
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Disabled")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Contr.2 Adder 2 Out")

        ' Last of the four controller 1 adder lists; like the other three it ends at position 12
        ' with controller 2's adder 2 output.
        MuxControlController1Adder2Mux2.pcboMuxItems.Clear()
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Disabled")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Contr.2 Adder 2 Out")

        'x459 Controller2 Analog Outputs
        MuxControlController2SetValue.pcboMuxItems.Clear()
        ' Controller 2's set-value list has 11 entries like controller 1's but not the same ones:
        ' positions 4 and 5 hold controller 1's adder outputs where controller 1's list has
        ' highspeed inputs C and D. So the same position can name different sources on the two
        ' controllers; position 4 is "Highspeed_Input_C" for controller 1 but "Controller1_Adder1"
        ' here.
        MuxControlController2SetValue.pcboMuxItems.Add("Disabled")
        MuxControlController2SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController2SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2SetValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2SetValue.pcboMuxItems.Add("Controller1_Adder1")
        MuxControlController2SetValue.pcboMuxItems.Add("Controller1_Adder2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlController2SetValue.pcboMuxItems.Add("ADCVal C2 As SetValue")

        MuxControlController2ActualValue.pcboMuxItems.Clear()
        ' Unlike controller 2's set-value list, this actual-value list keeps highspeed inputs C
        ' and D at positions 4 and 5. It therefore matches controller 1's actual-value list at
        ' positions 0 to 9 and differs only at position 10, the controller 2 ADC-value entry.
        MuxControlController2ActualValue.pcboMuxItems.Add("Disabled")
        MuxControlController2ActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADCVal C2 As ActValue")

        MuxControlController2Adder1Mux1.pcboMuxItems.Clear()
        ' The controller 2 adder selectors mirror controller 1's 13 positions, except that
        ' positions 11 and 12 offer controller 1's adder outputs instead of controller 2's. Each
        ' controller's adders can therefore take the other controller's adder results but not
        ' their own.
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Disabled")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Contr.1 Adder 2 Out")

        MuxControlController2Adder1Mux2.pcboMuxItems.Clear()
        ' Same 13 entries as the first multiplexer of controller 2's adder 1, position for
        ' position.
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Disabled")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Contr.1 Adder 2 Out")

        MuxControlController2Adder2Mux1.pcboMuxItems.Clear()
        ' Adder 2 of controller 2 repeats the same 13-entry list, keeping the link to controller
        ' 1's adder outputs at positions 11 and 12.
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Disabled")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Contr.1 Adder 2 Out")

        MuxControlController2Adder2Mux2.pcboMuxItems.Clear()
        ' Last of the four controller 2 adder lists, again identical to the other three.
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Disabled")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Contr.1 Adder 2 Out")

        'x296 DAC Analog Outputs
        MuxControlDAC1.pcboMuxItems.Clear()
        ' The four DAC output selectors each start with "Disabled" and end with "MultDeviation
        ' SignalsComp", but their lengths differ. This first list has 13 entries, so that shared
        ' last entry sits at position 12, while the DAC2 to DAC4 lists have 15 entries and put it
        ' at position 14. Between those ends DAC1 offers four controller outputs at 1 to 4, then
        ' two compensated ADC filters, HS_ADC_1, highspeed input A and three USI high-word values.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlDAC1.pcboMuxItems.Add("Comp. ADC1 Filter X7")
        MuxControlDAC1.pcboMuxItems.Add("Comp. ADC2 Filter X41")
        MuxControlDAC1.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlDAC1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlDAC1.pcboMuxItems.Add("BackChannel USI 1 Out HW")
        MuxControlDAC1.pcboMuxItems.Add("MtM StM USI 5 High Word")
        MuxControlDAC1.pcboMuxItems.Add("MtM MtS USI 5 High Word")
        MuxControlDAC1.pcboMuxItems.Add("MultDeviation SignalsComp")

        MuxControlDAC2.pcboMuxItems.Clear()
        ' DAC2 has six controller entries at positions 1 to 6 against DAC1's four, so the rest of
        ' its list is shifted by two relative to DAC1. Its low-word USI entries at 11 to 13
        ' correspond to DAC1's high-word entries at 9 to 11, and HS_ADC_2 and highspeed input B
        ' take the places of HS_ADC_1 and input A.
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Adder.1 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Adder.2 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Comp. ADC3 Filter X8")
        MuxControlDAC2.pcboMuxItems.Add("Comp. ADC4 Filter X42")
        MuxControlDAC2.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlDAC2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlDAC2.pcboMuxItems.Add("BackChannel USI 1 Out LW")
        MuxControlDAC2.pcboMuxItems.Add("MtM StM USI 5 Low Word")
        MuxControlDAC2.pcboMuxItems.Add("MtM MtS USI 5 Low Word")
        MuxControlDAC2.pcboMuxItems.Add("MultDeviation SignalsComp")

        MuxControlDAC3.pcboMuxItems.Clear()
        ' DAC3 follows DAC2's 15-entry shape position for position. It offers each controller's
        ' difference where DAC2 has the actual-value mux output, and the second multiplexer of
        ' each adder instead of the first. It also offers the ADC5 and ADC6 filters, HS_ADC_3,
        ' highspeed input C, and USI 2 and USI 6 high words.
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        MuxControlDAC3.pcboMuxItems.Add("Controller 1 Difference")
        MuxControlDAC3.pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Controller 2 Difference")
        MuxControlDAC3.pcboMuxItems.Add("Contr.2 Adder.1 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Contr.2 Adder.2 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Comp. ADC5 Filter X9")
        MuxControlDAC3.pcboMuxItems.Add("Comp. ADC6 Filter X43")
        MuxControlDAC3.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlDAC3.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlDAC3.pcboMuxItems.Add("BackChannel USI 2 Out HW")
        MuxControlDAC3.pcboMuxItems.Add("MtM StM USI 6 High Word")
        MuxControlDAC3.pcboMuxItems.Add("MtM MtS USI 6 High Word")
        MuxControlDAC3.pcboMuxItems.Add("MultDeviation SignalsComp")

        MuxControlDAC4.pcboMuxItems.Clear()
        ' DAC4 keeps the same 15-entry shape. Its position 8 holds the placeholder "Unused" where
        ' DAC2 and DAC3 list a second compensated ADC filter, which keeps HS_ADC_4 at 9, highspeed
        ' input D at 10 and "MultDeviation SignalsComp" at 14, the positions those kinds of
        ' entries have in DAC2 and DAC3. Removing the placeholder would move every later entry up
        ' by one.
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlDAC4.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        MuxControlDAC4.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlDAC4.pcboMuxItems.Add("Contr.2 Adder 2 Out")
        MuxControlDAC4.pcboMuxItems.Add("Comp. ADC7 Filter")
        MuxControlDAC4.pcboMuxItems.Add("Unused")
        MuxControlDAC4.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlDAC4.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlDAC4.pcboMuxItems.Add("BackChannel USI 2 Out LW")
        MuxControlDAC4.pcboMuxItems.Add("MtM StM USI 6 Low Word")
        MuxControlDAC4.pcboMuxItems.Add("MtM MtS USI 6 Low Word")
        MuxControlDAC4.pcboMuxItems.Add("MultDeviation SignalsComp")

        'x486 Highspeed Channel Outputs
        Dim strMuxPrefix As String = Strings.Left(HighspeedInputMuxControl1.Name, Len(HighspeedInputMuxControl1.Name) - 1)
        ' The prefix is the first member's name with its last character cut off by Strings.Left
        ' and Len; a name ending in "1" loses that digit. Format(i, "0") then appends 1 to 4 to
        ' rebuild each member's name. This relies on the first member's name ending in exactly one
        ' digit and on the other members differing only in that digit.
        For i As Integer = 1 To 4
            ' The lookup uses the Controls collection of the highspeed configuration tab, which
            ' holds that container's direct children. If no child has the rebuilt name, the
            ' indexer returns Nothing and the member access throws NullReferenceException; a child
            ' of another type makes CType throw InvalidCastException. Every line in the loop
            ' repeats the same lookup.
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()

            ' Highspeed input selectors get 15 entries: "Disable" at 0, two 20-bit slave USI
            ' values at 1 and 2, eight 16-bit master-to-slave and slave-to-master halves at 3 to
            ' 10, and four 14-bit slave halves at 11 to 14. This family uses "Disable" where the
            ' controller and DAC lists use "Disabled", so code matching on text must use each
            ' family's own spelling.
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Low 16Bit")

            ' These 14-bit entries have two spaces after the USI number. The strings are added
            ' exactly as written, so a comparison against the displayed text has to include both
            ' spaces.
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1  High 14Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1  Low 14Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2  High 14Bit")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2  Low 14Bit")

        Next

        ' The same prefix technique now serves the two return-channel pre-multiplexers, so only
        ' names ending in 1 and 2 are built. Reassigning strMuxPrefix discards the previous
        ' family's prefix from here on.
        strMuxPrefix = Strings.Left(HighSpeedReturnChannelPreMuxOut1.Name, Len(HighSpeedReturnChannelPreMuxOut1.Name) - 1)
        For i As Integer = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()

            ' 15 entries: "Disable" at 0, then compensated ADC1 to ADC7 as direct/filter pairs.
            ' ADC k direct sits at position 2k-1 and its filtered value at 2k; for ADC5, direct is
            ' at 9 and the filter at 10.
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")

        Next

        ' The two board-to-board ADC slave-to-master selectors receive the same 15-entry
        ' direct/filter layout as the return-channel pre-multiplexers.
        strMuxPrefix = Strings.Left(BtB_ADCSlaveToMasterMuxControl1.Name, Len(BtB_ADCSlaveToMasterMuxControl1.Name) - 1)
        For i As Integer = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next

        ' The master-to-slave ADC pair uses the same layout plus one more entry, "Comp. ADC8
        ' Filter" at position 15, with no ADC8 direct entry before it. These two lists therefore
        ' hold 16 entries and differ in length from the slave-to-master ADC pair.
        strMuxPrefix = Strings.Left(BtB_ADCMasterToSlaveMuxControl1.Name, Len(BtB_ADCMasterToSlaveMuxControl1.Name) - 1)
        For i As Integer = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC8 Filter")
        Next


        'x486 Highspeed Channel Outputs( MCB V1_2 i.A.w.)
        strMuxPrefix = Strings.Left(HighspeedOutputMuxControl1.Name, Len(HighspeedOutputMuxControl1.Name) - 1)
        ' The four highspeed output selectors get a shared 15-entry list: "Disable", ADC MUX A and
        ' B at 1 and 2, then controller 1's set-value mux out, actual-value mux out, difference,
        ' PI part and two adder outputs at 3 to 8, and the same six for controller 2 at 9 to 14.
        For i As Integer = 1 To 4
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")

        Next

        ' After the loop each member receives a 16th entry at position 15, which differs by
        ' member: outputs 1 and 3 get slave USI 1, and outputs 2 and 4 get slave USI 2. These
        ' lines must follow the loop, because its Clear would remove them. They must also precede
        ' the next reassignment of strMuxPrefix, which still holds the highspeed output prefix
        ' here.
        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(1, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(2, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")

        ' Members 3 and 4 repeat the pattern of 1 and 2, so the odd-numbered outputs carry USI 1
        ' and the even-numbered ones USI 2.
        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(3, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(4, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")

        ' The four board-to-board slave-to-master selectors get exactly the same 15 shared entries
        ' as the highspeed outputs above, and the same per-member 16th entry afterwards.
        strMuxPrefix = Strings.Left(BtB_SlaveToMasterMuxControl1.Name, Len(BtB_SlaveToMasterMuxControl1.Name) - 1)
        For i As Integer = 1 To 4
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")

        Next

        ' As above, the USI entry added to each member depends on its number: 1 and 3 take slave
        ' USI 1, and 2 and 4 take slave USI 2, each at position 15.
        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(1, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(2, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")

        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(3, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(4, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")

        ' Last use of the prefix technique. The four master-to-slave selectors repeat the 15-entry
        ' shared list and the odd/even 20-bit USI extra entry, so the three four-member families
        ' on this tab end up with identical 16-entry lists, member by member.
        strMuxPrefix = Strings.Left(BtB_MasterToSlaveMuxControl1.Name, Len(BtB_MasterToSlaveMuxControl1.Name) - 1)
        For i As Integer = 1 To 4
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")

        Next

        ' Added after the loop for the same reason as in the two families above: if these four
        ' lines ran before it, the loop's Clear would erase the added entries.
        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(1, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(2, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")

        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(3, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(strMuxPrefix & Format(4, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")

        'x486 Signal Comparator Inputs
        mux_SignCompInput1.pcboMuxItems.Clear()
        ' Both signal comparator inputs take 15 entries: "Disable", highspeed inputs A to D at 1
        ' to 4, HS_ADC_1 to 4 at 5 to 8, and direct ADC1 to ADC6 at 9 to 14. ADC7 and all filtered
        ' ADC values are absent here, unlike in the ADC-value selectors below.
        mux_SignCompInput1.pcboMuxItems.Add("Disable")

        mux_SignCompInput1.pcboMuxItems.Add("Highspeed_Input_A")
        mux_SignCompInput1.pcboMuxItems.Add("Highspeed_Input_B")
        mux_SignCompInput1.pcboMuxItems.Add("Highspeed_Input_C")
        mux_SignCompInput1.pcboMuxItems.Add("Highspeed_Input_D")

        mux_SignCompInput1.pcboMuxItems.Add("HS_ADC_1 X13.2")
        mux_SignCompInput1.pcboMuxItems.Add("HS_ADC_2 X13.3")
        mux_SignCompInput1.pcboMuxItems.Add("HS_ADC_3 X36.2")
        mux_SignCompInput1.pcboMuxItems.Add("HS_ADC_4 X36.3")

        mux_SignCompInput1.pcboMuxItems.Add("ADC1_Direkt X7")
        mux_SignCompInput1.pcboMuxItems.Add("ADC2_Direkt X41")
        mux_SignCompInput1.pcboMuxItems.Add("ADC3_Direkt X8")
        mux_SignCompInput1.pcboMuxItems.Add("ADC4_Direkt X42")
        mux_SignCompInput1.pcboMuxItems.Add("ADC5_Direkt X9")
        mux_SignCompInput1.pcboMuxItems.Add("ADC6_Direkt X43")

        'x486 Signal Comparator Inputs
        mux_SignCompInput2.pcboMuxItems.Clear()
        ' Same 15 entries as the first comparator input, so a position means the same source on
        ' either input.
        mux_SignCompInput2.pcboMuxItems.Add("Disable")

        mux_SignCompInput2.pcboMuxItems.Add("Highspeed_Input_A")
        mux_SignCompInput2.pcboMuxItems.Add("Highspeed_Input_B")
        mux_SignCompInput2.pcboMuxItems.Add("Highspeed_Input_C")
        mux_SignCompInput2.pcboMuxItems.Add("Highspeed_Input_D")

        mux_SignCompInput2.pcboMuxItems.Add("HS_ADC_1 X13.2")
        mux_SignCompInput2.pcboMuxItems.Add("HS_ADC_2 X13.3")
        mux_SignCompInput2.pcboMuxItems.Add("HS_ADC_3 X36.2")
        mux_SignCompInput2.pcboMuxItems.Add("HS_ADC_4 X36.3")

        mux_SignCompInput2.pcboMuxItems.Add("ADC1_Direkt X7")
        mux_SignCompInput2.pcboMuxItems.Add("ADC2_Direkt X41")
        mux_SignCompInput2.pcboMuxItems.Add("ADC3_Direkt X8")
        mux_SignCompInput2.pcboMuxItems.Add("ADC4_Direkt X42")
        mux_SignCompInput2.pcboMuxItems.Add("ADC5_Direkt X9")
        mux_SignCompInput2.pcboMuxItems.Add("ADC6_Direkt X43")

        'x439 Controller1 as DigIn Comp1
        mux_ADCValAsSetVal_C1.pcboMuxItems.Clear()
        ' The ADC-value selectors for controller 1 use the 15-entry direct/filter pair layout of
        ' the return-channel pre-multiplexers. Position 2k-1 is compensated ADC k direct and 2k
        ' its filtered value, for k from 1 to 7, so position 14 is the ADC7 filter.
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Disable")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC1 direct")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC1 Filter")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC2 direct")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC2 Filter")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC3 direct")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC3 Filter")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC4 direct")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC4 Filter")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC5 direct")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC5 Filter")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC6 direct")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC6 Filter")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC7 direct")
        mux_ADCValAsSetVal_C1.pcboMuxItems.Add("Comp. ADC7 Filter")

        mux_ADCValAsActVal_C1.pcboMuxItems.Clear()
        ' The actual-value variant for controller 1 is identical to the set-value one, entry for
        ' entry.
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Disable")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC1 direct")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC1 Filter")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC2 direct")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC2 Filter")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC3 direct")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC3 Filter")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC4 direct")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC4 Filter")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC5 direct")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC5 Filter")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC6 direct")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC6 Filter")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC7 direct")
        mux_ADCValAsActVal_C1.pcboMuxItems.Add("Comp. ADC7 Filter")

        'x327 Controller2 as DigIn Comp2
        mux_ADCValAsSetVal_C2.pcboMuxItems.Clear()
        ' Controller 2's two ADC-value selectors repeat the same 15 entries as controller 1's, so
        ' all four lists map, for example, position 3 to compensated ADC2 direct.
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Disable")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC1 direct")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC1 Filter")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC2 direct")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC2 Filter")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC3 direct")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC3 Filter")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC4 direct")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC4 Filter")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC5 direct")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC5 Filter")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC6 direct")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC6 Filter")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC7 direct")
        mux_ADCValAsSetVal_C2.pcboMuxItems.Add("Comp. ADC7 Filter")

        mux_ADCValAsActVal_C2.pcboMuxItems.Clear()
        ' Last list filled. The routine sets no selection on any control and only rebuilds the
        ' entries.
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Disable")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC1 direct")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC1 Filter")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC2 direct")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC2 Filter")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC3 direct")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC3 Filter")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC4 direct")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC4 Filter")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC5 direct")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC5 Filter")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC6 direct")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC6 Filter")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC7 direct")
        mux_ADCValAsActVal_C2.pcboMuxItems.Add("Comp. ADC7 Filter")

    End Sub

End Class
End Namespace
