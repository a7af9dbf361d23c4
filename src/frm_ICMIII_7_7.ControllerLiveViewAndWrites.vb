' Lets the user edit the controller, adder, Ud-correction, PWM and firing-signal settings of one
' module on this form, and queues them as "WR" commands through mod_Events_WriteIntoUSBSendBuffer.
' Each command names a parameter and carries a hex payload, and is addressed by the USI and module
' numbers in strctModulePosition. Once bFormCompletelyLoaded is True, the Leave handlers
' range-check and reformat the text boxes. The send routines later parse those same boxes, so the
' text they read has normally already been checked and formatted.
' SendControllerConfigTabParameters is the main path: it queues every parameter in a fixed order,
' hands several of them to WriteFSP... helpers, and may stop on dialogs to fill in a missing
' charging time or missing PWM limits. The check-box handlers switch the visibility of the
' expert-only controls and push the live-view state into the child controls.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
               IInterlockNotPending, _
               IInterlockNotMemorized, _
               Iplst_AllInterlockTexts, _
               IpsModuleName, _
               Ichk_AddConfigurationToParameters, _
               ISendModuleConfiguration


#Region "Private Variables"

#End Region

#Region "Controls"

#End Region

#Region "Control Events"

#Region "Expert User Stuff"

    ''' <summary>
    ''' Shows or hides all the expert-only labels, boxes and controls together from one check state.
    ''' This changes visibility only: FSP114 and FSP126 are still built from these controls in
    ''' SendControllerConfigTabParameters whether or not they are shown.
    ''' </summary>
    Private Sub chk_ExpertMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ExpertMode.CheckedChanged
        lbl_ExpertStuffHeadline.Visible = chk_ExpertMode.Checked
        lbl_ExpertStuffRect.Visible = chk_ExpertMode.Checked
        lbl_FiringSignalSynchronizationDesc.Visible = chk_ExpertMode.Checked
        lbl_FiringSignalSynchronizationOffsetDesc.Visible = chk_ExpertMode.Checked
        tbo_FiringSignalSynchronizationOffset.Visible = chk_ExpertMode.Checked
        chk_FiringSignalSynchronizationEnable.Visible = chk_ExpertMode.Checked
        lbl_ZeroCrossModulationDesc.Visible = chk_ExpertMode.Checked
        muxc_ZeroCrossModulation_ActivationValue.Visible = chk_ExpertMode.Checked
        cc_ZeroCrossingModulation.Visible = chk_ExpertMode.Checked
        lbl_ZeroCrossModulation_Line.Visible = chk_ExpertMode.Checked
        tbo_ZeroCrossingModulationShiftValue.Visible = chk_ExpertMode.Checked

    End Sub

#End Region

#Region "Debugging Settings"

    ''' <summary>
    ''' The sender is cast to a CheckBox, so only a CheckBox may raise this handler. The box's
    ''' colour and caption follow its state, and the same state is then copied into each dependent
    ''' control below.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        Dim chk As System.Windows.Forms.CheckBox
        chk = sender
        If chk.Checked = True Then
            chk.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk.Text = "Live View Enabled"
        Else
            chk.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk.Text = "Live View Disabled"
        End If

        ' Live view is switched on the controller 1 to 3 set- and actual-value muxes, the
        ' difference multipliers, the PI controllers, the adder sources and limits, the
        ' Ud-correction controls and muxes, and the PWM set-value muxes.
        muxc_SetValueC1.pbLiveViewEnabled = chk.Checked
        muxc_ActualValueC1.pbLiveViewEnabled = chk.Checked
        muxc_SetValueC2.pbLiveViewEnabled = chk.Checked
        muxc_ActualValueC2.pbLiveViewEnabled = chk.Checked
        muxc_SetValueC3.pbLiveViewEnabled = chk.Checked
        muxc_ActualValueC3.pbLiveViewEnabled = chk.Checked

        dmc_DifferenceMultiplierControl1.pbLiveViewEnabled = chk.Checked
        dmc_DifferenceMultiplierControl2.pbLiveViewEnabled = chk.Checked
        dmc_DifferenceMultiplierControl3.pbLiveViewEnabled = chk.Checked

        picc_PIController1.pbLiveViewEnabled = chk.Checked
        picc_PIController2.pbLiveViewEnabled = chk.Checked
        picc_PIController3.pbLiveViewEnabled = chk.Checked

        muxc_Adder1Summand1.pbLiveViewEnabled = chk.Checked
        muxc_Adder1Summand2.pbLiveViewEnabled = chk.Checked
        muxc_Adder2Summand1.pbLiveViewEnabled = chk.Checked
        muxc_Adder2Summand2.pbLiveViewEnabled = chk.Checked
        mmc_Adder1.pbLiveViewEnabled = chk.Checked
        mmc_Adder2.pbLiveViewEnabled = chk.Checked

        udcc_UdCorrectionControl0.pbLiveViewEnabled = chk.Checked
        udcc_UdCorrectionControl90.pbLiveViewEnabled = chk.Checked
        muxc_UdCorrection_0_CtrlValue.pbLiveViewEnabled = chk.Checked
        muxc_UdCorrection_0_ActualValue.pbLiveViewEnabled = chk.Checked
        muxc_UdCorrection_90_CtrlValue.pbLiveViewEnabled = chk.Checked
        muxc_UdCorrection_90_ActualValue.pbLiveViewEnabled = chk.Checked

        muxc_PWMSetValue_0.pbLiveViewEnabled = chk.Checked
        muxc_PWMSetValue_90.pbLiveViewEnabled = chk.Checked

    End Sub

    ''' <summary>
    ''' This handler has no parameters and relies on Visual Basic's relaxed delegate binding. It
    ''' runs the Leave validation first so the text is limited to -11..11 V and formatted as "0.00"
    ''' before conversion. That formatting only happens once bFormCompletelyLoaded is True.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click
        'Sending Set Values:
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' The text is parsed by mod_Convert_StringToDouble and encoded by
        ' mod_Convert_DoubleToHexString. The 11 and -11 arguments match the range enforced in
        ' tbo_SetValueX_Leave, and the same argument set is used for FSP031_SetValue_B.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                               strctModulePosition.iUSINr, _
                               strctModulePosition.iModuleNr, _
                               "FSP030_SetValue_A", _
                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), _
                                                             6, _
                                                             11, _
                                                             -11, _
                                                             32, _
                                                             5.122274161577754E-09) _
                              )
    End Sub

    ''' <summary>
    ''' Same sequence as set value A, but reads tbo_SetValueB and writes FSP031_SetValue_B.
    ''' </summary>
    Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click
        'Sending Set Values:
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", _
                               strctModulePosition.iUSINr, _
                               strctModulePosition.iModuleNr, _
                               "FSP031_SetValue_B", _
                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), _
                                                             6, _
                                                             11, _
                                                             -11, _
                                                             32, _
                                                             5.122274161577754E-09) _
                              )
    End Sub

    ''' <summary>
    ''' Shared Leave handler for both set-value boxes. The sender is cast to a TextBox, so the same
    ''' code serves A and B.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        Dim tbo As TextBox

        tbo = sender
        Dim strGrenzenName As String
        ' Drops the four-character prefix to get a display name. For example, "tbo_SetValueA" has
        ' 13 characters, so the right 9 are kept, giving "SetValueA". That name goes into the
        ' limit message and is also passed as the name argument.
        strGrenzenName = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)

        ' Skipped while the form is still loading, so filling the boxes during load raises no
        ' limit messages.
        If bFormCompletelyLoaded = True Then
            ' Replaces the typed text with what mod_Strings_CheckAndFormatValue returns for the
            ' range -11 to 11, unit "V" and format "0.00".
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, _
                                                       11, _
                                                       -11, _
                                                       "The """ & strGrenzenName & """ must not", _
                                                       "V", _
                                                       "0.00", _
                                                       strGrenzenName, _
                                                       False)
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this is bound to the Leave event, not TextChanged. The name trimming gives
    ''' "ZeroCrossingModulationShiftValue" for the message.
    ''' </summary>
    Private Sub tbo_ZeroCrossingModulation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ZeroCrossingModulationShiftValue.Leave
        Dim tbo As TextBox

        tbo = sender
        Dim strGrenzenName As String
        strGrenzenName = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)

        If bFormCompletelyLoaded = True Then
            ' The range 0..16383 with format "0" keeps the text a whole number that
            ' WriteFSP114_PWM_ZCM_Settings can read with Integer.Parse. The maximum, 16383,
            ' formats with "X4" as "3FFF", so it fits the four hex digits.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, _
                                                       16383, _
                                                       0, _
                                                       "The """ & strGrenzenName & """ must not", _
                                                       "", _
                                                       "0", _
                                                       strGrenzenName, _
                                                       False)
        End If

    End Sub

    ''' <summary>
    ''' Also bound to Leave. It applies the same whole-number range 0..16383 for
    ''' WriteFSP126_FiringSignalSynchronizationSettings, where Integer.Parse and "X4" need integers
    ''' of at most four hex digits.
    ''' </summary>
    Private Sub tbo_FiringSignalSynchronizationOffset_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_FiringSignalSynchronizationOffset.Leave
        Dim tbo As TextBox

        tbo = sender
        Dim strGrenzenName As String
        strGrenzenName = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)

        ' As in the other handlers, the check only runs after loading, so a value placed in the
        ' box during load is used as it stands.
        If bFormCompletelyLoaded = True Then
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, _
                                                       16383, _
                                                       0, _
                                                       "The """ & strGrenzenName & """ must not", _
                                                       "", _
                                                       "0", _
                                                       strGrenzenName, _
                                                       False)
        End If

    End Sub


#End Region

#End Region

#Region "Sending Functions"
    ''' <summary>
    ''' Button entry point. All the work is done by SendControllerConfigTabParameters, which is
    ''' Friend so that other code in the assembly can trigger the same send.
    ''' </summary>
    Private Sub btn_WriteControllerConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteControllerConfigurationIntoModuleRAM.Click
        SendControllerConfigTabParameters()
    End Sub

    ''' <summary>
    ''' Queues the controller-tab parameters in a fixed order: FSP060; controller 3 (FSP061 to
    ''' FSP067); controller 1 (FSP070 to FSP074); adder 1 (FSP077, FSP078); controller 2 (FSP080 to
    ''' FSP084); adder 2 (FSP085, FSP087); Ud correction (FSP090 to FSP093); optic output and PWM
    ''' (FSP107 to FSP114); firing signal (FSP126, FSP127). Each payload is built by concatenating
    ''' hex strings, leftmost field first. If a parse exception occurs partway through, the commands
    ''' queued before it stay queued.
    ''' </summary>
    Friend Sub SendControllerConfigTabParameters()

        ' lBitFeldValue is reused and reset to 0 before each flag field, so flags from one
        ' parameter never leak into the next.
        Dim lBitFeldValue As Long = 0
        Dim strFSPTempValue As String = String.Empty

        ' A charging time of 0 or less triggers the question. Answering No leaves the value
        ' unchanged, and it is still sent in FSP060 below.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", _
                                                    "Should a standard charging time of 5 seconds be entered?", _
                                                    ShowMessage.ShowMsgImage.ErrorImage, _
                                                    ShowMessage.ShowMsgButtons.YesNo, _
                                                    ShowMessage.ShowMsgDefaultButton.Button1, _
                                                    "No charging time is defined", _
                                                    "Microsoft Sans Serif", _
                                                    8) = DialogResult.Yes Then

                ' Assigning an integer to Text relies on implicit conversion. The box then reads
                ' "5", and that text is read back for FSP060 a few lines later.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5

            End If

        End If

        ' The FSP060 payload has four fields, each converted with width argument 2. In order: the
        ' blocking time for reclosing, the blocking time before the controller enables, a constant
        ' 1, and the capacitor-bank charging time.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", _
                               mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & _
                               mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
                               mod_Convert_LongToHexString(Convert.ToInt32(1), 2) & _
                               mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2) _
                              )

        ' Controller 3 has no inversion flags in its payload. A literal "0" sits where controllers
        ' 1 and 2 put their flag field, between the ADC selection and the actual-value and
        ' set-value mux indices.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_Controller_3_InputSourceSelectionMultiplexer", _
                               muxc_ADCSelectActualValueC3.f_sMuxSelectedIndexAsHexValue & _
                               "0" & _
                               muxc_ActualValueC3.f_sMuxSelectedIndexAsHexValue & _
                               muxc_SetValueC3.f_sMuxSelectedIndexAsHexValue _
                               )

        ' The difference multiplier, PI settings and output limits for controller 3 come straight
        ' from the hex getters of the matching child controls.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_Controller_3_DifferenceCalculatorMultiplier", _
                               dmc_DifferenceMultiplierControl3.f_sMultiplierAsHexValue _
                               )

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_Controller_3_PI_Settings", _
                               picc_PIController3.f_sPI_ControllerSettings _
                               )

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_Controller_3_Limits", _
                               picc_PIController3.f_sPI_ControllerUoLimits _
                               )
        '------------------------------------------------------------------------------------------
        'FSP066_CtrlEnable_Delay
        '------------------------------------------------------------------------------------------
        WriteFSP066_CtrlEnable_Delay()


        ' The comparator payload puts the I-disable thresholds first, then the P2-enable
        ' thresholds. Controllers 1 (FSP074) and 2 (FSP084) use the same order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_Controller_3_ComparatorLimits", _
                               picc_PIController3.f_sI_DisableComparatorThresholds & _
                               picc_PIController3.f_sP2_EnableComparatorThresholds _
                               )

        '------------------------------------------------------------------------------------------
        'FSP070_Controller_1_InputSourceSelectionMultiplexer
        '------------------------------------------------------------------------------------------
        lBitFeldValue = 0
        ' Builds the flag field by adding the value for bit 0, taken from the set-value mux
        ' inversion, to the value for bit 1, taken from the actual-value mux inversion.
        lBitFeldValue = lBitFeldValue + mod_Functions_GenerateBitValue(0, muxc_SetValueC1.pbInvertedOutput)
        lBitFeldValue = lBitFeldValue + mod_Functions_GenerateBitValue(1, muxc_ActualValueC1.pbInvertedOutput)

        ' Layout: ADC selection, then the flag field (width argument 1), then the actual-value mux
        ' index, then the set-value mux index. Controller 2 uses the same layout in FSP080.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", _
                               muxc_ADCSelectActualValueC1.f_sMuxSelectedIndexAsHexValue & _
                               mod_Convert_LongToHexString(lBitFeldValue, 1) & _
                               muxc_ActualValueC1.f_sMuxSelectedIndexAsHexValue & _
                               muxc_SetValueC1.f_sMuxSelectedIndexAsHexValue _
                               )

        '------------------------------------------------------------------------------------------
        'FSP071_Controller1_DifferenceCalculatorMultiplier
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", _
                               dmc_DifferenceMultiplierControl1.f_sMultiplierAsHexValue _
                               )

        '------------------------------------------------------------------------------------------
        'FSP072_Controller1_PI_Settings
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", _
                               picc_PIController1.f_sPI_ControllerSettings _
                               )

        '------------------------------------------------------------------------------------------
        'FSP073_Controller1_Limits
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", _
                               picc_PIController1.f_sPI_ControllerUoLimits _
                               )

        ' The comparator thresholds are concatenated in the same I-disable then P2-enable order as
        ' for controller 3.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", _
                               picc_PIController1.f_sI_DisableComparatorThresholds & _
                               picc_PIController1.f_sP2_EnableComparatorThresholds _
                               )


        '------------------------------------------------------------------------------------------
        'FSP077_Adder1_SourceSelectMux
        '------------------------------------------------------------------------------------------
        lBitFeldValue = 0
        ' Adder 1 flags: bit 0 comes from the summand 1 inversion and bit 1 from the summand 2
        ' inversion.
        lBitFeldValue = lBitFeldValue + mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        lBitFeldValue = lBitFeldValue + mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)

        ' The flag field here uses width argument 2 and comes first. The summand 2 index then
        ' precedes the summand 1 index; FSP085 for adder 2 keeps that index order but has no flag
        ' field.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Adder_1_SourceSelectMux", _
                               mod_Convert_LongToHexString(lBitFeldValue, 2) & _
                               muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & _
                               muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue _
                               )

        '------------------------------------------------------------------------------------------
        'FSP078_Adder_1_Limits
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Adder_1_Limits", _
                               mmc_Adder1.f_sFSPxxx_MinMaxValue_24Bits _
                               )

        '------------------------------------------------------------------------------------------
        'FSP080_Controller_2_InputSourceSelectionMultiplexer
        '------------------------------------------------------------------------------------------
        lBitFeldValue = 0
        ' Same flag rule as controller 1: bit 0 from the set-value inversion, bit 1 from the
        ' actual-value inversion.
        lBitFeldValue = lBitFeldValue + mod_Functions_GenerateBitValue(0, muxc_SetValueC2.pbInvertedOutput)
        lBitFeldValue = lBitFeldValue + mod_Functions_GenerateBitValue(1, muxc_ActualValueC2.pbInvertedOutput)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
                               muxc_ADCSelectActualValueC2.f_sMuxSelectedIndexAsHexValue & _
                               mod_Convert_LongToHexString(lBitFeldValue, 1) & _
                               muxc_ActualValueC2.f_sMuxSelectedIndexAsHexValue & _
                               muxc_SetValueC2.f_sMuxSelectedIndexAsHexValue)

        '------------------------------------------------------------------------------------------
        'FSP081_Controller2_DifferenceCalculatorMultiplier
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", _
                               dmc_DifferenceMultiplierControl2.f_sMultiplierAsHexValue _
                               )

        '------------------------------------------------------------------------------------------
        'FSP082_Controller2_PI_Settings
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", _
                               picc_PIController2.f_sPI_ControllerSettings _
                               )

        '------------------------------------------------------------------------------------------
        'FSP083_Controller2_Limits
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", _
                               picc_PIController2.f_sPI_ControllerUoLimits _
                               )

        ' Controller 2 comparator thresholds, with the I-disable values ahead of the P2-enable
        ' values.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", _
                               picc_PIController2.f_sI_DisableComparatorThresholds & _
                               picc_PIController2.f_sP2_EnableComparatorThresholds _
                               )

        '------------------------------------------------------------------------------------------
        'FSP085_Adder_2_SourceSelectMux
        '------------------------------------------------------------------------------------------

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_Adder_2_SourceSelectMux", _
                               muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue & _
                               muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue _
                               )

        '------------------------------------------------------------------------------------------
        'FSP087_Adder_2_Limits
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_Adder_2_Limits", _
                               mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits _
                               )

        '------------------------------------------------------------------------------------------
        'FSP090_Ud_Correction_Inputs_SourceSelectionMUX
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_Ud_Correction_Inputs_SourceSelectionMUX", _
                               muxc_UdCorrection_90_CtrlValue.f_sMuxSelectedIndexAsHexValue & _
                               muxc_UdCorrection_90_ActualValue.f_sMuxSelectedIndexAsHexValue & _
                               muxc_UdCorrection_0_CtrlValue.f_sMuxSelectedIndexAsHexValue & _
                               muxc_UdCorrection_0_ActualValue.f_sMuxSelectedIndexAsHexValue _
                               )

        '------------------------------------------------------------------------------------------
        'FSP091_Ud_Correction_90_ControlBitsAndSetValue
        '------------------------------------------------------------------------------------------
        strFSPTempValue = udcc_UdCorrectionControl90.f_sFSPxxx_UdCorrectionValues

        ' FSP091 payload: a flag field (width argument 2) whose bit 0 comes from
        ' pbUdCorrectionActive, followed by the correction values of udcc_UdCorrectionControl90
        ' read just above.
        lBitFeldValue = 0
        lBitFeldValue = lBitFeldValue + mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl90.pbUdCorrectionActive)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_Ud_Correction_90_ControlBitsAndSetValue", _
                               mod_Convert_LongToHexString(lBitFeldValue, 2) & _
                               strFSPTempValue _
                               )

        '------------------------------------------------------------------------------------------
        'FSP092_Ud_Correction_0_ControlBitsAndSetValue
        '------------------------------------------------------------------------------------------
        strFSPTempValue = udcc_UdCorrectionControl0.f_sFSPxxx_UdCorrectionValues

        ' The same build for udcc_UdCorrectionControl0. Throughout FSP090 to FSP093, the _90
        ' fields are placed before the _0 fields.
        lBitFeldValue = 0
        lBitFeldValue = lBitFeldValue + mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl0.pbUdCorrectionActive)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_Ud_Correction_0_ControlBitsAndSetValue", _
                              mod_Convert_LongToHexString(lBitFeldValue, 2) & _
                              strFSPTempValue _
                              )

        '------------------------------------------------------------------------------------------
        'FSP093_UdCorrection_Limits
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_UdCorrection_Limits", _
                               udcc_UdCorrectionControl90.f_sFSPxxx_MinMaxValue_24Bits & _
                               udcc_UdCorrectionControl0.f_sFSPxxx_MinMaxValue_24Bits _
                               )


        '------------------------------------------------------------------------------------------
        'FSP107_LastOpticOutputDrivingCircuit
        '------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_LastOpticOutputDrivingCircuit", _
                               muxc_OptExtD14_OptSigSel.f_sMuxSelectedIndexAsHexValue & muxc_ICM_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue)


        ' The FSP108 payload comes entirely from the PWM control's getter.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP108_PWM_CLEBT_Config", _
                               pwmc_PWM1.f_sPWM_CLEBT_Config _
                               )


        ' Both helpers call pwmc_PWM1.ps_CalcPLLValues before reading PLL-derived strings. They
        ' run after FSP108 and before the limits check below.
        WriteFSP109_PWM_PLLConfiguration()
        WriteFSP110_PWM_Configuration()

        ' Both limits being 0 is treated as "not set". This check runs after FSP109 and FSP110 are
        ' queued but before FSP111 is built, so accepting the default changes what f_sPWMLimits
        ' returns below.
        If pwmc_PWM1.pdUoMaxValue = 0 And pwmc_PWM1.pdUoMinValue = 0 Then

            If ShowMessage.ShowMessage.ShowMsg("No PWM Limits set.", _
                    "Do you want to use the default value +/-10V?", _
                    ShowMessage.ShowMsgImage.ErrorImage, _
                    ShowMessage.ShowMsgButtons.YesNo, _
                    ShowMessage.ShowMsgDefaultButton.Button1, _
                    "No PWM Limits set.", _
                    "Microsoft Sans Serif", _
                    8) = DialogResult.Yes Then

                ' The defaults are written into the control itself, so they remain in place for
                ' later sends.
                pwmc_PWM1.pdUoMaxValue = 10
                pwmc_PWM1.pdUoMinValue = -10
            Else
                ' Declining only shows this notice; FSP111 is still queued below with both limits
                ' at 0.
                ShowMessage.ShowMessage.ShowMsg("Please set your own PWM limits and send the parameters again", _
                                                ShowMessage.ShowMsgImage.InfoImage)
            End If


        End If

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_PWMLimits", _
                               pwmc_PWM1.f_sPWMLimits)


        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP112_PWMInhibitValue", _
                               pwmc_PWM1.f_sPWMInhibitValue)

        ' FSP114 and FSP126 are queued whether or not expert mode is showing their controls.
        WriteFSP114_PWM_ZCM_Settings()


        WriteFSP126_FiringSignalSynchronizationSettings()

        ' The dead-time values come directly from the PWM control's getter and complete the send
        ' sequence.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP127_FiringSignalDeadTimeValues", _
                               pwmc_PWM1.f_sFiringSignalDeadTimeValues_55to0 _
                               )


    End Sub

    ''' <summary>
    ''' Queues the on-board ADC user offset (FSP124) and gain (FSP125), channel 4 first, so channel
    ''' 1 ends up in the rightmost four hex digits of each payload. For gain, the value times 16384
    ''' is written as hex, padded with zeros, cut to the right 8 characters, and Substring(4, 4)
    ''' keeps the last four. Examples: 0.5 gives 8192, "00002000", then "2000"; -1 gives sixteen F
    ''' digits and keeps "FFFF"; 4.0 gives 65536, then "0000".
    ''' </summary>
    Private Sub WriteICMOnBoardADC_Cfg()

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", _
            Convert.ToInt16(Convert.ToInt64((Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH4.Text) / 0.000335693359375))).ToString("X4") & _
            Convert.ToInt16(Convert.ToInt64((Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH3.Text) / 0.000335693359375))).ToString("X4") & _
            Convert.ToInt16(Convert.ToInt64((Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH2.Text) / 0.000335693359375))).ToString("X4") & _
            Convert.ToInt16(Convert.ToInt64((Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH1.Text) / 0.000335693359375))).ToString("X4") _
             )

        '1 = 100% so wird der Wert 16384 <-> 0x4000 ausgegeben
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain", _
            mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH4.Text) * 16384).ToString("X"), 8).Substring(4, 4) & _
            mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH3.Text) * 16384).ToString("X"), 8).Substring(4, 4) & _
            mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH2.Text) * 16384).ToString("X"), 8).Substring(4, 4) & _
            mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH1.Text) * 16384).ToString("X"), 8).Substring(4, 4) _
             )

    End Sub

    ''' <summary>
    ''' Rounds to a multiple of 10 before the range check. Math.Round uses banker's rounding by
    ''' default: 25 gives 2.5, then 2, then 20; 35 gives 3.5, then 4, then 40; 124 gives 12.4, then
    ''' 12, then 120.
    ''' </summary>
    Private Sub tbo_CtrlEnDelay_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_CtrlEnDelay.Leave

        Dim dValue As Double
        Dim dRoundedValue As Double

        If Double.TryParse(tbo_CtrlEnDelay.Text, dValue) Then
            dRoundedValue = Math.Round(dValue / 10, 0) * 10

            ' A nonzero remainder converts to True, so the notice appears only when the value
            ' actually changes. For example, 125 (remainder 5) or 120.5 (remainder 0.5) show it;
            ' 120 does not.
            If Convert.ToBoolean(dValue Mod 10) Then
                ShowMessage.ShowMessage.ShowMsg("Only multiples of 10us are allowed as a selection.", _
                        ShowMessage.ShowMsgImage.InfoImage, _
                        "Value is rounded ", _
                        "Microsoft Sans Serif", _
                        8)
            End If
            ' When TryParse fails, the text is left as typed and passed on to the range check
            ' below.
            tbo_CtrlEnDelay.Text = dRoundedValue.ToString
        End If

        ' Rounding happens even while the form is loading; only the 0..150 us check and "0"
        ' formatting wait for bFormCompletelyLoaded.
        If bFormCompletelyLoaded = True Then

            Dim dValueMax As Double = 150
            Dim sUnit As String = "us"
            Dim sNumberFormat As String = "0"

            tbo_CtrlEnDelay.Text = mod_Strings_CheckAndFormatValue(tbo_CtrlEnDelay.Text, _
                                                                   dValueMax, _
                                                                   0, _
                                                                   "The CtrlEnDelay must not", _
                                                                   sUnit, _
                                                                   sNumberFormat, "tbo_CtrlEnDelay", _
                                                                   False)

        End If


    End Sub

    ''' <summary>
    ''' Sends the control-enable delay as a count of 10 us steps, plus a flag in bit 0.
    ''' </summary>
    Private Sub WriteFSP066_CtrlEnable_Delay()
        Dim lBitFeldValue As Long = 0
        Dim lCtrlEnDelay As Long = 0
        Dim dCtrlEnDelay As Double


        dCtrlEnDelay = Convert.ToDouble(tbo_CtrlEnDelay.Text) / 10
        ' Any positive delay builds bit 0 from False. A delay of 0 builds it from True.
        If dCtrlEnDelay > 0 Then
            'CtrlEn statt CtrlEnDelayed
            lBitFeldValue = lBitFeldValue + mod_Functions_GenerateBitValue(0, False)
        Else
            lBitFeldValue = lBitFeldValue + mod_Functions_GenerateBitValue(0, True)
        End If

        ' Convert.ToInt64 rounds to the nearest integer with halves to even, so a text of 125
        ' gives 12.5 and sends 12. The Leave handler normally leaves a multiple of 10 here.
        lCtrlEnDelay = Convert.ToInt64(dCtrlEnDelay)

        ' Layout: the flag field, then the step count, each converted with width argument 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_CtrlEnable_Delay", _
                               mod_Convert_LongToHexString(lBitFeldValue, 1) & _
                               mod_Convert_LongToHexString(lCtrlEnDelay, 1) _
                               )
    End Sub


    ''' <summary>
    ''' Queues FSP109 twice: first with "00" as the trailing field, then with the same phase-shift
    ''' value and a control field.
    ''' </summary>
    Private Sub WriteFSP109_PWM_PLLConfiguration()

        Dim BitFeldValue As Long = 0

        'First Command with only PhaseShift
        pwmc_PWM1.ps_CalcPLLValues()

        ' ps_CalcPLLValues runs first so that f_sPWM_PLLPhaseShift_ReConfig reflects the current
        ' PWM settings.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", _
                               pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & _
                               "00" _
                               )

        'Second command with phaseshift and update Trigger and some PLL Settings
        'PLLUpdateTrigger
        If pwmc_PWM1.pbHighPresicionModeActive = True Then
            ' Bit 0 (value 1) is added only in high-precision mode.
            BitFeldValue = BitFeldValue + Convert.ToInt32(1)
        End If

        ' 16 is always added, so the trailing field is 17 (0x11) in high-precision mode and 16
        ' (0x10) otherwise.
        BitFeldValue = BitFeldValue + Convert.ToInt32(16)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", _
                               pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & _
                               mod_Convert_LongToHexString(BitFeldValue, 2) _
                               )

    End Sub

    ''' <summary>
    ''' Builds FSP110 by prepending fields to the PWM config string. The final order is "0", the
    ''' PWMSetValue_90 mux index, the inversion flag field of PWMSetValue_0, the PWMSetValue_0 mux
    ''' index, then f_sPWM_Config_23to0. PLL values are recalculated first, as in
    ''' WriteFSP109_PWM_PLLConfiguration.
    ''' </summary>
    Private Sub WriteFSP110_PWM_Configuration()
        Dim strFSP110 As String

        pwmc_PWM1.ps_CalcPLLValues()


        '        PWMConfig_0_90(47 downto 0); --FSP110_PWM_Config  Bit 47-7: Diverse Config Bits, bit7-0 Bits 10 downto 3 von PWMConfig_0_90   
        '--    FSP110_PWM_Config     47-16
        '--                47 downto 16: übrige PWM Konfigurationsbits 
        '--    FSP110_PWM_Config     15-8
        '--                15: unused
        '--                14: InvertedOutput            --Aktive low Ansteuerung der H-Brücke
        '--                13: ActualValueOutput         --Ausgang ist AktuellerWert/SetValue pbActualValueOutput
        '--                12-8: ResultFormatMode        --ResultFormatMode für den PWM Core
        '--    FSP110_PWM_Config     7-0
        '--                7:  unused
        '--                6:  InvertedFG_0_90
        '--                5:  InvertedFG_90_360
        '--                4-0: PWMConfig_0_90(3 downto 0) -- Bit 3 downto 0(0...1023) wenn Bit 3 ... 0 = 10 

        '    FSP110_PWM_Config     47-16
        '--                47 downto 16: übrige PWM Konfigurationsbits 
        strFSP110 = pwmc_PWM1.f_sPWM_Config_23to0

        '    FSP110_PWM_Config     15-8
        '--                15: unused
        '--                14: InvertedOutput            --Aktive low Ansteuerung der H-Brücke
        '--                13: ActualValueOutput         --Ausgang ist AktuellerWert/SetValue pbActualValueOutput
        '--                12-8: ResultFormatMode        --ResultFormatMode für den PWM Core

        'Bit 12 bis 14
        'Bit 14 Muxselection, Bit 13 Muxselection Bit 12 Muxselection invertiert
        strFSP110 = muxc_PWMSetValue_0.f_sMuxSelectedIndexAsHexValue & strFSP110

        'Bit 15
        strFSP110 = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, muxc_PWMSetValue_0.pbInvertedOutput), 1) & strFSP110

        '    FSP110_PWM_Config     7-0
        '--                7:  unused

        'Bit 6 muxSelection
        'Bit 5 muxSelection
        strFSP110 = muxc_PWMSetValue_90.f_sMuxSelectedIndexAsHexValue & strFSP110

        '--                4-0: PWMConfig_0_90(3 downto 0) -- Bit 3 downto 0(0...1023) wenn Bit 3 ... 0 = 10 
        strFSP110 = "0" & strFSP110

        ' The fully assembled string is sent in a single write.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_PWM_Config", _
                               strFSP110
                              )

    End Sub

    ''' <summary>
    ''' Payload order: comparator-activated flag (width argument 1), activation mux index, shift
    ''' value as four hex digits, then comparator limits.
    ''' </summary>
    Private Sub WriteFSP114_PWM_ZCM_Settings()

        Dim strFSPValue As String

        ' Integer.Parse throws FormatException on text that is not a whole number. The Leave
        ' handler keeps the text in 0..16383, so for example 1000 becomes "03E8".
        strFSPValue = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, cc_ZeroCrossingModulation.pbchk_ComparatorActivated), _
                                                  1) & _
                                           muxc_ZeroCrossModulation_ActivationValue.f_sMuxSelectedIndexAsHexValue & _
                                           Integer.Parse(tbo_ZeroCrossingModulationShiftValue.Text).ToString("X4") & _
                                           cc_ZeroCrossingModulation.f_sFSPxxx_ComparatorLimits

        mod_Events_WriteIntoUSBSendBuffer("WR", _
                               strctModulePosition.iUSINr, _
                               strctModulePosition.iModuleNr, _
                               "FSP114_PWM_ZCM_Settings", _
                               strFSPValue)

    End Sub

    ''' <summary>
    ''' Payload: the enable flag (width argument 2) followed by the offset as four hex digits.
    ''' </summary>
    Private Sub WriteFSP126_FiringSignalSynchronizationSettings()

        Dim strFSPValue As String

        ' Integer.Parse needs a whole number, which the Leave handler supplies. For example, 255
        ' becomes "00FF" and 16383 becomes "3FFF".
        strFSPValue = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_FiringSignalSynchronizationEnable.Checked), _
                                                  2) & _
                                           Integer.Parse(tbo_FiringSignalSynchronizationOffset.Text).ToString("X4")

        mod_Events_WriteIntoUSBSendBuffer("WR", _
                               strctModulePosition.iUSINr, _
                               strctModulePosition.iModuleNr, _
                               "FSP126_FiringSignalSynchronizationSettings", _
                               strFSPValue)

    End Sub

#End Region

End Class

End Namespace
