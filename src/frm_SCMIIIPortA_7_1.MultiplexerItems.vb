' Fills the entry lists of the form's multiplexer selector controls with fixed text labels. Every
' list is cleared before its labels are added, so running the method again rebuilds the lists
' instead of appending duplicates. Selectors held as fields are addressed directly. Numbered
' families on the high-speed tab are reached by dropping the last character of the first member's
' Name and looking each numbered sibling up in that tab page's Controls collection. The order of
' the Add calls fixes each label's position, and many lists keep a label at the same position as a
' related list.
Option Strict Off
Option Explicit On
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_1
	Inherits System.Windows.Forms.Form
	Implements ISendModuleConfiguration
	Implements Ichk_AddConfigurationToParameters
	
    ''' <summary>
    ''' Rebuilds every multiplexer list in one pass from fixed text, so the result depends only on
    ''' which controls exist when it runs. Each block follows the same pattern of Clear, then Add.
    ''' Within a block the first Add lands at position 0, which is why the Disabled or Disable entry
    ''' opens each list here.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()
        ' Clearing first keeps this list at exactly 16 entries even if the method has run before.
        ' Without it, a second call would append a second copy behind the first.
        MuxControlController1SetValue.pcboMuxItems.Clear()
        MuxControlController1SetValue.pcboMuxItems.Add("Disabled")
        ' FSP_030_SetValue_A sits at position 1, directly after Disabled, and holds that same
        ' position in both set-value lists and both actual-value lists.
        MuxControlController1SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_D")
        ' Counting Disabled as position 0, the four HS_ADC entries occupy positions 6 to 9 and the
        ' six direct ADC entries occupy 10 to 15. The sign-comp lists further down hold the same
        ' labels one position lower, because they have no FSP entry.
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        ' The six direct ADC labels appear with identical text in all four set-value and
        ' actual-value lists and in both sign-comp lists.
        MuxControlController1SetValue.pcboMuxItems.Add("ADC1_Direkt X7")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC2_Direkt X41")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC3_Direkt X8")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC4_Direkt X42")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC5_Direkt X9")
        MuxControlController1SetValue.pcboMuxItems.Add("ADC6_Direkt X43")

        ' The controller 1 actual-value list repeats the set-value list label for label, so both
        ' selectors offer the same 16 sources at the same positions.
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
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC1_Direkt X7")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC2_Direkt X41")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC3_Direkt X8")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC4_Direkt X42")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC5_Direkt X9")
        MuxControlController1ActualValue.pcboMuxItems.Add("ADC6_Direkt X43")

        ' Adder inputs use a different source set of 13 entries: Disabled, the four module set
        ' values, the four high-speed inputs, both controllers' PI parts, and the two adder
        ' outputs of the other controller.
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
        ' Positions 9 and 10 hold the PI parts of controller 1 and controller 2, in that order, in
        ' every adder list of both controllers.
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Controller 2 PI Part")
        ' Controller 1's adders are offered only controller 2's adder outputs, at positions 11 and
        ' 12, and not their own. The controller 2 adder lists mirror this with the controller 1
        ' outputs.
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Contr.2 Adder 2 Out")

        ' Mux 2 of adder 1 gets the same 13 labels as mux 1, so either input of the adder can take
        ' any of the same sources at the same positions.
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

        ' Adder 2 of controller 1 repeats the adder 1 lists for both of its muxes, so all four
        ' controller 1 adder lists are identical.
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

        ' Controller 2's set-value list has 16 entries, like controller 1's, but positions 4 and 5
        ' differ. Where controller 1 lists Highspeed_Input_C and Highspeed_Input_D, controller 2
        ' lists the two controller 1 adder outputs.
        MuxControlController2SetValue.pcboMuxItems.Clear()
        MuxControlController2SetValue.pcboMuxItems.Add("Disabled")
        MuxControlController2SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController2SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2SetValue.pcboMuxItems.Add("Highspeed_Input_B")
        ' The adder outputs replace entries rather than extend the list, so every later label
        ' keeps the position it has in the controller 1 list. For example, HS_ADC_1 X13.2 stays at
        ' position 6 in both.
        MuxControlController2SetValue.pcboMuxItems.Add("Controller1_Adder1")
        MuxControlController2SetValue.pcboMuxItems.Add("Controller1_Adder2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC1_Direkt X7")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC2_Direkt X41")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC3_Direkt X8")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC4_Direkt X42")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC5_Direkt X9")
        MuxControlController2SetValue.pcboMuxItems.Add("ADC6_Direkt X43")

        ' The controller 2 actual-value list matches both controller 1 lists label for label. It
        ' does not include the adder outputs offered in the controller 2 set-value list above.
        MuxControlController2ActualValue.pcboMuxItems.Clear()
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
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC1_Direkt X7")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC2_Direkt X41")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC3_Direkt X8")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC4_Direkt X42")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC5_Direkt X9")
        MuxControlController2ActualValue.pcboMuxItems.Add("ADC6_Direkt X43")

        ' Controller 2's adder lists keep the layout of controller 1's adder lists through
        ' position 10 and swap the last two entries for controller 1's adder outputs. As a result,
        ' position 11 means the other controller's adder 1 output in every adder list of either
        ' controller.
        MuxControlController2Adder1Mux1.pcboMuxItems.Clear()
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

        ' Mux 2 of controller 2's adder 1 receives the same 13 labels as mux 1.
        MuxControlController2Adder1Mux2.pcboMuxItems.Clear()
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

        ' Adder 2 of controller 2 repeats the adder 1 list for both muxes, so all four controller
        ' 2 adder lists are identical, 13 entries each.
        MuxControlController2Adder2Mux1.pcboMuxItems.Clear()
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

        ' DAC Mux Controls
        MuxControlDAC1.pcboMuxItems.Clear()
        ' DAC1 has 13 entries while DAC2 to DAC4 have 15. After Disabled it lists four controller
        ' signals (both set-value mux outputs, then both adder 1 outputs), where the other DAC
        ' lists have six.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlDAC1.pcboMuxItems.Add("Comp. ADC1 Filter X7")
        MuxControlDAC1.pcboMuxItems.Add("Comp. ADC2 Filter X41")
        ' Because DAC1 is two entries shorter, HS_ADC_1 X13.2 sits at position 7 here. The
        ' matching HS_ADC label sits at position 9 in DAC2, DAC3 and DAC4.
        MuxControlDAC1.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlDAC1.pcboMuxItems.Add("Highspeed_Input_A")
        ' DAC1 and DAC2 take the high and low word of back-channel USI 1 and of USI 5 in both
        ' directions. DAC3 and DAC4 do the same for USI 2 and USI 6.
        MuxControlDAC1.pcboMuxItems.Add("BackChannel USI 1 Out HW")
        MuxControlDAC1.pcboMuxItems.Add("MtM StM USI 5 High Word")
        MuxControlDAC1.pcboMuxItems.Add("MtM MtS USI 5 High Word")
        ' MultDeviation SignalsComp closes all four DAC lists, so any DAC can select it. It sits
        ' at position 12 in DAC1 and at position 14 in the other three.
        MuxControlDAC1.pcboMuxItems.Add("MultDeviation SignalsComp")

        MuxControlDAC2.pcboMuxItems.Clear()
        ' DAC2 lists the actual-value mux outputs and the mux 1 outputs of both adders of each
        ' controller. Controller 1's signals are at positions 1 to 3 and controller 2's at 4 to 6.
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Adder.1 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Adder.2 Mux 1 Out")
        ' Filtered ADC channels are split across the DACs: DAC1 offers ADC1 and ADC2, DAC2 offers
        ' ADC3 and ADC4, DAC3 offers ADC5 and ADC6, and DAC4 offers ADC7 alone. Likewise, DAC n
        ' offers HS_ADC_n and the n-th high-speed input letter.
        MuxControlDAC2.pcboMuxItems.Add("Comp. ADC3 Filter X8")
        MuxControlDAC2.pcboMuxItems.Add("Comp. ADC4 Filter X42")
        MuxControlDAC2.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlDAC2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlDAC2.pcboMuxItems.Add("BackChannel USI 1 Out LW")
        MuxControlDAC2.pcboMuxItems.Add("MtM StM USI 5 Low Word")
        MuxControlDAC2.pcboMuxItems.Add("MtM MtS USI 5 Low Word")
        MuxControlDAC2.pcboMuxItems.Add("MultDeviation SignalsComp")

        ' DAC3 mirrors DAC2's layout, with controller differences in place of actual values and
        ' the adders' mux 2 outputs in place of their mux 1 outputs.
        MuxControlDAC3.pcboMuxItems.Clear()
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

        ' DAC4 offers the PI parts and the adder outputs themselves at positions 1 to 6, rather
        ' than the mux outputs feeding the adders.
        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlDAC4.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        MuxControlDAC4.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlDAC4.pcboMuxItems.Add("Contr.2 Adder 2 Out")
        MuxControlDAC4.pcboMuxItems.Add("Comp. ADC7 Filter")
        ' Unused fills position 8, the slot that DAC2 and DAC3 give to their second filtered ADC.
        ' This puts HS_ADC_4 X36.3 at position 9, like HS_ADC_2 and HS_ADC_3 in those lists, and
        ' keeps the remaining entries aligned through MultDeviation SignalsComp at 14.
        MuxControlDAC4.pcboMuxItems.Add("Unused")
        MuxControlDAC4.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlDAC4.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlDAC4.pcboMuxItems.Add("BackChannel USI 2 Out LW")
        MuxControlDAC4.pcboMuxItems.Add("MtM StM USI 6 Low Word")
        MuxControlDAC4.pcboMuxItems.Add("MtM MtS USI 6 Low Word")
        MuxControlDAC4.pcboMuxItems.Add("MultDeviation SignalsComp")
        'HardwareIO Mux Input
        Dim basename As String = Strings.Left(HighspeedInputMuxControl1.Name, Len(HighspeedInputMuxControl1.Name) - 1)
        For I As Integer = 1 To 4
            ' The string indexer of ControlCollection searches only the tab page's direct children
            ' by Name and returns Nothing when none matches, so the member access then throws. A
            ' renamed control, or one placed inside a nested container, breaks this loop, and
            ' CType throws if the found control is not a MuxControl.
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Clear()
            ' The tab-page lists and the sign-comp lists open with Disable, while the controller
            ' and DAC lists use Disabled. Any text comparison has to match each list's spelling.
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Disable")
            ' All four high-speed input selectors receive the same 15 labels. Each statement
            ' repeats the lookup by name, and the order of these statements is the order of the
            ' list.
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Low 16Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Up 16Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Low 16Bit")
            ' The 14-bit halves of slave USI 1 and USI 2 come last, at positions 11 to 14. They
            ' follow the 20-bit words at 1 and 2 and the 16-bit master-to-slave and
            ' slave-to-master halves at 3 to 10.
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1  High 14Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1  Low 14Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2  High 14Bit")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2  Low 14Bit")
        Next I

        'ADCMuxInput
        basename = Strings.Left(HighSpeedReturnChannelPreMuxOut1.Name, Len(HighSpeedReturnChannelPreMuxOut1.Name) - 1)
        ' The same name-prefix lookup reaches the two return-channel pre-mux selectors, ending in
        ' 1 and 2. The loop stops at 2, so a control numbered 3 with this prefix would keep
        ' whatever list it already had.
        For I As Integer = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Disable")
            ' Each compensated ADC appears twice, direct then filtered. For ADC n the direct entry
            ' sits at position 2n-1 and the filtered one at 2n; for ADC3 that gives positions 5
            ' and 6, and ADC7 Filter ends the list at 14.
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next I

        'BTB_ADC Slave Input
        basename = Strings.Left(BtB_ADCSlaveToMasterMuxControl1.Name, Len(BtB_ADCSlaveToMasterMuxControl1.Name) - 1)
        ' The two slave-to-master ADC selectors get the same 15 labels, in the same order, as the
        ' return-channel pre-mux selectors above.
        For I As Integer = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next I

        'BtB_ADC Master Input
        basename = Strings.Left(BtB_ADCMasterToSlaveMuxControl1.Name, Len(BtB_ADCMasterToSlaveMuxControl1.Name) - 1)
        ' The master-to-slave ADC selectors repeat that 15-label list and then add one more entry.
        For I As Integer = 1 To 2
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
            ' Comp. ADC8 Filter is added only to this family, at position 15, with no direct
            ' counterpart. These lists therefore hold 16 entries, against 15 in the other ADC
            ' selector families.
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC8 Filter")
        Next I

        'HardwareIO Mux Output
        basename = Strings.Left(HighspeedOutputMuxControl1.Name, Len(HighspeedOutputMuxControl1.Name) - 1)
        ' The four high-speed output selectors share 15 labels inside the loop. A sixteenth entry
        ' that differs by control is appended after the loop.
        For I As Integer = 1 To 4
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Disable")
            ' ADC MUX A and ADC MUX B take positions 1 and 2. The controller signals follow as two
            ' runs of six: controller 1 at positions 3 to 8 and controller 2 at 9 to 14, each in
            ' the order set value, actual value, difference, PI part, adder 1, adder 2.
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
        Next I
        ' These four appends rely on basename still holding the output-selector prefix, and they
        ' must stay after the loop, whose Clear would otherwise remove them. Each control gets one
        ' extra entry at position 15: controls 1 and 3 get the slave USI 1 20-bit word, and
        ' controls 2 and 4 get the USI 2 word.
        CType(TabHighspeedConfiguartion.Controls(basename & Format(1, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(basename & Format(2, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        CType(TabHighspeedConfiguartion.Controls(basename & Format(3, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(basename & Format(4, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")

        'SlaveToMaster Mux Output
        basename = Strings.Left(BtB_SlaveToMasterMuxControl1.Name, Len(BtB_SlaveToMasterMuxControl1.Name) - 1)
        ' The slave-to-master output selectors receive the same 15 shared labels as the high-speed
        ' output selectors, found the same way by name prefix.
        For I As Integer = 1 To 4
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
        Next I
        ' As with the high-speed output selectors, the sixteenth entry alternates USI 1 and USI 2
        ' across controls 1 to 4 and has to follow the loop's Clear.
        CType(TabHighspeedConfiguartion.Controls(basename & Format(1, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(basename & Format(2, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        CType(TabHighspeedConfiguartion.Controls(basename & Format(3, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(basename & Format(4, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        'MasterToSlave Mux Output
        basename = Strings.Left(BtB_MasterToSlaveMuxControl1.Name, Len(BtB_MasterToSlaveMuxControl1.Name) - 1)
        ' The master-to-slave output family is the third to get this identical list. A label
        ' change meant for all three families has to be made in each loop.
        For I As Integer = 1 To 4
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Clear()
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Disable")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            CType(TabHighspeedConfiguartion.Controls(basename & Format(I, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
        Next I
        ' basename was reassigned just above, so these appends go to the master-to-slave controls,
        ' not the slave-to-master ones, following the same alternation of USI 1 and USI 2.
        CType(TabHighspeedConfiguartion.Controls(basename & Format(1, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(basename & Format(2, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        CType(TabHighspeedConfiguartion.Controls(basename & Format(3, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        CType(TabHighspeedConfiguartion.Controls(basename & Format(4, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        'Sign Comp Input Mux Contrls
        mux_SignCompInput1.pcboMuxItems.Clear()
        ' The two sign-comp input selectors are plain fields, each reset and given 15 labels. The
        ' four high-speed inputs sit at positions 1 to 4, the HS ADC channels at 5 to 8, and the
        ' direct ADC channels at 9 to 14.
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

        ' The second sign-comp selector repeats the first one's list exactly, so both can select
        ' the same input at the same position.
        mux_SignCompInput2.pcboMuxItems.Clear()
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
    End Sub
    
End Class
End Namespace
