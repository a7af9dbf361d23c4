' Handles the live-view switch for the controller tab, sends set values, DAC settings and
' high-speed multiplexer selections to one module, and runs a 100 ms polling timer. Every write
' and read goes through mod_Events_WriteIntoUSBSendBuffer with strctModulePosition, using "WR"
' plus a hex payload or "RD" with an empty payload. Text boxes are range-checked and reformatted
' on Leave through mod_Strings_CheckAndFormatValue, but only once bFormCompletelyLoaded is set.
' Send buttons call that Leave check before converting the text, so the converted value is the
' reformatted one. The timer shares iSkipTimerExecutionCounter across ticks to poll less often as
' the USB send buffer fills. It queues reads only for the selected tab, and only when that tab's
' live-view switch is on.
Namespace Power_Config_Advanced
Partial Friend Class frm_TS1MU1PortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

#Region "Variables & Constants & Enums declaration"
#End Region

    ''' <summary>
    ''' change color of LiveView checkbox
    ''' and enable/disable all updating procedures for all controls according to LiveView checkbox value
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged

        ' The checkbox state sets the caption, the colour and the pbLiveViewEnabled flag of each
        ' listed control. Timer_Tick also reads this checkbox to decide whether the controller tab
        ' queues its FSP069, FSP079, FSP089 and FSP099 reads.
        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
            'enable updating on the controllers on the Controller Tab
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
            'end
        Else
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
            'disable updating on the controllers on the Controller Tab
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
            'end
        End If
        ' This runs after the If block, so TS1MU1SetValGenControl ends up with live view off
        ' whichever way the checkbox was switched.
        TS1MU1SetValGenControl.pbLiveViewEnabled = False
        'update all changes made above by calling the control expand timer process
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

    ''' <summary>
    ''' The Leave handler is called directly with the text box as sender, so the range check and
    ''' reformatting run even if the box never lost focus. The text it rewrites is then parsed and
    ''' sent.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_SendSetValueA.Click
        'check value first and save to module
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        ' The value is converted with the same ±11 limits the Leave check uses. The other
        ' conversion arguments match the DAC offset fields in WriteDAC_Settings, so set values and
        ' offsets use the same hex encoding. Only the parameter name differs between the four send
        ' buttons.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueB_Click() Handles btn_SendSetValueB.Click
        'check value first and save to module
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' tbo_SetValueX_Leave is wired to the Leave events of A and B only. For C and D, the range
    ''' check runs only through this direct call when the button is pressed.
    ''' </summary>
    Private Sub btn_WriteSetValueC_Click() Handles btn_SendSetValueC.Click
        'check value first and save to module
        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueD_Click() Handles btn_SendSetValueD.Click
        'check value first and save to module
        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Before bFormCompletelyLoaded is true the text is left untouched. The CType cast requires the
    ''' sender to be a TextBox; any other sender throws InvalidCastException.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        If bFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, System.Windows.Forms.TextBox)
            ' The allowed range is -11 to 11, the unit text is "V" and the format is "0.00". The
            ' returned string replaces the box text, and that text is what the send handlers
            ' parse.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 11.0, -11.0, "The Setvalue must not", "V", "0.00", "Value check failed", False)
        End If
    End Sub

    Private Sub btn_WriteParamToRAM_Click() Handles btn_WriteParamToRAM.Click
        SendModuleParameters(False)
    End Sub

    ''' <summary>
    ''' The form identifies itself to the setup routine only by Me.Name.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI3.Click
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    Private Sub WriteHighSpeedParam()
        ' The six mux values are concatenated in a fixed order: USI3 down, USI3 up, USI1 down,
        ' USI1 up, ADC B, then ADC A. Reordering the operands changes which field of FSP103 each
        ' selection lands in.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_USI_Slave_1_Backchannel_InputSourceSelectionMultiplexer", MuxControl_SendingHS_USI3_Dw.f_sMuxSelectedIndexAsHexValue & MuxControl_SendingHS_USI3_Up.f_sMuxSelectedIndexAsHexValue & MuxControl_SendingHS_USI1_Dw.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                            MuxControl_SendingHS_USI1_Up.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedOutputADC_B.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedOutputADC_A.f_sMuxSelectedIndexAsHexValue)
        ' FSP104 carries two mux selections, with input B placed before input A in the payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP104_USI_Slave_1_HighSpeed_InputSourceSelectionMultiplexer", MuxControl_HighspeedInput_B.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedInput_A.f_sMuxSelectedIndexAsHexValue)
    End Sub

    Private Sub btn_WrHS_Param_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WrHS_Param.Click
        WriteHighSpeedParam()
    End Sub

    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DAC_Gain_1.Leave, tbo_DAC_Gain_2.Leave, tbo_DAC_Gain_3.Leave, tbo_DAC_Gain_4.Leave
        Dim tbo As TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim sName As String
        ' The first four characters of the control name are dropped. For "tbo_DAC_Gain_1", Len is
        ' 14, Right keeps 10 characters and gives "DAC_Gain_1", which goes into the message and
        ' the caption. sName is computed even when the load flag is still false.
        sName = Strings.Right(tbo.Name, Len(tbo.Name) - 4)
        If bFormCompletelyLoaded Then
            ' Gains are limited to dMinDACGainValue through dMaxDACGainValue and shown with four
            ' decimals.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, dMaxDACGainValue, dMinDACGainValue, "The " & sName & " value must not", "", "0.0000", "DAC " & sName, False)
        End If
    End Sub

    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DAC_Offset_1.Leave, tbo_DAC_Offset_2.Leave, tbo_DAC_Offset_3.Leave, tbo_DAC_Offset_4.Leave
        Dim tbo As TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim sName As String
        sName = Strings.Right(tbo.Name, Len(tbo.Name) - 4)
        If bFormCompletelyLoaded Then
            ' Offsets use their own limit pair, dMinDACOffsetValue through dMaxDACOffsetValue,
            ' with the same four-decimal format as gains.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, dMaxDACOffsetValue, dMinDACOffsetValue, "The " & sName & " value must not", "", "0.0000", "DAC " & sName, False)
        End If
    End Sub

    Private Sub WriteDAC_Settings()
        Dim lBitValue As Long = 0
        'write FSP100
        lBitValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' The FSP100 payload is lBitValue as two hex digits, followed by the source selections in
        ' reverse order: DAC4, DAC3, DAC2, DAC1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_USI_Slave_1_DACSourceSelectMux", mod_Convert_LongToHexString(lBitValue, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)
        'write FSP101
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_USI_Slave_1_DACGain_Offset", mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_4.Text) * 4194304), 6) & _
                                                                                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_4.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                                                                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_3.Text) * 4194304), 6) & _
                                                                                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_3.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                                                                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_2.Text) * 4194304), 6) & _
                                                                                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_2.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                                                                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_1.Text) * 4194304), 6) & _
                                                                                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_1.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Only the button triggers sending; changing a DAC control alone sends nothing.
    ''' </summary>
    Private Sub SetDACConfiguartion() Handles btn_SetDACConfiguartion.Click
        WriteDAC_Settings()
    End Sub

    Private Sub Timer_Tick(sender As Object, e As System.EventArgs) Handles Timer100ms.Tick
        'is opertaor typing anything on the keyboard or computer is hanging due to any other reason --> don't send parameters
        If ProjectWideVariables.bFT_DeviceOpen And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
            ' The number of skipped ticks tracks the buffer fill percentage. At 30 percent, ticks
            ' return while the counter climbs 1 to 30, and the 31st tick polls, about every 3.1 s.
            ' At 0 percent, every tick polls.
            If iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter += 1
                Exit Sub
            End If
            ' The counter is reset only on a tick that gets past the throttle, so the count starts
            ' over after each poll.
            iSkipTimerExecutionCounter = 0
            ' Reads are queued only when the form is not minimized, is the active window, and bit
            ' 65536 is set in this module's attributes. Convert.ToBoolean turns any nonzero result
            ' of the And into True.
            If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) Then
                ' The match is made on tab names. A selected tab that matches none of the three
                ' cases queues nothing.
                Select Case Tab_Control_Select.SelectedTab.Name
                    Case TabEnvironmentData.Name 'Environment Data
                        If chk_EnvironmentLiveView.Checked Then
                            ' These seven reads are queued in the same order on every polling tick
                            ' while environment live view is checked.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_HS_ADC_Value_USI_Slave_1", "")
                        End If ' set all actual values (read only)
                    Case TabInterlockConfiguration.Name 'Interlock Configuration 
                        'set all actual values also against PC freeze!
                        If WindowState <> FormWindowState.Minimized Then
                            If InterlocklistControl.pbchk_LiveView_Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks_USI_Slave_1", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable_USI_Slave_1", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues_USI_Slave_1", "")
                                ' Even indices take the positive threshold of comparator
                                ' iCounter/2, and odd indices take the negative threshold of
                                ' comparator (iCounter-1)/2. For example, index 5 reads comparator
                                ' 2's negative value. Indices above 12 match no case and keep the
                                ' value assigned for the previous index.
                                For iCounter As Int32 = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
                                    Select Case iCounter
                                        Case 0, 2, 4, 6, 8, 10, 12
                                            ' The structures are read right after the reads are
                                            ' queued, and nothing here waits for an answer to
                                            ' them.
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(CInt(iCounter / 2)).dPosAdjustedThresholdValue
                                        Case 1, 3, 5, 7, 9, 11
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(CInt((iCounter - 1) / 2)).dNegAdjustedThresholdValue
                                    End Select
                                    ' The control's properties act as inputs for
                                    ' CopyInterlockActualValuesIntoInterlockList. Because of that,
                                    ' every property, including piInterlockBitIndex, must be
                                    ' assigned before the copy call for each index.
                                    InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(iCounter).bInterlockNotPending
                                    InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(iCounter).bInterlockNotMemorized
                                    InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(iCounter).bInterlockArmedByHWJumperActualValue
                                    InterlocklistControl.piInterlockBitIndex = iCounter
                                    InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()
                                Next iCounter
                                ' The list is refreshed once, after every interlock has been
                                ' copied, rather than once per index.
                                InterlocklistControl.RefreshInterlockList()
                            End If
                        End If
                    Case TabControllerConfiguration.Name 'Controller Configuration
                        If chk_ControllerLiveView.Checked Then
                            ' These four controller value reads are queued only while
                            ' chk_ControllerLiveView is checked, the same switch that enables the
                            ' controls' live view.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_Controller_Values", "")
                        End If
                End Select

            End If
        End If
    End Sub

End Class
End Namespace
