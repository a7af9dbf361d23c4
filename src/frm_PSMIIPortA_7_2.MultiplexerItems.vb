' Fills the choice lists of the form's multiplexer controls with fixed signal names, so each
' selector offers only the sources listed for it here. One private method does all the work. For
' each control it clears pcboMuxItems and then adds names in a fixed order, so the order of the
' Add calls alone decides where each name sits in a list. Individually named controls are filled
' directly, while numbered groups on TabHighspeedConfiguartion are looked up by a name prefix plus
' a digit. The one ordering rule between steps is that entries appended after a group loop must
' come after that loop's Clear.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


    ''' <summary>
    ''' Rebuilds every multiplexer list on the form from scratch. Each block starts with Clear, so
    ''' calling it more than once leaves the same lists rather than doubled ones. The lists fall
    ''' into three sections: the controller and DAC selectors, the highspeed input, output and USI
    ''' routing selectors, and the firing signal selector. Lists that share a layout are written out
    ''' in full for each control, so changing one entry for a group means editing every copy.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()
        ' Holds the control-name prefix of whichever numbered group is being filled. It is
        ' overwritten before each group loop, so its starting empty value never reaches a lookup.
        Dim Pattern As String = ""

        ' Clearing first makes the entries below the whole list. Without it a second call would
        ' append a second copy after the first.
        MuxControlSetValue1.pcboMuxItems.Clear()

        ' Controller-side lists such as this one open with "Disabled", while the highspeed lists
        ' further down open with "Disable". Any text match on a first entry has to use the
        ' spelling of its own group.
        MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        ' The set value list offers all four FSP set values A to D, then the four highspeed
        ' inputs, then six filtered ADC channels, 15 entries in total. For example, "ADC1_Filter"
        ' lands tenth, after Disabled, four FSP names and four highspeed names.
        MuxControlSetValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_033_SetValue_D")

        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_D")

        ' Only the filtered forms of ADC1 to ADC6 are offered to this selector; the direct
        ' readings appear in other lists below.
        MuxControlSetValue1.pcboMuxItems.Add("ADC1_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC2_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC3_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC4_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC5_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC6_Filter")


        ' The actual value list is narrower on the FSP and highspeed side, offering only set value
        ' A and inputs A and B, but it adds the direct ADC readings, giving 16 entries.
        MuxControlActualValue1.pcboMuxItems.Clear()

        MuxControlActualValue1.pcboMuxItems.Add("Disabled")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlActualValue1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlActualValue1.pcboMuxItems.Add("Highspeed_Input_B")

        ' From here each ADC channel 1 to 6 contributes a Direct entry followed by its Filter
        ' entry, so the two forms of a channel sit next to each other.
        MuxControlActualValue1.pcboMuxItems.Add("ADC1_Direct")
        MuxControlActualValue1.pcboMuxItems.Add("ADC1_Filter")
        MuxControlActualValue1.pcboMuxItems.Add("ADC2_Direct")
        MuxControlActualValue1.pcboMuxItems.Add("ADC2_Filter")
        MuxControlActualValue1.pcboMuxItems.Add("ADC3_Direct")
        MuxControlActualValue1.pcboMuxItems.Add("ADC3_Filter")
        MuxControlActualValue1.pcboMuxItems.Add("ADC4_Direct")
        MuxControlActualValue1.pcboMuxItems.Add("ADC4_Filter")
        MuxControlActualValue1.pcboMuxItems.Add("ADC5_Direct")
        MuxControlActualValue1.pcboMuxItems.Add("ADC5_Filter")
        MuxControlActualValue1.pcboMuxItems.Add("ADC6_Direct")
        MuxControlActualValue1.pcboMuxItems.Add("ADC6_Filter")


        ' Adder 1 and Adder 2 share one 10-entry layout: Disabled, the four module set values, the
        ' PI controller 1 output, then highspeed inputs A to D.
        MuxControlAdder1.pcboMuxItems.Clear()
        MuxControlAdder1.pcboMuxItems.Add("Disabled")
        MuxControlAdder1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlAdder1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlAdder1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlAdder1.pcboMuxItems.Add("Module_SetValue_D")

        MuxControlAdder1.pcboMuxItems.Add("PI_Controller_1_OUT")
        MuxControlAdder1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlAdder1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlAdder1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlAdder1.pcboMuxItems.Add("Highspeed_Input_D")

        ' Same ten entries in the same order as Adder 1, so a given position names the same source
        ' in both lists.
        MuxControlAdder2.pcboMuxItems.Clear()
        MuxControlAdder2.pcboMuxItems.Add("Disabled")
        MuxControlAdder2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlAdder2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlAdder2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlAdder2.pcboMuxItems.Add("Module_SetValue_D")

        MuxControlAdder2.pcboMuxItems.Add("PI_Controller_1_OUT")
        MuxControlAdder2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlAdder2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlAdder2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlAdder2.pcboMuxItems.Add("Highspeed_Input_D")

        ' Adder 3 keeps the Adder 1 layout but puts "Adder_1_Out" in the sixth position, where the
        ' first two adders have the PI controller output. Everything before and after that slot
        ' matches.
        MuxControlAdder3.pcboMuxItems.Clear()
        MuxControlAdder3.pcboMuxItems.Add("Disabled")
        MuxControlAdder3.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlAdder3.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlAdder3.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlAdder3.pcboMuxItems.Add("Module_SetValue_D")

        MuxControlAdder3.pcboMuxItems.Add("Adder_1_Out")
        MuxControlAdder3.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlAdder3.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlAdder3.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlAdder3.pcboMuxItems.Add("Highspeed_Input_D")

        ' Adder 4 stops after six entries: Disabled, the module set values and the pilot
        ' controller output, with no highspeed inputs.
        MuxControlAdder4.pcboMuxItems.Clear()
        MuxControlAdder4.pcboMuxItems.Add("Disabled")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlAdder4.pcboMuxItems.Add("Pilot_Controller_OUT")

        ' The limit controller list takes the module set values, the Adder 2 output of controller
        ' 1 and the six direct ADC channels, 12 entries in total, and offers no filtered ADC
        ' values.
        MuxControlLimitController1.pcboMuxItems.Clear()
        MuxControlLimitController1.pcboMuxItems.Add("Disabled")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlLimitController1.pcboMuxItems.Add("Contr.1 Adder_2_Out")

        MuxControlLimitController1.pcboMuxItems.Add("ADC1_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC2_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC3_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC4_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC5_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC6_Direct")

        ' The PE set value list holds Disabled, FSP set values A to C, highspeed input A,
        ' Direct/Filter pairs for ADC1 to ADC5, and ADC6 only as its Filter entry, 16 entries in
        ' total.
        MuxControlPESetValue1.pcboMuxItems.Clear()
        MuxControlPESetValue1.pcboMuxItems.Add("Disabled")
        MuxControlPESetValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPESetValue1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPESetValue1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlPESetValue1.pcboMuxItems.Add("Highspeed_Input_A")

        MuxControlPESetValue1.pcboMuxItems.Add("ADC1_Direct")
        MuxControlPESetValue1.pcboMuxItems.Add("ADC1_Filter")
        MuxControlPESetValue1.pcboMuxItems.Add("ADC2_Direct")
        MuxControlPESetValue1.pcboMuxItems.Add("ADC2_Filter")
        MuxControlPESetValue1.pcboMuxItems.Add("ADC3_Direct")
        MuxControlPESetValue1.pcboMuxItems.Add("ADC3_Filter")
        MuxControlPESetValue1.pcboMuxItems.Add("ADC4_Direct")
        MuxControlPESetValue1.pcboMuxItems.Add("ADC4_Filter")
        MuxControlPESetValue1.pcboMuxItems.Add("ADC5_Direct")
        MuxControlPESetValue1.pcboMuxItems.Add("ADC5_Filter")
        MuxControlPESetValue1.pcboMuxItems.Add("ADC6_Filter")

        ' The PE actual value list holds FSP set values A and B, highspeed input A and all twelve
        ' ADC Direct/Filter entries, giving 16 entries.
        MuxControlPEActualValue2.pcboMuxItems.Clear()
        MuxControlPEActualValue2.pcboMuxItems.Add("Disabled")
        MuxControlPEActualValue2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPEActualValue2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPEActualValue2.pcboMuxItems.Add("Highspeed_Input_A")

        MuxControlPEActualValue2.pcboMuxItems.Add("ADC1_Direct")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC1_Filter")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC2_Direct")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC2_Filter")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC3_Direct")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC3_Filter")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC4_Direct")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC4_Filter")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC5_Direct")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC5_Filter")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC6_Direct")
        MuxControlPEActualValue2.pcboMuxItems.Add("ADC6_Filter")

        ' The pilot controller set value list holds the four FSP set values and the four highspeed
        ' inputs after Disabled, nine entries, with no ADC sources.
        MuxControlPilotControllerSetValue.pcboMuxItems.Clear()
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("Highspeed_Input_D")

        ' Pilot controller input A is the only controller-side selector that lists ADC7_Filter.
        ' Its ADC block of seven filtered channels comes first, making 15 entries in all.
        MuxControlPilotControllerA.pcboMuxItems.Clear()
        MuxControlPilotControllerA.pcboMuxItems.Add("Disabled")

        MuxControlPilotControllerA.pcboMuxItems.Add("ADC1_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC2_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC3_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC4_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC5_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC6_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC7_Filter")

        ' HS_ADC_1 to HS_ADC_4 follow the ADC block here, so HS_ADC_1 is ninth in this list but
        ' second in the B, C and D lists.
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_4")

        MuxControlPilotControllerA.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerA.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerA.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' Inputs B, C and D share an eight-entry list: Disabled, the four HS_ADC channels and FSP
        ' set values A to C. This is the same tail as input A without its filtered ADC block.
        MuxControlPilotControllerB.pcboMuxItems.Clear()
        MuxControlPilotControllerB.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_4")
        MuxControlPilotControllerB.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerB.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerB.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' Same eight entries as inputs B and D.
        MuxControlPilotControllerC.pcboMuxItems.Clear()
        MuxControlPilotControllerC.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_4")
        MuxControlPilotControllerC.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerC.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerC.pcboMuxItems.Add("FSP_032_SetValue_C")

        MuxControlPilotControllerD.pcboMuxItems.Clear()
        MuxControlPilotControllerD.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_4")
        MuxControlPilotControllerD.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerD.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerD.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' The controller 5 set value and actual value lists both repeat the 16-entry layout of the
        ' first actual value list: Disabled, FSP set value A, highspeed inputs A and B, then ADC1
        ' to ADC6 as Direct/Filter pairs.
        MuxControlController5SetValue.pcboMuxItems.Clear()

        MuxControlController5SetValue.pcboMuxItems.Add("Disabled")
        MuxControlController5SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")

        MuxControlController5SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController5SetValue.pcboMuxItems.Add("Highspeed_Input_B")

        MuxControlController5SetValue.pcboMuxItems.Add("ADC1_Direct")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC1_Filter")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC2_Direct")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC2_Filter")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC3_Direct")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC3_Filter")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC4_Direct")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC4_Filter")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC5_Direct")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC5_Filter")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC6_Direct")
        MuxControlController5SetValue.pcboMuxItems.Add("ADC6_Filter")

        ' Same 16 entries in the same order as the controller 5 set value list above.
        MuxControlController5ActualValue.pcboMuxItems.Clear()
        MuxControlController5ActualValue.pcboMuxItems.Add("Disabled")
        MuxControlController5ActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")

        MuxControlController5ActualValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController5ActualValue.pcboMuxItems.Add("Highspeed_Input_B")

        MuxControlController5ActualValue.pcboMuxItems.Add("ADC1_Direct")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC1_Filter")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC2_Direct")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC2_Filter")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC3_Direct")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC3_Filter")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC4_Direct")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC4_Filter")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC5_Direct")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC5_Filter")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC6_Direct")
        MuxControlController5ActualValue.pcboMuxItems.Add("ADC6_Filter")


        ' The four controller 5 adder multiplexers (Adder 1 and Adder 2, each with Mux 1 and Mux
        ' 2) get one identical 15-entry list. It holds Disabled, four module set values, four
        ' highspeed inputs, five controller outputs and the Adder 2 output of controller 1.
        MuxControlController5Adder1Mux1.pcboMuxItems.Clear()

        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Disabled")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Module_SetValue_D")

        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_D")

        ' The controller outputs start at the tenth position. The closing "Contr.1 Adder2 Out"
        ' names the same source that the limit controller list writes with underscores, so the two
        ' texts differ.
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Limit Controller Out")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Controller 3 PI Part")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Pilot Controller")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Controller 5 PI Part")

        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Contr.1 Adder2 Out")

        ' Mux 2 of adder 1 repeats the Mux 1 list entry for entry.
        MuxControlController5Adder1Mux2.pcboMuxItems.Clear()

        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Disabled")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Module_SetValue_D")

        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_D")

        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Limit Controller Out")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Controller 3 PI Part")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Pilot Controller")
        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Controller 5 PI Part")

        MuxControlController5Adder1Mux2.pcboMuxItems.Add("Contr.1 Adder2 Out")


        ' Adder 2 Mux 1 repeats the adder 1 lists unchanged.
        MuxControlController5Adder2Mux1.pcboMuxItems.Clear()

        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Disabled")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Module_SetValue_D")

        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_D")

        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Limit Controller Out")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Controller 3 PI Part")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Pilot Controller")
        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Controller 5 PI Part")

        MuxControlController5Adder2Mux1.pcboMuxItems.Add("Contr.1 Adder2 Out")

        ' Adder 2 Mux 2 repeats the same 15 entries again.
        MuxControlController5Adder2Mux2.pcboMuxItems.Clear()

        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Disabled")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Module_SetValue_D")

        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_D")

        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Limit Controller Out")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Controller 3 PI Part")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Pilot Controller")
        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Controller 5 PI Part")

        MuxControlController5Adder2Mux2.pcboMuxItems.Add("Contr.1 Adder2 Out")

        ' Each DAC list follows its DAC's own number for its channel-specific entries. DAC1 offers
        ' highspeed input A, HS_ADC_1 and pilot mux U SC 1, while DAC4 offers input D, HS_ADC_4
        ' and U SC 4. DAC1 has 14 entries, ending with module set values A and B.
        MuxControlDAC1.pcboMuxItems.Clear()
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Setvalue Contr.1 Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Adder1 Mux1 Out")
        MuxControlDAC1.pcboMuxItems.Add("Limit Controller Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Limit Controller Pos Out")
        MuxControlDAC1.pcboMuxItems.Add("Setvalue PS Current Contr.")
        MuxControlDAC1.pcboMuxItems.Add("Pilot Contr. Mux U SC 1")
        MuxControlDAC1.pcboMuxItems.Add("Pilot Controller U Setvalue")
        MuxControlDAC1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlDAC1.pcboMuxItems.Add("ADC MUX A BckCh Sl1/3")
        MuxControlDAC1.pcboMuxItems.Add("HS_ADC_1")
        MuxControlDAC1.pcboMuxItems.Add("Setvalue Controller 5")
        MuxControlDAC1.pcboMuxItems.Add("Module Setvalue A")
        MuxControlDAC1.pcboMuxItems.Add("Module Setvalue B")

        ' DAC2 matches DAC1's 14-entry length. Where DAC1 lists a set value entry (positions 2, 6
        ' and 12), DAC2 lists the matching actual value at the same position, and it ends with the
        ' same two module set values.
        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Actualvalue Contr.1 Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Adder1 Mux2 Out")
        MuxControlDAC2.pcboMuxItems.Add("Limit Controller Pos Diff Out")
        MuxControlDAC2.pcboMuxItems.Add("Limit Controller Neg Out")
        MuxControlDAC2.pcboMuxItems.Add("Actualvalue PS Current Controller")
        MuxControlDAC2.pcboMuxItems.Add("Pilot Contr. Mux U SC 2")
        MuxControlDAC2.pcboMuxItems.Add("Pilot Controller Out")
        MuxControlDAC2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlDAC2.pcboMuxItems.Add("ADC MUX B BckCh Sl1/3")
        MuxControlDAC2.pcboMuxItems.Add("HS_ADC_2")
        MuxControlDAC2.pcboMuxItems.Add("Actualvalue Controller 5")
        MuxControlDAC2.pcboMuxItems.Add("Module Setvalue A")
        MuxControlDAC2.pcboMuxItems.Add("Module Setvalue B")

        ' DAC3 and DAC4 carry 16 entries each, so their positions do not line up with the first
        ' two DACs. HS_ADC_3 is twelfth here, while HS_ADC_1 is eleventh in DAC1.
        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled")

        MuxControlDAC3.pcboMuxItems.Add("Controller 1 Difference")
        MuxControlDAC3.pcboMuxItems.Add("Controller 1 P Part")
        MuxControlDAC3.pcboMuxItems.Add("Adder 1 Out")
        MuxControlDAC3.pcboMuxItems.Add("Adder 2 Mux 1 Out")
        MuxControlDAC3.pcboMuxItems.Add("Limit Controller Neg Diff Out")
        MuxControlDAC3.pcboMuxItems.Add("PS Controller Difference")
        MuxControlDAC3.pcboMuxItems.Add("PS Controller P Part")
        MuxControlDAC3.pcboMuxItems.Add("Pilot Contr. Mux U SC 3")
        MuxControlDAC3.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlDAC3.pcboMuxItems.Add("ADC MUX A M2M Sl2Mst")
        MuxControlDAC3.pcboMuxItems.Add("HS_ADC_3")
        MuxControlDAC3.pcboMuxItems.Add("Controller 5 Difference")
        MuxControlDAC3.pcboMuxItems.Add("Controller 5 Adder Out")
        MuxControlDAC3.pcboMuxItems.Add("Module Setvalue A")
        MuxControlDAC3.pcboMuxItems.Add("Module Setvalue B")

        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled")

        MuxControlDAC4.pcboMuxItems.Add("Controller 1 I Part")
        MuxControlDAC4.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Adder 2 Mux 2 Out")
        MuxControlDAC4.pcboMuxItems.Add("Adder 2 Out")
        MuxControlDAC4.pcboMuxItems.Add("Limit Controller Out")
        MuxControlDAC4.pcboMuxItems.Add("PS Controller I Part")
        MuxControlDAC4.pcboMuxItems.Add("PS Controller PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Pilot Contr. Mux U SC 4")
        MuxControlDAC4.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlDAC4.pcboMuxItems.Add("ADC MUX B M2M Sl2Mst")
        MuxControlDAC4.pcboMuxItems.Add("HS_ADC_4")
        MuxControlDAC4.pcboMuxItems.Add("Controller 5 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Controller 5 Adder Out")
        MuxControlDAC4.pcboMuxItems.Add("Module Setvalue A")
        MuxControlDAC4.pcboMuxItems.Add("Module Setvalue B")


        ' **************************************************************
        ' Filling the muxcontrols for configuration of highspeed inputs/outputs

        ' Filling the pcboMuxItems for the Highspeed input multiplexer control

        Pattern = Strings.Left(HighspeedInputMuxControl1.Name, Len(HighspeedInputMuxControl1.Name) - 1)
        ' Pattern is the first control's name with its last character cut off, and the loop
        ' appends 1 to 4. If that name is HighspeedInputMuxControl1, Len gives 25, Left keeps 24
        ' characters, and i = 3 looks up HighspeedInputMuxControl3. This works only while the
        ' group's controls are direct children of TabHighspeedConfiguartion whose names end in one
        ' digit. A name that is missing, or does not cast to MuxControl, stops the method at that
        ' line.
        For i As Integer = 1 To 4

            ' Every statement in the loop repeats the same lookup and cast, so all entries of one
            ' pass go to the control found for the current i. An entry added here must use the
            ' same expression to reach that control.
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")

            ' Each highspeed input list gets 12 entries. They are Disable, the two 20-bit slave
            ' USI words, eight 16-bit Up/Low entries for USI 5 and 6 in both directions, and
            ' module set value A last.
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 3 20Bit")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Low 16Bit")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Low 16Bit")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Low 16Bit")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Low 16Bit")

            ' Module set value A is the only module set value any highspeed input list offers, and
            ' it sits twelfth in all four lists.
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Module Setvalue A")
        Next

        ' Filling the pcboMuxItems for the Highspeed ADC returnchannel Premultiplexer Out 
        Pattern = Strings.Left(HighSpeedReturnChannelPreMuxOut1.Name, Len(HighSpeedReturnChannelPreMuxOut1.Name) - 1)
        ' The two return channel pre-multiplexer outputs get a 15-entry list: Disable, then a
        ' direct and a Filter entry for each of ADC1 to ADC7. ADCn direct therefore sits at
        ' position 2n and its Filter entry at 2n+1, so ADC7 Filter is fifteenth.
        For i As Integer = 1 To 2

            ' Only two controls per group here, so the lookups cover names ending in 1 and 2.
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next

        ' Filling the pcboMuxItems for the Highspeed ADC returnchannel SlaveToMaster USI Pre Out 
        Pattern = Strings.Left(BtB_ADCSlaveToMasterMuxControl1.Name, Len(BtB_ADCSlaveToMasterMuxControl1.Name) - 1)
        ' Same prefix-and-digit lookup for the slave-to-master ADC pair. Its list matches the
        ' pre-multiplexer one entry for entry, so the position rule of 2n and 2n+1 holds here too.
        For i As Integer = 1 To 2

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next

        ' Filling the pcboMuxItems for the Highspeed ADC returnchannel MasterToSlave USI Pre Out 
        Pattern = Strings.Left(BtB_ADCMasterToSlaveMuxControl1.Name, Len(BtB_ADCMasterToSlaveMuxControl1.Name) - 1)
        ' The master-to-slave ADC pair gets the same 15 entries again, found by its own prefix
        ' plus 1 and 2.
        For i As Integer = 1 To 2

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next

        ' Filling the pcboMuxItems for the Highspeed Output multiplexer control
        HighspeedOutputMuxControl1.pcboMuxItems.Clear()
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Disable")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC MUX A")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC MUX B")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Difference Mult.")

        HighspeedOutputMuxControl1.pcboMuxItems.Add("Controller 1 P-Part")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Controller 1 I-Part")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Controller 1 PI-Part")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Pilot_Control_Muxout_A")

        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Adder 2 Out")

        ' Output 1 ends with "Contr.3 PI Up.14Bit", while output 2 has "Contr.3 PI Low.6 Bit" at
        ' the same sixteenth position.
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.3 PI Up.14Bit")

        ' Filling the pcboMuxItems for the Highspeed Output 2 multiplexer control
        HighspeedOutputMuxControl2.pcboMuxItems.Clear()
        ' Output 2 differs from output 1 only in its pilot mux letter, its adder 1 entry (Mux 2
        ' instead of Mux 1 at position 11) and its last entry.
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Disable")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("ADC MUX A")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("ADC MUX B")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Difference Mult.")

        HighspeedOutputMuxControl2.pcboMuxItems.Add("Controller 1 P-Part")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Controller 1 I-Part")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Controller 1 PI-Part")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Pilot_Control_Muxout_B")

        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Adder 2 Out")

        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.3 PI Low.6 Bit")

        ' Filling the pcboMuxItems for the Highspeed Output 3 multiplexer control
        HighspeedOutputMuxControl3.pcboMuxItems.Clear()
        ' Output 3 follows output 2 through its adder entries, with pilot mux C. It ends with the
        ' received slave 1 USI word instead of a controller 3 entry.
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Disable")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("ADC MUX A")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("ADC MUX B")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Contr.1 Difference Mult.")

        HighspeedOutputMuxControl3.pcboMuxItems.Add("Controller 1 P-Part")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Controller 1 I-Part")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Controller 1 PI-Part")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Pilot_Control_Muxout_C")

        HighspeedOutputMuxControl3.pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")

        ' Filling the pcboMuxItems for the Highspeed Output 4 multiplexer control
        HighspeedOutputMuxControl4.pcboMuxItems.Clear()
        ' Output 4 has Pilot_Control_Out in the eleventh position, where outputs 1 to 3 have an
        ' adder 1 mux entry. From the twelfth position on it lines up with output 3, except for
        ' its last entry, the slave 3 word.
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Disable")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("ADC MUX A")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("ADC MUX B")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Difference Mult.")

        HighspeedOutputMuxControl4.pcboMuxItems.Add("Controller 1 P-Part")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Controller 1 I-Part")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Controller 1 PI-Part")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Pilot_Control_Muxout_D")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Pilot_Control_Out")

        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Received USI Slave 3 20Bit")


        ' Filling the pcboMuxItems for the Highspeed SlaveToMasterMuxControl
        Pattern = Strings.Left(BtB_SlaveToMasterMuxControl1.Name, Len(BtB_SlaveToMasterMuxControl1.Name) - 1)
        ' Each of the four slave-to-master selectors gets 15 shared entries. These are the nine
        ' common highspeed output entries, both adder 1 muxes, both adder 2 muxes and the two
        ' adder outputs.
        For i As Integer = 1 To 4

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 P-Part")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 I-Part")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
        Next
        ' These appends must follow the loop, because the loop clears each list, and placed above
        ' it they would be wiped. They add a sixteenth entry: the slave 1 word for selectors 1 and
        ' 3, and the slave 3 word for selectors 2 and 4. They reach the controls through their
        ' fields rather than by name, so they rely on those fields being the same controls the
        ' loop found.
        BtB_SlaveToMasterMuxControl1.pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")
        BtB_SlaveToMasterMuxControl2.pcboMuxItems.Add("Highspeed Received USI Slave 3 20Bit")
        BtB_SlaveToMasterMuxControl3.pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")
        BtB_SlaveToMasterMuxControl4.pcboMuxItems.Add("Highspeed Received USI Slave 3 20Bit")


        ' Filling the pcboMuxItems for the Highspeed MasterToSlaveMuxControl
        Pattern = Strings.Left(BtB_MasterToSlaveMuxControl1.Name, Len(BtB_MasterToSlaveMuxControl1.Name) - 1)
        ' The master-to-slave selectors repeat the same 15 shared entries. Their sixteenth entry
        ' is added inside the loop, so all four end with the slave 1 word, unlike the alternating
        ' slave-to-master lists.
        For i As Integer = 1 To 4

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 P-Part")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 I-Part")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")

            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(Pattern & Format(i, "0")), MuxControl).pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")
        Next

        ' ************************************************************************
        ' Filling the muxcontrols for FiringSignal Configuration

        muxc_STFPTF_FiringSignalsCfg.pcboMuxItems.Clear()
        ' The firing signal selector offers just STF and PTF, with no disabled entry. Its list has
        ' two entries, and the first is one of the two signals.
        muxc_STFPTF_FiringSignalsCfg.pcboMuxItems.Add("STF")
        muxc_STFPTF_FiringSignalsCfg.pcboMuxItems.Add("PTF")
    End Sub


End Class
End Namespace
