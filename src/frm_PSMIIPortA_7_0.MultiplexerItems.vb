Imports ACU_Controls.HighspeedInputMuxControl
Imports ACU_Controls.IdleDelayControl
Imports ACU_Controls.FiringModeControl
Imports ACU_Controls.RCC_ControlChartAvailability
Imports ACU_Controls.ModuleOverviewControl
Imports ACU_Controls
Imports ACU_Controls.ModuleTabSelectionControl
Imports ACU_Controls.FCU_RCCStatusControl
Imports ACU_Controls.RemoteLocalControl
Imports ACU_Controls.FCU_OperatingHoursCounter
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles


Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Private Subs"

    ''' <summary>
    ''' Clears and refills the item list of every routing selector on the form with its fixed set of
    ''' source names. Each block begins with Clear(), so calling this again rebuilds the lists
    ''' rather than appending duplicates. Entries are added in order, so a source's position in a
    ''' selector depends on every entry added before it; inserting or removing one shifts all later
    ''' entries in that selector.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()
        ' Reused by every loop section below. Each section reassigns it from its own first control
        ' before using it, so the empty starting value is never read.
        Dim muxLeftString As String = ""

        ' 15 entries: Disabled, the four FSP set values, the four high-speed inputs, then the six
        ' filtered ADC channels (no direct ADC entries here).
        MuxControlSetValue1.pcboMuxItems.Clear()
        ' The entries are added one by one, so the order of these Add calls is the order the
        ' operator sees. Disabled is always the first entry in this selector.
        MuxControlSetValue1.pcboMuxItems.Add("Disabled")
        ' The four FSP set values fill entries 2 to 5, in the order A to D. The FSP number rises
        ' by one with each letter, from 030 to 033.
        MuxControlSetValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlSetValue1.pcboMuxItems.Add("FSP_033_SetValue_D")
        ' High-speed inputs A to D fill entries 6 to 9. They come straight after the last FSP set
        ' value, with no other source between them.
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlSetValue1.pcboMuxItems.Add("Highspeed_Input_D")
        ' The filtered ADC channels fill entries 10 to 15, and ADCn_Filter is entry 9 + n. For
        ' example, ADC4_Filter is entry 9 + 4 = 13.
        MuxControlSetValue1.pcboMuxItems.Add("ADC1_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC2_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC3_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC4_Filter")
        MuxControlSetValue1.pcboMuxItems.Add("ADC5_Filter")
        ' ADC6_Filter is the last entry, at position 15. A new source added after this line leaves
        ' every earlier position in this selector unchanged.
        MuxControlSetValue1.pcboMuxItems.Add("ADC6_Filter")


        ' 16 entries: Disabled, FSP_030_SetValue_A, high-speed inputs A and B, then ADC1 to ADC6
        ' as Direct/Filter pairs. The two Controller 5 lists further down use this same list in
        ' this same order.
        MuxControlActualValue1.pcboMuxItems.Clear()
        ' This list uses the same starting entry as MuxControlSetValue1, but after that it offers
        ' only one FSP set value and two high-speed inputs.
        MuxControlActualValue1.pcboMuxItems.Add("Disabled")
        MuxControlActualValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        ' Highspeed_Input_A is entry 3 here, but entry 6 in MuxControlSetValue1. The same source
        ' name therefore sits at different positions in different selectors, and a position from
        ' one selector does not carry over to another.
        MuxControlActualValue1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlActualValue1.pcboMuxItems.Add("Highspeed_Input_B")
        ' The ADC pairs start at entry 5. ADCn_Direct is entry 3 + 2n and ADCn_Filter is entry 4 +
        ' 2n. For example, ADC3_Direct is 3 + 6 = 9 and ADC3_Filter is 10.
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
        ' ADC6_Filter closes the list at entry 16, which is 4 + 2 × 6 and matches the pair formula
        ' above.
        MuxControlActualValue1.pcboMuxItems.Add("ADC6_Filter")

        ' Adder 1 and Adder 2 get identical 10-entry lists, with PI_Controller_1_OUT at the sixth
        ' position between the module set values and the high-speed inputs.
        MuxControlAdder1.pcboMuxItems.Clear()
        ' The adder selectors use the Module_SetValue names in place of the FSP set-value names
        ' used by the set-value and actual-value selectors.
        MuxControlAdder1.pcboMuxItems.Add("Disabled")
        ' Module set values A to D fill entries 2 to 5, in the same letter order as the FSP
        ' entries in other selectors.
        MuxControlAdder1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlAdder1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlAdder1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlAdder1.pcboMuxItems.Add("Module_SetValue_D")
        ' PI_Controller_1_OUT is entry 6. It sits between the module set values and the high-speed
        ' inputs.
        MuxControlAdder1.pcboMuxItems.Add("PI_Controller_1_OUT")
        ' Because of the extra entry at position 6, high-speed inputs A to D fill entries 7 to 10
        ' here. That is one place later than in MuxControlSetValue1.
        MuxControlAdder1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlAdder1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlAdder1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlAdder1.pcboMuxItems.Add("Highspeed_Input_D")

        ' Adder 2 is filled by its own block rather than copied from Adder 1. Any change to one
        ' adder list has to be repeated here, or the two lists stop matching position for
        ' position.
        MuxControlAdder2.pcboMuxItems.Clear()
        MuxControlAdder2.pcboMuxItems.Add("Disabled")
        MuxControlAdder2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlAdder2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlAdder2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlAdder2.pcboMuxItems.Add("Module_SetValue_D")
        ' PI_Controller_1_OUT is entry 6 here as well, so both adders offer the controller output
        ' at the same position.
        MuxControlAdder2.pcboMuxItems.Add("PI_Controller_1_OUT")
        MuxControlAdder2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlAdder2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlAdder2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlAdder2.pcboMuxItems.Add("Highspeed_Input_D")

        ' Same layout as Adder 1 and 2, except that the sixth entry is Adder_1_Out instead of
        ' PI_Controller_1_OUT.
        MuxControlAdder3.pcboMuxItems.Clear()
        ' The Adder 3 list is built from scratch like the others, and only its sixth entry differs
        ' from Adders 1 and 2.
        MuxControlAdder3.pcboMuxItems.Add("Disabled")
        MuxControlAdder3.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlAdder3.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlAdder3.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlAdder3.pcboMuxItems.Add("Module_SetValue_D")
        ' Adder_1_Out takes entry 6. This is the slot that holds PI_Controller_1_OUT in Adders 1
        ' and 2, so the high-speed inputs stay at entries 7 to 10.
        MuxControlAdder3.pcboMuxItems.Add("Adder_1_Out")
        MuxControlAdder3.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlAdder3.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlAdder3.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlAdder3.pcboMuxItems.Add("Highspeed_Input_D")

        ' Only 6 entries and no high-speed inputs; the last entry is Pilot_Controller_OUT.
        MuxControlAdder4.pcboMuxItems.Clear()
        ' The first five entries match the other adder selectors, so a module set value has the
        ' same position in all four adders.
        MuxControlAdder4.pcboMuxItems.Add("Disabled")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlAdder4.pcboMuxItems.Add("Module_SetValue_D")
        ' Pilot_Controller_OUT is entry 6, the same slot used for the controller or adder output
        ' in Adders 1 to 3. The list ends here.
        MuxControlAdder4.pcboMuxItems.Add("Pilot_Controller_OUT")


        ' 12 entries: Disabled, the four module set values, "Contr.1 Adder_2_Out", then only the
        ' direct (unfiltered) ADC1 to ADC6 channels.
        MuxControlLimitController1.pcboMuxItems.Clear()
        ' The first five entries follow the adder layout: Disabled, then module set values A to D.
        MuxControlLimitController1.pcboMuxItems.Add("Disabled")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlLimitController1.pcboMuxItems.Add("Module_SetValue_D")
        ' This entry is spelled with an underscore, "Adder_2_Out". The Controller 5 adder lists
        ' use the text "Contr.1 Adder2 Out", so the two spellings are different display strings.
        MuxControlLimitController1.pcboMuxItems.Add("Contr.1 Adder_2_Out")
        ' The direct ADC channels fill entries 7 to 12, and ADCn_Direct is entry 6 + n. For
        ' example, ADC4_Direct is entry 10.
        MuxControlLimitController1.pcboMuxItems.Add("ADC1_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC2_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC3_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC4_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC5_Direct")
        MuxControlLimitController1.pcboMuxItems.Add("ADC6_Direct")

        ' Offers three FSP set values and only high-speed input A, followed by ADC entries.
        MuxControlPESetValue1.pcboMuxItems.Clear()
        ' This list has 16 entries in total. After Disabled it offers FSP set values A to C, then
        ' a single high-speed input.
        MuxControlPESetValue1.pcboMuxItems.Add("Disabled")
        MuxControlPESetValue1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPESetValue1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPESetValue1.pcboMuxItems.Add("FSP_032_SetValue_C")
        ' Highspeed_Input_A is entry 5, directly after FSP_032_SetValue_C. There is no FSP_033
        ' entry before it.
        MuxControlPESetValue1.pcboMuxItems.Add("Highspeed_Input_A")
        ' For ADC1 to ADC5, ADCn_Direct is entry 4 + 2n and ADCn_Filter is 5 + 2n. For example,
        ' ADC2_Direct is 4 + 4 = 8.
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
        ' ADC6_Filter is entry 16 and follows ADC5_Filter directly, so it is the final entry of
        ' this selector.
        MuxControlPESetValue1.pcboMuxItems.Add("ADC6_Filter")


        ' Offers two FSP set values and high-speed input A, then ADC1 to ADC6 as Direct/Filter
        ' pairs.
        MuxControlPEActualValue2.pcboMuxItems.Clear()
        ' Like MuxControlActualValue1, this list has four entries before the ADC pairs. Entries 5
        ' to 16 therefore match that selector position for position, while entries 2 to 4 differ.
        MuxControlPEActualValue2.pcboMuxItems.Add("Disabled")
        MuxControlPEActualValue2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPEActualValue2.pcboMuxItems.Add("FSP_031_SetValue_B")
        ' Highspeed_Input_A is entry 4 here. MuxControlActualValue1 has Highspeed_Input_B at that
        ' position, and FSP_031_SetValue_B takes entry 3 in this list.
        MuxControlPEActualValue2.pcboMuxItems.Add("Highspeed_Input_A")
        ' ADCn_Direct is entry 3 + 2n and ADCn_Filter is 4 + 2n. For example, ADC5_Filter is 4 +
        ' 10 = 14.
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

        ' 9 entries: Disabled, the four FSP set values and the four high-speed inputs, with no ADC
        ' sources.
        MuxControlPilotControllerSetValue.pcboMuxItems.Clear()
        ' These nine entries are the first nine entries of MuxControlSetValue1, in the same order,
        ' so the shared sources keep the same positions in both selectors.
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("FSP_033_SetValue_D")
        ' High-speed inputs A to D fill entries 6 to 9, the same positions they hold in
        ' MuxControlSetValue1.
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlPilotControllerSetValue.pcboMuxItems.Add("Highspeed_Input_D")

        ' Pilot controller A is the only pilot selector that also offers the filtered ADC
        ' channels, here including ADC7_Filter; it has 15 entries against 8 for B, C and D.
        MuxControlPilotControllerA.pcboMuxItems.Clear()
        ' Unlike the set-value selectors, this list puts the ADC sources before the FSP set
        ' values: the filtered ADCs fill entries 2 to 8, HS_ADC entries 9 to 12, and FSP entries
        ' 13 to 15.
        MuxControlPilotControllerA.pcboMuxItems.Add("Disabled")
        ' ADCn_Filter is entry n + 1. For example, ADC7_Filter is entry 8.
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC1_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC2_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC3_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC4_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC5_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC6_Filter")
        MuxControlPilotControllerA.pcboMuxItems.Add("ADC7_Filter")
        ' HS_ADC_n is entry 8 + n. For example, HS_ADC_1 is entry 9 here, while it is entry 2 in
        ' pilot controllers B to D.
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerA.pcboMuxItems.Add("HS_ADC_4")
        ' The FSP set values A to C come last, at entries 13 to 15. In the set-value selectors,
        ' FSP entries come straight after Disabled instead.
        MuxControlPilotControllerA.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerA.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerA.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' Pilot controllers B, C and D get identical 8-entry lists: Disabled, HS_ADC_1 to
        ' HS_ADC_4, and FSP set values A to C.
        MuxControlPilotControllerB.pcboMuxItems.Clear()
        ' HS_ADC_n is entry n + 1, and FSP set values A to C fill entries 6 to 8.
        MuxControlPilotControllerB.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerB.pcboMuxItems.Add("HS_ADC_4")
        ' These FSP entries sit at 6 to 8 here, seven places earlier than in pilot controller A,
        ' because the seven filtered ADC entries are absent.
        MuxControlPilotControllerB.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerB.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerB.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' Pilot controller C repeats B's eight Add calls rather than sharing them, so any edit to
        ' the B, C or D list must be made in all three blocks.
        MuxControlPilotControllerC.pcboMuxItems.Clear()
        MuxControlPilotControllerC.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerC.pcboMuxItems.Add("HS_ADC_4")
        MuxControlPilotControllerC.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerC.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerC.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' Pilot controller D is the third copy of the same eight-entry list. Entry positions match
        ' B and C one for one.
        MuxControlPilotControllerD.pcboMuxItems.Clear()
        MuxControlPilotControllerD.pcboMuxItems.Add("Disabled")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_1")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_2")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_3")
        MuxControlPilotControllerD.pcboMuxItems.Add("HS_ADC_4")
        MuxControlPilotControllerD.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlPilotControllerD.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlPilotControllerD.pcboMuxItems.Add("FSP_032_SetValue_C")

        ' Same 16-entry list as MuxControlActualValue1; the Controller 5 actual-value selector
        ' below uses it too.
        MuxControlController5SetValue.pcboMuxItems.Clear()
        ' With four entries ahead of the ADC pairs, ADCn_Direct is again entry 3 + 2n. For
        ' example, ADC6_Direct is 3 + 12 = 15.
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

        ' This block repeats the sixteen Add calls of the set-value selector line by line rather
        ' than copying its items. Keeping the two Controller 5 lists identical depends on editing
        ' both blocks.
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

        ' The four Controller 5 adder inputs (Adder 1 Mux 1/2, Adder 2 Mux 1/2) each get the same
        ' 15-entry list. The controller outputs come after the module set values and high-speed
        ' inputs, ending with "Contr.1 Adder2 Out".
        MuxControlController5Adder1Mux1.pcboMuxItems.Clear()
        ' Entries 2 to 5 are the module set values and entries 6 to 9 are high-speed inputs A to
        ' D. That is one place earlier than in Adders 1 to 3, which have a controller output at
        ' position 6.
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Disabled")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_D")
        ' The controller outputs fill entries 10 to 15: Controller 1 PI Part is 10, Limit
        ' Controller Out is 11, Controller 3 PI Part is 12, Pilot Controller is 13, Controller 5
        ' PI Part is 14 and Contr.1 Adder2 Out is 15.
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Limit Controller Out")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Controller 3 PI Part")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Pilot Controller")
        ' Controller 5's own PI part is offered to its adder inputs, at entry 14.
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Controller 5 PI Part")
        MuxControlController5Adder1Mux1.pcboMuxItems.Add("Contr.1 Adder2 Out")

        ' The second mux of adder 1 gets a fresh copy of the same fifteen entries, so both of
        ' adder 1's inputs offer the same source at each position.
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

        ' The adder 2 inputs are built in the same order as the adder 1 inputs. All four blocks
        ' must change together to keep the lists identical.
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

        ' This is the last of the four identical Controller 5 adder lists, again fifteen entries
        ' ending with Contr.1 Adder2 Out.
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

        ' Each DAC selector offers its own set of internal signals. DAC n is the one that offers
        ' Highspeed_Input for channel n (A to D) and HS_ADC_n. All four end with "Module Setvalue
        ' A" and "Module Setvalue B". DAC1 and DAC2 have 14 entries, DAC3 and DAC4 have 16.
        MuxControlDAC1.pcboMuxItems.Clear()
        ' DAC1 and DAC2 pair entry by entry: DAC1 mostly offers set-value signals where DAC2
        ' offers the matching actual-value signals at the same position.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        ' Entry 2 is "Setvalue Contr.1 Mux Out". The same position on DAC2 holds "Actualvalue
        ' Contr.1 Mux Out".
        MuxControlDAC1.pcboMuxItems.Add("Setvalue Contr.1 Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Adder1 Mux1 Out")
        MuxControlDAC1.pcboMuxItems.Add("Limit Controller Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Limit Controller Pos Out")
        MuxControlDAC1.pcboMuxItems.Add("Setvalue PS Current Contr.")
        MuxControlDAC1.pcboMuxItems.Add("Pilot Contr. Mux U SC 1")
        MuxControlDAC1.pcboMuxItems.Add("Pilot Controller U Setvalue")
        ' On DAC1 and DAC2 the high-speed input is entry 9, the ADC MUX back-channel entry is 10,
        ' and the HS_ADC channel is 11.
        MuxControlDAC1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlDAC1.pcboMuxItems.Add("ADC MUX A BckCh Sl1/3")
        MuxControlDAC1.pcboMuxItems.Add("HS_ADC_1")
        ' Entry 12 is "Setvalue Controller 5". DAC2 has "Actualvalue Controller 5" at the same
        ' position.
        MuxControlDAC1.pcboMuxItems.Add("Setvalue Controller 5")
        ' "Module Setvalue A" uses a space and lowercase "value". It is a different display string
        ' from "Module_SetValue_A" in the adder and limit-controller lists. It is entry 13 on DAC1
        ' and DAC2.
        MuxControlDAC1.pcboMuxItems.Add("Module Setvalue A")
        MuxControlDAC1.pcboMuxItems.Add("Module Setvalue B")

        ' DAC2's fourteen entries follow DAC1's order. For example, entry 3 is "Adder1 Mux2 Out"
        ' where DAC1 has "Adder1 Mux1 Out".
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
        ' Entry 12 on DAC2 is "Actualvalue Controller 5", the counterpart of DAC1's entry 12.
        MuxControlDAC2.pcboMuxItems.Add("Actualvalue Controller 5")
        MuxControlDAC2.pcboMuxItems.Add("Module Setvalue A")
        MuxControlDAC2.pcboMuxItems.Add("Module Setvalue B")

        ' DAC3 and DAC4 carry two more entries than DAC1 and DAC2. As a result, the high-speed
        ' input moves to entry 10 and "Module Setvalue A" moves to entry 15.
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
        ' Highspeed_Input_C is entry 10, "ADC MUX A M2M Sl2Mst" is entry 11, and HS_ADC_3 is entry
        ' 12.
        MuxControlDAC3.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlDAC3.pcboMuxItems.Add("ADC MUX A M2M Sl2Mst")
        MuxControlDAC3.pcboMuxItems.Add("HS_ADC_3")
        MuxControlDAC3.pcboMuxItems.Add("Controller 5 Difference")
        ' "Controller 5 Adder Out" is entry 14 on both DAC3 and DAC4. Apart from Disabled and the
        ' two module set values, it is the only entry these two selectors have in common.
        MuxControlDAC3.pcboMuxItems.Add("Controller 5 Adder Out")
        MuxControlDAC3.pcboMuxItems.Add("Module Setvalue A")
        MuxControlDAC3.pcboMuxItems.Add("Module Setvalue B")

        ' DAC4 mirrors DAC3's layout. Where DAC3 lists "Controller 1 Difference" and "Controller 1
        ' P Part", DAC4 lists "Controller 1 I Part" and "Controller 1 PI Part" at entries 2 and 3.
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
        ' Entry 13 is "Controller 5 PI Part", matching the position of "Controller 5 Difference"
        ' on DAC3.
        MuxControlDAC4.pcboMuxItems.Add("Controller 5 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Controller 5 Adder Out")
        MuxControlDAC4.pcboMuxItems.Add("Module Setvalue A")
        MuxControlDAC4.pcboMuxItems.Add("Module Setvalue B")

        ' eingeben von HighspeedInputMuxControl1
        muxLeftString = Strings.Left(HighspeedInputMuxControl1.Name, Len(HighspeedInputMuxControl1.Name) - 1)

        ' The four high-speed input selectors are found by name rather than through their fields.
        ' The last character of the first control's name is dropped and the loop digit is
        ' appended. Example: "HighspeedInputMuxControl1" has 25 characters; Left(..., 24) gives
        ' "HighspeedInputMuxControl", and for i = 3 the lookup key becomes
        ' "HighspeedInputMuxControl3". This works only while the numeric suffix is a single digit
        ' and all four controls share the same prefix.
        For i = 1 To 4
            ' Controls.Item(String) matches on the control's Name, ignores case, and searches only
            ' the direct children of TabHighspeedConfiguartion. A selector moved into a nested
            ' container, or renamed so the key no longer matches, yields Nothing here and the
            ' member access throws. CType also throws if the matched control is not a MuxControl.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            ' The high-speed tab selectors label their first entry "Disable", while the selectors
            ' above use "Disabled".
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            ' The lookup key is rebuilt and the control is searched for again on every line, so
            ' each Add depends on the same name lookup succeeding. Each of the four selectors ends
            ' up with twelve entries.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 3 20Bit")
            ' The master-to-slave halves fill entries 4 to 7 as Up/Low pairs for USI 5 and then
            ' USI 6. The slave-to-master halves repeat that pattern at entries 8 to 11.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Low 16Bit")
            ' "Module Setvalue A" is entry 12 and the only module set value offered here. It uses
            ' the same spelling as the DAC lists.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Module Setvalue A")
        Next i

        ' eingeben von HighSpeedReturnChannelPreMuxOut1
        muxLeftString = Strings.Left(HighSpeedReturnChannelPreMuxOut1.Name, Len(HighSpeedReturnChannelPreMuxOut1.Name) - 1)

        ' The return-channel pre-mux outputs 1 and 2 and both back-to-back ADC selector pairs
        ' below get the same 15-entry list: Disable, then the compensated ADC1 to ADC7 channels as
        ' direct/Filter pairs. Each of these sections uses the same name-stripping lookup as the
        ' high-speed input loop, so each group needs single-digit suffixes 1 and 2 on controls
        ' placed directly on the tab.
        For i = 1 To 2
            ' "Comp. ADCn direct" is entry 2n and "Comp. ADCn Filter" is entry 2n + 1. For
            ' example, ADC7 Filter is entry 15. The word "direct" is lowercase here, unlike
            ' "Direct" in the ADC entries above.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next i

        ' eingeben von BtB_ADCSlaveToMasterMuxControl1
        muxLeftString = Strings.Left(BtB_ADCSlaveToMasterMuxControl1.Name, Len(BtB_ADCSlaveToMasterMuxControl1.Name) - 1)

        ' Slave-to-master ADC selectors 1 and 2. The base name is taken from
        ' BtB_ADCSlaveToMasterMuxControl1, so its sibling must be named with the suffix 2.
        For i = 1 To 2
            ' This loop repeats the fifteen Add calls of the return-channel loop word for word. A
            ' change to the compensated-ADC list must be repeated in all three loops to keep them
            ' in step.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next i

        ' eingeben von BtB_ADCMasterToSlaveMuxControl1
        muxLeftString = Strings.Left(BtB_ADCMasterToSlaveMuxControl1.Name, Len(BtB_ADCMasterToSlaveMuxControl1.Name) - 1)

        ' Master-to-slave ADC selectors 1 and 2. This uses the same lookup rule as the
        ' slave-to-master pair above.
        For i = 1 To 2
            ' This is the third copy of the same fifteen-entry list. Comp. ADC4 direct is entry 8
            ' here, just as it is in the other two groups.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next i

        ' eingeben von HighspeedOutputMuxControl1
        HighspeedOutputMuxControl1.pcboMuxItems.Clear()
        ' The four high-speed output selectors all have 16 entries. Only three positions differ
        ' between them: the tenth entry is Pilot_Control_Muxout_A to D; the eleventh entry is
        ' Adder.1 Mux 1 Out for output 1, Adder.1 Mux 2 Out for outputs 2 and 3, and
        ' Pilot_Control_Out for output 4; the last entry is specific to each output.
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Disable")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC MUX A")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC MUX B")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Difference Mult.")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Controller 1 P-Part")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Controller 1 I-Part")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Controller 1 PI-Part")
        ' Pilot_Control_Muxout_A is entry 10. The letter at this position follows the output
        ' number, from A on output 1 to D on output 4.
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Pilot_Control_Muxout_A")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
        ' Entries 12 to 15 cover both Adder.2 mux outputs and the two Contr.1 adder outputs, in
        ' the same order on all four outputs.
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        ' "Contr.3 PI Up.14Bit" is entry 16, the last entry for output 1.
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Contr.3 PI Up.14Bit")

        ' eingeben von HighspeedOutputMuxControl2
        HighspeedOutputMuxControl2.pcboMuxItems.Clear()
        ' Output 2 ends with "Contr.3 PI Low.6 Bit", the counterpart to "Contr.3 PI Up.14Bit" on
        ' output 1.
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Disable")
        ' Output 2 is filled by its own block in the same order as output 1, so the shared entries
        ' keep the same positions.
        HighspeedOutputMuxControl2.pcboMuxItems.Add("ADC MUX A")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("ADC MUX B")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Difference Mult.")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Controller 1 P-Part")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Controller 1 I-Part")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Controller 1 PI-Part")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Pilot_Control_Muxout_B")
        ' Entry 11 is "Contr.1 Adder.1 Mux 2 Out", where output 1 has "Mux 1 Out".
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Contr.3 PI Low.6 Bit")

        ' eingeben von HighspeedOutputMuxControl3
        HighspeedOutputMuxControl3.pcboMuxItems.Clear()
        ' Outputs 3 and 4 end with the received slave data instead of the Controller 3 parts:
        ' slave 1 on output 3 and slave 3 on output 4.
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Disable")
        ' Output 3 matches output 2 up to entry 15 except for the pilot mux letter, which is C at
        ' entry 10.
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
        ' Entry 16 carries slave 1's received data, where outputs 1 and 2 carry the Controller 3
        ' PI halves.
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")

        ' eingeben von HighspeedOutputMuxControl4
        HighspeedOutputMuxControl4.pcboMuxItems.Clear()
        ' Output 4 replaces the Adder.1 mux entry with Pilot_Control_Out.
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Disable")
        ' Output 4 is built like the other three, with sixteen entries.
        HighspeedOutputMuxControl4.pcboMuxItems.Add("ADC MUX A")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("ADC MUX B")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Difference Mult.")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Controller 1 P-Part")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Controller 1 I-Part")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Controller 1 PI-Part")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Pilot_Control_Muxout_D")
        ' Pilot_Control_Out is entry 11, so this is the only output that offers both the pilot mux
        ' output and the pilot controller output.
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Pilot_Control_Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Received USI Slave 3 20Bit")

        ' eingeben von BtB_SlaveToMasterMuxControl1
        muxLeftString = Strings.Left(BtB_SlaveToMasterMuxControl1.Name, Len(BtB_SlaveToMasterMuxControl1.Name) - 1)

        ' Builds the 16 entries that the four slave-to-master selectors share. The name-based
        ' lookup needs BtB_SlaveToMasterMuxControl1 to 4 to be direct children of the tab. Unlike
        ' the output selectors, this list has no pilot-control entry and offers both Adder.1 mux
        ' outputs.
        For i = 1 To 4
            ' The loop adds fifteen entries to each selector. With no pilot entry at position 10,
            ' "Contr.1 Adder.1 Mux 1 Out" is entry 10 here rather than entry 11 as on output 1.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 P-Part")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 I-Part")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            ' "Contr.1 Adder 2 Out" is the last entry the loop adds, at position 15. The
            ' per-control additions after the loop follow it directly.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
        Next i

        ' These additions have to stay after the loop, because the loop clears each list first.
        ' Each additional entry becomes the 17th item. Selectors 1 and 3 receive the slave 1 data,
        ' and selectors 2 and 4 receive the slave 3 data.
        BtB_SlaveToMasterMuxControl1.pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")
        ' Selector 2 gets slave 3's data in the same last position where selector 1 gets slave
        ' 1's.
        BtB_SlaveToMasterMuxControl2.pcboMuxItems.Add("Highspeed Received USI Slave 3 20Bit")
        ' Selector 3 repeats selector 1's extra entry.
        BtB_SlaveToMasterMuxControl3.pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")
        ' Selector 4 repeats selector 2's extra entry, so odd-numbered selectors carry slave 1 and
        ' even-numbered selectors carry slave 3.
        BtB_SlaveToMasterMuxControl4.pcboMuxItems.Add("Highspeed Received USI Slave 3 20Bit")

        ' Master-to-slave selectors 1 to 4, looked up the same way. No per-control additions
        ' follow the loop here.
        muxLeftString = Strings.Left(BtB_MasterToSlaveMuxControl1.Name, Len(BtB_MasterToSlaveMuxControl1.Name) - 1)

        ' All four selectors end with the same received-slave entry, "Highspeed Received USI Slave
        ' 1 20Bit", which is added inside the loop. The resulting 17-entry lists are identical
        ' across all four controls.
        For i = 1 To 4
            ' The first fifteen Add calls match the slave-to-master loop entry for entry, so the
            ' two groups offer the same sources at positions 1 to 15.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 P-Part")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 I-Part")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            ' Because this entry is added inside the loop, all four selectors get slave 1's data
            ' at position 16. Giving a selector a different last entry would need an addition
            ' after the loop, as the slave-to-master group does.
            CType(TabHighspeedConfiguartion.Controls.Item(muxLeftString & Format(i, "0")), MuxControl).pcboMuxItems.Add("Highspeed Received USI Slave 1 20Bit")
        Next i

        ' Firing Signal Config
        muxc_STFPTF_FiringSignalsCfg.pcboMuxItems.Clear()
        ' Only two entries and no "Disable"/"Disabled" entry, so this selector has no off
        ' position; STF is first in the list and PTF second.
        muxc_STFPTF_FiringSignalsCfg.pcboMuxItems.Add("STF")
        ' PTF is the second and last entry, directly after STF.
        muxc_STFPTF_FiringSignalsCfg.pcboMuxItems.Add("PTF")


    End Sub

#End Region

End Class
End Namespace
