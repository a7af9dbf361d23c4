' Fills the drop-down item lists of the form's multiplexer selectors with fixed signal-source
' names, one list per selector. The single method clears each list and then adds its entries in a
' fixed order, so the order of the Add calls sets each entry's position in pcboMuxItems. Selectors
' held as form fields are filled one by one. The numbered families on the
' TabHighspeedConfiguartion page are reached another way: a name is built from the first control
' of the family and looked up in that page's Controls collection. Every control used here must
' already exist, and each looked-up control must sit directly on that page under the expected
' name.
Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


    ''' <summary>
    ''' Rebuilds every multiplexer list from scratch. Each list is cleared before it is filled, so a
    ''' second call gives the same contents and never doubled entries. The method only writes item
    ''' lists and selects no entry. The index of each entry follows from the order of the Add calls,
    ''' so inserting or removing a line shifts every entry after it in that list by one position.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()
        ' Holds the base name of the numbered control family being filled, which is the first
        ' control's Name without its trailing digit. It is reassigned before each lookup loop
        ' below, so each loop builds names from its own family's prefix.
        Dim strPre As String = ""
        'PSMII Port A
#Region "Port A"

        'enter items of control
        MuxControlSetValue1.pcboMuxItems.Clear()
        ' Gives 15 entries: "Disabled" at index 0, the four FSP set values A to D at 1 to 4,
        ' highspeed inputs A to D at 5 to 8, and the six filtered ADC channels at 9 to 14. There
        ' are no direct ADC entries here, unlike the actual-value list below, so ADC1_Filter sits
        ' at index 9 here but at index 5 there.
        MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlSetValue1.pcboMuxItems.Add("ADC1_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC2_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC3_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC4_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC5_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC6_Filter")

        ' Gives 16 entries. After "Disabled" come only set value A and highspeed inputs A and B,
        ' then ADC1 to ADC6, each as a Direct/Filter pair. So ADCn_Direct lands at index 2n+2 and
        ' ADCn_Filter at 2n+3; for example, ADC3_Direct is at 8 and ADC3_Filter is at 9.
        MuxControlActualValue1.pcboMuxItems.Clear()
        MuxControlActualValue1.pcboMuxItems.Add("Disabled")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlActualValue1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlActualValue1.pcboMuxItems.Add("Highspeed_Input_B")
        ' The pairs keep Direct before Filter for every channel. Swapping one pair would break the
        ' 2n+2 / 2n+3 pattern that the controller-5 and second PE lists below also follow.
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


        ' Gives 10 entries: "Disabled", module set values A to D at 1 to 4, PI_Controller_1_OUT at
        ' 5 and highspeed inputs A to D at 6 to 9. These names use underscores
        ' ("Module_SetValue_A"), while the DAC lists further down spell the same words with
        ' spaces. Any text comparison must use the spelling of the list it reads.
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
        ' Holds the same ten entries in the same order as the first adder list, so a given index
        ' names the same source in both.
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
        ' Keeps the layout of the first two adder lists except at index 5. Here that position
        ' names Adder_1_Out, not PI_Controller_1_OUT, so the same index means a different source
        ' in this list.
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
        ' Gives only six entries: "Disabled", the four module set values and Pilot_Controller_OUT
        ' at index 5. This list has no highspeed inputs, so indices 6 to 9, which are valid in the
        ' other adder lists, do not exist here.
        MuxControlAdder4.pcboMuxItems.Clear()
        MuxControlAdder4.pcboMuxItems.Add("Disabled")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlAdder4.pcboMuxItems.Add("Pilot_Controller_OUT")

        ' Gives 12 entries: "Disabled", module set values at 1 to 4, the controller-1 second adder
        ' output at 5 and the six direct ADC channels at 6 to 11. So ADCn_Direct is at index n+5,
        ' and no filtered channel is offered here.
        MuxControlLimitController1.pcboMuxItems.Clear()
        MuxControlLimitController1.pcboMuxItems.Add("Disabled")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_D")
        ' This text spells the adder with an underscore ("Adder_2_Out"). The controller-5 adder
        ' lists below name a source "Contr.1 Adder2 Out" without one, so the two strings never
        ' compare equal.
        MuxControlLimitController1.pcboMuxItems.Add("Contr.1 Adder_2_Out")
        MuxControlLimitController1.pcboMuxItems.Add("ADC1_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC2_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC3_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC4_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC5_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC6_Direct")


        ' Gives 16 entries. Set values A to C sit at 1 to 3 and highspeed input A at 4. From index
        ' 5 onward come the ADC channels as Direct/Filter pairs, starting with ADC1_Direct at 5,
        ' and the list ends at index 15.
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


        ' Gives 16 entries with set values A and B and highspeed input A before the ADC pairs. The
        ' pairs start at index 4, so ADCn_Direct is at 2n+2 and ADCn_Filter at 2n+3, the same
        ' positions as in the first actual-value list, even though the entries before them differ.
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

        ' Gives nine entries: "Disabled", FSP set values A to D at 1 to 4 and highspeed inputs A
        ' to D at 5 to 8. These are the same first nine entries, in the same order, as the first
        ' set-value list.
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

        ' Gives 15 entries in an order unlike the other pilot lists. After "Disabled" come seven
        ' filtered ADC channels (ADC1 to ADC7) at 1 to 7, then HS_ADC_1 to HS_ADC_4 at 8 to 11,
        ' and the FSP set values A to C last, at 12 to 14.
        MuxControlPilotControllerA.pcboMuxItems.Clear()
        MuxControlPilotControllerA.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC1_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC2_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC3_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC4_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC5_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC6_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC7_Filter")
        ' Because of the seven filtered channels in front, HS_ADC_1 is at index 8 in this list but
        ' at index 1 in the B, C and D lists below.
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_4")
        MuxControlPilotControllerA.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerA.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerA.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' Gives eight entries: "Disabled", HS_ADC_1 to HS_ADC_4 at 1 to 4 and FSP set values A to
        ' C at 5 to 7. The C and D lists below repeat this exactly, so B, C and D share index
        ' meanings and A does not.
        MuxControlPilotControllerB.pcboMuxItems.Clear()
        MuxControlPilotControllerB.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_4")
        MuxControlPilotControllerB.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerB.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerB.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' Identical to the B list, so an edit meant for all three of B, C and D has to be repeated
        ' in each.
        MuxControlPilotControllerC.pcboMuxItems.Clear()
        MuxControlPilotControllerC.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_4")
        MuxControlPilotControllerC.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerC.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerC.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' Identical to the B and C lists; index 7 is FSP_032_SetValue_C in all three.
        MuxControlPilotControllerD.pcboMuxItems.Clear()
        MuxControlPilotControllerD.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_4")
        MuxControlPilotControllerD.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerD.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerD.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' Gives the same 16 entries, in the same order, as MuxControlActualValue1. The ADC pair
        ' positions 2n+2 and 2n+3 therefore hold here too, while the controller-1 set-value list
        ' has a different layout.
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

        ' Also repeats the 16 entries of MuxControlActualValue1, so both controller-5 inputs offer
        ' exactly the same sources at the same indices.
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

        ' Gives 15 entries: "Disabled", module set values at 1 to 4, highspeed inputs A to D at 5
        ' to 8, and five controller outputs plus the controller-1 adder output at 9 to 14. Unlike
        ' the controller-1 adder lists, the highspeed inputs here come right after the set values,
        ' so Highspeed_Input_A is at 5, not 6.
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
        ' From here to the end of the list, the entries name outputs of other blocks. Controller 1
        ' PI Part is at 9 and Contr.1 Adder2 Out is at 14.
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Limit Controller Out")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Controller 3 PI Part")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Pilot Controller")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Controller 5 PI Part")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Contr.1 Adder2 Out")

        ' Same 15 entries as the first controller-5 adder mux, so both inputs of that adder offer
        ' identical choices at identical indices.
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

        ' The second controller-5 adder uses the same 15-entry list again for its first input.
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

        ' The fourth copy of the 15-entry controller-5 adder list. All four controller-5 adder
        ' inputs must be edited together to stay identical.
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


        'highspeed muxes
        MuxControlDAC1.pcboMuxItems.Clear()
        ' Gives 14 entries, with module set values A and B last, at 12 and 13. DAC1 and DAC2 line
        ' up position by position: index 1 is the controller-1 set value here and its actual value
        ' in DAC2, index 8 is highspeed input A versus B, and index 10 is HS_ADC_1 versus
        ' HS_ADC_2.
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

        ' Gives 14 entries that mirror DAC1 index by index. Index 2 is Adder1 Mux2 against DAC1's
        ' Mux1, index 6 is pilot mux U SC 2 against SC 1, and index 11 is the controller-5 actual
        ' value against its set value.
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

        ' Gives 16 entries, two more than DAC1 and DAC2. Positions are therefore shifted:
        ' highspeed input C is at 9 here while inputs A and B are at 8 in DAC1 and DAC2, HS_ADC_3
        ' is at 11, and module set values A and B are at 14 and 15.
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

#End Region


        'Add mux items of highspeed input muxes:
        Dim i As Integer

        ' Drops the last character of the first control's Name to get the family prefix; for
        ' example, "HighspeedInputMuxControl1" becomes "HighspeedInputMuxControl". The loop then
        ' appends Format(i, "0"), which gives "1" to "4", to rebuild each sibling's name. This
        ' works only while each sibling's name is the same base followed by a single digit.
        strPre = Strings.Left(HighspeedInputMuxControl1.Name, Len(HighspeedInputMuxControl1.Name) - 1) ' construct name of muxcontrol

        ' Each statement looks the control up again by name in TabHighspeedConfiguartion.Controls.
        ' The lookup ignores case and searches only direct children of the page. If no child has
        ' the name it returns Nothing, and reading pcboMuxItems then throws
        ' NullReferenceException. A child of another type makes CType throw InvalidCastException.
        For i = 1 To 4
            ' Clears the list first, so every one of the four controls ends up with exactly the 12
            ' entries below. Controls on this page use "Disable" as entry 0, while the lists above
            ' use "Disabled", so text matching must follow each list's own spelling.
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 3 20Bit")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Module Setvalue A")
        Next i

        'do the same for highspeed premux:
        strPre = Strings.Left(HighSpeedReturnChannelPreMuxOut1.Name, Len(HighSpeedReturnChannelPreMuxOut1.Name) - 1) ' construct name of muxcontrol

        ' Fills two controls, the prefix plus "1" and "2". Each gets 15 entries: "Disable"
        ' followed by Comp. ADC1 to ADC7, each as direct then Filter. So ADCn direct is at 2n-1
        ' and ADCn Filter at 2n; for example, ADC7 Filter is at 14.
        For i = 1 To 2
            ' Clearing inside the loop resets each of the two controls before the 14 ADC entries
            ' are added to it.
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next i

        ' Builds the prefix for the two slave-to-master ADC controls in the same way, by dropping
        ' the trailing digit of the first control's name.
        strPre = Strings.Left(BtB_ADCSlaveToMasterMuxControl1.Name, Len(BtB_ADCSlaveToMasterMuxControl1.Name) - 1) ' construct name of muxcontrol

        ' Gives these two controls the same 15-entry ADC list as the pre-mux pair above. The list
        ' text is written out separately in each of the three loops, so a change has to be made in
        ' all three to keep the indices in step.
        For i = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next i

        ' Same prefix construction, here for the two master-to-slave ADC controls.
        strPre = Strings.Left(BtB_ADCMasterToSlaveMuxControl1.Name, Len(BtB_ADCMasterToSlaveMuxControl1.Name) - 1) ' construct name of muxcontrol

        ' The third copy of the 15-entry Comp. ADC list. ADCn direct again falls at 2n-1 and ADCn
        ' Filter at 2n.
        For i = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next i

        'enter items of highspeed output mux
        HighspeedOutputMuxControl1.pcboMuxItems.Clear()
        ' Gives 16 entries. Indices 0 to 8 match output muxes 2 to 4 and the slave/master lists
        ' below. Index 9 is the pilot mux output for this channel (A here; B, C and D in the
        ' others). Index 10 and index 15 vary per control. Indices 11 to 14 hold the same adder
        ' entries as in the slave/master lists.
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
        'PI-part out of controller
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.3 PI Up.14Bit")

        ' Differs from output mux 1 in three places: index 9 is Pilot_Control_Muxout_B, index 10
        ' is Adder.1 Mux 2 Out, and the last entry at 15 is "Contr.3 PI Low.6 Bit" in place of the
        ' Up.14Bit entry.
        HighspeedOutputMuxControl2.pcboMuxItems.Clear()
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
        'PI-part of controller:
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.3 PI Low.6 Bit")

        ' Index 9 is Pilot_Control_Muxout_C and index 10 is Adder.1 Mux 2 Out, as in mux 2. The
        ' last entry at 15 names the highspeed value received from USI slave 1, not a controller-3
        ' part.
        HighspeedOutputMuxControl3.pcboMuxItems.Clear()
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

        ' Index 9 is Pilot_Control_Muxout_D. Index 10 holds Pilot_Control_Out in place of an
        ' Adder.1 mux output, so no Adder.1 mux entry is offered here. Index 15 is the value
        ' received from USI slave 3.
        HighspeedOutputMuxControl4.pcboMuxItems.Clear()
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

        'slave to master mux control 1-4 contain items 1-4 and additionally own usi 20-Bit slave item
        strPre = Strings.Left(BtB_SlaveToMasterMuxControl1.Name, Len(BtB_SlaveToMasterMuxControl1.Name) - 1) ' construct name of muxcontrol

        ' Fills four controls with the same 15 entries. They match the output muxes at 0 to 8 and
        ' 11 to 14, but have both Adder.1 mux outputs at 9 and 10 in place of a pilot entry. After
        ' the loop, controls 1 and 3 get the USI slave 1 entry at index 15 and controls 2 and 4
        ' the slave 3 entry. Those appends must stay after the loop, whose Clear would remove
        ' them. They also reach the controls through fields, so each field's Name must be the
        ' prefix plus its digit.
        For i = 1 To 4
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 P-Part")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 I-Part")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
        Next i

        'additionally one more item
        BtB_SlaveToMasterMuxControl1.pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")
        'additionally one more item
        BtB_SlaveToMasterMuxControl2.pcboMuxItems.Add("Highspeed Received USI Slave 3 20Bit")
        'additionally one more item
        BtB_SlaveToMasterMuxControl3.pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")
        'additionally one more item
        BtB_SlaveToMasterMuxControl4.pcboMuxItems.Add("Highspeed Received USI Slave 3 20Bit")

        'master to slave items: 
        strPre = Strings.Left(BtB_MasterToSlaveMuxControl1.Name, Len(BtB_MasterToSlaveMuxControl1.Name) - 1) ' construct name of muxcontrol 

        ' Fills four controls with the same 15 entries as the slave-to-master family, plus the USI
        ' slave 1 entry added inside the loop. So all four get 16 entries ending in the same
        ' source, unlike the slave-to-master controls, where controls 2 and 4 end with slave 3.
        For i = 1 To 4
            ' Clearing here, with the extra entry added in the same iteration, keeps the list at
            ' exactly 16 entries however often the method runs.
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()

            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 P-Part")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 I-Part")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strPre & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")
        Next i

        'enter items for STF/PTF firing signal
        muxc_STFPTF_FiringSignalsCfg.pcboMuxItems.Clear()
        ' This list has just two entries and is the only one on the form without a disabled entry
        ' at index 0. So index 0 selects STF, index 1 selects PTF, and there is no position
        ' meaning "off".
        muxc_STFPTF_FiringSignalsCfg.pcboMuxItems.Add("STF")
        muxc_STFPTF_FiringSignalsCfg.pcboMuxItems.Add("PTF")

    End Sub

End Class
End Namespace
