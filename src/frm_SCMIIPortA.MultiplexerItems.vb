' Fills the drop-down item lists of the form's multiplexer controls with fixed signal-source
' labels, all from one private method. The first half reaches each controller, adder and DAC
' multiplexer through its own field and rebuilds its list in place. The second half works on
' groups of numbered sibling controls on the TabHighspeedConfiguartion page. It derives each
' group's name stem from the member ending in 1 and looks up the others by stem plus index. Each
' list is cleared before it is filled, so the method rebuilds the lists rather than extending
' them, and the order of the Add calls sets each label's position in its list.
Imports System.IO.Ports
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_SCMIIPortA
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


    ''' <summary>
    ''' Populates pcboMuxItems for every multiplexer control handled here. It takes no input and
    ''' returns nothing, so its only effect is on those lists. Every section dereferences its
    ''' control directly, so the controls must already exist; a call made before they are created
    ''' fails at the first Clear. Each section starts with Clear, so a second call yields the same
    ''' lists as the first instead of doubling every label.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()

        'MuxControlController1SetValue
        MuxControlController1SetValue.pcboMuxItems.Clear()
        ' Sixteen entries: Disabled first, then the two FSP set values, high-speed inputs A and B,
        ' the two adder outputs of controller 2, four HS_ADC channels and five filtered ADC
        ' channels. Controller 2's adders appear here, and the matching list for controller 2
        ' offers controller 1's adders, so each controller's set value can be taken from the other
        ' controller.
        MuxControlController1SetValue.pcboMuxItems.Add("Disabled")
        MuxControlController1SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController1SetValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1SetValue.pcboMuxItems.Add("Controller2_Adder1")
        MuxControlController1SetValue.pcboMuxItems.Add("Controller2_Adder2")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_1")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_2")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_3")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_4")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC2_Filter")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC4_Filter")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC6_Filter")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC7_Filter")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC8_Filter")

        'MuxControlController1ActualValue
        MuxControlController1ActualValue.pcboMuxItems.Clear()
        ' Differs from the set-value list only in entries six and seven, where high-speed inputs C
        ' and D replace the other controller's adder outputs. The count stays at sixteen, so the
        ' two lists line up entry for entry everywhere else.
        MuxControlController1ActualValue.pcboMuxItems.Add("Disabled")
        MuxControlController1ActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController1ActualValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1ActualValue.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_1")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_2")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_3")
        MuxControlController1ActualValue.pcboMuxItems.Add("HS_ADC_4")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC2_Filter")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC4_Filter")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC6_Filter")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC7_Filter")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC8_Filter")

        'MuxControlController1Adder1Mux1
        MuxControlController1Adder1Mux1.pcboMuxItems.Clear()
        ' Thirteen entries: Disabled, the four module set values A to D, the four high-speed
        ' inputs, the PI parts of both controllers and the two adder outputs of controller 2. The
        ' same list is written out again for all four adder multiplexers of controller 1, so an
        ' edit made to one of them leaves the other three unchanged unless it is copied.
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Disabled")
        ' The adder multiplexers are the only lists in this method that offer module set values A
        ' to D; the set-value and actual-value lists use the two FSP set values instead.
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

        'MuxControlController1Adder1Mux2
        MuxControlController1Adder1Mux2.pcboMuxItems.Clear()
        ' Same thirteen labels in the same order as Adder1Mux1.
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

        'MuxControlController1Adder2Mux1
        MuxControlController1Adder2Mux1.pcboMuxItems.Clear()
        ' Adder 2 starts from the identical list, so both adders of controller 1 can take any of
        ' these sources, including either of controller 2's adder outputs.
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

        'MuxControlController1Adder2Mux2
        MuxControlController1Adder2Mux2.pcboMuxItems.Clear()
        ' Fourth copy of the controller 1 adder list, label for label.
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

        'MuxControlController2SetValue
        MuxControlController2SetValue.pcboMuxItems.Clear()
        ' Counterpart of the controller 1 set-value list: identical except that entries six and
        ' seven name controller 1's adders instead of controller 2's.
        MuxControlController2SetValue.pcboMuxItems.Add("Disabled")
        MuxControlController2SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController2SetValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlController2SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2SetValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2SetValue.pcboMuxItems.Add("Controller1_Adder1")
        MuxControlController2SetValue.pcboMuxItems.Add("Controller1_Adder2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_1")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_3")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_4")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC2_Filter")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC4_Filter")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC6_Filter")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC7_Filter")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC8_Filter")

        'MuxControlController2ActualValue
        MuxControlController2ActualValue.pcboMuxItems.Clear()
        ' Copy of controller 1's actual-value list, label for label; unlike the set-value pair,
        ' the actual-value lists carry no entry from the other controller.
        MuxControlController2ActualValue.pcboMuxItems.Add("Disabled")
        MuxControlController2ActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController2ActualValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController2ActualValue.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_1")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_2")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_3")
        MuxControlController2ActualValue.pcboMuxItems.Add("HS_ADC_4")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC2_Filter")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC4_Filter")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC6_Filter")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC7_Filter")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC8_Filter")

        'MuxControlController2Adder1Mux1
        MuxControlController2Adder1Mux1.pcboMuxItems.Clear()
        ' Controller 2's adder multiplexers match controller 1's except for the last two entries,
        ' which offer controller 1's adder outputs. Each controller's adders therefore draw on the
        ' other controller's adders and never on their own.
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

        'MuxControlController2Adder1Mux2
        MuxControlController2Adder1Mux2.pcboMuxItems.Clear()
        ' Same thirteen labels in the same order as Controller2Adder1Mux1.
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

        'MuxControlController2Adder2Mux1
        MuxControlController2Adder2Mux1.pcboMuxItems.Clear()
        ' Adder 2 of controller 2 repeats the list unchanged.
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

        'MuxControlController2Adder2Mux2
        MuxControlController2Adder2Mux2.pcboMuxItems.Clear()
        ' Fourth copy of the controller 2 adder list; after it, the eight adder multiplexers fall
        ' into two groups of four identical lists that differ only in their last two labels.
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

        'MuxControlDAC1
        MuxControlDAC1.pcboMuxItems.Clear()
        ' Twelve entries, two fewer than DAC2 to DAC4, which carry fourteen each. After Disabled
        ' come both controllers' set-value mux outputs and both controllers' adder 1 outputs. Then
        ' come compensated ADC1 and ADC2 filters, HS_ADC_1 and high-speed input A. The list ends
        ' with the high word of back channel USI 1 and the high words of the two USI 5 paths.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlDAC1.pcboMuxItems.Add("Comp. ADC1 Filter")
        MuxControlDAC1.pcboMuxItems.Add("Comp. ADC2 Filter")
        MuxControlDAC1.pcboMuxItems.Add("HS_ADC_1")
        MuxControlDAC1.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlDAC1.pcboMuxItems.Add("BackChannel USI 1 Out HW")
        MuxControlDAC1.pcboMuxItems.Add("MtM StM USI 5 High Word")
        MuxControlDAC1.pcboMuxItems.Add("MtM MtS USI 5 High Word")

        'MuxControlDAC2
        MuxControlDAC2.pcboMuxItems.Clear()
        ' Fourteen entries, the low-word partner of DAC1: back channel USI 1 and the USI 5 paths
        ' appear as low words here against high words there. Its controller part lists each
        ' controller's actual-value mux output followed by the mux 1 outputs of both adders. Its
        ' ADC part moves on to channels 3 and 4, HS_ADC_2 and input B.
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Adder.1 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Adder.2 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Comp. ADC3 Filter")
        MuxControlDAC2.pcboMuxItems.Add("Comp. ADC4 Filter")
        MuxControlDAC2.pcboMuxItems.Add("HS_ADC_2")
        MuxControlDAC2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlDAC2.pcboMuxItems.Add("BackChannel USI 1 Out LW")
        MuxControlDAC2.pcboMuxItems.Add("MtM StM USI 5 Low Word")
        MuxControlDAC2.pcboMuxItems.Add("MtM MtS USI 5 Low Word")

        'MuxControlDAC3
        MuxControlDAC3.pcboMuxItems.Clear()
        ' Follows DAC2's layout, with each controller's difference in place of its actual value
        ' and the adders' mux 2 outputs in place of mux 1. The ADC part moves on to channels 5 and
        ' 6, HS_ADC_3, input C and the high words of USI 2 and USI 6.
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        MuxControlDAC3.pcboMuxItems.Add("Controller 1 Difference")
        MuxControlDAC3.pcboMuxItems.Add("Contr.1 Adder.1 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Contr.1 Adder.2 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Controller 2 Difference")
        MuxControlDAC3.pcboMuxItems.Add("Contr.2 Adder.1 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Contr.2 Adder.2 Mux 2 Out")
        MuxControlDAC3.pcboMuxItems.Add("Comp. ADC5 Filter")
        MuxControlDAC3.pcboMuxItems.Add("Comp. ADC6 Filter")
        MuxControlDAC3.pcboMuxItems.Add("HS_ADC_3")
        MuxControlDAC3.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlDAC3.pcboMuxItems.Add("BackChannel USI 2 Out HW")
        MuxControlDAC3.pcboMuxItems.Add("MtM StM USI 6 High Word")
        MuxControlDAC3.pcboMuxItems.Add("MtM MtS USI 6 High Word")

        'MuxControlDAC4
        MuxControlDAC4.pcboMuxItems.Clear()
        ' Low-word partner of DAC3 for USI 2 and USI 6. Its controller slots give each
        ' controller's PI part and both adder outputs, and its ADC slots cover channels 7 and 8,
        ' HS_ADC_4 and input D.
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlDAC4.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        MuxControlDAC4.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlDAC4.pcboMuxItems.Add("Contr.2 Adder 2 Out")
        MuxControlDAC4.pcboMuxItems.Add("Comp. ADC7 Filter")
        MuxControlDAC4.pcboMuxItems.Add("Comp. ADC8 Filter")
        MuxControlDAC4.pcboMuxItems.Add("HS_ADC_4")
        MuxControlDAC4.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlDAC4.pcboMuxItems.Add("BackChannel USI 2 Out LW")
        MuxControlDAC4.pcboMuxItems.Add("MtM StM USI 6 Low Word")
        MuxControlDAC4.pcboMuxItems.Add("MtM MtS USI 6 Low Word")

        'HighspeedInputMux
        Dim strText As String = Strings.Left(HighspeedInputMuxControl1.Name, Len(HighspeedInputMuxControl1.Name) - 1)
        ' Format(i, "0") renders 1 to 4 as a single digit, matching the one character removed from
        ' the stem.
        For i As Integer = 1 To 4
            ' A lookup by key searches only the direct children of TabHighspeedConfiguartion, so a
            ' control moved into a nested container is not found. The key indexer then returns
            ' Nothing, CType passes Nothing through, and the access to pcboMuxItems throws a
            ' NullReferenceException. A control found under that name but of another type throws
            ' InvalidCastException instead. Each following line repeats the same lookup, so every
            ' Add in one pass lands on the same control.
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            ' Eleven entries: Disable, the two 20-bit slave USI channels, then the upper and lower
            ' 16-bit halves of USI 5 and USI 6 for master-to-slave, followed by the same four
            ' halves for slave-to-master.
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Low 16Bit")
        Next

        'HighSpeedReturnChannelPreMuxOutput
        strText = Strings.Left(HighSpeedReturnChannelPreMuxOut1.Name, Len(HighSpeedReturnChannelPreMuxOut1.Name) - 1)
        ' Only indices 1 and 2 are visited, so controls ending in 1 and 2 must both exist directly
        ' on the tab page.
        For i As Integer = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            ' Sixteen entries: Disable, then compensated ADCs 1 to 7 each as a direct and a
            ' filtered pair, then ADC 8 as filtered only. Direct comes before filter in each pair,
            ' so ADC3 Filter is the seventh label: Disable, the two pairs for ADC1 and ADC2, then
            ' ADC3 direct.
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC8 Filter")
        Next

        ' BtB_ADCSlaveToMasterMuxControl1 Slave ADC mux control 1 and 2 within back To back configuration
        strText = Strings.Left(BtB_ADCSlaveToMasterMuxControl1.Name, Len(BtB_ADCSlaveToMasterMuxControl1.Name) - 1)
        ' Fills both controls with the same sixteen-entry ADC list used for the return-channel
        ' pre-multiplexers.
        For i As Integer = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            ' Labels and order match the return-channel lists exactly, so at this point two groups
            ' of two controls offer identical choices.
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC8 Filter")
        Next

        ' BtB_ADCMasterToSlaveMuxControl1 Master ADC mux control 1 and 2 within Back-To-Back configuration
        strText = Strings.Left(BtB_ADCMasterToSlaveMuxControl1.Name, Len(BtB_ADCMasterToSlaveMuxControl1.Name) - 1)
        ' Two controls with the same sixteen-entry list again. The ADC list is written out in
        ' three loop bodies, so an edit made in one leaves the other two unchanged.
        For i As Integer = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC8 Filter")
        Next

        'HighSpeedOutputMux
        strText = Strings.Left(HighspeedOutputMuxControl1.Name, Len(HighspeedOutputMuxControl1.Name) - 1)
        For i As Integer = 1 To 4
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            ' Sixteen entries: Disable, ADC MUX A and B, then six outputs for controller 1 and the
            ' same six for controller 2. Those six are the set-value mux output, actual-value mux
            ' output, difference multiplier, PI part and both adder outputs, and the 20-bit slave
            ' USI 1 channel comes last. For example, Contr.2 Setvalue Mux Out is tenth, after
            ' Disable, the two ADC muxes and controller 1's six outputs.
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        Next

        ' BtB_SlaveToMasterMuxControl1 Salve to master mux control 1 to 4 within back to back configuration
        strText = Strings.Left(BtB_SlaveToMasterMuxControl1.Name, Len(BtB_SlaveToMasterMuxControl1.Name) - 1)
        For i As Integer = 1 To 4
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            ' Same sixteen labels as the high-speed output multiplexers, in the same order.
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        Next

        ' BtB_MasterToSlaveMuxControl1 Master to slave mux control 1 to 4 within back to back configuration
        strText = Strings.Left(BtB_MasterToSlaveMuxControl1.Name, Len(BtB_MasterToSlaveMuxControl1.Name) - 1)
        For i As Integer = 1 To 4
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            ' Third copy of the output list; with the two loops above, twelve controls end up
            ' offering the same sixteen choices.
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
            ' Slave USI 1 20Bit is the only USI source in these output lists; slave USI 2, which
            ' the high-speed input lists offer, does not appear here.
            CType(TabHighspeedConfiguartion.Controls(strText & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        Next

    End Sub


End Class
End Namespace
