' Turns this form's controller, set-value, high-speed and DAC inputs into "WR" requests, and its
' live-view tabs into periodic "RD" requests, all queued through mod_Events_WriteIntoUSBSendBuffer
' for the module at strctModulePosition (iUSINr, iModuleNr). The send buttons first run the same
' Leave routines used on focus loss, so text is checked and reformatted before it is parsed and
' packed as hex. Write methods join several control values into one hex string per parameter, with
' the last-joined item in the rightmost digits. The timer throttles polling by the send buffer
' fill level and queues reads only for the selected tab. Text checking is skipped until
' bFormCompletelyLoaded is set.
Imports ACU_Controls.mod_Constants

Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_0
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------------------------------------
    'Var: Form loading variable
    '-------------------------------------------------------------------------------------------------------------------------------
    'This boolean variable signals if the form is completely loaded and ready to start updating the GUI

    '-------------------------------------------------------------------------------------------------------------------------------
    'Var: Interlock array
    '-------------------------------------------------------------------------------------------------------------------------------
    'This variable contains all interlock settings for all the modules / channels.

    '-------------------------------------------------------------------------------------------------------------------------------
    'Var: DAC temp
    '-------------------------------------------------------------------------------------------------------------------------------

    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        ' Both branches set the same fifteen controls, so a control added here must be added to
        ' both lists to stay in step with the checkbox.
        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
            MuxControlADC_SetVal_C1.pbLiveViewEnabled = True
            MuxControl_SetVal_C1.pbLiveViewEnabled = True
            MuxControlADC_ActVal_C1.pbLiveViewEnabled = True
            MuxControl_ActVal_C1.pbLiveViewEnabled = True
            SlopeLimiterControl_C1.pbLiveViewEnabled = True
            DifferenceMultiplierController1.pbLiveViewEnabled = True
            PiController1Control.pbLiveViewEnabled = True
            MuxControlADC_SetVal_C2.pbLiveViewEnabled = True
            MuxControl_SetVal_C2.pbLiveViewEnabled = True
            MuxControlADC_ActVal_C2.pbLiveViewEnabled = True
            MuxControl_ActVal_C2.pbLiveViewEnabled = True
            SlopeLimiterControl_C2.pbLiveViewEnabled = True
            DifferenceMultiplierController2.pbLiveViewEnabled = True
            PiController2Control.pbLiveViewEnabled = True
            MuxControlSetPWM_Value.pbLiveViewEnabled = True
        Else
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
            MuxControlADC_SetVal_C1.pbLiveViewEnabled = False
            MuxControl_SetVal_C1.pbLiveViewEnabled = False
            MuxControlADC_ActVal_C1.pbLiveViewEnabled = False
            MuxControl_ActVal_C1.pbLiveViewEnabled = False
            SlopeLimiterControl_C1.pbLiveViewEnabled = False
            DifferenceMultiplierController1.pbLiveViewEnabled = False
            PiController1Control.pbLiveViewEnabled = False
            MuxControlADC_SetVal_C2.pbLiveViewEnabled = False
            MuxControl_SetVal_C2.pbLiveViewEnabled = False
            MuxControlADC_ActVal_C2.pbLiveViewEnabled = False
            MuxControl_ActVal_C2.pbLiveViewEnabled = False
            SlopeLimiterControl_C2.pbLiveViewEnabled = False
            DifferenceMultiplierController2.pbLiveViewEnabled = False
            PiController2Control.pbLiveViewEnabled = False
            MuxControlSetPWM_Value.pbLiveViewEnabled = False
        End If

        ' Set to False in both branches, so this handler never turns live view on for this
        ' control. The refresh calls below cover the fourteen controller controls but not
        ' MuxControlSetPWM_Value.
        TS1MU1SetValGenControl.pbLiveViewEnabled = False
        ' Called only after every flag is assigned, so each control already holds its new
        ' pbLiveViewEnabled value when it is called.
        MuxControlADC_SetVal_C1.chk_ExpandControl_DoWork()
        MuxControl_SetVal_C1.chk_ExpandControl_DoWork()
        MuxControlADC_ActVal_C1.chk_ExpandControl_DoWork()
        MuxControl_ActVal_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        DifferenceMultiplierController1.chk_ExpandControl_DoWork()
        PiController1Control.chk_ExpandControl_DoWork()
        MuxControlADC_SetVal_C2.chk_ExpandControl_DoWork()
        MuxControl_SetVal_C2.chk_ExpandControl_DoWork()
        MuxControlADC_ActVal_C2.chk_ExpandControl_DoWork()
        MuxControl_ActVal_C2.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        DifferenceMultiplierController2.chk_ExpandControl_DoWork()
        PiController2Control.chk_ExpandControl_DoWork()
    End Sub

    Private Sub btn_WriteSetValueA_Click() Handles btn_SendSetValueA.Click
        ' The text box is passed as sender, so the Leave routine checks and reformats it before it
        ' is parsed. This keeps an unchecked value from being sent even if the box never lost
        ' focus.
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        ' The limits 11 and -11 match the check in tbo_SetValueX_Leave. The same argument set,
        ' with a last argument of 11 / 2^31 (about 5.12e-9), is used for B to D and for the DAC
        ' offsets.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11.0R, -11.0R, 32, 11 / 2 ^ 31))
    End Sub
    Private Sub btn_WriteSetValueB_Click() Handles btn_SendSetValueB.Click
        ' tbo_SetValueX_Leave handles Leave only for boxes A and B, so for C and D this direct
        ' call is the only point where their text is checked and reformatted.
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11.0R, -11.0R, 32, 11 / 2 ^ 31))
    End Sub
    Private Sub btn_WriteSetValueC_Click() Handles btn_SendSetValueC.Click
        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11.0R, -11.0R, 32, 11 / 2 ^ 31))
    End Sub
    Private Sub btn_WriteSetValueD_Click() Handles btn_SendSetValueD.Click
        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11.0R, -11.0R, 32, 11 / 2 ^ 31))
    End Sub


    ''' <summary>
    ''' Shared by set values A to D. Values are limited to the range -11 to 11 and shown with format
    ''' "0.00". Before bFormCompletelyLoaded is set, the text is left unchanged.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        If (bFormCompletelyLoaded) Then
            With DirectCast(sender, Windows.Forms.TextBox)
                .Text = mod_Strings_CheckAndFormatValue(.Text, 11.0R, -11, "The Setvalue must not", "V", "0.00", "Value check failed", False)
            End With

        End If
    End Sub

    Private Sub btn_WriteParamToRAM_Click() Handles btn_WriteParamToRAM.Click
        SendModuleParameters(False)
    End Sub

    ''' <summary>
    ''' Queues two writes. The first holds six multiplexer selections and the second holds two. Each
    ''' selection contributes its own hex digits.
    ''' </summary>
    Private Sub WriteHighSpeedParam()
        ' Concatenation order sets the digit position, so MuxControl_HighspeedOutputADC_A lands in
        ' the rightmost digits and MuxControl_SendingHS_USI3_Dw in the leftmost. Reordering the
        ' terms moves the fields inside the parameter.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_USI_Slave_1_Backchannel_InputSourceSelectionMultiplexer", MuxControl_SendingHS_USI3_Dw.f_sMuxSelectedIndexAsHexValue() & MuxControl_SendingHS_USI3_Up.f_sMuxSelectedIndexAsHexValue() & MuxControl_SendingHS_USI1_Dw.f_sMuxSelectedIndexAsHexValue() & MuxControl_SendingHS_USI1_Up.f_sMuxSelectedIndexAsHexValue() & MuxControl_HighspeedOutputADC_B.f_sMuxSelectedIndexAsHexValue() & MuxControl_HighspeedOutputADC_A.f_sMuxSelectedIndexAsHexValue())
        ' Input A is joined last, so it occupies the rightmost digits and B the digits to its
        ' left.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP104_USI_Slave_1_HighSpeed_InputSourceSelectionMultiplexer", MuxControl_HighspeedInput_B.f_sMuxSelectedIndexAsHexValue() & MuxControl_HighspeedInput_A.f_sMuxSelectedIndexAsHexValue())
    End Sub

    Private Sub btn_WrHS_Param_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WrHS_Param.Click
        WriteHighSpeedParam()
    End Sub

    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DAC_Gain_4.Leave, tbo_DAC_Gain_3.Leave, tbo_DAC_Gain_1.Leave, tbo_DAC_Gain_2.Leave
        Dim strTextBoxName As String
        With DirectCast(sender, Windows.Forms.TextBox)
            ' Drops the first four characters of the control name. For example, "tbo_DAC_Gain_3"
            ' (14 characters) keeps the right 10, giving "DAC_Gain_3". The message then reads "The
            ' DAC_Gain_3 value must not", with the title "DAC DAC_Gain_3".
            strTextBoxName = Microsoft.VisualBasic.Right(.Name, Len(.Name) - 4)
            ' Bounds come from dMaxDACGainValue and dMinDACGainValue, and values are formatted to
            ' four decimals with no unit.
            If (bFormCompletelyLoaded) Then .Text = mod_Strings_CheckAndFormatValue(.Text, dMaxDACGainValue, dMinDACGainValue, "The " & strTextBoxName & " value must not", "", "0.0000", "DAC " & strTextBoxName, False)

        End With
    End Sub

    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DAC_Offset_4.Leave, tbo_DAC_Offset_3.Leave, tbo_DAC_Offset_1.Leave, tbo_DAC_Offset_2.Leave
        Dim strTextBoxName As String
        With DirectCast(sender, Windows.Forms.TextBox)
            ' Uses the same name trimming as the gain handler, so "tbo_DAC_Offset_1" becomes
            ' "DAC_Offset_1".
            strTextBoxName = Microsoft.VisualBasic.Right(.Name, Len(.Name) - 4)
            If (bFormCompletelyLoaded) Then .Text = mod_Strings_CheckAndFormatValue(.Text, dMaxDACOffsetValue, dMinDACOffsetValue, "The " & strTextBoxName & " value must not", "", "0.0000", "DAC " & strTextBoxName, False)

        End With
    End Sub

    ''' <summary>
    ''' Builds two parameters from the four DAC blocks: one for source selection and inversion
    ''' flags, and one for gain and offset pairs. In both, DAC4 comes first and DAC1 last, so DAC1
    ''' ends up in the rightmost digits.
    ''' </summary>
    Private Sub WriteDAC_Settings()
        Dim lBitValue As Long = 0
        ' The inversion flags of DAC1 to DAC4 are passed with bit positions 0 to 3, and the
        ' results are summed into one value.
        lBitValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lBitValue += mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lBitValue += mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lBitValue += mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        ' The flag value is written as 2 hex digits in front of the four multiplexer selections,
        ' which run from DAC4 down to DAC1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_USI_Slave_1_DACSourceSelectMux", mod_Convert_LongToHexString(lBitValue, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)
        ' Each gain is multiplied by 2^22 and sent as 6 hex digits. For example, a gain of 1.0
        ' gives 4194304 = &H400000, and 2.5 gives &HA00000, so six digits hold gains below 4. Each
        ' gain is followed by its DAC's offset, packed like the set values.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_USI_Slave_1_DACGain_Offset", mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DAC_Gain_4.Text) * 2 ^ 22, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_4.Text), 6, 11, -11, 32, 11 / 2 ^ 31) &
        mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DAC_Gain_3.Text) * 2 ^ 22, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_3.Text), 6, 11, -11, 32, 11 / 2 ^ 31) &
        mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DAC_Gain_2.Text) * 2 ^ 22, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_2.Text), 6, 11, -11, 32, 11 / 2 ^ 31) &
        mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DAC_Gain_1.Text) * 2 ^ 22, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_1.Text), 6, 11, -11, 32, 11 / 2 ^ 31))
    End Sub

    Private Sub SetDACConfiguartion() Handles btn_SetDACConfiguartion.Click
        WriteDAC_Settings()
    End Sub

    ''' <summary>
    ''' Does nothing while no device is open, while flash programming is active, or while parameters
    ''' are being written into the send buffer. This keeps polling reads from mixing into those
    ''' sequences.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick
            If ProjectWideVariables.bFT_DeviceOpen And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
                ' Throttles polling by buffer load. The counter rises by one on each skipped tick
                ' and is reset when polling happens. At 30 percent fill, ticks 1 to 30 are skipped
                ' and tick 31 polls. An empty buffer (0 percent) polls on every tick.
                If (iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent) Then
                    iSkipTimerExecutionCounter = 0
                    ' The module is only polled while this form is not minimized, is the active
                    ' window of this thread, and has the ModuleUpToDate attribute (bit 16, the bit
                    ' the 7.1 and 7.2 forms test).
                    If Not (Me.WindowState = FormWindowState.Minimized) = True And GetActiveWindow = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And enum_eModuleAttributes.ModuleUpToDate) Then
                        ' Only the selected tab's reads are queued, and each tab has its own
                        ' live-view switch. A tab with no Case here queues nothing.
                        Select Case Tab_Control_Select.SelectedTab.Name
                            Case TabEnvironmentData.Name
                                If chk_EnvironmentLiveView.Checked Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus_USI_Slave_1")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber_USI_Slave_1")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring_USI_Slave_1")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues_USI_Slave_1")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues_USI_Slave_1")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures_USI_Slave_1")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_HS_ADC_Value_USI_Slave_1")
                                End If
                            ' Three reads are queued here. The interlock list is then filled from
                            ' FriendClass_strctInterlockData and FriendClass_strctComparatorModule
                            ' as they stand at this moment.
                            Case TabInterlockConfiguration.Name
                                If Not Me.WindowState = FormWindowState.Minimized Then
                                    If InterlocklistControl.pbchk_LiveView_Checked Then
                                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks_USI_Slave_1")
                                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable_USI_Slave_1")
                                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues_USI_Slave_1")
                                        ' For each interlock index, sets the comparator value,
                                        ' status flags and bit index on the control, then copies
                                        ' them into the list. The copy must come last, after all
                                        ' properties for index i are set.
                                        For i As Integer = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
                                            Select Case i
                                                ' Even indices take the positive threshold of
                                                ' comparator i / 2, and odd indices the negative
                                                ' threshold of comparator (i - 1) / 2. For example,
                                                ' i = 4 reads comparator 2's positive value and i =
                                                ' 5 reads comparator 2's negative value. Each
                                                ' comparator therefore feeds two neighboring
                                                ' interlocks.
                                                Case 0, 2, 4, 6, 8, 10, 12
                                                    InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(CInt(i / 2)).dPosAdjustedThresholdValue
                                                Case 1, 3, 5, 7, 9, 11
                                                    InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(CInt((i - 1) / 2)).dNegAdjustedThresholdValue
                                            End Select
                                            With InterlocklistControl

                                                .pbInterlockNotPending = FriendClass_strctInterlockData(i).bInterlockNotPending
                                                .pbInterlockNotMemorized = FriendClass_strctInterlockData(i).bInterlockNotMemorized
                                                .pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(i).bInterlockArmedByHWJumperActualValue
                                                .piInterlockBitIndex = i
                                                .CopyInterlockActualValuesIntoInterlockList()
                                            End With
                                        Next i
                                        ' Runs once after the loop, so the list is redrawn after
                                        ' all entries are copied rather than once per entry.
                                        InterlocklistControl.RefreshInterlockList()

                                    End If
                                End If
                            ' Reads the four controller value blocks. The embedded controls only
                            ' show them when their live-view flag is set by
                            ' chk_ControllerLiveView_CheckedChanged.
                            Case TabControllerConfiguration.Name
                                If chk_ControllerLiveView.Checked Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Controller_Values")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_Values")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_Controller_Values")
                                End If
                        End Select
                    End If
                Else
                    ' A skipped tick only advances the counter. The device and window checks are
                    ' not evaluated until the counter reaches the fill percentage.
                    iSkipTimerExecutionCounter += 1
                End If
            End If
    End Sub

End Class
End Namespace
