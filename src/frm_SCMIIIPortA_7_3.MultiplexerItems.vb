' Fills the option lists of the form's signal-selector controls with the fixed signal names each
' selector offers. The single method rebuilds every list in place. It calls Clear on a control's
' pcboMuxItems and then Adds the entries in a set order. Controls with fixed names are filled
' directly. The numbered groups on TabHighspeedConfiguartion are found at run time by building
' each name from the "1" member of the group. Because each list is cleared before it is refilled,
' calling the method again yields the same lists rather than doubled ones.
Imports NationalInstruments.NI4882
Imports Power_Config_Advanced.Module1
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Takes no input and returns nothing; it works only on the form's existing controls, so they
    ''' must already be created when it runs. Each block follows the same pattern: Clear, then Add
    ''' in order. A list's positions therefore depend only on the order of the Add calls below it.
    ''' Inserting or removing an entry in the middle shifts the position of every later entry in
    ''' that list.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()
        '---------------------------------------------------------------------------Controller1-------------------------------------------------------------------------------
        '-------------------------------------------------Controller1--Setvalue-----------------------------------------------------
        MuxControlController1SetValue.pcboMuxItems.Clear()
        ' Position 0 holds "Disabled" in the blocks that use fixed control names. The numbered
        ' groups and the mux_ controls further down use the spelling "Disable" instead, so any
        ' lookup by text has to match the spelling of that particular list.
        MuxControlController1SetValue.pcboMuxItems.Add("Disabled")
        ' Only the set-value and actual-value lists of both controllers contain
        ' FSP_030_SetValue_A, and it sits at position 1 in each of them.
        MuxControlController1SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_C")
        MuxControlController1SetValue.pcboMuxItems.Add("Highspeed_Input_D")
        ' The four HS_ADC entries sit at positions 6 to 9 in this list. The same four names, with
        ' the same connector labels, reappear at positions 6 to 9 in both controllers'
        ' actual-value lists and in controller 2's set-value list.
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController1SetValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        ' This list ends at position 10, giving 11 entries. Its last entry differs from the
        ' actual-value list's last entry only in the words "SetValue" versus "ActValue".
        MuxControlController1SetValue.pcboMuxItems.Add("ADCVal C1 As SetValue")
        '-------------------------------------------------Controller 1 ACTUALVALUE-----------------------------------------------------
        MuxControlController1ActualValue.pcboMuxItems.Clear()
        ' Positions 0 to 9 match the set-value list above exactly. Only position 10 differs.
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
        '--------------------------------------------------Controller 1 - Adder 1 Mux 1--------------------------------------------------
        MuxControlController1Adder1Mux1.pcboMuxItems.Clear()
        ' Each adder input list has 13 entries. Positions 1 to 4 are the module set values, 5 to 8
        ' are the high-speed inputs, and 9 and 10 are the PI parts of both controllers.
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
        ' Positions 11 and 12 of controller 1's adder lists name controller 2's adder outputs.
        ' Controller 2's adder lists do the reverse. So the same position refers to the other
        ' controller's adders depending on which list it is in.
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlController1Adder1Mux1.pcboMuxItems.Add("Contr.2 Adder 2 Out")
        '--------------------------------------------------Controller1--Adder1--Mux2------------------------------------------------------
        MuxControlController1Adder1Mux2.pcboMuxItems.Clear()
        ' This list is identical, entry for entry, to Adder 1 Mux 1 above. The two controllers'
        ' adder lists differ only at positions 11 and 12.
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
        '-------------------------------------------------------Controller 1 - Adder 2 Mux 1----------------------------------------------------------
        MuxControlController1Adder2Mux1.pcboMuxItems.Clear()
        ' This list is the same 13-entry list as the two Adder 1 inputs of controller 1.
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
        '-------------------------------------------------------Controller 1 - Adder 2 Mux 2----------------------------------------------------------
        MuxControlController1Adder2Mux2.pcboMuxItems.Clear()
        ' This list is again the same 13 entries, which completes controller 1's four adder input
        ' lists.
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
        '------------------------------------------------------------------------------Controller 2----------------------------------------------------------------------------------------
        '-------------------------------------------------Controller2--Setvalue-----------------------------------------------------
        MuxControlController2SetValue.pcboMuxItems.Clear()
        ' Controller 2's set-value list also has 11 entries. Positions 4 and 5 hold controller 1's
        ' adder outputs where controller 1's set-value list has Highspeed_Input_C and
        ' Highspeed_Input_D. For example, position 4 means Controller1_Adder1 here but
        ' Highspeed_Input_C in MuxControlController1SetValue.
        MuxControlController2SetValue.pcboMuxItems.Add("Disabled")
        MuxControlController2SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlController2SetValue.pcboMuxItems.Add("Highspeed_Input_A")
        MuxControlController2SetValue.pcboMuxItems.Add("Highspeed_Input_B")
        ' These two entries replace Highspeed_Input_C and Highspeed_Input_D. That keeps the list
        ' length at 11, so HS_ADC_1 stays at position 6 in both controllers' set-value lists.
        MuxControlController2SetValue.pcboMuxItems.Add("Controller1_Adder1")
        MuxControlController2SetValue.pcboMuxItems.Add("Controller1_Adder2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_3 X36.2")
        MuxControlController2SetValue.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlController2SetValue.pcboMuxItems.Add("ADCVal C2 As SetValue")
        '-------------------------------------------------Controller 2 ACTUALVALUE-----------------------------------------------------
        MuxControlController2ActualValue.pcboMuxItems.Clear()
        ' Unlike controller 2's set-value list, this actual-value list keeps Highspeed_Input_C and
        ' Highspeed_Input_D at positions 4 and 5. It matches controller 1's actual-value list
        ' except for the controller number in its last entry.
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
        '--------------------------------------------------Controller 2 - Adder 1 Mux 1--------------------------------------------------
        MuxControlController2Adder1Mux1.pcboMuxItems.Clear()
        ' Controller 2's adder lists are the same as controller 1's up to position 10. Positions
        ' 11 and 12 then name controller 1's adder outputs.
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
        ' These two entries are the mirror of the "Contr.2 Adder" entries in controller 1's adder
        ' lists, so each controller's adders can take the other's adder outputs.
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlController2Adder1Mux1.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        '--------------------------------------------------Controller 2 - Adder 1 Mux 2--------------------------------------------------
        MuxControlController2Adder1Mux2.pcboMuxItems.Clear()
        ' This list is the same 13 entries as controller 2's Adder 1 Mux 1.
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
        '-------------------------------------------------------Controller 2 - Adder 2 Mux 1----------------------------------------------------------
        MuxControlController2Adder2Mux1.pcboMuxItems.Clear()
        ' This list is the same 13 entries again, for the first input of controller 2's second
        ' adder.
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
        '-------------------------------------------------------Controller 2 - Adder 2 Mux 2----------------------------------------------------------
        MuxControlController2Adder2Mux2.pcboMuxItems.Clear()
        ' This is the last of the eight adder input lists; it matches the three other controller 2
        ' adder lists.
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
        '-------------------------------------------------------MuxControlDAC1------------------------------------------------------
        MuxControlDAC1.pcboMuxItems.Clear()
        ' DAC1's list has 13 entries, positions 0 to 12. DAC2, DAC3 and DAC4 each have 15. So
        ' "MultDeviation SignalsComp", the last entry in all four lists, sits at position 12 here
        ' and at position 14 in the other three.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlDAC1.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        ' The two compensated-ADC entries here (ADC1 X7, ADC2 X41) follow the same
        ' ADC-to-connector pairing as the "Direkt" entries of the mux_SignCompInput lists further
        ' down.
        MuxControlDAC1.pcboMuxItems.Add("Comp. ADC1 Filter X7")
        MuxControlDAC1.pcboMuxItems.Add("Comp. ADC2 Filter X41")
        MuxControlDAC1.pcboMuxItems.Add("HS_ADC_1 X13.2")
        MuxControlDAC1.pcboMuxItems.Add("Highspeed_Input_A")
        ' DAC1 carries the high words (HW, "High Word") of back channel USI 1 and of both USI 5
        ' directions. DAC2 carries the matching low words at its own positions 11 to 13.
        MuxControlDAC1.pcboMuxItems.Add("BackChannel USI 1 Out HW")
        MuxControlDAC1.pcboMuxItems.Add("MtM StM USI 5 High Word")
        MuxControlDAC1.pcboMuxItems.Add("MtM MtS USI 5 High Word")
        MuxControlDAC1.pcboMuxItems.Add("MultDeviation SignalsComp")
        '-------------------------------------------------------MuxControlDAC2------------------------------------------------------
        MuxControlDAC2.pcboMuxItems.Clear()
        ' DAC2 lists controller 1's actual-value mux and the first-input muxes of its adders at
        ' positions 1 to 3. Positions 4 to 6 give the same three signals for controller 2.
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Adder.1 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.1 Adder.2 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Adder.1 Mux 1 Out")
        MuxControlDAC2.pcboMuxItems.Add("Contr.2 Adder.2 Mux 1 Out")
        ' DAC2 takes compensated ADC3 and ADC4. DAC1 took ADC1 and ADC2, and DAC3 takes ADC5 and
        ' ADC6, so the ADCs are spread two per DAC list.
        MuxControlDAC2.pcboMuxItems.Add("Comp. ADC3 Filter X8")
        MuxControlDAC2.pcboMuxItems.Add("Comp. ADC4 Filter X42")
        ' HS_ADC_2 and Highspeed_Input_B sit at positions 9 and 10 here. DAC3 and DAC4 place
        ' HS_ADC_3/C and HS_ADC_4/D at those same positions.
        MuxControlDAC2.pcboMuxItems.Add("HS_ADC_2 X13.3")
        MuxControlDAC2.pcboMuxItems.Add("Highspeed_Input_B")
        MuxControlDAC2.pcboMuxItems.Add("BackChannel USI 1 Out LW")
        MuxControlDAC2.pcboMuxItems.Add("MtM StM USI 5 Low Word")
        MuxControlDAC2.pcboMuxItems.Add("MtM MtS USI 5 Low Word")
        MuxControlDAC2.pcboMuxItems.Add("MultDeviation SignalsComp")
        '------------------------------------------------------MuxControlDAC3---------------------------------------------------
        MuxControlDAC3.pcboMuxItems.Clear()
        ' DAC3 mirrors DAC2's layout. It uses each controller's difference signal and the
        ' second-input muxes of its adders in place of the actual-value mux and the first-input
        ' muxes.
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
        ' The USI 2 back channel and both USI 6 directions appear here as high words. DAC4 lists
        ' the matching low words at positions 11 to 13.
        MuxControlDAC3.pcboMuxItems.Add("BackChannel USI 2 Out HW")
        MuxControlDAC3.pcboMuxItems.Add("MtM StM USI 6 High Word")
        MuxControlDAC3.pcboMuxItems.Add("MtM MtS USI 6 High Word")
        MuxControlDAC3.pcboMuxItems.Add("MultDeviation SignalsComp")
        '-----------------------------------------------------------------MuxControlDAC4------------------------------------------------------
        MuxControlDAC4.pcboMuxItems.Clear()
        ' DAC4 offers the PI parts and both adder outputs of each controller at positions 1 to 6,
        ' in the same two groups of three that DAC2 and DAC3 use.
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("Controller 1 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Contr.1 Adder 1 Out")
        MuxControlDAC4.pcboMuxItems.Add("Contr.1 Adder 2 Out")
        MuxControlDAC4.pcboMuxItems.Add("Controller 2 PI Part")
        MuxControlDAC4.pcboMuxItems.Add("Contr.2 Adder 1 Out")
        MuxControlDAC4.pcboMuxItems.Add("Contr.2 Adder 2 Out")
        ' DAC4 has only one compensated ADC entry, at position 7, and unlike the other DAC lists
        ' it carries no connector label.
        MuxControlDAC4.pcboMuxItems.Add("Comp. ADC7 Filter")
        ' "Unused" fills position 8. That puts HS_ADC_4 at position 9, where DAC2 and DAC3 have
        ' their HS_ADC entries. Removing it would move every later DAC4 entry down by one.
        MuxControlDAC4.pcboMuxItems.Add("Unused")
        MuxControlDAC4.pcboMuxItems.Add("HS_ADC_4 X36.3")
        MuxControlDAC4.pcboMuxItems.Add("Highspeed_Input_D")
        MuxControlDAC4.pcboMuxItems.Add("BackChannel USI 2 Out LW")
        MuxControlDAC4.pcboMuxItems.Add("MtM StM USI 6 Low Word")
        MuxControlDAC4.pcboMuxItems.Add("MtM MtS USI 6 Low Word")
        MuxControlDAC4.pcboMuxItems.Add("MultDeviation SignalsComp")
        '---------------------------------------------------------------------HighspeedInputMuxControl---------------------------------------------------------
        Dim iFirstName As String
        ' Dropping the last character of the group's "1" control name gives the stem. For example,
        ' "HighspeedInputMuxControl1" becomes "HighspeedInputMuxControl". This works only while
        ' the numeric suffix is a single digit.
        iFirstName = Microsoft.VisualBasic.Left(HighspeedInputMuxControl1.Name, Len(HighspeedInputMuxControl1.Name) - 1)
        ' Format(i, "0") turns 1 to 4 into "1" to "4" with no padding. Each pass therefore
        ' rebuilds the name of one of HighspeedInputMuxControl1 to HighspeedInputMuxControl4.
        For i As Integer = 1 To 4
            ' The string indexer of a Controls collection searches only the tab's direct children
            ' by name. All four controls must sit directly on TabHighspeedConfiguartion. If a name
            ' is not found, the lookup yields Nothing and the member access throws. If a control
            ' is found but is not a MuxControl, DirectCast throws.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            ' The looked-up groups start with "Disable", not the "Disabled" used in the fixed-name
            ' lists above.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            ' Each high-speed input list has 15 entries: "Disable", the two 20-bit slave USI
            ' channels, eight 16-bit halves of USI 5 and USI 6 (four per direction), and four
            ' 14-bit halves of slave USI 1 and 2.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Up 16Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 5 Low 16Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Up 16Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("MasterToSlave USI 6 Low 16Bit")
            ' The SlaveToMaster entries repeat the MasterToSlave block in the same order: USI 5
            ' up, USI 5 low, USI 6 up, USI 6 low. They occupy positions 7 to 10, against 3 to 6
            ' for MasterToSlave.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Up 16Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 5 Low 16Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Up 16Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("SlaveToMaster USI 6 Low 16Bit")
            ' These four 14-bit entries, at positions 11 to 14, are written with a double space
            ' before "High" and "Low". A lookup by exact text has to include it.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1  High 14Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1  Low 14Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2  High 14Bit")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2  Low 14Bit")
        Next
        '-------------------------------------------------------------------------------------HighSpeedReturnChannelPreMuxOut------------------------------------------
        iFirstName = Microsoft.VisualBasic.Left(HighSpeedReturnChannelPreMuxOut1.Name, Len(HighSpeedReturnChannelPreMuxOut1.Name) - 1)
        For i As Integer = 1 To 2
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            ' For compensated ADC k (k from 1 to 7), the "direct" entry sits at position 2k−1 and
            ' the "Filter" entry at 2k. For example, ADC3 direct is at 5 and ADC3 Filter at 6,
            ' giving 15 entries with "Disable" at 0.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next
        '-------------------------------------------------------------------------BtB_ADCSlaveToMaster--------------------------------------------------------
        iFirstName = Microsoft.VisualBasic.Left(BtB_ADCSlaveToMasterMuxControl1.Name, Len(BtB_ADCSlaveToMasterMuxControl1.Name) - 1)
        For i As Integer = 1 To 2
            ' Same lookup as above, so BtB_ADCSlaveToMasterMuxControl1 and 2 must also be direct
            ' children of TabHighspeedConfiguartion.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
        Next
        '------------------------------------------------------------------BtB_ADCMasterToSlave--------------------------------------------------------------------------------
        iFirstName = Microsoft.VisualBasic.Left(BtB_ADCMasterToSlaveMuxControl1.Name, Len(BtB_ADCMasterToSlaveMuxControl1.Name) - 1)
        For i As Integer = 1 To 2
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC1 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC2 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC3 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC4 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC5 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC6 Filter")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 direct")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC7 Filter")
            ' This 16th entry, at position 15, offers only a filtered ADC8. No "Comp. ADC8 direct"
            ' entry comes before it, so it breaks the direct/filter pairing at positions 2k−1 and
            ' 2k.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Comp. ADC8 Filter")
        Next
        '-------------------------------------------------------------HighspeedOutputMuxControl---------------------------------------------------------
        iFirstName = Microsoft.VisualBasic.Left(HighspeedOutputMuxControl1.Name, Len(HighspeedOutputMuxControl1.Name) - 1)
        For i As Integer = 1 To 4
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            ' The difference entries here are spelled "Difference Mult." and the PI entries
            ' "PI-Part". These differ from the "Difference" and "PI Part" spellings in the DAC and
            ' adder lists.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
        Next
        ' After the loop, each output gets one 16th entry at position 15. Controls 1 and 3 get
        ' slave USI 1 and controls 2 and 4 get slave USI 2. These Adds must come after the loop,
        ' because its Clear would otherwise remove them.
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(1, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(2, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(3, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(4, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        '--------------------------------------------------------------------BtB_SlaveToMaster----------------------------------------------------------
        iFirstName = Microsoft.VisualBasic.Left(BtB_SlaveToMasterMuxControl1.Name, Len(BtB_SlaveToMasterMuxControl1.Name) - 1)
        For i As Integer = 1 To 4
            ' The Clear in each pass empties only the current control. The extra entries for all
            ' four are added after the loop ends.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
        Next
        ' This repeats the odd/even split. BtB_SlaveToMasterMuxControl1 and 3 end with slave USI
        ' 1, while 2 and 4 end with slave USI 2, each at position 15.
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(1, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(2, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(3, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(4, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        '-------------------------------------------------------------------BtB_MasterToSlave----------------------------------------------------------
        iFirstName = Microsoft.VisualBasic.Left(BtB_MasterToSlaveMuxControl1.Name, Len(BtB_MasterToSlaveMuxControl1.Name) - 1)
        For i As Integer = 1 To 4
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Clear()
            ' This is the same 15 common entries as the two groups above.
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Disable")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX A")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("ADC MUX B")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Setvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Actualvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Difference Mult.")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 1 PI-Part")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 1 Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.1 Adder 2 Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Setvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Actualvalue Mux Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Difference Mult.")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Controller 2 PI-Part")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 1 Out")
            DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(i, "0")), MuxControl).pcboMuxItems.Add("Contr.2 Adder 2 Out")
        Next
        ' The same odd/even USI 1 and USI 2 split is applied to the MasterToSlave group, at
        ' position 15 of each list.
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(1, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(2, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(3, "0")), MuxControl).pcboMuxItems.Add("Slave USI 1 20Bit")
        DirectCast(TabHighspeedConfiguartion.Controls(iFirstName & Format(4, "0")), MuxControl).pcboMuxItems.Add("Slave USI 2 20Bit")

        ' The two sign-compensation input lists have 15 entries each. Position 0 is "Disable",
        ' positions 1 to 4 are high-speed inputs A to D, 5 to 8 are HS_ADC_1 to HS_ADC_4, and 9 to
        ' 14 are ADC1 to ADC6. ADC7 is not offered.
        mux_SignCompInput1.pcboMuxItems.Clear()
        mux_SignCompInput1.pcboMuxItems.Add("Disable")
        mux_SignCompInput1.pcboMuxItems.Add("Highspeed_Input_A")
        mux_SignCompInput1.pcboMuxItems.Add("Highspeed_Input_B")
        mux_SignCompInput1.pcboMuxItems.Add("Highspeed_Input_C")
        mux_SignCompInput1.pcboMuxItems.Add("Highspeed_Input_D")
        mux_SignCompInput1.pcboMuxItems.Add("HS_ADC_1 X13.2")
        mux_SignCompInput1.pcboMuxItems.Add("HS_ADC_2 X13.3")
        mux_SignCompInput1.pcboMuxItems.Add("HS_ADC_3 X36.2")
        mux_SignCompInput1.pcboMuxItems.Add("HS_ADC_4 X36.3")
        ' The ADC-to-connector pairs here (ADC1 X7, ADC2 X41, ADC3 X8, ADC4 X42, ADC5 X9, ADC6
        ' X43) match those in the "Comp. ADC… Filter" entries of DAC1 to DAC3.
        mux_SignCompInput1.pcboMuxItems.Add("ADC1_Direkt X7")
        mux_SignCompInput1.pcboMuxItems.Add("ADC2_Direkt X41")
        mux_SignCompInput1.pcboMuxItems.Add("ADC3_Direkt X8")
        mux_SignCompInput1.pcboMuxItems.Add("ADC4_Direkt X42")
        mux_SignCompInput1.pcboMuxItems.Add("ADC5_Direkt X9")
        mux_SignCompInput1.pcboMuxItems.Add("ADC6_Direkt X43")

        ' The second sign-compensation input gets exactly the same list as the first, so any
        ' position means the same signal in both.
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

        ' The four mux_ADCVal lists each hold the same 15 entries as the return-channel pre-mux
        ' group. "Disable" is at 0, then direct/filter pairs for compensated ADC1 to ADC7, with
        ' ADC k direct at position 2k−1.
        mux_ADCValAsSetVal_C1.pcboMuxItems.Clear()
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

        ' This is the actual-value counterpart for controller 1, with the same list as the
        ' set-value one above.
        mux_ADCValAsActVal_C1.pcboMuxItems.Clear()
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

        ' This is controller 2's set-value ADC list, identical to controller 1's.
        mux_ADCValAsSetVal_C2.pcboMuxItems.Clear()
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

        ' This is the last list filled. Controller 2's actual-value ADC list repeats the same 15
        ' entries, ending with ADC7 Filter at position 14.
        mux_ADCValAsActVal_C2.pcboMuxItems.Clear()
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
