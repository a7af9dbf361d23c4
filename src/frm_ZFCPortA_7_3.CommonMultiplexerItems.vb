' Fills the selection lists of the form's multiplexer controls, keeps the interlock name prefix in
' step with the module name, checks a correction-factor entry, updates checkbox colours and
' captions, and queues register writes for one module. Every write goes through
' mod_Events_WriteIntoUSBSendBuffer with "WR", the USI and module numbers from
' strctModulePosition, an FSP register name and a hexadecimal text value. The same
' strctModulePosition numbers also form the interlock name prefix and identify the module to
' frm_Main. The ADC calibration control's start and end events switch FSP070 to a fixed value and
' later rewrite the high-speed channel configuration from the form.
Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Twelve multiplexer controls are filled here, each with its own fixed list. Every list starts
    ''' with "Disabled" at index 0, so position matters more than text. Adder2 holds three identical
    ''' "Unused" entries, which means its text alone cannot tell which position was chosen.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()
        '******************************************************************************
        'Name:          EnterAllCommonMultiplexerItems
        '
        'Description:   All multiplexer items are entered regardless of meaningful use or not
        '               Independent of actual Configuration Variant
        '               Sequence of code must correspond to sequence of FSPs in USI Module
        '
        'Parameters: -
        '
        'Returns:       -
        '
        '
        'Created:       03-04-12
        '******************************************************************************
        mxc_SetValue.pcboMuxItems.Clear()
        mxc_SetValue.pcboMuxItems.Add("Disabled")
        mxc_SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_SetValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        mxc_SetValue.pcboMuxItems.Add("High Speed Input A")
        mxc_SetValue.pcboMuxItems.Add("High Speed Input B")

        ' This ten-entry list repeats the two FSP set values and both high-speed inputs, but at
        ' indices 5 to 8, not at the indices 1 to 4 used in the SetValue list.
        mxc_lActualValue.pcboMuxItems.Clear()
        mxc_lActualValue.pcboMuxItems.Add("Disabled")
        mxc_lActualValue.pcboMuxItems.Add("ZeroField ActValue (16b)")
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value Average")
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value (18b)")
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value Calibrated")
        mxc_lActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_lActualValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        mxc_lActualValue.pcboMuxItems.Add("High Speed Input A")
        mxc_lActualValue.pcboMuxItems.Add("High Speed Input B")
        mxc_lActualValue.pcboMuxItems.Add("I Load")

        ' Adder1's sources are the three controller parts at indices 1 to 3 and the two FSP set
        ' values at indices 4 and 5.
        mxc_Adder1.pcboMuxItems.Clear()
        mxc_Adder1.pcboMuxItems.Add("Disabled")
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_P_Part")
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_I_Part")
        mxc_Adder1.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_Adder1.pcboMuxItems.Add("FSP_031_SetValue_B")

        ' The three "Unused" placeholders keep FSP_030_SetValue_A at index 4 and
        ' FSP_031_SetValue_B at index 5, the same positions as in Adder1. Removing one would shift
        ' both set values down by one index.
        mxc_Adder2.pcboMuxItems.Clear()
        mxc_Adder2.pcboMuxItems.Add("Disabled")
        mxc_Adder2.pcboMuxItems.Add("Unused")
        mxc_Adder2.pcboMuxItems.Add("Unused")
        mxc_Adder2.pcboMuxItems.Add("Unused")
        mxc_Adder2.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_Adder2.pcboMuxItems.Add("FSP_031_SetValue_B")

        ' The four DAC multiplexers get identical 16-entry lists (indices 0 to 15). An entry added
        ' to or moved in one list and not the others makes the same index mean different signals
        ' on different DACs.
        MuxControlDAC1.pcboMuxItems.Clear()
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("High Speed Input A")
        MuxControlDAC1.pcboMuxItems.Add("High Speed Input B")
        MuxControlDAC1.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControlDAC1.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControlDAC1.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControlDAC1.pcboMuxItems.Add("U_ZW")
        MuxControlDAC1.pcboMuxItems.Add("Incoming ADC Value")
        MuxControlDAC1.pcboMuxItems.Add("I Load")
        MuxControlDAC1.pcboMuxItems.Add("ZeroField ActValue (16b)")

        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("High Speed Input A")
        MuxControlDAC2.pcboMuxItems.Add("High Speed Input B")
        MuxControlDAC2.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControlDAC2.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControlDAC2.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControlDAC2.pcboMuxItems.Add("U_ZW")
        MuxControlDAC2.pcboMuxItems.Add("Incoming ADC Value")
        MuxControlDAC2.pcboMuxItems.Add("I Load")
        MuxControlDAC2.pcboMuxItems.Add("ZeroField ActValue (16b)")

        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        MuxControlDAC3.pcboMuxItems.Add("High Speed Input A")
        MuxControlDAC3.pcboMuxItems.Add("High Speed Input B")
        MuxControlDAC3.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControlDAC3.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControlDAC3.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControlDAC3.pcboMuxItems.Add("U_ZW")
        MuxControlDAC3.pcboMuxItems.Add("Incoming ADC Value")
        MuxControlDAC3.pcboMuxItems.Add("I Load")
        MuxControlDAC3.pcboMuxItems.Add("ZeroField ActValue (16b)")

        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("High Speed Input A")
        MuxControlDAC4.pcboMuxItems.Add("High Speed Input B")
        MuxControlDAC4.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControlDAC4.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControlDAC4.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControlDAC4.pcboMuxItems.Add("U_ZW")
        MuxControlDAC4.pcboMuxItems.Add("Incoming ADC Value")
        MuxControlDAC4.pcboMuxItems.Add("I Load")
        MuxControlDAC4.pcboMuxItems.Add("ZeroField ActValue (16b)")

        ' High-speed inputs A and B share the same six-entry list: the incoming 20-bit word, its
        ' 14-bit upper and lower parts, then the two FSP set values.
        MuxControl_HighspeedInput_A.pcboMuxItems.Clear()
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Disabled")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt(20b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt Up (14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt Dw (14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_031_SetValue_B")

        MuxControl_HighspeedInput_B.pcboMuxItems.Clear()
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Disabled")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt(20b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt Up (14b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt Dw (14b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_031_SetValue_B")

        ' From index 3 onward this list matches the DAC lists. Index 1 is the 18-bit field value
        ' instead of input A, and index 2 is the high-speed input of this channel's own side.
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value (18b)")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("High Speed Input A")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("U_ZW")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Incoming ADC Value")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("I Load")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("ZeroField ActValue (16b)")

        ' This list is the same as the Up channel's list except at index 2, where High Speed Input
        ' B takes the place of High Speed Input A.
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value (18b)")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("High Speed Input B")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("U_ZW")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Incoming ADC Value")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("I Load")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ZeroField ActValue (16b)")


    End Sub
    ''' <summary>
    ''' The prefix is rebuilt on every keystroke from the module name, a space, then the USI number
    ''' and the module number in hexadecimal. For example, "ZFC" with USI 2 and module 11 gives "ZFC
    ''' 2B". "X0" uses as many hex digits as the value needs, so numbers of 16 or more add a second
    ''' digit.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' The sender is read instead of the named field, so other text boxes can be added to the
    ''' Handles clause without changing the body.
    ''' </summary>
    Private Sub tbo_xxx_Value_ADC_16b_cor_Leave(sender As Object, e As EventArgs) Handles tbo_AnalogInputValueA_CorFac.Leave
        ' Leave events that fire while the form is still loading are ignored, so values written
        ' during setup are not checked or reformatted.
        If Not bFormCompletelyLoaded Then Exit Sub

        ' DirectCast throws unless the sender is a TextBox, so only TextBox controls may be wired
        ' to this handler.
        With DirectCast(sender, TextBox)
            ' The count passed is the control name's length less four. For
            ' tbo_AnalogInputValueA_CorFac (28 characters) that is 24. The result is used both as
            ' the label in the message and as the value's name.
            Dim sName As String = mod_Functions_StringRight(.Name, .Name.Length - 4)
            ' The box's text is replaced by whatever the check returns, so the user sees the
            ' formatted value, or the checker's result, as soon as focus leaves.
            .Text = mod_Strings_CheckAndFormatValue(.Text, 100, 1, "The " & sName & " value must not", "", "", sName, False)
        End With
    End Sub

    ''' <summary>
    ''' Green with the "Add" caption or yellow with the "Do not add" caption is chosen from the
    ''' checked state alone, so setting Checked in code gives the same result as a click.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ZFC configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ZFC configuration to parameters"
        End If
        ' Called on every change in both directions, passing this module's USI and module numbers
        ' and the new state to frm_Main.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Only the colour and caption change here. Nothing is sent to the module when this box is
    ''' toggled.
    ''' </summary>
    Private Sub chk_MainPC_IPM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_MainPC_IPM.CheckedChanged
        If chk_MainPC_IPM.Checked Then
            chk_MainPC_IPM.BackColor = ProjectWideConstants.cColorLightGreen
            chk_MainPC_IPM.Text = "IPM Main Power Converter"
        Else
            chk_MainPC_IPM.BackColor = ProjectWideConstants.cColorBackGray
            chk_MainPC_IPM.Text = "Generic Main Power Converter"
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both calibration and data measurement events. bBooleanArg chooses between
    ''' a start and an end. The override written at a start lasts only until an end event reaches
    ''' this handler and the configuration is rewritten from the form.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_uc_StartOrEndOf_xxx_Detected(sender As Object, e As MyGenericEventArgs) Handles UserControl_ADCCalibration.evt_uc_StartOrEndOfCalibrationDetected, UserControl_ADCCalibration.evt_uc_StartOrEndOfDataMeasurementDetected
        If e.bBooleanArg Then
            'Start: Redirect ADC Value adder to ADder1 with short pulse (1.2 uS duration)
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_HS_BackCH_MuxSel", "11")
        Else
            'Vice versa
            WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' The button simply forwards to the writer below, so the same register value can also be built
    ''' from other code.
    ''' </summary>
    Private Sub btn_WR_genericADCAvCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WR_genericADCAvCfg.Click
        WriteFSP091_GenericADC_AverageCfg()
    End Sub
    Private Sub WriteFSP091_GenericADC_AverageCfg()
        ' Each averaging digit is the combo box's SelectedIndex in hexadecimal. The order of the
        ' list entries therefore decides the value sent, and an index above 15 would take two
        ' characters and shift every digit after it.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_GenericADC_AverageCfg", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_FieldActVal_RemOut.Checked), 1) & _
                                                                                                                                    cbo_FieldActVal_AverageSel.SelectedIndex.ToString("X1") & _
                                                                                                                                    mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_I_Load_RemOut.Checked), 1) & _
                                                                                                                                    cbo_I_Load_AverageSel.SelectedIndex.ToString("X1") & _
                                                                                                                                    mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ExtADC_RemOut.Checked), 1) & _
                                                                                                                                    cbo_ExtADC_AverageSel.SelectedIndex.ToString("X1") & _
                                                                                                                                    mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_U_ZW_RemOut.Checked), 1) & _
                                                                                                                                    cbo_U_ZW_AverageSel.SelectedIndex.ToString("X1"))
    End Sub
End Class
End Namespace
