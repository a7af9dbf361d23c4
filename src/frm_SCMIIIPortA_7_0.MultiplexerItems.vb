' Fills the pick lists of the form's multiplexer selectors with fixed text entries: both
' controller units, the four DAC outputs, and the selector groups on the highspeed configuration
' tab. Each list is cleared and then rebuilt by a run of Add calls, so the order of those calls
' fixes which text sits at which position in each list. Controller and DAC selectors are reached
' through their own fields. The highspeed selectors are looked up by name inside
' TabHighspeedConfiguartion, from the first control's name with a digit swapped in. Running the
' method again rebuilds the same lists instead of extending them.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Creates the Controls in Tabcontrol items"

    ''' <summary>
    ''' Rebuilds every selector list in a fixed sequence: controller 1, controller 2, DAC 1 to 4,
    ''' then the highspeed input, return channel, back to back ADC, highspeed output and back to
    ''' back USI groups. It reads no form state besides control names, so the lists it produces do
    ''' not depend on what was selected or listed before the call.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()

        'Multiplexer SetValueGenerator()

        'update all check command the set values (SetValueGen.)

        'clear all items before build new mux
        MuxControlController1SetValue.pcboMuxItems.Clear()

        'add new items
        MuxControlController1SetValue.pcboMuxItems.Add("Disabled")
        ' "Disabled" is added first in each controller and DAC list, so it takes position 0, and
        ' every later entry's position is its order of addition counted from there. Inserting or
        ' removing an entry anywhere shifts the position of every entry after it in that list.
        MuxControlController1SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        ' The four highspeed inputs A to D follow at positions 2 to 5 of this 16-entry set value
        ' list, after "FSP_030_SetValue_A" at position 1.
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_D")
        ' The four HS_ADC entries take positions 6 to 9 of the controller 1 set value list.
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        ' The six direct ADC entries fill positions 10 to 15, closing the list at 16 entries; the
        ' actual value list below repeats this exact order for controller 1.
        MuxControlController1SetValue.pcboMuxItems.Add("ADC1_Direkt X7")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC2_Direkt X41")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC3_Direkt X8")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC4_Direkt X42")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC5_Direkt X9")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC6_Direkt X43")

        'update the check command for the Actual Values
        'clear all items before build new mux
        MuxControlController1ActualValue.pcboMuxItems.Clear()

        'add new items
        MuxControlController1ActualValue.pcboMuxItems.Add("Disabled")
        ' Same sixteen entries in the same order as the set value list above, so for controller 1
        ' a given position names the same source in both selectors; for example position 7 is
        ' "HS_ADC_2 X13.3" in each.
        MuxControlController1ActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC1_Direkt X7")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC2_Direkt X41")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC3_Direkt X8")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC4_Direkt X42")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC5_Direkt X9")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC6_Direkt X43")

        'update the check command for the Adder 1 Mux 1 Items (Controller 1)
        'clear all items before build new mux
        MuxControlController1Adder1Mux1.pcboMuxItems.Clear()

        'add new items
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Disabled")
        ' The four adder multiplexers of controller 1 share one 13-entry list. Here the module set
        ' values A to D take positions 1 to 4, where the set value and actual value selectors have
        ' "FSP_030_SetValue_A" at position 1.
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Module_SetValue_D")
        ' Highspeed inputs A to D take positions 5 to 8 in the adder lists, three places later
        ' than in the set value and actual value lists, where Highspeed_Input_A sits at 2.
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_D")
        'add Contr.2 Mux Out values PI Parts and Adder
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        ' Positions 9 and 10 are the PI parts of both controllers, and 11 and 12 are the two adder
        ' outputs of controller 2. A controller 1 adder input can therefore pick the other
        ' controller's adders, but its list holds no entry for controller 1's own adders.
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Contr.2 Adder 2 Out")

        'update the check command for the Adder 1 Mux 2 Items (Controller 1)
        'clear all items before build new mux
        MuxControlController1Adder1Mux2.pcboMuxItems.Clear()

        'add new items
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Disabled")
        ' Identical to the Adder 1 Mux 1 list entry for entry, so both inputs of Adder 1 offer the
        ' same 13 choices at the same positions.
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_D")
        'add Contr.2 Mux Out values PI Parts and Adder()
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Controller 1 PI Part")
        ' As in the other controller 1 adder lists, the last two positions, 11 and 12, refer to
        ' controller 2's adders.
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlController1Adder1Mux2.pcboMuxItems.Add("Contr.2 Adder 2 Out")

        'update the check command for the Adder 2 Mux 1 Items (Controller 1)
        'clear all items before build new mux
        MuxControlController1Adder2Mux1.pcboMuxItems.Clear()

        'add new items
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Disabled")
        ' Adder 2 Mux 1 gets the same 13 entries as the Adder 1 lists; only the target control
        ' differs.
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_D")
        'add Contr.2 Mux Out values PI Parts and Adder()
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlController1Adder2Mux1.pcboMuxItems.Add("Contr.2 Adder 2 Out")

        'update the check command for the Adder 2 Mux 2 Items (Controller 1)
        'clear all items before build new mux
        MuxControlController1Adder2Mux2.pcboMuxItems.Clear()

        'add new items
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Disabled")
        ' Last of the four controller 1 adder lists, again the same 13 entries. The four lists are
        ' written out separately, so a change made to one leaves the other three as they were
        ' unless it is repeated in each.
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_D")
        'add Contr.2 Mux Out values PI Parts and Adder()
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlController1Adder2Mux2.pcboMuxItems.Add("Contr.2 Adder 2 Out")

        'Controller Unit 2

        'update all check command the set values (SetValueGen.)

        'clear all items before build new mux
        MuxControlController2SetValue.pcboMuxItems.Clear()

        'add new items (SetValueGen.) 
        MuxControlController2SetValue.pcboMuxItems.Add("Disabled")
        ' The controller 2 set value list also has 16 entries, but only highspeed inputs A and B
        ' appear in it, at positions 2 and 3.
        MuxControlController2SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController2SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2SetValue.pcboMuxItems.Add("Highspeed_Input_B")
        'add the outputs from Controller Unit 1
        MuxControlController2SetValue.pcboMuxItems.Add("Controller1_Adder1")
        ' Controller 1's two adder outputs take positions 4 and 5, where controller 1's list has
        ' Highspeed_Input_C and Highspeed_Input_D. The same position thus names a different source
        ' per controller: position 4 is Highspeed_Input_C for controller 1 but Controller1_Adder1
        ' for controller 2.
        MuxControlController2SetValue.pcboMuxItems.Add("Controller1_Adder2")
        'add ADC items
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        ' From HS_ADC_1 at position 6 through ADC6_Direkt X43 at 15, the entries line up with
        ' controller 1's set value list again.
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC1_Direkt X7")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC2_Direkt X41")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC3_Direkt X8")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC4_Direkt X42")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC5_Direkt X9")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC6_Direkt X43")

        'update the check command for the Actual Values
        'clear all items before build new mux
        MuxControlController2ActualValue.pcboMuxItems.Clear()

        'add new items
        MuxControlController2ActualValue.pcboMuxItems.Add("Disabled")
        ' The controller 2 actual value list does not take the adder entries; it is the same
        ' 16-entry list as both controller 1 lists, with Highspeed_Input_C and Highspeed_Input_D
        ' at positions 4 and 5.
        MuxControlController2ActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC1_Direkt X7")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC2_Direkt X41")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC3_Direkt X8")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC4_Direkt X42")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC5_Direkt X9")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC6_Direkt X43")

        'update the check command for the Adder 1 Mux 1 Items (Controller 2)
        'clear all items before build new mux
        MuxControlController2Adder1Mux1.pcboMuxItems.Clear()

        'add the new items for Mux 1
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Disabled")
        ' The four controller 2 adder lists follow the controller 1 adder layout: module set
        ' values at 1 to 4, highspeed inputs at 5 to 8, both PI parts at 9 and 10.
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Highspeed_Input_D")
        'add Contr.1 Mux Out values PI Parts and Adder()
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        ' Positions 11 and 12 name controller 1's adder outputs here, mirroring controller 1's
        ' adder lists, where the same positions name controller 2's adders.
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Contr.1 Adder 2 Out")


        'update the check command for the Adder 1 Mux 2 Items (Controller 2)
        'clear all items before build new mux
        MuxControlController2Adder1Mux2.pcboMuxItems.Clear()

        'add the new items for Mux 2
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Disabled")
        ' Same 13 entries as Adder 1 Mux 1 of controller 2, in the same order.
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Highspeed_Input_D")
        'add Contr.1 Mux Out values PI Parts and Adder()
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlController2Adder1Mux2.pcboMuxItems.Add("Contr.1 Adder 2 Out")

        'update the check command for the Adder 2 Mux 1 Items (Controller 2)
        'clear all items before build new mux
        MuxControlController2Adder2Mux1.pcboMuxItems.Clear()

        'add the new items for Mux 1
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Disabled")
        ' The Adder 2 inputs of controller 2 reuse the same 13-entry list.
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Highspeed_Input_D")
        'add Contr.1 Mux Out values PI Parts and Adder()
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlController2Adder2Mux1.pcboMuxItems.Add("Contr.1 Adder 2 Out")

        'update the check command for the Adder 2 Mux 2 Items (Controller 2)
        'clear all items before build new mux
        MuxControlController2Adder2Mux2.pcboMuxItems.Clear()

        'add the new items for Mux 2
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Disabled")
        ' Last controller 2 adder list; with the three above it, it matches the controller 1 adder
        ' lists everywhere except the texts at positions 11 and 12.
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Module_SetValue_A")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Module_SetValue_B")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Module_SetValue_C")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Module_SetValue_D")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Highspeed_Input_D")
        'add Contr.1 Mux Out values PI Parts and Adder()
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlController2Adder2Mux2.pcboMuxItems.Add("Contr.1 Adder 2 Out")

        'Multiplexer DAC

        'DAC 1

        'update the check command for the DAC_1 Mux 1
        'clear all items before build new mux
        MuxControlDAC1.pcboMuxItems.Clear()

        'add new items DAC 1 Mux 1
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        ' DAC 1's list has 12 entries. Positions 1 to 4 hold the set value multiplexer outputs of
        ' both controllers, followed by the Adder 1 output of each controller.
        MuxControlDAC1.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        'add Comp. ADC items()
        MuxControlDAC1.pcboMuxItems.Add("Comp. ADC1 Filter X7")
        ' Positions 5 to 8 hold two filtered compensated ADCs, then HS_ADC_1 and
        ' Highspeed_Input_A. In DAC 2 to DAC 4 the matching HS_ADC and highspeed input entries sit
        ' two places later, at 9 and 10, because those lists start with six controller signals
        ' instead of four.
        MuxControlDAC1.pcboMuxItems.Add("Comp. ADC2 Filter X41")
        MuxControlDAC1.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlDAC1.pcboMuxItems.Add("Highspeed_Input_A")
        'add Backchannel out () MuxDAC
        MuxControlDAC1.pcboMuxItems.Add("BackChannel USI 1 Out HW")
        'add MTM out ()
        MuxControlDAC1.pcboMuxItems.Add("MtM StM USI 5 High Word")
        ' The last three positions, 9 to 11, carry USI 1's back channel high word and the USI 5
        ' high word in both MtM directions. DAC 2 offers the matching low words in the same order.
        MuxControlDAC1.pcboMuxItems.Add("MtM MtS USI 5 High Word")

        'DAC 2

        'update the check command for the DAC_2 Mux 2
        'clear all items before build new mux
        MuxControlDAC2.pcboMuxItems.Clear()

        'add new items DAC 2 Mux 2
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        ' DAC 2's list has 14 entries, two more than DAC 1's. Positions 1 to 6 hold, for
        ' controller 1 and then controller 2, the actual value output followed by the Adder 1 and
        ' Adder 2 Mux 1 outputs.
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Adder.1 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Adder.2 Mux 1 Out")
        'add Comp. ADC items
        MuxControlDAC2.pcboMuxItems.Add("Comp. ADC3 Filter X8")
        ' From here on DAC 2 follows DAC 1 shifted by two positions: the two filtered ADCs at 7
        ' and 8, HS_ADC_2 at 9 and Highspeed_Input_B at 10.
        MuxControlDAC2.pcboMuxItems.Add("Comp. ADC4 Filter X42")
        MuxControlDAC2.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlDAC2.pcboMuxItems.Add("Highspeed_Input_B")
        'add Backchannel out ()
        MuxControlDAC2.pcboMuxItems.Add("BackChannel USI 1 Out LW")
        'add MTM out 
        MuxControlDAC2.pcboMuxItems.Add("MtM StM USI 5 Low Word")
        ' Positions 11 to 13 are the low word counterparts of DAC 1's last three entries, so DAC 1
        ' and DAC 2 together offer both halves of USI 1's back channel and of the USI 5 MtM words
        ' in each direction.
        MuxControlDAC2.pcboMuxItems.Add("MtM MtS USI 5 Low Word")

        'DAC 3

        'update the check command for the DAC_3 Mux 3
        'clear all items before build new mux
        MuxControlDAC3.pcboMuxItems.Clear()

        'add new items DAC 3 Mux 3
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        ' DAC 3 keeps DAC 2's 14-entry layout. Positions 1 to 6 hold, for each controller in turn,
        ' its difference followed by its Adder 1 and Adder 2 Mux 2 outputs.
        MuxControlDAC3.pcboMuxItems.Add("Controller 1 Difference")
        MuxControlDAC3.pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Controller 2 Difference")
        MuxControlDAC3.pcboMuxItems.Add("Contr.2 Adder.1 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Contr.2 Adder.2 Mux 2 Out")
        'add Comp. ADC item
        MuxControlDAC3.pcboMuxItems.Add("Comp. ADC5 Filter X9")
        ' The filtered Comp. ADC5 and ADC6 sit at 7 and 8, then HS_ADC_3 at 9 and
        ' Highspeed_Input_C at 10.
        MuxControlDAC3.pcboMuxItems.Add("Comp. ADC6 Filter X43")
        MuxControlDAC3.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlDAC3.pcboMuxItems.Add("Highspeed_Input_C")
        'add Backchannel out ()
        MuxControlDAC3.pcboMuxItems.Add("BackChannel USI 2 Out HW")
        'add MTM out ()
        MuxControlDAC3.pcboMuxItems.Add("MtM StM USI 6 High Word")
        ' Positions 11 to 13 carry USI 2's back channel high word and the USI 6 high words, in the
        ' same order DAC 1 uses for USI 1 and USI 5; DAC 4 takes the matching low words.
        MuxControlDAC3.pcboMuxItems.Add("MtM MtS USI 6 High Word")

        'DAC 4

        'update the check command for the DAC_4 Mux 4
        'clear all items before build new mux
        MuxControlDAC4.pcboMuxItems.Clear()

        'add new items DAC 4 Mux 4
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        ' DAC 4 offers each controller's PI part followed by its two adder outputs at positions 1
        ' to 6, again in a 14-entry list.
        MuxControlDAC4.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlDAC4.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        MuxControlDAC4.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlDAC4.pcboMuxItems.Add("Contr.2 Adder 2 Out")
        'add Comp. ADC items
        MuxControlDAC4.pcboMuxItems.Add("Comp. ADC7 Filter")
        ' Only one filtered compensated ADC goes to DAC 4, so "Unused" takes position 8. That
        ' keeps HS_ADC_4 X36.3 at 9 and Highspeed_Input_D at 10, the positions the HS_ADC and
        ' highspeed entries also hold in DAC 2 and DAC 3.
        MuxControlDAC4.pcboMuxItems.Add("Unused")
        MuxControlDAC4.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlDAC4.pcboMuxItems.Add("Highspeed_Input_D")
        'add Backchannel out ()
        MuxControlDAC4.pcboMuxItems.Add("BackChannel USI 2 Out LW")
        'add MTM out ()
        MuxControlDAC4.pcboMuxItems.Add("MtM StM USI 6 Low Word")
        ' Final DAC 4 entry at position 13, the USI 6 low word counterpart of DAC 3's last entry.
        MuxControlDAC4.pcboMuxItems.Add("MtM MtS USI 6 Low Word")

        'Highspeed Input Multiplexer

        'build the output stream for Highspeed Input Multiplexer
        Dim tmpName As String = Strings.Left(HighspeedInputMuxControl1.Name, Len(HighspeedInputMuxControl1.Name) - 1)
        'update all check command of the Mux's for Highspeed Input Multiplexer
        For i = 1 To 4
            ' tmpName is the first control's name with its last character removed by Strings.Left;
            ' appending Format(i, "0") rebuilds each sibling's name. For example, with a first
            ' control named HighspeedInputMuxControl1, i = 3 looks up HighspeedInputMuxControl3.
            ' This requires names ending in a single digit and controls held directly in
            ' TabHighspeedConfiguartion.Controls, whose string lookup checks only its own
            ' children. A name it cannot find yields Nothing, and a control that is not a
            ' MuxControl fails the CType cast. Each line repeats the lookup and cast.
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            'add the data to the Mux
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            ' Each of the four highspeed input lists holds 11 entries: "Disable" at 0, the two
            ' slave USI 20-bit words at 1 and 2, then USI 5 and USI 6 16-bit halves, master to
            ' slave at 3 to 6 and slave to master at 7 to 10. Lists on this tab start with
            ' "Disable", not "Disabled" as in the controller and DAC lists, so text matches across
            ' the two groups differ.
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
            ' Within each direction the order is USI 5 upper, USI 5 lower, USI 6 upper, USI 6
            ' lower, so every upper half sits one position before its lower half.
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Up 16Bit")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Low 16Bit")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Up 16Bit")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Low 16Bit")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Up 16Bit")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Low 16Bit")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Up 16Bit")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Low 16Bit")

        Next i

        'HighSpeed Return Channel PreMuxOut
        tmpName = Strings.Left(HighSpeedReturnChannelPreMuxOut1.Name, Len(HighSpeedReturnChannelPreMuxOut1.Name) - 1)
        ' The return channel pre-multiplexer group has two controls, so this loop stops at 2.
        ' tmpName is recomputed from HighSpeedReturnChannelPreMuxOut1 before this loop, and
        ' likewise before each later loop, so each group uses its own prefix.
        For i = 1 To 2
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            'add the data to the Mux
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            ' After "Disable" at 0, ADCs 1 to 7 each add a direct entry and then a filter entry,
            ' so ADC n's direct signal is at position 2n-1 and its filter at 2n. For ADC3 that
            ' gives 5 and 6; the list ends with ADC7 Filter at 14, 15 entries in all.
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next i

        'Back to Back ADC Data
        tmpName = Strings.Left(BtB_ADCSlaveToMasterMuxControl1.Name, Len(BtB_ADCSlaveToMasterMuxControl1.Name) - 1)
        'update all check command of the Mux's for Back to Back ADC Data
        For i = 1 To 2
            ' Both slave to master back to back ADC selectors get the same 15 entries as the
            ' return channel pre-multiplexers, in the same order and at the same positions.
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            'add the data to the Mux
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next i

        'Back to Back ADC Data
        tmpName = Strings.Left(BtB_ADCMasterToSlaveMuxControl1.Name, Len(BtB_ADCMasterToSlaveMuxControl1.Name) - 1)
        'update all check command of the Mux's for Back to Back ADC Data
        For i = 1 To 2
            ' The two master to slave back to back ADC selectors start with those same 15 entries,
            ' Disable first and then the direct and filter pair of ADC1 to ADC7.
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            'add the data to the Mux
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
            ' Only this group gets a 16th entry, "Comp. ADC8 Filter" at position 15, so its lists
            ' are one longer than the slave to master ADC lists.
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Comp. ADC8 Filter")
        Next i

        'Highspeed Output Multiplexer
        'add the data to the Mux

        tmpName = Strings.Left(HighspeedOutputMuxControl1.Name, Len(HighspeedOutputMuxControl1.Name) - 1)
        'Highspeed Output Multiplexer
        For i = 1 To 4
            ' The four highspeed output selectors each receive 15 shared entries in this loop, and
            ' one more per control after the loop ends.
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            ' ADC MUX A and B take positions 1 and 2. The controller signals follow in two blocks
            ' of six, controller 1 at 3 to 8 and controller 2 at 9 to 14, in the same order, so
            ' each controller 2 signal sits six positions after its controller 1 counterpart.
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            ' The PI entries in these highspeed lists are spelled "PI-Part", while the controller
            ' and DAC lists use "PI Part", so the texts do not compare equal between the two
            ' groups.
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")

        Next i
        'add the USI

        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(1, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        ' The USI entries, this one and the one above, are added after the loop because the loop
        ' clears each list before refilling it. Controls 1 and 3 end with "Slave USI 1 20Bit" and
        ' controls 2 and 4 with "Slave USI 2 20Bit", all at position 15. tmpName still holds the
        ' output multiplexer prefix at this point.
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(2, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(3, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(4, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        'Back to Back Slave To Master Multiplexer
        tmpName = Strings.Left(BtB_SlaveToMasterMuxControl1.Name, Len(BtB_SlaveToMasterMuxControl1.Name) - 1)
        ' The back to back slave to master selectors get the same 15 entries as the highspeed
        ' output selectors, in the same order, followed after the loop by the same per-control USI
        ' entry.
        For i = 1 To 4
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            'add the data to the Mux
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
        Next i
        'add the USI
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(1, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        ' As in the output group, odd-numbered controls end with "Slave USI 1 20Bit" at position
        ' 15 and even-numbered ones with "Slave USI 2 20Bit".
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(2, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(3, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(4, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")


        'Back to Back Master To Slave Multiplexer

        tmpName = Strings.Left(BtB_MasterToSlaveMuxControl1.Name, Len(BtB_MasterToSlaveMuxControl1.Name) - 1)

        ' The master to slave back to back selectors repeat the output selector layout exactly, so
        ' the highspeed output group and both back to back USI groups all end up with 16 entries
        ' at matching positions.
        For i = 1 To 4
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            'add the data to the Mux
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(i, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
        Next i

        'add the USI
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(1, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        ' The loop bounds and these four lines cover exactly controls 1 to 4 in each of the three
        ' groups; a control numbered 5 would receive no entries from this method.
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(2, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(3, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(Me.TabHighspeedConfiguartion.Controls.Item(tmpName & Format(4, "0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")

    End Sub

#End Region

End Class
End Namespace
