' Sends this power supply module's controller, PWM, water valve, high-speed return channel and
' water-flow settings as "WR" parameter blocks, and asks for "RD" reads of measured values while
' the data logger is recording. Each block takes its payload from user controls on the form, joins
' their hex fragments in a fixed order into one string, and writes it to the USB send buffer under
' a named parameter for the module at strctModulePosition. SendControllerConfigTabParameters is
' the main sequence and is Friend, so it can also be started from outside this form. The live-view
' check boxes only push one flag into the display controls, and DataLogger_Init fills the list of
' signal names that the logger offers.
Imports ShowMessage
Imports System.Threading.Thread

Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_3
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    ' This form is part of the "Power_Config_Advanced"-project and holds the specific
    ' program for the ICM-Power-Supply


#Region "Controller Config"
    ''' <summary>
    ''' Shows the state on the check box itself: green with "Live View Enabled" when checked, coral
    ''' with "Live View Disabled" otherwise. It then copies the same flag to every controller-tab
    ''' control listed below, so all of them switch together.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        Dim Ch As CheckBox = CType(sender, CheckBox)
        If Ch.Checked = True Then
            Ch.BackColor = ProjectWideConstants.cColorLightGreen
            Ch.Text = "Live View Enabled"
        Else
            Ch.BackColor = ProjectWideConstants.cColorLightCoral
            Ch.Text = "Live View Disabled"
        End If

        ' Each control gets the same Checked value. A controller-tab control left out of this list
        ' keeps its previous live-view state.
        muxc_SetValueC1.pbLiveViewEnabled = Ch.Checked
        muxc_ActualValueC1.pbLiveViewEnabled = Ch.Checked
        muxc_SetValueC2.pbLiveViewEnabled = Ch.Checked
        muxc_ActualValueC2.pbLiveViewEnabled = Ch.Checked

        dmc_DifferenceMultiplierControl1.pbLiveViewEnabled = Ch.Checked
        dmc_DifferenceMultiplierControl2.pbLiveViewEnabled = Ch.Checked

        picc_PIController1.pbLiveViewEnabled = Ch.Checked
        picc_PIController2.pbLiveViewEnabled = Ch.Checked

        muxc_Adder1Summand1.pbLiveViewEnabled = Ch.Checked
        muxc_Adder1Summand2.pbLiveViewEnabled = Ch.Checked
        mmc_Adder1.pbLiveViewEnabled = Ch.Checked

        muxc_PWMSetValue_0.pbLiveViewEnabled = Ch.Checked
        muxc_UdCorrection_0_CtrlValue.pbLiveViewEnabled = Ch.Checked
        muxc_UdCorrection_0_ActualValue.pbLiveViewEnabled = Ch.Checked
    End Sub

    ''' <summary>
    ''' Sends set value A on its own as parameter FSP030_SetValue_A, without sending the rest of the
    ''' controller configuration.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        ' Runs the Leave handler first so the text is checked and reformatted before it is
        ' converted. The value written is therefore the one shown after formatting, not the raw
        ' input.
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' The upper and lower bounds 11 and -11 passed to the hex conversion are the same ones the
        ' Leave handler enforces on the text, so a value that passed the check also fits this
        ' conversion's range.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, _
        11, -11, _
        32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Same steps as set value A, using tbo_SetValueB and the parameter FSP031_SetValue_B.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, _
        11, -11, _
        32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Shared Leave handler for both set-value boxes. It checks the text against the range -11 to
    ''' 11 with unit "V" and format "0.00", and writes the formatted result back into the box.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        Dim tbo As TextBox = CType(sender, TextBox)
        ' Drops the first four characters of the control name to get the name used in messages.
        ' For example, "tbo_SetValueA" gives "SetValueA", so the message starts with: The
        ' "SetValueA" must not.
        Dim sVariableName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)

        ' Until the form has finished loading, the text is left unchecked. A write button pressed
        ' in that state sends the text exactly as it stands.
        If bFormCompletelyLoaded Then
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, _
                                                        11, _
                                                        -11, _
                                                        "The " & """" & sVariableName & """" & " must not", _
                                                        "V", "0.00", sVariableName, False)
        End If
    End Sub

    ''' <summary>
    ''' The button only delegates, so the same sequence runs whether it is started here or through
    ''' the Friend method.
    ''' </summary>
    Private Sub btn_WriteConfigurationIntoRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoRAM.Click
        SendControllerConfigTabParameters()
    End Sub

    ''' <summary>
    ''' Writes every controller-tab parameter block in a fixed order: counters, controller 1, adder,
    ''' controller 2, Ud correction, water valve, optic output, then PWM. Each payload is built by
    ''' joining hex strings, so the order of the joined parts is the field layout the module
    ''' receives. The two message boxes in this sequence can change form values before they are
    ''' read.
    ''' </summary>
    Friend Sub SendControllerConfigTabParameters()
        ' *********************************************************************************
        Dim lCounter As Long
        ' Used only to build the FSP110 PWM payload, from right to left.
        Dim s As String = String.Empty

        ' --------------------------------------------------------------
        ' Module FSP060_ValCounter
        ' --------------------------------------------------------------
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            ' A charging time of zero or less, or any text that converts to that, triggers the
            ' question. Answering Yes puts 5 into the text box before the FSP060 payload reads it.
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", "Should a standard charging time of 5 seconds be entered?", _
                ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, _
                "No charging time is defined", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then 'msg_yes
                ' The number 5 is assigned to the Text property and becomes the string "5".
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        ' The FSP060 payload is four 2-width hex fields in this order: reclosing blocking time,
        ' blocking time before the controller enables, the constant 1, and the capacitor bank
        ' charging time.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", _
        mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & _
        mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
        mod_Convert_LongToHexString(Convert.ToInt32(1), 2) & _
        mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        ' --------------------------------------------------------------
        ' Module FSP070_Controller_1_InputSourceSelectionMultiplexer
        ' --------------------------------------------------------------
        lCounter = mod_Functions_GenerateBitValue(0, muxc_SetValueC1.pbInvertedOutput)
        ' The set-value inversion flag uses bit position 0 and the actual-value inversion flag
        ' uses bit position 1. The two results are added into one flags value that leads the
        ' payload.
        lCounter = lCounter + mod_Functions_GenerateBitValue(1, muxc_ActualValueC1.pbInvertedOutput)

        ' Payload layout: the flags field, then the actual-value selector, then the set-value
        ' selector. The actual value comes before the set value even though the flags list the set
        ' value first.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", _
        mod_Convert_LongToHexString(lCounter, 2) & muxc_ActualValueC1.f_sMuxSelectedIndexAsHexValue & _
        muxc_SetValueC1.f_sMuxSelectedIndexAsHexValue)

        ' --------------------------------------------------------------
        ' Module FSP071_Controller1_DifferenceCalculatorMultiplier
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", _
        dmc_DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

        ' --------------------------------------------------------------
        ' Module FSP072_Controller1_PI_Settings
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", _
        picc_PIController1.f_sPI_ControllerSettings)

        ' --------------------------------------------------------------
        ' Module FSP073_Controller1_Limits
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", _
        picc_PIController1.f_sPI_ControllerUoLimits)

        ' --------------------------------------------------------------
        ' Module FSP074_Controller1_ComparatorLimits
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", _
        picc_PIController1.f_sI_DisableComparatorThresholds() & _
        picc_PIController1.f_sP2_EnableComparatorThresholds())

        ' --------------------------------------------------------------
        ' Module FSP077_Controller1_AdderSourceSelectionMultiplexer
        ' --------------------------------------------------------------
        lCounter = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        ' Summand 1's inversion flag uses bit position 0 and summand 2's uses bit position 1.
        lCounter = lCounter + mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)

        ' After the flags field, summand 2's selector comes before summand 1's. Swapping them
        ' would exchange the adder's inputs on the module.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", _
        mod_Convert_LongToHexString(lCounter, 2) & muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & _
        muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)

        ' --------------------------------------------------------------
        ' Module FSP078_Controller1_AdderLimits
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", _
        mmc_Adder1.f_sFSPxxx_MinMaxValue_24Bits)

        ' --------------------------------------------------------------
        ' Module FSP080_Controller_2_InputSourceSelectionMultiplexer
        ' --------------------------------------------------------------
        lCounter = mod_Functions_GenerateBitValue(0, muxc_SetValueC2.pbInvertedOutput)
        ' Controller 2 follows exactly the same flag and field layout as controller 1, but sends
        ' it under the FSP080 block name.
        lCounter = lCounter + mod_Functions_GenerateBitValue(1, muxc_ActualValueC2.pbInvertedOutput)

        ' As with controller 1, the actual-value selector comes before the set-value selector.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
        mod_Convert_LongToHexString(lCounter, 2) & muxc_ActualValueC2.f_sMuxSelectedIndexAsHexValue & _
        muxc_SetValueC2.f_sMuxSelectedIndexAsHexValue)

        ' --------------------------------------------------------------
        ' Module FSP081_Controller2_DifferenceCalculatorMultiplier
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", _
        dmc_DifferenceMultiplierControl2.f_sMultiplierAsHexValue)

        ' --------------------------------------------------------------
        ' Module FSP082_Controller2_PI_Settings
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", _
        picc_PIController2.f_sPI_ControllerSettings)

        ' --------------------------------------------------------------
        ' Module FSP083_Controller2_Limits
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", _
        picc_PIController2.f_sPI_ControllerUoLimits)

        ' --------------------------------------------------------------
        ' Module FSP084_Controller2_ComparatorLimits
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", _
        picc_PIController2.f_sI_DisableComparatorThresholds() & _
        picc_PIController2.f_sP2_EnableComparatorThresholds())

        ' --------------------------------------------------------------
        ' Module FSP090_UdCorrection_InputSourceSelectionMultiplexer
        ' --------------------------------------------------------------
        lCounter = mod_Functions_GenerateBitValue(0, muxc_UdCorrection_0_CtrlValue.pbInvertedOutput)
        ' The control-value inversion flag uses bit position 0 and the actual-value inversion flag
        ' uses bit position 1.
        lCounter = lCounter + mod_Functions_GenerateBitValue(1, muxc_UdCorrection_0_ActualValue.pbInvertedOutput)

        ' Unlike the controller multiplexers, the control-value selector comes first here,
        ' followed by the actual-value selector.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_UdCorrection_InputSourceSelectionMultiplexer", _
        mod_Convert_LongToHexString(lCounter, 2) & muxc_UdCorrection_0_CtrlValue.f_sMuxSelectedIndexAsHexValue & _
        muxc_UdCorrection_0_ActualValue.f_sMuxSelectedIndexAsHexValue)

        ' --------------------------------------------------------------
        ' Module FSP092_UdCorrection_Control
        ' --------------------------------------------------------------
        lCounter = mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl0.pbUdCorrectionActive)

        ' A 2-width field holding the correction-active flag at bit position 0 comes first,
        ' followed by the correction values from the same control.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_UdCorrection_Control", _
        mod_Convert_LongToHexString(lCounter, 2) & _
        udcc_UdCorrectionControl0.f_sFSPxxx_UdCorrectionValues)

        ' --------------------------------------------------------------
        ' Module FSP093_UdCorrection_Limits
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_UdCorrection_Limits", _
        udcc_UdCorrectionControl0.f_sFSPxxx_MinMaxValue_24Bits)


        ' --------------------------------------------------------------
        ' Module FSP102_WaterValve_Config
        ' --------------------------------------------------------------
        lCounter = mod_Functions_GenerateBitValue(0, muxc_WaterValve.pbInvertedOutput)

        ' The water valve control string is split around two inserted fields. Its first two
        ' characters come first, then a 1-width hex inversion flag and the multiplexer selector,
        ' then the 24 characters starting at index 2. The control string must be at least 26
        ' characters long, or Substring throws ArgumentOutOfRangeException.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_WaterValve_Config", _
        wvc_WaterValveControl.f_sFSPxxx_WaterValveControlValues.Substring(0, 2) & _
        mod_Convert_LongToHexString(lCounter, 1) & muxc_WaterValve.f_sMuxSelectedIndexAsHexValue & _
         wvc_WaterValveControl.f_sFSPxxx_WaterValveControlValues.Substring(2, 24))

        ' --------------------------------------------------------------
        ' Module FSP107_LastOpticOutputDrivingCircuit
        ' --------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_LastOpticOutputDrivingCircuit", _
        muxc_OptExtD14_OptSigSel.f_sMuxSelectedIndexAsHexValue & muxc_ICM_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue)

        ' --------------------------------------------------------------
        ' Module S32487 - Board C602
        ' --------------------------------------------------------------
        ' FSP108_PWM_CLEBT_Config
        ' Reconfig of PWM Counter while running
        '
        ' Register     Switching frequency            Bit 23-22  Bit 21-20 Bit 19-16
        ' 'SET_4       122.48 Hz - 244.94 Hz          10         00        0001
        ' 'SET_5       489.88 Hz - 2.009 kHz          10         01        0001
        ' 'SET_6       4.017 kHz - 8.053 kHz          10         10        0001
        ' 'SET_7       32.16 kHz - 64.64 kHz          10         11        0001
        ' 'SET_0       122.48 kHz - 245.0 kHz         00         00        0001
        ' 'SET_1       489.88 kHz – 980,47 kHz        00         01        0001
        ' 'SET_2       1.960 MHz – 3.921 MHz          00         10        0001
        ' 'SET_3       7.860 MHz - 15.720 MHz         00         11        0001


        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP108_PWM_CLEBT_Config", _
        pwmc_PWM1.f_sPWM_CLEBT_Config)

        ' Recomputes the PLL values so that the phase-shift string read next reflects the current
        ' PWM settings.
        pwmc_PWM1.ps_CalcPLLValues()

        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", _
        pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & "00")

        ' Builds the trailing mode field of FSP109. It is 17 when high-precision mode is active
        ' and 16 otherwise, written as a 2-width hex value.
        lCounter = 0
        If pwmc_PWM1.pbHighPresicionModeActive = True Then
            lCounter = lCounter + Convert.ToInt32(1.0)
        End If
        lCounter = lCounter + Convert.ToInt32(16.0) 'Range 0 – 20 MHz

        ' The second FSP109 write uses the same phase-shift string as the first, but replaces the
        ' fixed "00" ending of the first write with the mode field.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", _
        pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & _
        mod_Convert_LongToHexString(lCounter, 2))

        ' ----------------------------------------------------------------------------
        ' SendControllerConfigTabParameters PWM
        ' ----------------------------------------------------------------------------
        pwmc_PWM1.ps_CalcPLLValues()

        ' PWM mit selektierbarem Wert aus M96-Rev8 
        s = pwmc_PWM1.f_sPWM_Config_23to0
        ' Fields are prepended one at a time, so the last one added ends up first in the string.
        s = muxc_PWMSetValue_0.f_sMuxSelectedIndexAsHexValue & s

        ' The final FSP110 layout is: a 1-width inversion flag at bit position 0, then the PWM
        ' set-value selector, then the PWM configuration string.
        s = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, muxc_PWMSetValue_0.pbInvertedOutput), 1) & s

        ' Sends the PWM configuration built above.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_PWM_Config", s)


        ' The PWM limits count as unset only when both the maximum and the minimum are exactly
        ' zero. A range with just one side at zero passes without the question.
        If pwmc_PWM1.pdUoMaxValue = 0 And pwmc_PWM1.pdUoMinValue = 0 Then
            If ShowMessage.ShowMessage.ShowMsg("No PWM Limits set.", "Do you want to use the default value +/-10V?", _
                ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, _
                "No PWM Limits set.", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then 'msg_yes
                ' This ist the default value which will be sended to the power supply
                pwmc_PWM1.pdUoMaxValue = 10
                ' The defaults are stored on the PWM control itself, so they also stay in place
                ' for later sends.
                pwmc_PWM1.pdUoMinValue = -10
            Else
                ' The limits block below is still written after this message, using whatever
                ' values the control holds at that point.
                ShowMessage.ShowMessage.ShowMsg("Please set your own PWM limits and send the parameters again", ShowMsgImage.Information)
            End If
        End If

        ' f_sPWMLimits is read only after the zero check, so defaults accepted above are included
        ' in this write.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_PWMLimits", pwmc_PWM1.f_sPWMLimits)

        ' The inhibit value is the last block in the controller-tab sequence.
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP112_PWMInhibitValue", pwmc_PWM1.f_sPWMInhibitValue)

    End Sub
#End Region

#Region "USI HisghSpeedTransfer FSP113"
    ''' <summary>
    ''' Sends only the high-speed return channel selection, independently of the controller-tab
    ''' sequence.
    ''' </summary>
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

    ''' <summary>
    ''' Passes this form's name on, so the setup side can tell which module form made the request.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    Private Sub WriteFSP113_HS_TransferChannelCfg()
        ' Payload layout: a fixed 2-width zero field, then the selectors for USI2 lower, USI2
        ' upper, USI1 lower and USI1 upper, in that order.
        mod_Events_WriteIntoUSBSendBuffer _
                    ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer", _
                    mod_Convert_LongToHexString(0, 2) & _
                    MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits.f_sMuxSelectedIndexAsHexValue & _
                    MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits.f_sMuxSelectedIndexAsHexValue & _
                    MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits.f_sMuxSelectedIndexAsHexValue & _
                    MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits.f_sMuxSelectedIndexAsHexValue)
    End Sub

#End Region

#Region "Waterflow Measurement"
    ''' <summary>
    ''' Same color and text switching as the controller live-view box, applied to the two water
    ''' measurement controls.
    ''' </summary>
    Private Sub chk_WaterFlowLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged

        ' *********************************************************************************
        Dim Ch As CheckBox = CType(sender, CheckBox)
        If Ch.Checked = True Then
            Ch.BackColor = ProjectWideConstants.cColorLightGreen
            Ch.Text = "Live View Enabled"
        Else
            Ch.BackColor = ProjectWideConstants.cColorLightCoral
            Ch.Text = "Live View Disabled"
        End If
        ' Both measurement controls always get the same flag.
        WaterMeasurementControl01.pbLiveViewEnabled = Ch.Checked
        WaterMeasurementControl02.pbLiveViewEnabled = Ch.Checked
    End Sub

    ''' <summary>
    ''' Writes the flow thresholds, then the flow-meter setup, but the flow-meter setup only when
    ''' the firmware version read from the form name is high enough.
    ''' </summary>
    Private Sub btn_WriteWaterflowConfiguration_Click() Handles btn_WriteWaterflowConfiguration.Click
        Dim lCounter As Long = 0
        Dim sBinaryNumber As String = ""

        ' Control 02's thresholds come before control 01's in the payload.
        mod_Events_WriteIntoUSBSendBuffer _
        ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlowThresholds", _
        WaterMeasurementControl02.f_sFSPxxx_MaxMinFlowTime & WaterMeasurementControl01.f_sFSPxxx_MaxMinFlowTime)
        ' Version 7_1
        If Me.Name.Contains("FW:07.") Then
            Dim i_FW_Main As Integer
            Dim i_FW_Sub As Integer
            ' The version is read from fixed offsets after "FW:07.". The main version is the two
            ' characters right after that text, and the sub version is the two characters three
            ' places further on. For "FW:07.03.02", the main version is 3 and the sub version is
            ' 2. Convert.ToInt32 throws if these characters are not digits.
            i_FW_Sub = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("FW:07.") + "FW:07.xx.".Length, 2)) ' SubVersion z.B.: 04.
            i_FW_Main = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("FW:07.") + "FW:07.".Length, 2)) ' MainVersion

            ' Examples: main 3 with sub 2 sends the block, main 3 with sub 1 does not, and main 4
            ' sends it whatever the sub version is.
            If i_FW_Main > 3 Or (i_FW_Main = 3 And i_FW_Sub > 1) Then
                ' Payload layout: meter type of control 02 and then of control 01, each 1 width,
                ' followed by the constants 2, 100 and 101, each 2 width.
                mod_Events_WriteIntoUSBSendBuffer _
                    ("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP055_WaterFlowMeassurement", _
                    mod_Convert_LongToHexString(WaterMeasurementControl02.piWaterFlowMeterType, 1) & _
                    mod_Convert_LongToHexString(WaterMeasurementControl01.piWaterFlowMeterType, 1) & _
                    mod_Convert_LongToHexString(2, 2) & _
                    mod_Convert_LongToHexString(100, 2) & _
                    mod_Convert_LongToHexString(101, 2))
            End If
        End If
    End Sub
#End Region

#Region "Read DataLoggerValues"


    ''' <summary>
    ''' Fills the data logger with this form's signal names. The names contain the fragments that
    ''' DataLogger_RecordData tests for: "supply", "Comp. CH", "Temperature", "Tempera. ext.
    ''' sensor", "Controller1", "Controller2", "AdderSumOut" and "Waterflow". The first entry,
    ''' "Disabled", matches none of them.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim lstSignals As New List(Of String)
        lstSignals.Clear()
        lstSignals.Add("Disabled")
        lstSignals.Add("Temperature environment")
        lstSignals.Add("Temperature regulator")
        lstSignals.Add("Temperature FPGA")
        lstSignals.Add("+1,2V supply")
        lstSignals.Add("+2,5V supply")
        lstSignals.Add("+3,3V supply")
        lstSignals.Add("+5,0V supply")
        lstSignals.Add("+12,0V supply")
        lstSignals.Add("-12,0V supply")
        lstSignals.Add("+2,75 supply (Vref)")
        lstSignals.Add("Tempera. ext. sensor 1")
        lstSignals.Add("Tempera. ext. sensor 2")
        lstSignals.Add("Tempera. ext. sensor 3")
        lstSignals.Add("Tempera. ext. sensor 4")
        lstSignals.Add("Comp. CH1 meas. value")
        lstSignals.Add("Comp. CH1 filtered value")
        lstSignals.Add("Comp. CH1 tresh. value pos.")
        lstSignals.Add("Comp. CH1 tresh. value neg.")
        lstSignals.Add("Comp. CH2 meas. value")
        lstSignals.Add("Comp. CH2 filtered value")
        lstSignals.Add("Comp. CH2 tresh. value pos.")
        lstSignals.Add("Comp. CH2 tresh. value neg.")
        lstSignals.Add("Comp. CH3 meas. value")
        lstSignals.Add("Comp. CH3 filtered value")
        lstSignals.Add("Comp. CH3 tresh. value pos.")
        lstSignals.Add("Comp. CH3 tresh. value neg.")
        lstSignals.Add("Comp. CH4 meas. value")
        lstSignals.Add("Comp. CH4 filtered value")
        lstSignals.Add("Comp. CH4 tresh. value pos.")
        lstSignals.Add("Comp. CH4 tresh. value neg.")
        lstSignals.Add("Comp. CH5 meas. value")
        lstSignals.Add("Comp. CH5 filtered value")
        lstSignals.Add("Comp. CH5 tresh. value pos.")
        lstSignals.Add("Controller1 SetValue")
        lstSignals.Add("Controller1 ActualValue")
        lstSignals.Add("Controller1 SetValueDeviation")
        lstSignals.Add("Controller1 P_Output")
        lstSignals.Add("Controller1 I_Output")
        lstSignals.Add("Controller1 PI_Output")
        lstSignals.Add("Controller2 SetValue")
        lstSignals.Add("Controller2 ActualValue")
        lstSignals.Add("Controller2 SetValueDeviation")
        lstSignals.Add("Controller2 P_Output")
        lstSignals.Add("Controller2 I_Output")
        lstSignals.Add("Controller2 PI_Output")
        lstSignals.Add("AdderSumOut")
        lstSignals.Add("Waterflow 1")
        lstSignals.Add("Waterflow 2")

        ' The finished list replaces the logger control's entries in a single assignment.
        UserControl_DataLogger.plstDataLoggerEntrys = lstSignals

    End Sub

    ''' <summary>
    ''' Signature matches a standard event handler, but no Handles clause appears here.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As System.EventArgs)

        ' --------------------------------------------------------------------------------
        ' Routine is called with the ValueUpdated-Event of the Datalogger-Timer
        ' For every Datalogger-Channel it is checkt if they are in use and 
        ' belong to this specif page. The specific Parameterdetails are only
        ' read once with the ReadFSPParameterName if there are several Datalogger-Channels
        ' belong to this page
        ' ---------------------------------------------------------------------------------

        If ProjectWideVariables.bDataLoggerCapturesData Then
            ' Nothing is requested unless the logger is capturing data and the device is open.
            If ProjectWideVariables.bFT_DeviceOpen Then
                ' Checks logger channels 1 to 20. Every channel that matches queues its own read,
                ' so two channels mapped to the same block request it twice.
                For iCounter As Integer = 1 To 20
                    ' A channel counts as this form's when it is in use and this form's name
                    ' contains the form text stored for that channel.
                    If FriendGlobal_strctDataLogger(iCounter).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(iCounter).sDLChannelInUseByThisForm) Then
                        ' The tests run in order and only the first match sends a read. "+2,75
                        ' supply (Vref)" goes to FSP050 through "supply", and "Temperature" does
                        ' not match the shorter "Tempera. ext. sensor" names, so those fall
                        ' through to FSP066.
                        If FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName.Contains("supply") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName.Contains("Comp. CH") Then
                            ' Comparator channels queue two reads, the potentiometer values and
                            ' the comparator values.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName.Contains("Temperature") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName.Contains("Tempera. ext. sensor") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ADT7410Temperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName.Contains("Controller1") Or FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName.Contains("AdderSumOut") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName.Contains("Controller2") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName.Contains("Waterflow") Then
                            ' Channels matching none of the fragments, such as "Disabled", queue
                            ' no read.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next iCounter
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
