' Configures the MPS section of this form and feeds the data logger with channels owned by this
' form. The live-view checkbox recolours itself and passes its state to the MPS delta selector.
' The send button writes one FSP063_MPS parameter built from two multiplexer selections and the
' comparator limits. For the data logger, DataLogger_Init publishes the channel names,
' DataLogger_RecordData queues a read request for each active channel while capturing is on, and
' DataLogger_Fill copies current values, units and formats into the shared channel table. All
' three rely on the same channel name strings, so a name changed in one place must be changed in
' the others.
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_5
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Configuration

#End Region

#Region "MFU Sourceedit"

    ''' <summary>
    ''' Shows the live-view state on the checkbox itself (green with "Enabled" text, coral with
    ''' "Disabled" text). The cast works only because the handler is bound to a CheckBox event.
    ''' </summary>
    Private Sub chk_MPSLiveView_CheckedChanged(sender As Object, e As System.EventArgs) _
        Handles chk_MPSLiveView.CheckedChanged
        Dim lochkMPSLiveView As CheckBox
        lochkMPSLiveView = CType(sender, CheckBox)

        If lochkMPSLiveView.Checked = True Then
            lochkMPSLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            lochkMPSLiveView.Text = "Live View Enabled"
        Else
            lochkMPSLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            lochkMPSLiveView.Text = "Live View Disabled"
        End If

        ' Hands the checked state to the delta selector, so its live view is on exactly while the
        ' box is ticked.
        muxc_MPS_DeltaSel.pbLiveViewEnabled = lochkMPSLiveView.Checked

    End Sub

    ''' <summary>
    ''' Sends the MPS parameters as they are currently set in the tab's controls; nothing is cached
    ''' between clicks.
    ''' </summary>
    Private Sub btn_MPS_SendTabParam_Click(sender As Object, e As System.EventArgs) _
        Handles btn_MPS_SendTabParam.Click
        SendFSP063_MPSConfiguration()
    End Sub


    ''' <summary>
    ''' Builds the FSP063_MPS write from three strings joined with no separator: the delta selector
    ''' index in hex, then the output selector index in hex, then the comparator limits. Because the
    ''' parts are simply joined, their order here fixes where each value sits in the payload.
    ''' </summary>
    Private Sub SendFSP063_MPSConfiguration()
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP063_MPS", muxc_MPS_DeltaSel.f_sMuxSelectedIndexAsHexValue() + muxc_MPS_OutSel.f_sMuxSelectedIndexAsHexValue() + cc_MPS_Comparator.f_sFSPxxx_ComparatorLimits())
    End Sub

#End Region

#Region "Data Logger"
    ''' <summary>
    ''' Builds the channel choices offered by the data logger control. "Disabled" comes first, and
    ''' the names that follow are the keys that DataLogger_RecordData and DataLogger_Fill compare
    ''' against.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim lstDataLoggerEntrys As New List(Of String)
        lstDataLoggerEntrys.Clear()

        ' "Disabled" matches no branch in DataLogger_RecordData and no case in DataLogger_Fill, so
        ' a channel set to it gets no request and no value.
        lstDataLoggerEntrys.Add("Disabled")
        lstDataLoggerEntrys.Add("Temperature Environment")
        lstDataLoggerEntrys.Add("Temperature DCDC Conv.")
        lstDataLoggerEntrys.Add("Temperature Regulator")
        ' The supply names use a comma as the decimal mark, and DataLogger_Fill compares against
        ' exactly these spellings.
        lstDataLoggerEntrys.Add("+1,2V supply")
        lstDataLoggerEntrys.Add("+2,5V supply")
        lstDataLoggerEntrys.Add("+3,3V supply")
        lstDataLoggerEntrys.Add("+5,0V supply")
        lstDataLoggerEntrys.Add("+12,0V supply")
        lstDataLoggerEntrys.Add("-12,0V supply")
        lstDataLoggerEntrys.Add("ActualValue A")
        lstDataLoggerEntrys.Add("ActualValue B")
        lstDataLoggerEntrys.Add("Controller1 SetValue")
        lstDataLoggerEntrys.Add("Controller1 ActualValue")
        lstDataLoggerEntrys.Add("Controller1 SetValueDeviation")
        lstDataLoggerEntrys.Add("Controller1 P_Output")
        lstDataLoggerEntrys.Add("Controller1 I_Output")
        lstDataLoggerEntrys.Add("Controller1 PI_Output")
        lstDataLoggerEntrys.Add("Controller2 SetValue")
        lstDataLoggerEntrys.Add("Controller2 ActualValue")
        lstDataLoggerEntrys.Add("Controller2 SetValueDeviation")
        lstDataLoggerEntrys.Add("Controller2 P_Output")
        lstDataLoggerEntrys.Add("Controller2 I_Output")
        lstDataLoggerEntrys.Add("Controller2 PI_Output")
        lstDataLoggerEntrys.Add("AdderSumOut")

        ' Replaces the logger control's whole entry list with this one.
        UserControl_DataLogger.plstDataLoggerEntrys = lstDataLoggerEntrys
    End Sub

    ''' <summary>
    ''' Queues USB read requests for each logger channel owned by this form. Its sender and
    ''' EventArgs parameters let it be attached as an event handler. It only queues "RD" commands
    ''' with empty payloads; it does not read any replies.
    ''' </summary>
    Private Sub DataLogger_RecordData(sender As Object, e As System.EventArgs)
        ' Nothing is queued unless the global capture flag is set.
        If ProjectWideVariables.bDataLoggerCapturesData = True Then
            ' Visits table slots 1 through 20; slot 0 is never read or written here or in
            ' DataLogger_Fill.
            For iDLChannel = 1 To 20
                ' A channel counts only if it is in use and this form's Name contains the owner
                ' string stored for it. The And evaluates both operands, not short-circuiting.
                If FriendGlobal_strctDataLogger(iDLChannel).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(iDLChannel).sDLChannelInUseByThisForm) Then
                    ' Branches test substrings in order and stop at the first match. For example,
                    ' "Controller1 ActualValue" does not contain "ActualValue A", so it falls
                    ' through to the Controller1 branch. Adding a name that contains an earlier
                    ' keyword would send it to that earlier branch.
                    If FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName.Contains("ActualValue A") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP020_ActualValue_A", "")

                    ElseIf FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName.Contains("ActualValue B") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP021_ActualValue_B", "")

                    ElseIf FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName.Contains("supply") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")

                    ElseIf FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName.Contains("Temperature") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")

                    ElseIf FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName.Contains("Controller1") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller_Values", "")

                    ElseIf FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName.Contains("Controller2") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller_Values", "")

                    ElseIf FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName.Contains("AdderSumOut") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                    End If
                End If
            Next iDLChannel
        End If
    End Sub

    ''' <summary>
    ''' Writes the current value, unit and display format into each active channel owned by this
    ''' form. The values come from form fields and child controls. This method only reads them and
    ''' sends nothing itself.
    ''' </summary>
    Private Sub DataLogger_Fill()
        For iDLChannel = 1 To 20
            If FriendGlobal_strctDataLogger(iDLChannel).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(iDLChannel).sDLChannelInUseByThisForm) Then
                ' Unlike DataLogger_RecordData, this matches the whole name exactly. A name not
                ' listed, such as "Disabled", leaves that channel's value, unit and format
                ' unchanged from before.
                Select Case FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName


                    ' The A and B actual values come from the remote-control user control and are
                    ' shown with four decimals.
                    Case "ActualValue A"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = UserControl_MFURemoteControl.pdPSUActualValueA
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.0000"

                    Case "ActualValue B"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = UserControl_MFURemoteControl.pdPSUActualValueB
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.0000"

                    ' The supply readings come from form-level fields and use two decimals. With
                    ' the "0.00" format, a value of 1.2 is shown as "1.20".
                    Case "+1,2V supply"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.00"

                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.00"

                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.00"

                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.00"

                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.00"

                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.00"

                    ' Temperatures use the "00" format: 23.6 is shown as "24" and 5 as "05", so
                    ' tenths are dropped from the display.
                    Case "Temperature Environment"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = dEnvirementTemperatureValue
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "00"

                    Case "Temperature DCDC Conv."
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = dDCDCConverterTemperatureValue
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "00"

                    Case "Temperature Regulator"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "00"

                    ' Set values, actual values and deviations come from each control's live-view
                    ' property, shown with three decimals.
                    Case "Controller1 SetValue"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = MuxControlSetValue1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = MuxControlActualValue1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    Case "Controller1 SetValueDeviation"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    Case "Controller1 P_Output"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    Case "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    Case "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    ' The Controller2 cases mirror Controller1 one for one, reading from the
                    ' second set of controls.
                    Case "Controller2 SetValue"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = MuxControlSetValue2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = MuxControlActualValue2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    Case "Controller2 SetValueDeviation"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    Case "Controller2 P_Output"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    Case "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    Case "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                    ' The adder's output is taken from its live-view property, like the controller
                    ' values.
                    Case "AdderSumOut"
                        FriendGlobal_strctDataLogger(iDLChannel).dDLCurrentChannelValue = mmc_Adder.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(iDLChannel).sDLChannelValueFormat = "0.000"

                End Select

            End If
        Next iDLChannel
    End Sub

#End Region
End Class
End Namespace
