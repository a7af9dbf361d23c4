Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_0
    Inherits System.Windows.Forms.Form

    '25.02.16 Die Module in der USI ist immer an derselben Position, deswegen definieren wir die Position am Anfang

#Region "Write ICJX Chips"

    ''' <summary>
    ''' Queues five writes to the same command name, "FSP072_ICJX_WR_Config". They enter the USB
    ''' send buffer in the order written here, so the chip receives them in that order. Reordering
    ''' these lines changes the sequence the chip sees.
    ''' </summary>
    Private Sub WriteFSP072_Configure_ICJX_Chip()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "760000") 'BIC 16bit: READ DATA: Nothing. Write Data: no reset
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "6C0000") 'LN2 Phase and Amplifier
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "780A55") 'XPU SSR
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "6E0000") 'ZCB buffer register mode
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "000F0F")
    End Sub

    ''' <summary>
    ''' Each list is cleared before it is filled, so calling this again does not duplicate entries.
    ''' An item's position in a list is its index in the combo box. Inserting, removing or moving an
    ''' item changes the index of every item after it. The trailing code comments do not always
    ''' match the position: in the DAC and sending lists, "I Load" is marked 15 but comes before
    ''' "ZeroField ActValue (16b)", which is marked 14.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()
        'Für jeden Multiplexer alles was geht

        'mxc_SetValue
        mxc_SetValue.pcboMuxItems.Clear()
        mxc_SetValue.pcboMuxItems.Add("Disabled") 'MuxItem_Disabled (0b000000)
        mxc_SetValue.pcboMuxItems.Add("FSP_030_SetValue_A") '000001 FSP_030_SetValue_A
        mxc_SetValue.pcboMuxItems.Add("FSP_031_SetValue_B") '000010 FSP_030_SetValue_B
        mxc_SetValue.pcboMuxItems.Add("High Speed Input A") '000100 Incoming HS Value (Up or Dw)
        mxc_SetValue.pcboMuxItems.Add("High Speed Input B") '000101 Incoming HS Value (Up or Dw)

        'mxc_lActualValue
        mxc_lActualValue.pcboMuxItems.Clear()
        mxc_lActualValue.pcboMuxItems.Add("Disabled") 'MuxItem_Disabled (0b000000)
        mxc_lActualValue.pcboMuxItems.Add("ZeroField ActValue (16b)") '000001 'not a valid command MuxItem_ZeroField_Act_Value_16b 
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value Average") '000010 Field Act Value Average
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value (18b)") '000011 'not a valid command MuxItem_Field_Act_Value_18b (not fused)

        mxc_lActualValue.pcboMuxItems.Add("Field Act Value Calibrated") '000100 Field ActValue Calibrated (used in ZFC and FCC)
        mxc_lActualValue.pcboMuxItems.Add("FSP_030_SetValue_A") '000101 FSP_030_SetValue_A
        mxc_lActualValue.pcboMuxItems.Add("FSP_031_SetValue_B") '000110 FSP_030_SetValue_B
        mxc_lActualValue.pcboMuxItems.Add("High Speed Input A") '000111 Incoming HS Value (Up or Dw)
        mxc_lActualValue.pcboMuxItems.Add("High Speed Input B") '001000 Incoming HS Value (Up or Dw)
        mxc_lActualValue.pcboMuxItems.Add("I Load") '001010 I Load

        'mxc_Adder1
        mxc_Adder1.pcboMuxItems.Clear()
        mxc_Adder1.pcboMuxItems.Add("Disabled") '000000 MuxItem_Disabled (0b000000)
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_PI_Part") '000001 Controller 1 PI Output (14b)
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_P_Part") '000010   P-Part   
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_I_Part") '000011   I-Part  
        mxc_Adder1.pcboMuxItems.Add("FSP_030_SetValue_A") '100100 FSP_030_SetValue_A
        mxc_Adder1.pcboMuxItems.Add("FSP_031_SetValue_B") '000101 FSP_030_SetValue_B

        'mxc_Adder2
        mxc_Adder2.pcboMuxItems.Clear()
        mxc_Adder2.pcboMuxItems.Add("Disabled") '00000 MuxItem_Disabled (0b000000)
        ' The three "Unused" entries fill positions 1 to 3. They keep FSP_030_SetValue_A and
        ' FSP_031_SetValue_B at positions 4 and 5, the same positions they have in mxc_Adder1.
        mxc_Adder2.pcboMuxItems.Add("Unused") '100001 Controller 1 PI Output (14b)
        mxc_Adder2.pcboMuxItems.Add("Unused") '000010   P-Part   
        mxc_Adder2.pcboMuxItems.Add("Unused") '000011   I-Part  
        mxc_Adder2.pcboMuxItems.Add("FSP_030_SetValue_A") '000100 FSP_030_SetValue_A
        mxc_Adder2.pcboMuxItems.Add("FSP_031_SetValue_B") '000101 FSP_030_SetValue_B

        'ZfcCmdGenControl.cbo_CmdGenInpu1tSel
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu1tSel_Items.Clear()
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu1tSel_Items.Add("Disabled") '00 Multiplexeritem SetValue Hyst CompOut
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu1tSel_Items.Add("I_SetVal HystCompOut") '01 Multiplexeritem SetValue Hyst CompOut
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu1tSel_Items.Add("Ext I_Act CompOut") '10 Multiplexeritem External I_Act Hyst CompOut
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu1tSel_Items.Add("I_ActVal HystCompOut") '11 Multiplexeritem ActVal Hyst CompOut

        'ZfcCmdGenControl.cbo_CmdGenInpu2tSel
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu2tSel_Items.Clear()
        ' Input 2 offers the same three comparator outputs as input 1, but in reverse order after
        ' "Disabled". The same index therefore selects a different signal on the two inputs. For
        ' example, index 1 is "I_SetVal HystCompOut" on input 1 but "I_ActVal HystCompOut" on
        ' input 2.
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu2tSel_Items.Add("Disabled") ' MuxItem_Disabled (0b000000)
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu2tSel_Items.Add("I_ActVal HystCompOut") '00 Multiplexeritem ActVal Hyst CompOut
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu2tSel_Items.Add("Ext I_Act CompOut") '01 Multiplexeritem External I_Act Hyst CompOut
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu2tSel_Items.Add("I_SetVal HystCompOut") '10 Multiplexeritem SetValue Hyst CompOut

        'MuxControlDAC1
        MuxControlDAC1.pcboMuxItems.Clear()
        ' All four DAC lists get the same sixteen entries in the same order, positions 0 to 15. A
        ' given index then means the same signal on every DAC, which only holds while the four
        ' lists are changed together.
        MuxControlDAC1.pcboMuxItems.Add("Disabled") '0 MuxItem_Disabled (0b000000)
        MuxControlDAC1.pcboMuxItems.Add("High Speed Input A") '1 Incoming HS Dt Up or Dw
        MuxControlDAC1.pcboMuxItems.Add("High Speed Input B") '2 Incoming HS Dt Up or Dw
        MuxControlDAC1.pcboMuxItems.Add("SetValue Ctrl 1") '3 Multiplexeritem Controller 1 SetValue CH1
        MuxControlDAC1.pcboMuxItems.Add("ActValue Ctrl 1") '4 Multiplexeritem Controller 1 Actvalue CH1
        MuxControlDAC1.pcboMuxItems.Add("Multiplied Dev Ctrl 1") '5 Multiplexeritem Charcteristics out 1 Ch1
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_P_Part") '6 Multiplexeritem Controller 1 P-Part
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_I_Part") '7 Multiplexeritem (I-Part Clipping_X-Value)_Ch1 
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_PI_Part") '8 Multiplexeritem PI_Output_Ch1 
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value Calibrated") '9 Multiplexeritem Field_ActValue_Calibrated
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value CompNegIn") '10 Multiplexeritem Field_ActualValue_CompNegIn
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value CompPosIn") '11 Multiplexeritem Field_ActualValue_CompPosIn
        MuxControlDAC1.pcboMuxItems.Add("U_ZW") '12 Multiplexeritem U_ZW
        MuxControlDAC1.pcboMuxItems.Add("Incoming ADC Value") '13 Multiplexeritem Incoming_ADC_Value
        MuxControlDAC1.pcboMuxItems.Add("I Load") '15 Multiplexeritem I Load
        MuxControlDAC1.pcboMuxItems.Add("ZeroField ActValue (16b)") '14 Multiplexeritem ZeroField_ActValue(16b) 

        'MuxControlDAC2
        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled") '0 MuxItem_Disabled (0b000000)
        MuxControlDAC2.pcboMuxItems.Add("High Speed Input A") '1 Incoming HS Dt Up or Dw
        MuxControlDAC2.pcboMuxItems.Add("High Speed Input B") '2 Incoming HS Dt Up or Dw
        MuxControlDAC2.pcboMuxItems.Add("SetValue Ctrl 1") '3 Multiplexeritem Controller 1 SetValue CH1
        MuxControlDAC2.pcboMuxItems.Add("ActValue Ctrl 1") '4 Multiplexeritem Controller 1 Actvalue CH1
        MuxControlDAC2.pcboMuxItems.Add("Multiplied Dev Ctrl 1") '5 Multiplexeritem Charcteristics out 1 Ch1
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_P_Part") '6 Multiplexeritem Controller 1 P-Part
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_I_Part") '7 Multiplexeritem (I-Part Clipping_X-Value)_Ch1 
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_PI_Part") '8 Multiplexeritem PI_Output_Ch1 
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value Calibrated") '9 Multiplexeritem Field_ActValue_Calibrated
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value CompNegIn") '10 Multiplexeritem Field_ActualValue_CompNegIn
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value CompPosIn") '11 Multiplexeritem Field_ActualValue_CompPosIn
        MuxControlDAC2.pcboMuxItems.Add("U_ZW") '12 Multiplexeritem U_ZW
        MuxControlDAC2.pcboMuxItems.Add("Incoming ADC Value") '13 Multiplexeritem Incoming_ADC_Value
        MuxControlDAC2.pcboMuxItems.Add("I Load") '15 Multiplexeritem I Load
        MuxControlDAC2.pcboMuxItems.Add("ZeroField ActValue (16b)") '14 Multiplexeritem ZeroField_ActValue(16b) 

        'MuxControlDAC3
        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled") '0 MuxItem_Disabled (0b000000)
        MuxControlDAC3.pcboMuxItems.Add("High Speed Input A") '1 Incoming HS Dt Up or Dw
        MuxControlDAC3.pcboMuxItems.Add("High Speed Input B") '2 Incoming HS Dt Up or Dw
        MuxControlDAC3.pcboMuxItems.Add("SetValue Ctrl 1") '3 Multiplexeritem Controller 1 SetValue CH1
        MuxControlDAC3.pcboMuxItems.Add("ActValue Ctrl 1") '4 Multiplexeritem Controller 1 Actvalue CH1
        MuxControlDAC3.pcboMuxItems.Add("Multiplied Dev Ctrl 1") '5 Multiplexeritem Charcteristics out 1 Ch1
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_P_Part") '6 Multiplexeritem Controller 1 P-Part
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_I_Part") '7 Multiplexeritem (I-Part Clipping_X-Value)_Ch1 
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_PI_Part") '8 Multiplexeritem PI_Output_Ch1 
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value Calibrated") '9 Multiplexeritem Field_ActValue_Calibrated
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value CompNegIn") '10 Multiplexeritem Field_ActualValue_CompNegIn
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value CompPosIn") '11 Multiplexeritem Field_ActualValue_CompPosIn
        MuxControlDAC3.pcboMuxItems.Add("U_ZW") '12 Multiplexeritem U_ZW
        MuxControlDAC3.pcboMuxItems.Add("Incoming ADC Value") '13 Multiplexeritem Incoming_ADC_Value
        MuxControlDAC3.pcboMuxItems.Add("I Load") '15 Multiplexeritem I Load
        MuxControlDAC3.pcboMuxItems.Add("ZeroField ActValue (16b)") '14 Multiplexeritem ZeroField_ActValue(16b) 

        'MuxControlDAC4
        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled") '0 MuxItem_Disabled (0b000000)
        MuxControlDAC4.pcboMuxItems.Add("High Speed Input A") '1 Incoming HS Dt Up or Dw
        MuxControlDAC4.pcboMuxItems.Add("High Speed Input B") '2 Incoming HS Dt Up or Dw
        MuxControlDAC4.pcboMuxItems.Add("SetValue Ctrl 1") '3 Multiplexeritem Controller 1 SetValue CH1
        MuxControlDAC4.pcboMuxItems.Add("ActValue Ctrl 1") '4 Multiplexeritem Controller 1 Actvalue CH1
        MuxControlDAC4.pcboMuxItems.Add("Multiplied Dev Ctrl 1") '5 Multiplexeritem Charcteristics out 1 Ch1
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_P_Part") '6 Multiplexeritem Controller 1 P-Part
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_I_Part") '7 Multiplexeritem (I-Part Clipping_X-Value)_Ch1 
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_PI_Part") '8 Multiplexeritem PI_Output_Ch1 
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value Calibrated") '9 Multiplexeritem Field_ActValue_Calibrated
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value CompNegIn") '10 Multiplexeritem Field_ActualValue_CompNegIn
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value CompPosIn") '11 Multiplexeritem Field_ActualValue_CompPosIn
        MuxControlDAC4.pcboMuxItems.Add("U_ZW") '12 Multiplexeritem U_ZW
        MuxControlDAC4.pcboMuxItems.Add("Incoming ADC Value") '13 Multiplexeritem Incoming_ADC_Value
        MuxControlDAC4.pcboMuxItems.Add("I Load") '15 Multiplexeritem I Load
        MuxControlDAC4.pcboMuxItems.Add("ZeroField ActValue (16b)") '14 Multiplexeritem ZeroField_ActValue(16b) 

        'MuxControl_HighspeedInput_A
        MuxControl_HighspeedInput_A.pcboMuxItems.Clear()
        ' High-speed inputs A and B get identical lists, so the same index selects the same source
        ' on both.
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Disabled") '000000 MuxItem_Disabled (0b000000)
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt(20b)") '000001 Incoming HS Value (Up or Dw)
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt Up (14b)") '000010 Incoming HS Value (Up only)
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt Dw (14b)") '000011Incoming HS Value (Dw only)
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_030_SetValue_A") '100100 FSP_030_SetValue_A 
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_031_SetValue_B") '100101 FSP_030_SetValue_B

        'MuxControl_HighspeedInput_B
        MuxControl_HighspeedInput_B.pcboMuxItems.Clear()
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Disabled") '000000 MuxItem_Disabled (0b000000)
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt(20b)") '000001 Incoming HS Value (Up or Dw)
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt Up (14b)") '000010 Incoming HS Value (Up only)
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt Dw (14b)") '000011Incoming HS Value (Dw only)
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_030_SetValue_A") '100100 FSP_030_SetValue_A 
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_031_SetValue_B") '100101 FSP_030_SetValue_B


        'MuxControl_SendingHS_USI1_Up 
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Clear()
        ' The Up and Dw sending lists are identical except at position 2: Up takes "High Speed
        ' Input A" and Dw takes "High Speed Input B". Every other position has the same signal in
        ' both lists.
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Disabled") '0x00 - not used in C code     MuxItem_Disabled (0b000000)
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value (18b)") '0x01 - MuxItem_Field_Act_Value_18b
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("High Speed Input A") '0x02 - MuxItem_HighSpeedTxTriggerInType
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("SetValue Ctrl 1") '0x03 - MuxItem_Set_Value_Ctrl_1
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("ActValue Ctrl 1") '0x04 - MuxItem_Act_Value_Ctrl_1
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Multiplied Dev Ctrl 1") '0x05 - MuxItem_Act_Value_MD_Ctrl_1
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_P_Part") '0x06 - MuxItem_PI1_P_Part
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_I_Part") '0x07 - MuxItem_PI1_I_Part_X_Value  
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_PI_Part") '0x08 - MuxItem_PI1_Output_Rx_Up
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value Calibrated") '0x09 - MuxItem_Field_ActValue_Calibrated
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value CompNegIn") '0x0A - MuxItem_Field_ActualValue_CompNegIn
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value CompPosIn") '0x0B - MuxItem_Field_ActualValue_CompPosIn
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("U_ZW") '0x0C - MuxItem_U_ZW
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Incoming ADC Value") '0x0D - MuxItem_Incoming_ADC_Value
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("I Load") '0x0F - MuxItem_I_Load
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("ZeroField ActValue (16b)") '0x0E - MuxItem_ZeroField_ActValue_16b 

        'MuxControl_SendingHS_USI1_Dw
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Disabled") '0x00 - not used in C code     MuxItem_Disabled (0b000000)
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value (18b)") '0x01 - MuxItem_Field_Act_Value_18b
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("High Speed Input B") '0x02 - MuxItem_HighSpeedTxTriggerInType
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("SetValue Ctrl 1") '0x03 - MuxItem_Set_Value_Ctrl_1
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ActValue Ctrl 1") '0x04 - MuxItem_Act_Value_Ctrl_1
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Multiplied Dev Ctrl 1") '0x05 - MuxItem_Act_Value_MD_Ctrl_1
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_P_Part") '0x06 - MuxItem_PI1_P_Part
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_I_Part") '0x07 - MuxItem_PI1_I_Part_X_Value  
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_PI_Part") '0x08 - MuxItem_PI1_Output_Rx_Up
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value Calibrated") '0x09 - MuxItem_Field_ActValue_Calibrated
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value CompNegIn") '0x0A - MuxItem_Field_ActualValue_CompNegIn
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value CompPosIn") '0x0B - MuxItem_Field_ActualValue_CompPosIn
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("U_ZW") '0x0C - MuxItem_U_ZW
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Incoming ADC Value") '0x0D - MuxItem_Incoming_ADC_Value
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("I Load") '0x0F - MuxItem_I_Load
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ZeroField ActValue (16b)") '0x0E - MuxItem_ZeroField_ActValue_16b 

    End Sub

#End Region

    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' The prefix is the module name, a space, then the USI number and module number in hex
        ' with no separator. "X0" uses only as many digits as needed, so name "ZFC", USI 1 and
        ' module 10 give "ZFC 1A". A number of 16 or more takes two digits.
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' The color and text follow the check state in both directions. The main form is then told the
    ''' new state, using this module's USI and module number, so the module's direct-access tool
    ''' strip entry shows the same state.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If (chk_AddConfigurationToParameters.Checked = True) Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ZFC configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ZFC configuration to parameters"
        End If

        Call frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor( _
            strctModulePosition.iUSINr, _
            strctModulePosition.iModuleNr, _
            chk_AddConfigurationToParameters.Checked)
    End Sub

#Region "Calibration"

    ''' <summary>
    ''' Handles the start and the end of both calibration and data measurement. While either one is
    ''' running, the high-speed back channel is set to "11". When one ends, the whole FSP070/FSP071
    ''' high-speed channel configuration is written again rather than undoing just this one setting.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_uc_StartOrEndOf_xxx_Detected(ByVal sender As Object, ByVal e As Power_Config_Advanced.MyGenericEventArgs) Handles UserControl_ADCCalibration.evt_uc_StartOrEndOfCalibrationDetected, _
    UserControl_ADCCalibration.evt_uc_StartOrEndOfDataMeasurementDetected
        If (e.bBooleanArg = True) Then
            'Calibration (or measurement) running
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                            "FSP070_HS_BackCH_MuxSel", "11") 'MulClk is 2kHz, no back channel data
        Else
            'Calibration Off, back to normal Use
            WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
        End If
    End Sub

#End Region

#Region "Generic ADC Configuration"

    ''' <summary>
    ''' The averaging configuration is sent when this button is clicked. It is built from the
    ''' control states at the moment of the click.
    ''' </summary>
    Private Sub btn_WR_genericADCAvCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WR_genericADCAvCfg.Click
        WriteFSP091_GenericADC_AverageCfg()
    End Sub

    ''' <summary>
    ''' Builds one 8-digit hex string for "FSP091_GenericADC_AverageCfg", two digits per ADC
    ''' channel, in this fixed order: Field Act Value, I Load, External ADC, U_ZW. In each pair the
    ''' first digit comes from the channel's RemOut checkbox and the second is the channel's
    ''' averaging selection index. Moving a checkbox or combo box to another pair would send its
    ''' value in another channel's position.
    ''' </summary>
    Private Sub WriteFSP091_GenericADC_AverageCfg()
        ' Each averaging index must stay between 0 and 15 so that "X1" gives exactly one hex
        ' digit. For example, index 10 becomes "A", but index 16 would give "10" and push every
        ' later field one digit to the right, so the string would no longer be 8 digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_GenericADC_AverageCfg", _
                                          mod_Convert.mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_FieldActVal_RemOut.Checked), 1) & cbo_FieldActVal_AverageSel.SelectedIndex.ToString("X1") & _
                                          mod_Convert.mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_I_Load_RemOut.Checked), 1) & cbo_I_Load_AverageSel.SelectedIndex.ToString("X1") & _
                                          mod_Convert.mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ExtADC_RemOut.Checked), 1) & cbo_ExtADC_AverageSel.SelectedIndex.ToString("X1") & _
                                          mod_Convert.mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_U_ZW_RemOut.Checked), 1) & cbo_U_ZW_AverageSel.SelectedIndex.ToString("X1"))
    End Sub

#End Region

End Class
End Namespace
