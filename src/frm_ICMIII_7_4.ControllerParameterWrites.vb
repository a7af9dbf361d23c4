' Builds the configuration and polling traffic for one module from the state of this form's
' controls, sending every command through mod_Events_WriteIntoUSBSendBuffer with the USI and
' module numbers held in strctModulePosition. Write paths ("WR") read each user control's
' hex-string getter and join the pieces into one payload per FSP parameter, so the join order
' inside each call decides where each field lands. Live-view check boxes only push their Checked
' state into the listed controls. DataLogger_Init fills the channel names, and
' DataLogger_RecordData later matches substrings of those names to decide which "RD" requests to
' queue.
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'contains if the form is initialized, if true the code of check changed is executed

#Region "Code Controller Config"

    ''' <summary>
    ''' Mirrors the check box into its own colour and caption, then copies the same Checked value
    ''' into every controller-tab control listed below. A control left off this list keeps its
    ''' previous live-view state.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        ' The sender is the check box that raised the event, so the local deliberately shadows the
        ' form field of the same name.
        Dim chk_ControllerLiveView As CheckBox = sender

        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
        End If
        muxc_SetValueC1.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        muxc_ActualValueC1.pbLiveViewEnabled = chk_ControllerLiveView.Checked

        muxc_SetValueC2.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        muxc_ActualValueC2.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        dmc_DifferenceMultiplierControl1.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        dmc_DifferenceMultiplierControl2.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        picc_PIController1.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        picc_PIController2.pbLiveViewEnabled = chk_ControllerLiveView.Checked

        muxc_Adder1Summand1.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        muxc_Adder1Summand2.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        mmc_Adder1.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        udcc_UdCorrectionControl0.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        muxc_UdCorrection_0_CtrlValue.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        muxc_UdCorrection_0_ActualValue.pbLiveViewEnabled = chk_ControllerLiveView.Checked

        muxc_PWMSetValue_0.pbLiveViewEnabled = chk_ControllerLiveView.Checked

    End Sub


    ''' <summary>
    ''' Runs the Leave handler first so the text box is range-checked and reformatted before its
    ''' text is converted and sent. The bounds 11 and -11 passed to the hex conversion match the
    ''' range enforced in tbo_SetValueX_Leave.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same sequence as btn_SendSetValueA_Click, but for set value B and parameter FSP031.
    ''' </summary>
    Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Shared by both set-value boxes and also called directly by the send buttons with a Nothing
    ''' event argument, which is never read.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(sender As Object, e As EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        ' Keeps the name length minus 4 from the right, so "tbo_SetValueA" (13 characters) yields
        ' the 9-character designation "SetValueA" used in the message text.
        Dim tbo_TextBox As TextBox = sender
        Dim strValueDesignation As String
        Dim strValueUnit As String = "V"
        Dim bAllowNegValues As Boolean
        'Left 4 split prefix "tbo_"
        strValueDesignation = mod_Functions_StringRight(tbo_TextBox.Name, tbo_TextBox.Name.Length - 4)

        ' Validation only happens after the form has finished loading, so values assigned during
        ' initialisation are not checked or reformatted here.
        If bFormCompletelyLoaded = True Then
            ' The text is replaced by the checked result, limited to -11 through 11 V and
            ' formatted as "0.00".
            tbo_TextBox.Text = mod_Strings_CheckAndFormatValue(tbo_TextBox.Text, 11, -11, "The """ & strValueDesignation & """ must not", strValueUnit, "0.00", strValueDesignation, bAllowNegValues)
        End If
    End Sub

    'USE THIS SUB TO SEND THE CONFIGURATION PARAMETERS TO THE POWER SUPPLY
    Private Sub btn_WriteControllerConfigurationIntoRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteControllerConfigurationIntoRAM.Click
        ' Sends the whole controller tab as a fixed series of writes; see
        ' SendControllerConfigTabParameters.
        SendControllerConfigTabParameters()
    End Sub

    ''' <summary>
    ''' Called by the write button and, being Friend, also reachable from outside the form. It
    ''' queues the writes in a fixed order from FSP060 through FSP112, and two of the steps can open
    ''' a Yes/No dialog before the affected write is queued.
    ''' </summary>
    Friend Sub SendControllerConfigTabParameters()
        Dim iTempData As Int64 = 0
        Dim sTempData As String = String.Empty

        'check if the capacitor bank is charging time is set.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            ' Asks before the FSP060 write whether to fill in 5 seconds. On No the text is left
            ' unchanged and the write below uses it as it is.
            Select Case ShowMsg(
                    "No charging time is defined for the capacitor bank. The power supply can not be switched on.",
                    "Should a standard charging time of 5 seconds be entered?",
                    ShowMsgImage.Question,
                    ShowMsgButtons.YesNo,
                    ShowMsgDefaultButton.Button1,
                    "No charging time is defined")

                Case System.Windows.Forms.DialogResult.Yes
                    tbo_ChargingTimeForTheCapacitorBank.Text = CStr(5)

                Case Else
            End Select
        End If

        ' The FSP060 payload is four 2-width hex fields in this order: blocking time for
        ' reclosing, blocking time before the controller enables, a constant 1, then the
        ' capacitor-bank charging time.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", _
                            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & _
                            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
                            mod_Convert_LongToHexString(System.Convert.ToInt32(1), 2) & _
                            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        '---------Controller_1_Values----------
        'Negate_ControllerInput: 8Bit Muxes
        iTempData = mod_Functions_GenerateBitValue(0, muxc_SetValueC1.pbInvertedOutput)
        ' The invert flags of the set-value and actual-value muxes are combined through
        ' mod_Functions_GenerateBitValue at positions 0 and 1 into one value, sent as the first
        ' two hex digits.
        iTempData = iTempData + mod_Functions_GenerateBitValue(1, muxc_ActualValueC1.pbInvertedOutput)


        ' After the invert field, the actual-value mux index comes before the set-value mux index.
        ' Keep this order, because the payload is positional.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", _
                          mod_Convert_LongToHexString(iTempData, 2) & _
                          muxc_ActualValueC1.f_sMuxSelectedIndexAsHexValue() & _
                          muxc_SetValueC1.f_sMuxSelectedIndexAsHexValue())

        'FSP071_Controller1_DifferenceCalculatorMultiplier (DifMul)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", _
                                  dmc_DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

        'FSP072_Controller1_PI_Settings()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", _
                                  picc_PIController1.f_sPI_ControllerSettings)

        'FSP073_Controller1_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", _
                                  picc_PIController1.f_sPI_ControllerUoLimits)

        'FSP074_Controller1_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", _
                                  picc_PIController1.f_sI_DisableComparatorThresholds() & picc_PIController1.f_sP2_EnableComparatorThresholds)

        '---------Controller_1 Adder----------
        'Negate_ControllerInput: 8Bit Muxes: Adder 1
        iTempData = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        ' The adder's invert field uses summand 1 at position 0 and summand 2 at position 1.
        iTempData = iTempData + mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        ' Unlike the controller muxes, summand 2's index is placed before summand 1's.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", _
                                  mod_Convert_LongToHexString(iTempData, 2) & _
                                  muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue() & _
                                  muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue())

        'FSP078_Controller1_AdderLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", _
                                  mmc_Adder1.f_sFSPxxx_MinMaxValue_24Bits)

        'FSP080_Controller_2_Values----------
        'Negate_ControllerInput: 8Bit Muxes
        iTempData = mod_Functions_GenerateBitValue(0, muxc_SetValueC2.pbInvertedOutput)
        ' Controller 2 repeats the controller 1 layout: set value at bit position 0, actual value
        ' at position 1.
        iTempData = iTempData + mod_Functions_GenerateBitValue(1, muxc_ActualValueC2.pbInvertedOutput)
        ' The field order matches FSP070: invert field, then actual-value index, then set-value
        ' index.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
                                  mod_Convert_LongToHexString(iTempData, 2) & _
                                  muxc_ActualValueC2.f_sMuxSelectedIndexAsHexValue() & _
                                  muxc_SetValueC2.f_sMuxSelectedIndexAsHexValue())

        'FSP081_Controller2_DifferenceCalculatorMultiplier
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", _
                                  dmc_DifferenceMultiplierControl2.f_sMultiplierAsHexValue)

        'FSP082_Controller2_PI_Settings()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", _
                                  picc_PIController2.f_sPI_ControllerSettings)

        'FSP083_Controller2_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", _
                                  picc_PIController2.f_sPI_ControllerUoLimits)

        'FSP084_Controller2_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", _
                                  picc_PIController2.f_sI_DisableComparatorThresholds() & picc_PIController2.f_sP2_EnableComparatorThresholds)

        'FSP090_UdCorrection_InputSourceSelectionMultiplexer
        'Negate_ControllerInput: 8Bit Muxes
        iTempData = mod_Functions_GenerateBitValue(0, muxc_UdCorrection_0_CtrlValue.pbInvertedOutput)
        ' For the Ud correction, the control value takes position 0 and the actual value position
        ' 1.
        iTempData = iTempData + mod_Functions_GenerateBitValue(1, muxc_UdCorrection_0_ActualValue.pbInvertedOutput)
        ' Here the control-value index comes before the actual-value index, the reverse of the
        ' order used by the controller muxes.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_UdCorrection_InputSourceSelectionMultiplexer", _
                                  mod_Convert_LongToHexString(iTempData, 2) & _
                                  muxc_UdCorrection_0_CtrlValue.f_sMuxSelectedIndexAsHexValue() & _
                                  muxc_UdCorrection_0_ActualValue.f_sMuxSelectedIndexAsHexValue())

        'FSP092_UdCorrection_Control & for there needed Values
        sTempData = udcc_UdCorrectionControl0.f_sFSPxxx_UdCorrectionValues()

        ' The active flag becomes the 2-digit control field placed in front of the correction
        ' values fetched just above.
        iTempData = mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl0.pbUdCorrectionActive)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_UdCorrection_Control", _
                                  mod_Convert_LongToHexString(iTempData, 2) & _
                                  sTempData)

        'FSP093_UdCorrection_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_UdCorrection_Limits", _
                                  udcc_UdCorrectionControl0.f_sFSPxxx_MinMaxValue_24Bits)

        'FSP102_Send_WaterValveControlMultiplexerConfig
        iTempData = mod_Functions_GenerateBitValue(0, muxc_WaterValve.pbInvertedOutput)
        ' Splits the water-valve control string around the mux fields: its first 2 characters,
        ' then a 1-digit invert flag, then the mux index, then 24 characters from offset 2. The
        ' string must be at least 26 characters long, or Substring throws
        ' ArgumentOutOfRangeException.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_WaterValve_Config", _
                                  wvc_WaterValveControl.f_sFSPxxx_WaterValveControlValues().Substring(0, 2) & _
                                  mod_Convert_LongToHexString(iTempData, 1) & _
                                  muxc_WaterValve.f_sMuxSelectedIndexAsHexValue() & _
                                  wvc_WaterValveControl.f_sFSPxxx_WaterValveControlValues().Substring(2, 24))

        'FSP107_LastOpticOutputDrivingCircuit
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_LastOpticOutputDrivingCircuit", _
                            muxc_OptExtD14_OptSigSel.f_sMuxSelectedIndexAsHexValue() & _
                            muxc_ICM_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue())

        'FSP108_PWM_CLEBT_Config
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP108_PWM_CLEBT_Config", pwmc_PWM1.f_sPWM_CLEBT_Config)

        'FSP109_PWM_PhaseShift_Reconf + FSP109_PWM_PhaseShift_Reconf
        pwmc_PWM1.ps_CalcPLLValues()
        ' The PLL values are recalculated just before this call. This first FSP109 write ends in
        ' "00" in place of the flags byte.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & "00")

        ' The flags byte is 16, plus 1 when high-precision mode is active, so the second FSP109
        ' write ends in 2 hex digits for 17 or 16.
        iTempData = 0
        If pwmc_PWM1.pbHighPresicionModeActive = True Then
            iTempData = iTempData + System.Convert.ToInt32(1.0)
        End If
        iTempData = iTempData + System.Convert.ToInt32(16.0)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & mod_Convert_LongToHexString(iTempData, 2))

        ' The PLL values are recalculated again after both FSP109 writes have been queued.
        pwmc_PWM1.ps_CalcPLLValues()

        'FSP110_PWM_Config
        sTempData = pwmc_PWM1.f_sPWM_Config_23to0

        ' The FSP110 payload is built from right to left: the 23..0 config bits come first, the
        ' mux index is prefixed to them, then the invert flag.
        sTempData = muxc_PWMSetValue_0.f_sMuxSelectedIndexAsHexValue() & sTempData

        ' The invert flag takes a single hex digit, so the final layout is invert digit, mux
        ' index, then config bits.
        sTempData = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, muxc_PWMSetValue_0.pbInvertedOutput), 1) & sTempData

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_PWM_Config", sTempData)

        'FSP111_PWMLimits
        If pwmc_PWM1.pdUoMaxValue = 0 And pwmc_PWM1.pdUoMinValue = 0 Then
            ' Only offered when both limits are exactly 0. Yes sets +10 and -10 before the write.
            ' No shows an information message, but the FSP111 write below is still queued with the
            ' current limits.
            Select Case ShowMsg("No PWM Limits set.",
                    "Do you want to use the default value +/-10V?",
                    ShowMsgImage.Question,
                    ShowMsgButtons.YesNo,
                    ShowMsgDefaultButton.Button1,
                    "No PWM Limits set.")

                Case System.Windows.Forms.DialogResult.Yes
                    pwmc_PWM1.pdUoMaxValue = 10
                    pwmc_PWM1.pdUoMinValue = -10

                Case Else
                    ShowMsg("Please set your own PWM limits and send the parameters again", ShowMsgImage.Information)
            End Select
        End If
        ' Queued whatever the dialog answer; the values come from the PWM control's current
        ' limits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_PWMLimits", pwmc_PWM1.f_sPWMLimits)

        'FSP112_PWMInhibitValue
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP112_PWMInhibitValue", pwmc_PWM1.f_sPWMInhibitValue)

    End Sub

#End Region

#Region "Code High Speed Communication Configuration"

    ''' <summary>
    ''' Payload is a 2-digit zero field followed by the four mux indices in the order USI2 lower,
    ''' USI2 upper, USI1 lower, USI1 upper.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer", _
            mod_Convert_LongToHexString(0, 2) & _
            MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.f_sMuxSelectedIndexAsHexValue & _
            MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.f_sMuxSelectedIndexAsHexValue & _
            MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.f_sMuxSelectedIndexAsHexValue & _
            MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' This button's only action is the single FSP113 write.
    ''' </summary>
    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()

    End Sub

    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(sender As Object, e As EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click
        ' Passes this form's Name, so the setup form can tell which module form made the request.
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

#End Region

#Region "Code Waterflow Config"

    ''' <summary>
    ''' Same pattern as the controller live-view handler, but it only drives the two water
    ''' measurement controls.
    ''' </summary>
    Private Sub chk_WaterFlowLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged
        Dim chk_WaterFlowLiveView As CheckBox = sender

        If chk_WaterFlowLiveView.Checked = True Then
            chk_WaterFlowLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_WaterFlowLiveView.Text = "Live View Enabled"
        Else
            chk_WaterFlowLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_WaterFlowLiveView.Text = "Live View Disabled"
        End If
        WaterMeasurementControl01.pbLiveViewEnabled = chk_WaterFlowLiveView.Checked
        WaterMeasurementControl02.pbLiveViewEnabled = chk_WaterFlowLiveView.Checked


    End Sub

    ''' <summary>
    ''' Queues two writes: the flow thresholds (FSP101) and the meter types (FSP055).
    ''' </summary>
    Private Sub btn_WriteWaterflowConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteWaterflowConfigurationIntoModuleRAM.Click
        'FSP101_WaterFlowThresholds
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlowThresholds", _
                              WaterMeasurementControl02.f_sFSPxxx_MaxMinFlowTime + WaterMeasurementControl01.f_sFSPxxx_MaxMinFlowTime)

        'FSP055_WaterFlowMeassurement
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP055_WaterFlowMeassurement", _
            mod_Convert_LongToHexString(WaterMeasurementControl02.piWaterFlowMeterType, 1) & _
            mod_Convert_LongToHexString(WaterMeasurementControl01.piWaterFlowMeterType, 1) & _
            mod_Convert_LongToHexString(2, 2) & _
            mod_Convert_LongToHexString(100, 2) & _
            mod_Convert_LongToHexString(101, 2))
    End Sub

#End Region

#Region "Code Datalogger"

    ''' <summary>
    ''' Supplies the channel names shown by the data-logger control. DataLogger_RecordData decides
    ''' what to read by matching substrings of these names, so renaming an entry can change or stop
    ''' its polling.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim lstDataLoggerEntrys As New List(Of String)

        With lstDataLoggerEntrys
            'ControllerDataLogging
            .Clear()
            ' The "Disabled" entry matches none of the substrings tested in DataLogger_RecordData,
            ' so it never triggers a read.
            .Add("Disabled")
            'MSP430 Values
            .Add("Temperature environment")
            .Add("Temperature regulator")
            .Add("Temperature FPGA")
            .Add("+1,2V supply")
            .Add("+2,5V supply")
            .Add("+3,3V supply")
            .Add("+5,0V supply")
            .Add("+12,0V supply")
            .Add("-12,0V supply")
            ' Contains "supply", so this reference entry is polled together with the supply
            ' voltages through FSP050.
            .Add("+2,75 supply (Vref)")

            ' "Tempera." does not contain "Temperature", so these four entries reach the FSP066
            ' branch, not FSP053.
            .Add("Tempera. ext. sensor 1")
            .Add("Tempera. ext. sensor 2")
            .Add("Tempera. ext. sensor 3")
            .Add("Tempera. ext. sensor 4")

            ' Each entry containing "Comp. CH" triggers both the FSP051 and the FSP052 reads.
            .Add("Comp. CH1 meas. value")
            .Add("Comp. CH1 filtered value")
            .Add("Comp. CH1 tresh. value pos.")
            .Add("Comp. CH1 tresh. value neg.")
            .Add("Comp. CH2 meas. value")
            .Add("Comp. CH2 filtered value")
            .Add("Comp. CH2 tresh. value pos.")
            .Add("Comp. CH2 tresh. value neg.")
            .Add("Comp. CH3 meas. value")
            .Add("Comp. CH3 filtered value")
            .Add("Comp. CH3 tresh. value pos.")
            .Add("Comp. CH3 tresh. value neg.")
            .Add("Comp. CH4 meas. value")
            .Add("Comp. CH4 filtered value")
            .Add("Comp. CH4 tresh. value pos.")
            .Add("Comp. CH4 tresh. value neg.")
            .Add("Comp. CH5 meas. value")
            .Add("Comp. CH5 filtered value")
            .Add("Comp. CH5 tresh. value pos.")

            'FPGA Values
            .Add("Controller1 SetValue")
            .Add("Controller1 ActualValue")
            .Add("Controller1 SetValueDeviation")
            .Add("Controller1 P_Output")
            .Add("Controller1 I_Output")
            .Add("Controller1 PI_Output")

            .Add("Controller2 SetValue")
            .Add("Controller2 ActualValue")
            .Add("Controller2 SetValueDeviation")
            .Add("Controller2 P_Output")
            .Add("Controller2 I_Output")
            .Add("Controller2 PI_Output")

            ' Routed to the controller 1 read (FSP079) by an explicit test on this name.
            .Add("AdderSumOut")

            .Add("Waterflow 1")
            .Add("Waterflow 2")

        End With
        ' The list is built fresh on each call and handed to the data-logger control as a whole.
        UserControl_DataLogger.plstDataLoggerEntrys = lstDataLoggerEntrys
    End Sub

    'data logger operation
    Private Sub DataLogger_RecordData(sender As System.Object, e As System.EventArgs)
        'sends read out commands to the module (Val)
        Dim i As Integer
        ' Nothing is queued unless the logger is capturing and the device is open. Both are
        ' project-wide flags that this method only reads.
        If ProjectWideVariables.bDataLoggerCapturesData = True Then
            ' With the device closed, the tick passes silently and no reads are queued.
            If ProjectWideVariables.bFT_DeviceOpen = True Then
                'reads out enabled current changes
                For i = 1 To 20
                    'form starts all the commands of its channels with are currently active by the datalogger
                    If FriendGlobal_strctDataLogger(i).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then
                        'MSP430 Values
                        If FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("supply") Then
                            ' The "RD" requests carry an empty payload; only the parameter name
                            ' selects what is read.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Comp. CH") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Temperature") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Tempera. ext. sensor") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ADT7410Temperatures", "")
                            'FPGA Com logger
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Controller1") Or FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("AdderSumOut") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Controller2") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Waterflow") Then
                            ' A channel name that matches none of the branches queues nothing.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
