' Part of a module settings form that keeps the window alive when the user closes it, styles its
' check boxes and fills the multiplexer and command generator drop-down lists. It also queues
' register writes for one module through mod_Events_WriteIntoUSBSendBuffer. Every write is
' addressed by strctModulePosition.iUSINr and strctModulePosition.iModuleNr, which the interlock
' name prefix also uses. The shared flag FriendGlobal_bReallyCloseTheFormDontMinimizeIt decides
' whether a user close really closes the form, and the handler clears it again after each user
' close. Calibration events from UserControl_ADCCalibration switch the high-speed back channel
' selection and later restore it.
Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'HERE COMES THE CODE TO PREVENT THAT THE USER COLSES THE FORM
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing has any code. Application exit, Task Manager and Windows shutdown
        ' closes fall through with e.Cancel untouched, so those closes always go ahead.
        Select Case e.CloseReason

            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                ' While the flag is False, the close is cancelled and the form is only minimized.
                ' The form object and its state stay alive, so it can be restored later without
                ' building it again.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' A real close detaches the form's handlers through RemoveHandlers before the
                    ' form goes away.
                    RemoveHandlers()
                End If
                ' The flag is cleared after every user close, whichever branch ran. Setting it
                ' once allows exactly one real close, and the next click on the close button
                ' minimizes again.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown

        End Select
    End Sub

    ''' <summary>
    ''' One handler serves both live view check boxes, so the sender decides which box is restyled:
    ''' green with "Live View Enabled" when checked, coral with "Live View Disabled" when not.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged, chk_ControllerLiveView.CheckedChanged
        Dim chkbox As CheckBox
        ' CType throws InvalidCastException if the sender is not a CheckBox. The Handles clause
        ' wires this handler only to the two check boxes.
        chkbox = CType(sender, CheckBox)

        If chkbox.Checked Then
            chkbox.BackColor = cColorLightGreen
            chkbox.Text = "Live View Enabled"
        Else
            chkbox.BackColor = cColorLightCoral
            chkbox.Text = "Live View Disabled"
        End If

    End Sub

    ''' <summary>
    ''' Queues five WR commands to the same FSP072_ICJX_WR_Config register in a fixed order. Each
    ''' call appends one entry to the USB send buffer, so the buffer holds them in the order written
    ''' here.
    ''' </summary>
    Private Sub WriteFSP072_Configure_ICJX_Chip()

        'Send configuration to ICJX
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "760000")
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "6C0000")
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "780A55")
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "6E0000")
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "000F0F")

    End Sub

    ''' <summary>
    ''' Fills the item lists of the multiplexer controls and of the two command generator input
    ''' selectors. Each list is built from scratch, so running this again yields the same contents.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()

        With mxc_SetValue
            ' Clearing before adding keeps repeated calls from piling up duplicate entries in the
            ' list.
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("High Speed Input A")
            .pcboMuxItems.Add("High Speed Input B")
        End With

        With mxc_lActualValue
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ZeroField ActValue (16b)")
            .pcboMuxItems.Add("Field Act Value Average")
            .pcboMuxItems.Add("Field Act Value (18b)")
            .pcboMuxItems.Add("Field Act Value Calibrated")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("High Speed Input A")
            .pcboMuxItems.Add("High Speed Input B")
            .pcboMuxItems.Add("I Load")

        End With

        With mxc_Adder1
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
        End With

        ' The three Unused placeholders put FSP_030_SetValue_A and FSP_031_SetValue_B at positions
        ' 4 and 5, the same positions they hold in mxc_Adder1.
        With mxc_Adder2 '18-Dec-2013
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")

        End With

        With ZfcCmdGenControl
            ' Both command generator selectors offer the same three sources after Disabled, but in
            ' a different order. Position 1 is I_SetVal HystCompOut in the first list and I_ActVal
            ' HystCompOut in the second, and position 3 is swapped the same way. A given index
            ' therefore picks different sources in the two lists.
            .pcbo_mco_CmdGenInpu1tSel_Items.Clear()

            .pcbo_mco_CmdGenInpu1tSel_Items.Add("Disabled")
            .pcbo_mco_CmdGenInpu1tSel_Items.Add("I_SetVal HystCompOut")
            .pcbo_mco_CmdGenInpu1tSel_Items.Add("Ext I_Act CompOut")
            .pcbo_mco_CmdGenInpu1tSel_Items.Add("I_ActVal HystCompOut")

            .pcbo_mco_CmdGenInpu2tSel_Items.Clear()

            .pcbo_mco_CmdGenInpu2tSel_Items.Add("Disabled")
            .pcbo_mco_CmdGenInpu2tSel_Items.Add("I_ActVal HystCompOut")
            .pcbo_mco_CmdGenInpu2tSel_Items.Add("Ext I_Act CompOut")
            .pcbo_mco_CmdGenInpu2tSel_Items.Add("I_SetVal HystCompOut")
        End With

        ' The four DAC multiplexer lists are identical, 16 entries each with Disabled at position
        ' 0. A change to one list has to be copied to the other three to keep them matching.
        With MuxControlDAC1
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("High Speed Input A")
            .pcboMuxItems.Add("High Speed Input B")
            .pcboMuxItems.Add("SetValue Ctrl 1")
            .pcboMuxItems.Add("ActValue Ctrl 1")
            .pcboMuxItems.Add("Multiplied Dev Ctrl 1")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Field Act Value Calibrated")
            .pcboMuxItems.Add("Field Act Value CompNegIn")
            .pcboMuxItems.Add("Field Act Value CompPosIn")
            .pcboMuxItems.Add("U_ZW")
            .pcboMuxItems.Add("Incoming ADC Value")
            .pcboMuxItems.Add("I Load")
            .pcboMuxItems.Add("ZeroField ActValue (16b)")
        End With

        With MuxControlDAC2
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("High Speed Input A")
            .pcboMuxItems.Add("High Speed Input B")
            .pcboMuxItems.Add("SetValue Ctrl 1")
            .pcboMuxItems.Add("ActValue Ctrl 1")
            .pcboMuxItems.Add("Multiplied Dev Ctrl 1")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Field Act Value Calibrated")
            .pcboMuxItems.Add("Field Act Value CompNegIn")
            .pcboMuxItems.Add("Field Act Value CompPosIn")
            .pcboMuxItems.Add("U_ZW")
            .pcboMuxItems.Add("Incoming ADC Value")
            .pcboMuxItems.Add("I Load")
            .pcboMuxItems.Add("ZeroField ActValue (16b)")
        End With

        With MuxControlDAC3
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("High Speed Input A")
            .pcboMuxItems.Add("High Speed Input B")
            .pcboMuxItems.Add("SetValue Ctrl 1")
            .pcboMuxItems.Add("ActValue Ctrl 1")
            .pcboMuxItems.Add("Multiplied Dev Ctrl 1")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Field Act Value Calibrated")
            .pcboMuxItems.Add("Field Act Value CompNegIn")
            .pcboMuxItems.Add("Field Act Value CompPosIn")
            .pcboMuxItems.Add("U_ZW")
            .pcboMuxItems.Add("Incoming ADC Value")
            .pcboMuxItems.Add("I Load")
            .pcboMuxItems.Add("ZeroField ActValue (16b)")
        End With

        With MuxControlDAC4
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("High Speed Input A")
            .pcboMuxItems.Add("High Speed Input B")
            .pcboMuxItems.Add("SetValue Ctrl 1")
            .pcboMuxItems.Add("ActValue Ctrl 1")
            .pcboMuxItems.Add("Multiplied Dev Ctrl 1")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Field Act Value Calibrated")
            .pcboMuxItems.Add("Field Act Value CompNegIn")
            .pcboMuxItems.Add("Field Act Value CompPosIn")
            .pcboMuxItems.Add("U_ZW")
            .pcboMuxItems.Add("Incoming ADC Value")
            .pcboMuxItems.Add("I Load")
            .pcboMuxItems.Add("ZeroField ActValue (16b)")
        End With

        ' The two high-speed input lists, A and B, carry the same six entries in the same order.
        With MuxControl_HighspeedInput_A
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Incoming HS Dt(20b)")
            .pcboMuxItems.Add("Incoming HS Dt Up (14b)")
            .pcboMuxItems.Add("Incoming HS Dt Dw (14b)")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
        End With

        With MuxControl_HighspeedInput_B
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Incoming HS Dt(20b)")
            .pcboMuxItems.Add("Incoming HS Dt Up (14b)")
            .pcboMuxItems.Add("Incoming HS Dt Dw (14b)")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
        End With

        ' The USI1 Up and Dw sending lists differ only at position 2, which is High Speed Input A
        ' here and High Speed Input B in the Dw list. Every other position matches.
        With MuxControl_SendingHS_USI1_Up
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Field Act Value (18b)")
            .pcboMuxItems.Add("High Speed Input A")
            .pcboMuxItems.Add("SetValue Ctrl 1")
            .pcboMuxItems.Add("ActValue Ctrl 1")
            .pcboMuxItems.Add("Multiplied Dev Ctrl 1")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Field Act Value Calibrated")
            .pcboMuxItems.Add("Field Act Value CompNegIn")
            .pcboMuxItems.Add("Field Act Value CompPosIn")
            .pcboMuxItems.Add("U_ZW")
            .pcboMuxItems.Add("Incoming ADC Value")
            .pcboMuxItems.Add("I Load")
            .pcboMuxItems.Add("ZeroField ActValue (16b)")
        End With

        With MuxControl_SendingHS_USI1_Dw
            .pcboMuxItems.Clear()

            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Field Act Value (18b)")
            .pcboMuxItems.Add("High Speed Input B")
            .pcboMuxItems.Add("SetValue Ctrl 1")
            .pcboMuxItems.Add("ActValue Ctrl 1")
            .pcboMuxItems.Add("Multiplied Dev Ctrl 1")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Field Act Value Calibrated")
            .pcboMuxItems.Add("Field Act Value CompNegIn")
            .pcboMuxItems.Add("Field Act Value CompPosIn")
            .pcboMuxItems.Add("U_ZW")
            .pcboMuxItems.Add("Incoming ADC Value")
            .pcboMuxItems.Add("I Load")
            .pcboMuxItems.Add("ZeroField ActValue (16b)")
        End With

    End Sub

    Private Sub tbo_ModuleName_TextChanged(sender As Object, e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' Builds the interlock name prefix from the module name, a space, and the USI and module
        ' numbers as hex with no padding. For example, the name "ZFC" with iUSINr 1 and iModuleNr
        ' 10 gives "ZFC 1A". The prefix is rebuilt on every keystroke.
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ZFC configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ZFC configuration to parameters"
        End If
        ' Passes this module's position and the new checked state to the main form, which changes
        ' the back color of its tool strip item for this module to match.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Handles both the calibration start/end event and the data measurement start/end event.
    ''' e.bBooleanArg True marks a start and False marks an end.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_uc_StartOrEndOf_xxx_Detected(sender As Object, e As MyGenericEventArgs) Handles UserControl_ADCCalibration.evt_uc_StartOrEndOfCalibrationDetected, UserControl_ADCCalibration.evt_uc_StartOrEndOfDataMeasurementDetected
        'Start measurement for data sheet
        If e.bBooleanArg = True Then
            ' At a start, writes "11" to FSP070_HS_BackCH_MuxSel, taking the back channel
            ' selection away from whatever the form had set.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_HS_BackCH_MuxSel", "11")
        Else
            ' At an end, calls WriteFSP070_FSP071_USIHighSpeedChannelConfiguration to write the
            ' high-speed channel configuration again.
            WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' The button only triggers the write, so the same register value can be sent again at any
    ''' time.
    ''' </summary>
    Private Sub btn_WR_genericADCAvCfg_Click(sender As Object, e As System.EventArgs) Handles btn_WR_genericADCAvCfg.Click
        WriteFSP091_GenericADC_AverageCfg()
    End Sub
    Private Sub WriteFSP091_GenericADC_AverageCfg()

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_GenericADC_AverageCfg", _
                                          mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_FieldActVal_RemOut.Checked), 1) & _
                                          cbo_FieldActVal_AverageSel.SelectedIndex.ToString(("X1")) & _
                                          mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_I_Load_RemOut.Checked), 1) & _
                                          cbo_I_Load_AverageSel.SelectedIndex.ToString(("X1")) & _
                                          mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ExtADC_RemOut.Checked), 1) & _
                                          cbo_ExtADC_AverageSel.SelectedIndex.ToString(("X1")) & _
                                          mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_U_ZW_RemOut.Checked), 1) & _
                                          cbo_U_ZW_AverageSel.SelectedIndex.ToString(("X1")))

    End Sub


End Class
End Namespace
