' Sets up the MPS signal controls, sends their settings to the module, and feeds the shared data
' logger for this form. DataLogger_Init gives the logger control its list of channel names. When
' capture is on, DataLogger_RecordData queues a read request on the USB send buffer for each
' logger channel this form owns. DataLogger_Fill copies the values this form already holds into
' those same channel slots, with a unit and a display format. The channel name strings tie these
' three methods together: RecordData matches them by substring and Fill matches them exactly.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_LWL_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Both multiplexer selectors start collapsed with no inverted-output checkbox, and the
    ''' comparator starts collapsed and deactivated; chk_ExpandControl_DoWork runs after both
    ''' comparator flags are set, so it acts on that starting state.
    ''' </summary>
    Private Sub MPS_Init()
        muxc_MPS_DeltaSel.pbExpandControlButtonVisible = True
        muxc_MPS_DeltaSel.pbchk_ExpandControl = False
        muxc_MPS_DeltaSel.pbInvertedOutputCheckBoxVisible = False
        muxc_MPS_DeltaSel.psControlName = "MPS_DeltaSel"
        muxc_MPS_DeltaSel.psToolTip = "Select the deviation used to generate the MPS signal"
        ' Colour reset comes last in each block, so fields set above start out shown as unchanged
        ' content.
        muxc_MPS_DeltaSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        muxc_MPS_OutSel.pbExpandControlButtonVisible = True
        muxc_MPS_OutSel.pbchk_ExpandControl = False
        muxc_MPS_OutSel.pbInvertedOutputCheckBoxVisible = False
        muxc_MPS_OutSel.psControlName = "MPS_OutSel"
        muxc_MPS_OutSel.psToolTip = "Select the MPS out signal"
        muxc_MPS_OutSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        cc_MPS_Comparator.pbchk_ExpandControl = False
        cc_MPS_Comparator.psControlName = "MPS compara."
        cc_MPS_Comparator.pbchk_ComparatorActivated = False
        cc_MPS_Comparator.chk_ExpandControl_DoWork()
        ' Same ordering as the selectors: colours are reset only after every property of the
        ' comparator has been set.
        cc_MPS_Comparator.ChangeAllFieldBackColorsToUnchangedFieldContent()
    End Sub

    ''' <summary>
    ''' Colour and caption follow the checkbox state (green "Enabled" or coral "Disabled"); only the
    ''' deviation selector receives the live view flag, while the out selector is left as it is.
    ''' </summary>
    Private Sub chk_MPSLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_MPSLiveView.CheckedChanged
        Dim lchk_Control As CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If lchk_Control.Checked Then
            lchk_Control.BackColor = ProjectWideConstants.cColorLightGreen
            lchk_Control.Text = "Live View Enabled"
        Else
            lchk_Control.BackColor = ProjectWideConstants.cColorLightCoral
            lchk_Control.Text = "Live View Disabled"
        End If

        ' Passes the checked state straight through, so unchecking also turns live view off in the
        ' selector.
        muxc_MPS_DeltaSel.pbLiveViewEnabled = lchk_Control.Checked
    End Sub

    Private Sub btn_MPS_SendTabParam_Click(sender As System.Object, e As System.EventArgs) Handles btn_MPS_SendTabParam.Click

        SendFSP063_MPSConfiguration()
    End Sub
    ''' <summary>
    ''' Builds one "WR" frame for "FSP063_MPS" whose payload is the deviation selector's hex index,
    ''' then the out selector's hex index, then the comparator limit string; reordering the
    ''' concatenation changes which field the module reads at each position.
    ''' </summary>
    Private Sub SendFSP063_MPSConfiguration()
        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP063_MPS", muxc_MPS_DeltaSel.f_sMuxSelectedIndexAsHexValue() & muxc_MPS_OutSel.f_sMuxSelectedIndexAsHexValue() & cc_MPS_Comparator.f_sFSPxxx_ComparatorLimits()))
    End Sub

    ''' <summary>
    ''' The list order is the order offered to the logger, with "Disabled" first; each other entry
    ''' must match a Case in DataLogger_Fill exactly and one of the substring tests in
    ''' DataLogger_RecordData, or the channel gets no data.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim lstEntrys As New List(Of String)
        lstEntrys.Clear()

        lstEntrys.Add("Disabled")

        lstEntrys.Add("Temperature Environment")
        lstEntrys.Add("Temperature DCDC Conv.")
        lstEntrys.Add("Temperature Regulator")
        ' Supply names keep the comma decimal form ("+1,2V") and must stay identical to the Case
        ' labels in DataLogger_Fill.
        lstEntrys.Add("+1,2V supply")
        lstEntrys.Add("+2,5V supply")
        lstEntrys.Add("+3,3V supply")
        lstEntrys.Add("+5,0V supply")
        lstEntrys.Add("+12,0V supply")
        lstEntrys.Add("-12,0V supply")

        lstEntrys.Add("ActualValue A")
        lstEntrys.Add("ActualValue B")

        lstEntrys.Add("Controller1 SetValue")
        lstEntrys.Add("Controller1 ActualValue")
        lstEntrys.Add("Controller1 SetValueDeviation")
        lstEntrys.Add("Controller1 P_Output")
        lstEntrys.Add("Controller1 I_Output")
        lstEntrys.Add("Controller1 PI_Output")

        lstEntrys.Add("Controller2 SetValue")
        lstEntrys.Add("Controller2 ActualValue")
        lstEntrys.Add("Controller2 SetValueDeviation")
        lstEntrys.Add("Controller2 P_Output")
        lstEntrys.Add("Controller2 I_Output")
        lstEntrys.Add("Controller2 PI_Output")

        lstEntrys.Add("AdderSumOut")

        ' The whole list replaces the control's entry list in a single assignment.
        UserControl_DataLogger.plstDataLoggerEntrys = lstEntrys
    End Sub

    ''' <summary>
    ''' Has the standard EventHandler shape, so it can be attached to any event; it has no Handles
    ''' clause here.
    ''' </summary>
    Private Sub DataLogger_RecordData(sender As System.Object, e As System.EventArgs)

        ' When the global capture flag is off, nothing is queued at all.
        If ProjectWideVariables.bDataLoggerCapturesData Then
            ' Scans logger slots 1 to 20 of the shared global array; slot 0 is never touched.
            For lintCH As Integer = 1 To 20
                ' A slot belongs to this form when it is in use and its owner string is contained
                ' in this form's Name; "And" evaluates both sides every time.
                If FriendGlobal_strctDataLogger(lintCH).bDLChannelInUse And Name.Contains(FriendGlobal_strctDataLogger(lintCH).sDLChannelInUseByThisForm) Then


                    ' The first substring test that matches decides the request. "Disabled"
                    ' matches none and sends nothing.
                    If FriendGlobal_strctDataLogger(lintCH).sDLCurrentChannelName.Contains("ActualValue A") Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP020_ActualValue_A", ""))
                    ElseIf FriendGlobal_strctDataLogger(lintCH).sDLCurrentChannelName.Contains("ActualValue B") Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP021_ActualValue_B", ""))
                    ElseIf FriendGlobal_strctDataLogger(lintCH).sDLCurrentChannelName.Contains("supply") Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP050_SupplyMonitoring", ""))
                    ElseIf FriendGlobal_strctDataLogger(lintCH).sDLCurrentChannelName.Contains("Temperature") Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP053_ModuleTemperatures", ""))

                    ElseIf FriendGlobal_strctDataLogger(lintCH).sDLCurrentChannelName.Contains("Controller1") Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP071_Controller1_SetValue", ""))
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP072_Controller1_ActualValue", ""))
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", ""))
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP077_Controller_Values", ""))

                    ElseIf FriendGlobal_strctDataLogger(lintCH).sDLCurrentChannelName.Contains("Controller2") Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP081_Controller1_SetValue", ""))
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP082_Controller1_ActualValue", ""))
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", ""))
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP087_Controller_Values", ""))

                    ElseIf FriendGlobal_strctDataLogger(lintCH).sDLCurrentChannelName.Contains("AdderSumOut") Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP092_AdderSumOut", ""))
                    End If

                End If

            Next

        End If
    End Sub

    ''' <summary>
    ''' Sends nothing; it copies the values this form and its controls hold at the moment of the
    ''' call. A channel therefore shows whatever was last stored, whether or not a reply to
    ''' RecordData's request has arrived yet.
    ''' </summary>
    Private Sub DataLogger_Fill()
        For lintCH As Integer = 1 To 20
            ' Same ownership test as DataLogger_RecordData, so both methods work on the same set
            ' of slots.
            If FriendGlobal_strctDataLogger(lintCH).bDLChannelInUse And Name.Contains(FriendGlobal_strctDataLogger(lintCH).sDLChannelInUseByThisForm) Then


                ' Unlike the substring tests in DataLogger_RecordData, Select Case compares the
                ' whole name. A name with no Case, including "Disabled", leaves the slot's value,
                ' unit and format unchanged.
                Select Case FriendGlobal_strctDataLogger(lintCH).sDLCurrentChannelName

                    Case "ActualValue A"
                        ' The two actual values come from the remote control user control and are
                        ' shown with four decimals, e.g. 1.23456 shows as "1.2346".
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = UserControl_MFURemoteControl.pdPSUActualValueA
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.0000"

                    Case "ActualValue B"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = UserControl_MFURemoteControl.pdPSUActualValueB
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.0000"

                    Case "+1,2V supply"
                        ' Supply rails are shown with two decimals, e.g. 3.2987 shows as "3.30".
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.00"

                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.00"

                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.00"

                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.00"

                    Case "+12,0V supply"
                        ' The ±12 V rails read the analog power fields; the lower rails above read
                        ' the digital ones.
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.00"

                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.00"

                    Case "Temperature Environment"
                        ' Format "00" rounds to whole degrees and pads to at least two digits,
                        ' e.g. 7.6 shows as "08" and 123.4 as "123".
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = dEnvirementTemperatureValue
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "00"

                    Case "Temperature DCDC Conv."
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = dDCDCConverterTemperatureValue
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "00"

                    Case "Temperature Regulator"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = dRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "00"


                    Case "Controller1 SetValue"
                        ' Controller set value, actual value and deviation come from each
                        ' control's live view value and are shown with three decimals.
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = MuxControlSetValue1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                    Case "Controller1 ActualValue"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = MuxControlActualValue1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                    Case "Controller1 SetValueDeviation"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                    Case "Controller1 P_Output"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                    Case "Controller1 I_Output"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                    Case "Controller1 PI_Output"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"


                    Case "Controller2 SetValue"
                        ' Controller 2 follows the same pattern using the second set of controls.
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = MuxControlSetValue2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                    Case "Controller2 ActualValue"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = MuxControlActualValue2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                    Case "Controller2 SetValueDeviation"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                    Case "Controller2 P_Output"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_P_Value
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                    Case "Controller2 I_Output"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_I_Value
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                    Case "Controller2 PI_Output"
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = PiControllerControl2.pdPI_Out_PI_Value
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"


                    Case "AdderSumOut"
                        ' The adder sum comes from the adder control's live view value, in volts
                        ' with three decimals.
                        FriendGlobal_strctDataLogger(lintCH).dDLCurrentChannelValue = mmc_Adder.pdValueToBeShownInLiveView
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(lintCH).sDLChannelValueFormat = "0.000"

                End Select
            End If
        Next
    End Sub
End Class
End Namespace
