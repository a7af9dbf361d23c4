' Handles the MPS tab and the data logger tab of the module form. MPS_Init puts the two
' multiplexer controls and the comparator control into their start state. The live-view checkbox
' recolours itself and passes its state on to the delta multiplexer. The send button builds one
' "WR" telegram from the two multiplexer indexes and the comparator limits. For the data logger,
' DataLogger_Init gives the logger control its channel names. DataLogger_RecordData queues read
' requests for every slot owned by this form, and DataLogger_Fill copies the values the form holds
' into those slots, so the channel strings must match across all three methods.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'MFU-Module Power-Supply-Variables

    Private Sub MPS_Init()
        ' Shows the expand button but starts the control collapsed, hides the inverted-output
        ' checkbox, and sets the name and tooltip; the final call marks every field as unchanged,
        ' so these start values do not appear as user edits.
        muxc_MPS_DeltaSel.pbExpandControlButtonVisible = True
        muxc_MPS_DeltaSel.pbchk_ExpandControl = False
        muxc_MPS_DeltaSel.pbInvertedOutputCheckBoxVisible = False
        muxc_MPS_DeltaSel.psControlName = "MPS_DeltaSel"
        muxc_MPS_DeltaSel.psToolTip = "Select the deviation used to generate the MPS signal"
        muxc_MPS_DeltaSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Same setup as the delta multiplexer above, applied to the output-signal multiplexer.
        muxc_MPS_OutSel.pbExpandControlButtonVisible = True
        muxc_MPS_OutSel.pbchk_ExpandControl = False
        muxc_MPS_OutSel.pbInvertedOutputCheckBoxVisible = False
        muxc_MPS_OutSel.psControlName = "MPS_OutSel"
        muxc_MPS_OutSel.psToolTip = "Select the MPS out signal"
        muxc_MPS_OutSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The comparator starts collapsed and deactivated; chk_ExpandControl_DoWork is called
        ' after both flags are set, and the colour reset comes last so the start state counts as
        ' unchanged.
        cc_MPS_Comparator.pbchk_ExpandControl = False
        cc_MPS_Comparator.psControlName = "MPS compara."
        cc_MPS_Comparator.pbchk_ComparatorActivated = False
        cc_MPS_Comparator.chk_ExpandControl_DoWork()
        cc_MPS_Comparator.ChangeAllFieldBackColorsToUnchangedFieldContent()

    End Sub

    Private Sub chk_MPSLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_MPSLiveView.CheckedChanged
        ' This local takes the name of the form's checkbox and is cast from sender; both refer to
        ' the control that raised CheckedChanged.
        Dim chk_MPSLiveView As System.Windows.Forms.CheckBox = CType(sender, System.Windows.Forms.CheckBox)
        ' Green with "Enabled" text when checked, coral with "Disabled" text otherwise, so the
        ' button face always shows the current state.
        If (chk_MPSLiveView.Checked = True) Then
            chk_MPSLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_MPSLiveView.Text = "Live View Enabled"
        Else
            chk_MPSLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_MPSLiveView.Text = "Live View Disabled"
        End If
        ' Only the delta-select multiplexer receives the live-view flag; the output multiplexer
        ' and the comparator are not changed here.
        muxc_MPS_DeltaSel.pbLiveViewEnabled = chk_MPSLiveView.Checked
    End Sub

    Private Sub btn_MPS_SendTabParam_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_MPS_SendTabParam.Click
        SendFSP063_MPSConfiguration()
    End Sub
    ''' <summary>
    ''' The payload is plain string concatenation in a fixed order: delta-select index as hex, then
    ''' output-select index as hex, then the comparator limit string; reordering the parts changes
    ''' the telegram that is queued.
    ''' </summary>
    Private Sub SendFSP063_MPSConfiguration()
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP063_MPS", muxc_MPS_DeltaSel.f_sMuxSelectedIndexAsHexValue & muxc_MPS_OutSel.f_sMuxSelectedIndexAsHexValue & cc_MPS_Comparator.f_sFSPxxx_ComparatorLimits))
    End Sub


#Region "Data Logger Tab"

    Private Sub DataLogger_Init()
        Dim pLstDataLoggerEntrys As New List(Of String)
        pLstDataLoggerEntrys.Clear()
        ' Entry order defines the list shown by the logger control, with "Disabled" first; each
        ' name must stay identical to the Contains checks in DataLogger_RecordData and the Case
        ' labels in DataLogger_Fill, or the channel will be neither requested nor filled.
        pLstDataLoggerEntrys.Add("Disabled")
        pLstDataLoggerEntrys.Add("Temperature environment")
        pLstDataLoggerEntrys.Add("Temperature DCDC conv.")
        pLstDataLoggerEntrys.Add("Temperature regulator")
        pLstDataLoggerEntrys.Add("+1,2V supply")
        pLstDataLoggerEntrys.Add("+2,5V supply")
        pLstDataLoggerEntrys.Add("+3,3V supply")
        pLstDataLoggerEntrys.Add("+5,0V supply")
        pLstDataLoggerEntrys.Add("+12,0V supply")
        pLstDataLoggerEntrys.Add("-12,0V supply")

        pLstDataLoggerEntrys.Add("ActualValue A")
        pLstDataLoggerEntrys.Add("ActualValue B")


        pLstDataLoggerEntrys.Add("Controller1 SetValue")
        pLstDataLoggerEntrys.Add("Controller1 ActualValue")

        pLstDataLoggerEntrys.Add("Controller1 SetValueDeviation")
        pLstDataLoggerEntrys.Add("Controller1 P_Output")
        pLstDataLoggerEntrys.Add("Controller1 I_Output")
        pLstDataLoggerEntrys.Add("Controller1 PI_Output")
        pLstDataLoggerEntrys.Add("Controller2 SetValue")
        pLstDataLoggerEntrys.Add("Controller2 ActualValue")
        pLstDataLoggerEntrys.Add("Controller2 SetValueDeviation")
        pLstDataLoggerEntrys.Add("Controller2 P_Output")
        pLstDataLoggerEntrys.Add("Controller2 I_Output")
        pLstDataLoggerEntrys.Add("Controller2 PI_Output")

        pLstDataLoggerEntrys.Add("AdderSumOut")

        ' Hands the finished list to the logger user control; nothing here keeps a reference to it
        ' afterwards.
        UserControl_DataLogger.plstDataLoggerEntrys = pLstDataLoggerEntrys
    End Sub

    ''' <summary>
    ''' The sender/e signature fits an event handler, but no Handles clause is attached here. It
    ''' only queues read requests and stores no values; DataLogger_Fill copies the values into the
    ''' slots.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With capture off, nothing is queued at all.
        If ProjectWideVariables.bDataLoggerCapturesData Then

            ' Slots 1 through 20 are scanned; index 0 of the shared array is never visited.
            For I As Integer = 1 To 20
                ' A slot is handled only when it is in use and the form's Name contains the owner
                ' string stored in the slot; And (not AndAlso) evaluates both operands every time.
                If (FriendGlobal_strctDataLogger(I).bDLChannelInUse And Name.Contains(FriendGlobal_strctDataLogger(I).sDLChannelInUseByThisForm)) Then

                    ' Matching uses Contains in ElseIf order, so the first match wins. For
                    ' example, "Controller2 P_Output" fails the "ActualValue A/B", "supply",
                    ' "Temperature" and "Controller1" checks and lands in the Controller2 branch.
                    If FriendGlobal_strctDataLogger(I).sDLCurrentChannelName.Contains("ActualValue A") Then
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP020_ActualValue_A", ""))

                    ElseIf FriendGlobal_strctDataLogger(I).sDLCurrentChannelName.Contains("ActualValue B") Then
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP021_ActualValue_B", ""))

                    ElseIf FriendGlobal_strctDataLogger(I).sDLCurrentChannelName.Contains("supply") Then
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP050_SupplyMonitoring", ""))

                    ElseIf FriendGlobal_strctDataLogger(I).sDLCurrentChannelName.Contains("Temperature") Then
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP053_ModuleTemperatures", ""))

                    ElseIf FriendGlobal_strctDataLogger(I).sDLCurrentChannelName.Contains("Controller1") Then
                        ' Any Controller1 channel queues the same four reads, whichever of its six
                        ' values is selected. Each matching slot queues its own set, so two
                        ' Controller1 slots queue eight requests in one call.
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP071_Controller1_SetValue", ""))
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP072_Controller1_ActualValue", ""))
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", ""))
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP077_Controller_Values", ""))

                    ElseIf FriendGlobal_strctDataLogger(I).sDLCurrentChannelName.Contains("Controller2") Then
                        ' Any Controller2 channel queues these four reads, using the telegram
                        ' names exactly as written.
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP081_Controller1_SetValue", ""))
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP082_Controller1_ActualValue", ""))
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", ""))
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP087_Controller_Values", ""))

                    ElseIf FriendGlobal_strctDataLogger(I).sDLCurrentChannelName.Contains("AdderSumOut") Then
                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP092_AdderSumOut", ""))

                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the shared slots from values already held by this form and its controls; it sends
    ''' nothing, so each slot gets whatever value was last stored in those sources.
    ''' </summary>
    Private Sub DataLogger_Fill()
        For I As Integer = 1 To 20
            ' Uses the same ownership test as DataLogger_RecordData, so both methods act on the
            ' same set of slots.
            If (FriendGlobal_strctDataLogger(I).bDLChannelInUse And Name.Contains(FriendGlobal_strctDataLogger(I).sDLChannelInUseByThisForm)) Then
                ' Unlike the Contains checks in DataLogger_RecordData, this Select needs an exact
                ' name match; a slot holding "Disabled" or an unknown name keeps its previous
                ' value, unit and format.
                Select Case FriendGlobal_strctDataLogger(I).sDLCurrentChannelName
                    Case "ActualValue A"
                        ' Each case sets value, unit and display format together, so a slot
                        ' changed to a new channel never keeps the old channel's unit.
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = UserControl_MFURemoteControl.pdPSUActualValueA
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        ' Four decimals for the A/B actual values: a stored 1.23456 is shown as
                        ' "1.2346" under the .NET custom format.
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.0000"
                    Case "ActualValue B"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = UserControl_MFURemoteControl.pdPSUActualValueB
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.0000"
                    Case "+1,2V supply"
                        ' Supply rails use two decimals, so 3.2987 is shown as "3.30".
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.00"
                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.00"
                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.00"
                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.00"
                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.00"
                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.00"
                    Case "Temperature environment"
                        ' The "00" format keeps at least two integer digits and no decimals, so
                        ' 7.6 °C is shown as "08" and 123.4 as "123".
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = dEnvirementTemperatureValue
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "00"
                    Case "Temperature DCDC conv."
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = dDCDCConverterTemperatureValue
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "00"
                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "00"
                    Case "Controller1 SetValue"
                        ' Controller channels read the live-view values of the matching set-value,
                        ' actual-value and deviation controls, shown with three decimals.
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = MuxControlSetValue1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = MuxControlActualValue1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller1 SetValueDeviation"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller1 P_Output"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller2 SetValue"
                        ' The Controller2 cases mirror Controller1 but read the second set of
                        ' controls.
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = MuxControlSetValue2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = MuxControlActualValue2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller2 SetValueDeviation"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller2 P_Output"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"
                    Case "AdderSumOut"
                        ' The adder output is taken from its live-view value, with the same volt
                        ' unit and three-decimal format as the controller channels.
                        FriendGlobal_strctDataLogger(I).dDLCurrentChannelValue = mmc_Adder.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(I).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(I).sDLChannelValueFormat = "0.000"

                End Select
            End If
        Next
    End Sub

#End Region

End Class
End Namespace
