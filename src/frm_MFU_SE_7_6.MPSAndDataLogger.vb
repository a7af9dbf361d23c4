' Sets up the MPS selector and comparator controls, sends their settings to the module, and serves
' the shared data-logger slots that belong to this form. MPS_InitControls gives the two
' multiplexer controls and the comparator their starting state. The send button joins both mux
' indices and the comparator limits into one "WR" request in the USB send buffer. DataLogger_Init
' gives the logger its channel names. While capture is on, DataLogger_RecordData queues "RD"
' requests for every slot owned by this form, and DataLogger_Fill copies the current value, unit
' and format into the same slots. RecordData matches channel names by substring, but Fill needs an
' exact match, so the name list and both methods must stay in step.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_6
    Inherits Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Each block sets all of a control's properties first and calls
    ''' ChangeAllFieldBackColorsToUnchangedFieldContent last, so the colour reset runs after the new
    ''' settings are in place.
    ''' </summary>
    Private Sub MPS_InitControls()
        muxc_MPS_DeltaSel.pbExpandControlButtonVisible = True
        muxc_MPS_DeltaSel.pbchk_ExpandControl = False
        muxc_MPS_DeltaSel.pbInvertedOutputCheckBoxVisible = False
        muxc_MPS_DeltaSel.psControlName = "MPS_DeltaSel"
        muxc_MPS_DeltaSel.psToolTip = "Select the deviation used to generate the MPS signal"
        muxc_MPS_DeltaSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        muxc_MPS_OutSel.pbExpandControlButtonVisible = True
        muxc_MPS_OutSel.pbchk_ExpandControl = False
        muxc_MPS_OutSel.pbInvertedOutputCheckBoxVisible = False
        muxc_MPS_OutSel.psControlName = "MPS_OutSel"
        muxc_MPS_OutSel.psToolTip = "Select the MPS out signal"
        muxc_MPS_OutSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The comparator gets no tooltip or inverted-output settings. Its expand and activation
        ' flags are set before chk_ExpandControl_DoWork, so that call runs with both already
        ' false.
        cc_MPS_Comparator.pbchk_ExpandControl = False
        cc_MPS_Comparator.psControlName = "MPS compara."
        cc_MPS_Comparator.pbchk_ComparatorActivated = False
        cc_MPS_Comparator.chk_ExpandControl_DoWork()
        cc_MPS_Comparator.ChangeAllFieldBackColorsToUnchangedFieldContent()

    End Sub

    ''' <summary>
    ''' Shows the live-view state on the checkbox itself: green with "Enabled" text, coral with
    ''' "Disabled" text.
    ''' </summary>
    Private Sub chk_MPSLiveView_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_MPSLiveView.CheckedChanged
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        If chk.Checked Then
            chk.BackColor = ProjectWideConstants.cColorLightGreen
            chk.Text = "Live View Enabled"
        Else
            chk.BackColor = ProjectWideConstants.cColorLightCoral
            chk.Text = "Live View Disabled"
        End If
        ' Only the deviation mux receives the live-view flag. The output mux is not touched here.
        muxc_MPS_DeltaSel.pbLiveViewEnabled = chk.Checked

    End Sub

    ''' <summary>
    ''' The button does nothing except call the send routine, so any other caller gets the same
    ''' message.
    ''' </summary>
    Private Sub btn_MPS_SendTabParam_Click(sender As Object, e As EventArgs) Handles btn_MPS_SendTabParam.Click
        SendFSP063_MPSConfiguration()
    End Sub

    ''' <summary>
    ''' Builds one write request for the FSP063_MPS parameter.
    ''' </summary>
    Private Sub SendFSP063_MPSConfiguration()

        ' The payload is DeltaSel hex, then OutSel hex, then the comparator limits, joined with no
        ' separators. Changing the order or the field lengths changes what the module receives.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP063_MPS", muxc_MPS_DeltaSel.f_sMuxSelectedIndexAsHexValue & _
                                                 muxc_MPS_OutSel.f_sMuxSelectedIndexAsHexValue & _
                                                 cc_MPS_Comparator.f_sFSPxxx_ComparatorLimits)


    End Sub

    ''' <summary>
    ''' The order of the entries is the order the logger user control receives. Every string except
    ''' "Disabled" has a Case label in DataLogger_Fill with exactly the same text.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim lstDataLoggerEntrys As New List(Of String)

        lstDataLoggerEntrys.Clear()

        ' "Disabled" has no Case in DataLogger_Fill and no branch in DataLogger_RecordData, so a
        ' slot set to it is skipped by both.
        lstDataLoggerEntrys.Add("Disabled")
        lstDataLoggerEntrys.Add("Temperature environment")
        lstDataLoggerEntrys.Add("Temperature DCDC conv.")
        lstDataLoggerEntrys.Add("Temperature regulator")
        lstDataLoggerEntrys.Add("+1,2V supply")
        lstDataLoggerEntrys.Add("+2,5V supply")
        lstDataLoggerEntrys.Add("+3,3V supply")
        lstDataLoggerEntrys.Add("+5,0V supply")
        lstDataLoggerEntrys.Add("+12,0V supply")
        lstDataLoggerEntrys.Add("-12,0V supply")
        lstDataLoggerEntrys.Add("ActualValue A")
        ' The trailing space is part of the name. DataLogger_Fill's Case "ActualValue B " matches
        ' only with it, while RecordData's Contains("ActualValue B") matches either way.
        lstDataLoggerEntrys.Add("ActualValue B ")
        lstDataLoggerEntrys.Add("Controller1 SetValue")
        ' This name also carries a trailing space, which matches Case "Controller1 ActualValue "
        ' in DataLogger_Fill.
        lstDataLoggerEntrys.Add("Controller1 ActualValue ")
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
        lstDataLoggerEntrys.Add("Adder1SumOut")
        lstDataLoggerEntrys.Add("Adder2SumOut")

        ' The logger control receives the finished list in one assignment, after all 26 entries
        ' are added.
        UserControl_DataLogger.plstDataLoggerEntrys = lstDataLoggerEntrys

    End Sub

    ''' <summary>
    ''' Has an event-handler signature but no Handles clause, so it runs only where it is attached
    ''' or called elsewhere. It queues read requests only. The values are copied into the slots by
    ''' DataLogger_Fill.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As EventArgs)
        ' When the global capture flag is off, nothing is queued.
        If ProjectWideVariables.bDataLoggerCapturesData Then
            ' Slots 1 to 20 are visited, so any element 0 of the shared array is never read here.
            For i As Integer = 1 To 20
                ' A slot is handled only if it is in use and this form's Name contains the slot's
                ' owner string. VB's And evaluates both sides even when the slot is not in use.
                If FriendGlobal_strctDataLogger(i).bDLChannelInUse And (Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm)) Then

                    ' The first Contains match wins, so the order of branches matters. For
                    ' example, "Controller2 P_Output" fails the ActualValue, supply, Temperature
                    ' and Controller1 tests and lands in the Controller2 branch.
                    If FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("ActualValue A") Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP020_ActualValue_A", "")

                    ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("ActualValue B") Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP021_ActualValue_B", "")

                    ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("supply") Then
                        ' All five supply channels (+1,2V to -12,0V) share this one request. Two
                        ' supply slots therefore queue the same request twice.
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")

                    ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Temperature") Then
                        ' All three temperature channels share this request.
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")

                    ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Controller1") Then
                        ' Any Controller1 channel queues all four reads, whatever value that slot
                        ' shows. Two Controller1 slots queue eight requests.
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller_Values", "")

                    ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Controller2") Then
                        ' Any Controller2 channel likewise queues four reads.
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller1_SetValue", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller1_ActualValue", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller_Values", "")

                    ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Adder") Then
                        ' Both adder channels share this single request.
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                    End If
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Copies current form and control values into every slot owned by this form. The same
    ''' ownership test is used as in DataLogger_RecordData.
    ''' </summary>
    Private Sub DataLogger_Fill()

        For i As Integer = 1 To 20

            If FriendGlobal_strctDataLogger(i).bDLChannelInUse And (Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm)) Then
                ' Select Case needs the whole name to match exactly. A slot whose name has no
                ' Case, such as "Disabled", keeps its previous value, unit and format.
                Select Case FriendGlobal_strctDataLogger(i).sDLCurrentChannelName
                    Case "ActualValue A"
                        ' The value is read from the remote-control user control, not from a field
                        ' of this form. "0.0000" keeps four decimals: as a .NET custom format,
                        ' 1.23456 would show as 1.2346.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = UserControl_MFURemoteControl.pdPSUActualValueA
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "ActualValue B "
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = UserControl_MFURemoteControl.pdPSUActualValueB
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.0000"

                    Case "+1,2V supply"         'Digital   PowerSupply Observation
                        ' Supply channels read the form's module-supply fields and use two
                        ' decimals: 3.2987 would show as 3.30.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "+12,0V supply"        'Analog    PowerSupply Observation
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "-12,0V supply"        'Analog    PowerSupply Observation
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"

                    Case "Temperature environment"
                        ' With "00" as a .NET custom format, 7.6 shows as "08": the value is
                        ' rounded to a whole number and padded to two digits.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dEnvirementTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Temperature DCDC conv."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dDCDCConverterTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"

                    Case "Controller1 SetValue"
                        ' Controller channels read each control's live-view or PI output property
                        ' with three decimals: 1.23456 would show as 1.235.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = MuxControlSetValue1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Controller1 ActualValue "
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = MuxControlActualValue1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Controller1 SetValueDeviation"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Controller1 P_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                        'Controller2

                    Case "Controller2 SetValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = MuxControlSetValue2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = MuxControlActualValue2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Controller2 SetValueDeviation"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Controller2 P_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                        'Adders
                    Case "Adder1SumOut"
                        ' Both adder channels read mmc_Adder1_2.pdValueToBeShownInLiveView, so
                        ' Adder1SumOut and Adder2SumOut get the same value on each fill.
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = mmc_Adder1_2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                    Case "Adder2SumOut"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = mmc_Adder1_2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"

                End Select
            End If
        Next

    End Sub

End Class
End Namespace
