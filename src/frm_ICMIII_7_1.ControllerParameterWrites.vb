' Turns the values on the form's controller configuration tab into module write and read requests.
' Each request is queued through mod_Events_WriteIntoUSBSendBuffer with the module's USI and
' module numbers from strctModulePosition. SendControllerConfigTabParameters writes the FSP060
' through FSP112 blocks in a fixed order. If the charging time or the PWM limits are unset, it
' first asks the user for defaults. Each payload is built by joining hex strings from the mux, PI,
' adder, correction, water valve and PWM controls. FSP113 and the FSP101 water flow thresholds
' have their own buttons, and DataLogger_RecordData queues RD requests chosen by substrings that
' the DataLogger_Init entries contain.
Option Explicit On
Option Strict On
Option Infer Off
Imports ShowMessage
Imports ShowMessage.ShowMessage
Imports ACU_Controls.ElectronicFunctions

Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_1
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllInterlockTexts, Ichk_AddConfigurationToParameters, ISendModuleConfiguration, Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IpsModuleName, IInterlockNotPending, IInterlockNotMemorized

    ''' <summary>
    ''' The macro code which should be sent into the module if the parameters should be set
    ''' without sending and changing the configuration outputs
    ''' </summary>
    ''' <remarks>
    ''' In the configuration tab, all devices on the module get loaded with parameters
    ''' </remarks>
    Friend Sub SendControllerConfigTabParameters()
        ' lActive is a scratch flag value shared by the blocks below, and each block reassigns it
        ' before use, so no flag carries over into the next payload.
        Dim lActive As Long = 0
        'FSP060_ValCounter
        Dim iChargTime As Integer

        ' The charging time is parsed here only for the check. The FSP060 payload re-reads the
        ' text box, so a default written by the dialog below is what gets sent.
        iChargTime = mod_Convert_StringToInteger(Me.tbo_ChargingTimeForTheCapacitorBank.Text)
        'Check correct charging time
        If iChargTime <= 0 Then
            ' A zero or negative value triggers the prompt. Answering No leaves the text box
            ' unchanged, and the FSP060 write below still follows with that value.
            If ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", "Should a standard charging time of 5 seconds be entered?", ShowMsgImage.Warning, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, "No charging time is defined", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
                ' Writing 5 into the text box rather than into iChargTime is what lets the default
                ' reach the payload and stay visible on the form.
                Me.tbo_ChargingTimeForTheCapacitorBank.Text = CStr(5)
            End If
        End If
        ' The FSP060 payload is four fields joined in this order: reclosing blocking time,
        ' blocking time before the controller enables, the constant 1, then charging time, each
        ' formatted with width argument 2. Reordering them changes the payload layout.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", _
            mod_Convert_LongToHexString(mod_Convert_StringToInteger(Me.tbo_BlockingTimeForReclosing.Text), 2) & _
            mod_Convert_LongToHexString(mod_Convert_StringToInteger(Me.tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
            mod_Convert_LongToHexString(1, 2) & _
            mod_Convert_LongToHexString(mod_Convert_StringToInteger(Me.tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        'FSP070_Controller_1_InputSourceSelectionMultiplexer
        lActive = mod_Functions_GenerateBitValue(0, Me.muxc_SetValueC1.pbInvertedOutput)
        ' The two inversion flags are summed into one value, with the set value at position 0 and
        ' the actual value at position 1. The sum is sent as the leading field.
        lActive = lActive + mod_Functions_GenerateBitValue(1, Me.muxc_ActualValueC1.pbInvertedOutput)
        ' After the flag field, the actual-value mux index comes before the set-value index, the
        ' reverse of their flag positions.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", _
            mod_Convert_LongToHexString(lActive, 2) & _
            Me.muxc_ActualValueC1.f_sMuxSelectedIndexAsHexValue & _
                         Me.muxc_SetValueC1.f_sMuxSelectedIndexAsHexValue)

        'FSP071_Controller1_DifferenceCalculatorMultiplier
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", Me.dmc_DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

        'FSP072_Controller1_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", Me.picc_PIController1.f_sPI_ControllerSettings)

        'FSP073_Controller1_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", Me.picc_PIController1.f_sPI_ControllerUoLimits)

        'FSP074_Controller1_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", _
            Me.picc_PIController1.f_sI_DisableComparatorThresholds & Me.picc_PIController1.f_sP2_EnableComparatorThresholds)

        'FSP077_Controller1_AdderSourceSelectionMultiplexer
        lActive = mod_Functions_GenerateBitValue(0, Me.muxc_Adder1Summand1.pbInvertedOutput)
        ' The same flag scheme applies here, with summand 1 at position 0 and summand 2 at
        ' position 1.
        lActive = lActive + mod_Functions_GenerateBitValue(1, Me.muxc_Adder1Summand2.pbInvertedOutput)
        ' The index fields go summand 2 first, then summand 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", _
            mod_Convert_LongToHexString(lActive, 2) & _
            Me.muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & _
                         Me.muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)

        'FSP078_Controller1_AdderLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", Me.mmc_Adder1.f_sFSPxxx_MinMaxValue_24Bits)

        'FSP080_Controller_2_InputSourceSelectionMultiplexer
        lActive = mod_Functions_GenerateBitValue(0, Me.muxc_SetValueC2.pbInvertedOutput)
        ' Controller 2 mirrors controller 1, with the set value at position 0 and the actual value
        ' at position 1.
        lActive = lActive + mod_Functions_GenerateBitValue(1, Me.muxc_ActualValueC2.pbInvertedOutput)
        ' As in FSP070, the actual-value index is written before the set-value index.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
            mod_Convert_LongToHexString(lActive, 2) & _
            Me.muxc_ActualValueC2.f_sMuxSelectedIndexAsHexValue & _
                         Me.muxc_SetValueC2.f_sMuxSelectedIndexAsHexValue)

        'FSP081_Controller2_DifferenceCalculatorMultiplier
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", Me.dmc_DifferenceMultiplierControl2.f_sMultiplierAsHexValue)

        'FSP082_Controller2_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", Me.picc_PIController2.f_sPI_ControllerSettings)

        'FSP083_Controller2_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", Me.picc_PIController2.f_sPI_ControllerUoLimits)

        'FSP084_Controller2_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", _
          Me.picc_PIController2.f_sI_DisableComparatorThresholds & Me.picc_PIController2.f_sP2_EnableComparatorThresholds)

        'FSP090_UdCorrection_InputSourceSelectionMultiplexer
        lActive = mod_Functions_GenerateBitValue(0, Me.muxc_UdCorrection_0_CtrlValue.pbInvertedOutput)
        ' Here the control-value mux takes position 0 and the actual-value mux position 1.
        lActive = lActive + mod_Functions_GenerateBitValue(1, Me.muxc_UdCorrection_0_ActualValue.pbInvertedOutput)
        ' Unlike FSP070 and FSP080, the index order follows the flag order: control value first,
        ' then actual value.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_UdCorrection_InputSourceSelectionMultiplexer", _
            mod_Convert_LongToHexString(lActive, 2) & _
            Me.muxc_UdCorrection_0_CtrlValue.f_sMuxSelectedIndexAsHexValue & _
                         Me.muxc_UdCorrection_0_ActualValue.f_sMuxSelectedIndexAsHexValue)

        'FSP092_UdCorrection_Control
        lActive = mod_Functions_GenerateBitValue(0, Me.udcc_UdCorrectionControl0.pbUdCorrectionActive)
        ' Only position 0 is used, holding the correction active state. It comes before the
        ' correction values string from the same control.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_UdCorrection_Control", mod_Convert_LongToHexString(lActive, 2) & _
                     Me.udcc_UdCorrectionControl0.f_sFSPxxx_UdCorrectionValues)

        'FSP093_UdCorrection_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_UdCorrection_Limits", Me.udcc_UdCorrectionControl0.f_sFSPxxx_MinMaxValue_24Bits)

        'FSP102_WaterValve_Config
        lActive = mod_Functions_GenerateBitValue(0, Me.muxc_WaterValve.pbInvertedOutput)
        ' The water valve string is split around the inserted fields: its first 2 characters, the
        ' inversion flag with width argument 1, the mux index, then the 24 characters from index
        ' 2. Substring(2, 24) throws ArgumentOutOfRangeException if that string has fewer than 26
        ' characters.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_WaterValve_Config", _
        Me.wvc_WaterValveControl.f_sFSPxxx_WaterValveControlValues.Substring(0, 2) & mod_Convert_LongToHexString(lActive, 1) & Me.muxc_WaterValve.f_sMuxSelectedIndexAsHexValue & _
        Me.wvc_WaterValveControl.f_sFSPxxx_WaterValveControlValues.Substring(2, 24))

        'FSP107_LastOpticOutputDrivingCircuit
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_LastOpticOutputDrivingCircuit", _
            Me.muxc_OptExtD14_OptSigSel.f_sMuxSelectedIndexAsHexValue & _
            Me.muxc_ICM_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue)

        'FSP108_PWM_CLEBT_Config
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP108_PWM_CLEBT_Config", Me.pwmc_PWM1.f_sPWM_CLEBT_Config)

#Region "PWM PhaseShift changing"
        'Config part and 3 zeros for the phaseShift
        'FSP109_PWM_PhaseShift_Reconf
        ''Reconfig 9 Bytes
        Me.pwmc_PWM1.ps_CalcPLLValues()
        ' ps_CalcPLLValues runs first so the phase shift string matches the current PWM settings.
        ' FSP109 is then written twice: this write ends in a 00 flag field, and the second repeats
        ' the same string with the computed flags.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", Me.pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & "00")

        ''Reconfig the first 3 Bytes
        lActive = 0
        ' High precision mode adds 1 to the flag value.
        If Me.pwmc_PWM1.pbHighPresicionModeActive = True Then lActive = lActive + CInt(1.0R)
        ' 16 is always added, so the value is 16, or 17 with high precision on. 17 is 11 in
        ' hexadecimal.
        lActive = lActive + CInt(16.0R)
        ' This is the second FSP109 write, with the same configuration string and the flag field
        ' computed above.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", Me.pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & mod_Convert_LongToHexString(lActive, 2))
#End Region
        ' sCommand builds the FSP110 payload by prepending, so the last field added ends up first.
        Dim sCommand As String = String.Empty

        'FSP110_PWM_Config
        Me.pwmc_PWM1.ps_CalcPLLValues()

        'Read the configuration values AND add them to the FSP110 configuration string
        'Add Mux 2 Bytes and 24 Bits PWM config values and 1 Byte MuxInv
        sCommand = Me.pwmc_PWM1.f_sPWM_Config_23to0
        ' The mux index goes in front of the PWM configuration bits, which were read after
        ' ps_CalcPLLValues ran again.
        sCommand = Me.muxc_PWMSetValue_0.f_sMuxSelectedIndexAsHexValue & sCommand
        ' The position 0 inversion flag, with width argument 1, is prepended last, so the final
        ' order is flag, mux index, configuration bits.
        sCommand = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, Me.muxc_PWMSetValue_0.pbInvertedOutput), 1) & sCommand
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_PWM_Config", sCommand)

        'PWM Output limits
        If Me.pwmc_PWM1.pdUoMaxValue = 0.0R And Me.pwmc_PWM1.pdUoMinValue = 0.0R Then
            ' Limits count as unset only when both are exactly zero, so one nonzero limit skips
            ' the prompt. Yes sets +10 and -10 on the PWM control before f_sPWMLimits is read for
            ' FSP111.
            If ShowMsg("No PWM Limits set.", "Do you want to use the default value +/-10V?", ShowMsgImage.Warning, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, "No PWM Limits set.", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
                Me.pwmc_PWM1.pdUoMaxValue = 10.0R
                Me.pwmc_PWM1.pdUoMinValue = -10.0R
            Else
                ' No only shows this note. The method goes on, so FSP111 and FSP112 are still
                ' written, with both limits at zero.
                ShowMsg("Please set your own PWM limits and send the parameters again", ShowMsgImage.Information)
            End If
        End If
        'FSP111_PWMLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_PWMLimits", Me.pwmc_PWM1.f_sPWMLimits)
        'FSP112_PWMInhibitValue
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP112_PWMInhibitValue", Me.pwmc_PWM1.f_sPWMInhibitValue)
    End Sub

    ''' <summary>
    ''' SendControllerConfigTabParameters does not write FSP113, so this block goes out separately
    ''' through this button.
    ''' </summary>
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

    ''' <summary>
    ''' Queues one FSP113 write, built like the controller mux blocks: a flag field followed by two
    ''' mux indices.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()
        Dim lActive As Long = 0

        'FSP113_USIHighSpeedTransferChannel_InputSourceSelectionMultiplexer
        lActive = mod_Functions_GenerateBitValue(0, Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbInvertedOutput)
        ' The upper 14-bit mux takes position 0 and the lower 14-bit mux position 1.
        lActive = lActive + mod_Functions_GenerateBitValue(1, Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.pbInvertedOutput)
        ' The index order is lower then upper, the reverse of the flag positions.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_USIHighSpeedTransferChannel_InputSourceSelectionMultiplexer", _
        mod_Convert_LongToHexString(lActive, 2) & _
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.f_sMuxSelectedIndexAsHexValue & _
                        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' Handles the Click-Event of the Live View CheckBoxes for the water flow
    ''' </summary>
    ''' <param name="sender">CheckBox</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chk_WaterFlowLiveView_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged
        Dim oCheckBox As CheckBox

        ' CType throws InvalidCastException if the sender is not a CheckBox.
        oCheckBox = CType(sender, CheckBox)
        ' The colour and caption show the checked state to the user.
        If oCheckBox.Checked = True Then
            oCheckBox.BackColor = ProjectWideConstants.cColorLightGreen
            oCheckBox.Text = "Live View Enabled"
        Else
            oCheckBox.BackColor = ProjectWideConstants.cColorLightCoral
            oCheckBox.Text = "Live View Disabled"
        End If
        ' Both water measurement controls always receive the same live view state.
        Me.WaterMeasurementControl01.pbLiveViewEnabled = oCheckBox.Checked
        Me.WaterMeasurementControl02.pbLiveViewEnabled = oCheckBox.Checked
    End Sub

    ''' <summary>
    ''' clear message buffer and write message into buffer to set the parameters of the module.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_WriteWaterflowConfiguration_Click() Handles btn_WriteWaterflowConfiguration.Click
        ' The FSP101 payload puts control 02's max and min flow times before control 01's.
        Dim lActive As Long = 0
        Dim sValCounterString As String = ""

        ''FSP101_WaterFlowThresholds
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlowThresholds", _
            Me.WaterMeasurementControl02.f_sFSPxxx_MaxMinFlowTime & _
                       Me.WaterMeasurementControl01.f_sFSPxxx_MaxMinFlowTime)
    End Sub

    ''' <summary>
    ''' Initializes the Data Logger and gives it the corresponding List of possible values
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DataLogger_Init()
        ' Entry wording matters, because DataLogger_RecordData picks blocks by substrings these
        ' entries contain, such as "supply", "Comp. CH", "Tempera. ext. sensor" and "Controller1".
        Dim oDataLoggerList As List(Of String)
        'Values for the Data Logger
        oDataLoggerList = New List(Of String)
        oDataLoggerList.Clear()
        ' "Disabled" is first, at index 0, ahead of every measured value.
        oDataLoggerList.Add("Disabled")
        oDataLoggerList.Add("Temperature environment")
        oDataLoggerList.Add("Temperature regulator")
        oDataLoggerList.Add("Temperature FPGA")
        oDataLoggerList.Add("+1,2V supply")
        oDataLoggerList.Add("+2,5V supply")
        oDataLoggerList.Add("+3,3V supply")
        oDataLoggerList.Add("+5,0V supply")
        oDataLoggerList.Add("+12,0V supply")
        oDataLoggerList.Add("-12,0V supply")
        ' This entry also contains "supply", so DataLogger_RecordData sends it to FSP050 like the
        ' voltage rails.
        oDataLoggerList.Add("+2,75 supply (Vref)")
        ' These names contain "Tempera." but not "Temperature", so they miss the FSP053 branch and
        ' match the FSP066 branch instead.
        oDataLoggerList.Add("Tempera. ext. sensor 1")
        oDataLoggerList.Add("Tempera. ext. sensor 2")
        oDataLoggerList.Add("Tempera. ext. sensor 3")
        oDataLoggerList.Add("Tempera. ext. sensor 4")
        ' There are five comparator channels, and CH5 has no negative threshold entry.
        oDataLoggerList.Add("Comp. CH1 meas. value")
        oDataLoggerList.Add("Comp. CH1 filtered value")
        oDataLoggerList.Add("Comp. CH1 tresh. value pos.")
        oDataLoggerList.Add("Comp. CH1 tresh. value neg.")
        oDataLoggerList.Add("Comp. CH2 meas. value")
        oDataLoggerList.Add("Comp. CH2 filtered value")
        oDataLoggerList.Add("Comp. CH2 tresh. value pos.")
        oDataLoggerList.Add("Comp. CH2 tresh. value neg.")
        oDataLoggerList.Add("Comp. CH3 meas. value")
        oDataLoggerList.Add("Comp. CH3 filtered value")
        oDataLoggerList.Add("Comp. CH3 tresh. value pos.")
        oDataLoggerList.Add("Comp. CH3 tresh. value neg.")
        oDataLoggerList.Add("Comp. CH4 meas. value")
        oDataLoggerList.Add("Comp. CH4 filtered value")
        oDataLoggerList.Add("Comp. CH4 tresh. value pos.")
        oDataLoggerList.Add("Comp. CH4 tresh. value neg.")
        oDataLoggerList.Add("Comp. CH5 meas. value")
        oDataLoggerList.Add("Comp. CH5 filtered value")
        oDataLoggerList.Add("Comp. CH5 tresh. value pos.")
        ' The Controller1 entries and AdderSumOut both map to the FSP079 read.
        oDataLoggerList.Add("Controller1 SetValue")
        oDataLoggerList.Add("Controller1 ActualValue")
        oDataLoggerList.Add("Controller1 SetValueDeviation")
        oDataLoggerList.Add("Controller1 P_Output")
        oDataLoggerList.Add("Controller1 I_Output")
        oDataLoggerList.Add("Controller1 PI_Output")
        oDataLoggerList.Add("Controller2 SetValue")
        oDataLoggerList.Add("Controller2 ActualValue")
        oDataLoggerList.Add("Controller2 SetValueDeviation")
        oDataLoggerList.Add("Controller2 P_Output")
        oDataLoggerList.Add("Controller2 I_Output")
        oDataLoggerList.Add("Controller2 PI_Output")
        oDataLoggerList.Add("AdderSumOut")
        ' The waterflow entries map to the FSP100 read.
        oDataLoggerList.Add("Waterflow 1")
        oDataLoggerList.Add("Waterflow 2")
        ' A new list is built on each call and handed over complete.
        Me.UserControl_DataLogger.plstDataLoggerEntrys = oDataLoggerList
    End Sub

    ''' <summary>
    ''' Queues RD requests for the blocks behind each active logger channel that belongs to this
    ''' form. Nothing is queued unless both the capture flag and the device-open flag are True.
    ''' </summary>
    Private Sub DataLogger_RecordData(sender As System.Object, e As System.EventArgs)
        Dim iIndex As Integer
        If ProjectWideVariables.bDataLoggerCapturesData = True Then
            ' Indices 1 to 20 of FriendGlobal_strctDataLogger are scanned. A channel counts only
            ' if it is marked in use and this form's Name contains its owner string. The ElseIf
            ' chain stops at the first match, and each matching channel queues its own read, so
            ' two supply channels queue FSP050 twice.
            If ProjectWideVariables.bFT_DeviceOpen = True Then
                'Iterate through the array
                For iIndex = 1 To 20
                    'Activate some cases
                    If FriendGlobal_strctDataLogger(iIndex).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(iIndex).sDLChannelInUseByThisForm) Then
                        'Do this for every selected Data Logger channel
                        If FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName.Contains("supply") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName.Contains("Comp. CH") Then
                            ' Comparator channels need two blocks, so each one queues both FSP051
                            ' and FSP052.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName.Contains("Temperature") Then
                            ' Names containing "Temperature" end here. The external sensor names,
                            ' spelled "Tempera.", go on to FSP066.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName.Contains("Tempera. ext. sensor") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ADT7410Temperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName.Contains("Controller1") Or FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName.Contains("AdderSumOut") Then
                            ' AdderSumOut shares the controller 1 block read.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName.Contains("Controller2") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName.Contains("Waterflow") Then
                            ' This is the last branch, so a name that matches none of the
                            ' substrings, such as "Disabled", queues nothing.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next iIndex
            End If
        End If
    End Sub

End Class
End Namespace
