' Builds and queues one module's controller-tab register writes, and keeps the form's crowbar
' timing entries consistent with each other. SendControllerConfigTabParameters reads the
' multiplexer, PI controller, PWM and Ud correction controls in a fixed order. It hands each
' register name and concatenated hex payload to mod_Events_WriteIntoUSBSendBuffer, addressed by
' strctModulePosition. The crowbar Leave handlers compare period and Ton in 10 ns ticks and keep
' Ton strictly below the period. They share the flag
' bIgnore_CrowBarTimeUnitCbo_SelectedIndexChanges with the unit combo handlers, so that unit
' changes they make themselves do not re-run validation. WriteCrowBarSettings then scales the
' entries with CrowBarTicksPerUnit and queues the three crowbar registers.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Queues every register of this tab in a fixed sequence, each as a "WR" entry for the module
    ''' at strctModulePosition with the register name and a payload of joined hex strings. Two
    ''' checks can change form values before their register is queued. A charging time of zero or
    ''' less, or PWM limits that are both zero, raise a Yes/No dialog. A Yes answer writes a default
    ''' into the control before the matching payload is read, so the queued data already carries it.
    ''' </summary>
    Friend Sub SendControllerConfigTabParameters()

        ' Scratch value for the flag bytes of several registers; every section that uses it
        ' assigns it fresh before its write.
        Dim lTempHexData As Long = 0
        ' Scratch payload string; each section that uses it reassigns it before its write, so
        ' nothing carries over between registers.
        Dim sTemp As String = String.Empty
        ' *********************************************************************************************************************
        'FSP060_ValCounter
        ' *********************************************************************************************************************
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            ' Runs only when the charging time parses to zero or less. Yes writes 5 into the text
            ' box. No leaves the value unchanged, and it is still queued by the write below.
            If ShowMessage.ShowMessage.ShowMsg( _
            "No charging time is defined for the capacitor bank. The power supply can not be switched on.", _
            "Should a standard charging time of 5 seconds be entered?", _
            ShowMessage.ShowMsgImage.Warning, _
            ShowMessage.ShowMsgButtons.YesNo, _
            ShowMessage.ShowMsgDefaultButton.Button1, _
            "No charging time is defined", _
            "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                ' The Integer 5 is converted implicitly to the text "5", which the write below
                ' parses again with mod_Convert_StringToInteger.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If
        ' The payload order is blocking time for reclosing, blocking time before the controller
        ' enables, a fixed 1, then charging time, each formatted with width 2. The charging time
        ' is read after the dialog above, so an accepted default of 5 is included.
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP060_ValCounter", _
             mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & _
             mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
             mod_Convert_LongToHexString(CInt(1), 2) & _
             mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))



        ' *********************************************************************************************************************
        'FSP070_Controller_1_InputSourceSelectionMultiplexer
        ' *********************************************************************************************************************
        lTempHexData = mod_Functions_GenerateBitValue(0, Me.MuxControlSetValueC1.pbInvertedOutput)
        ' Flags are combined by addition: the set-value inversion goes to position 0 and the
        ' actual-value inversion to position 1. With both set, the result is the sum of the two
        ' bit values.
        lTempHexData = lTempHexData + mod_Functions_GenerateBitValue(1, Me.MuxControlActualValueC1.pbInvertedOutput)
        ' The flag value comes first, then the actual-value multiplexer index, then the set-value
        ' index. This is the reverse of the order in which the flags were built, and controllers 2
        ' and 3 use the same layout.
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP070_Controller_1_InputSourceSelectionMultiplexer", _
             mod_Convert_LongToHexString(lTempHexData, 2) & _
             Me.MuxControlActualValueC1.f_sMuxSelectedIndexAsHexValue & _
             Me.MuxControlSetValueC1.f_sMuxSelectedIndexAsHexValue)
        '* FSP071_Controller_1_DifferenceCalculatorMultiplier********************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP071_Controller_1_DifferenceCalculatorMultiplier", _
             Me.DifferenceMultiplierControlC1.f_sMultiplierAsHexValue)
        ' *********************************************************************************************************************
        'FSP072_Controller_1_PI_Settings
        ' *********************************************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP072_Controller_1_PI_Settings", _
             Me.PiControllerControl1.f_sPI_ControllerSettings)
        '* FSP073_Controller_1_Limits*******************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP073_Controller_1_Limits", _
             Me.PiControllerControl1.f_sPI_ControllerUoLimits)
        '* FSP074_Controller_1_ComparatorLimits******************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP074_Controller_1_ComparatorLimits", _
             Me.PiControllerControl1.f_sI_DisableComparatorThresholds & _
             Me.PiControllerControl1.f_sP2_EnableComparatorThresholds)
        ' *********************************************************************************************************************
        'FSP080_Controller_2_InputSourceSelectionMultiplexer
        ' *********************************************************************************************************************
        lTempHexData = mod_Functions_GenerateBitValue(0, Me.MuxControlSetValueC2.pbInvertedOutput)
        ' Same combination as for controller 1, built from the controller 2 multiplexers.
        lTempHexData = lTempHexData + mod_Functions_GenerateBitValue(1, Me.MuxControlActualValueC2.pbInvertedOutput)
        ' Same layout as the controller 1 multiplexer write: flag value, then actual-value index,
        ' then set-value index.
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
             mod_Convert_LongToHexString(lTempHexData, 2) & _
             Me.MuxControlActualValueC2.f_sMuxSelectedIndexAsHexValue & _
             Me.MuxControlSetValueC2.f_sMuxSelectedIndexAsHexValue)
        '* FSP081_Controller_2_DifferenceCalculatorMultiplier********************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP081_Controller2_DifferenceCalculatorMultiplier", _
             Me.DifferenceMultiplierControlC2.f_sMultiplierAsHexValue)
        ' *********************************************************************************************************************
        'FSP082_Controller_2_PI_Settings
        ' *********************************************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP082_Controller2_PI_Settings", _
             Me.PiControllerControl2.f_sPI_ControllerSettings)
        '* FSP083_Controller_2_Limits*******************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP083_Controller2_Limits", _
             Me.PiControllerControl2.f_sPI_ControllerUoLimits)
        '* FSP084_Controller_2_ComparatorLimits******************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP084_Controller2_ComparatorLimits", _
             Me.PiControllerControl2.f_sI_DisableComparatorThresholds & _
             Me.PiControllerControl2.f_sP2_EnableComparatorThresholds)

        ' *********************************************************************************************************************
        'FSP085_FF_AddersLimits
        ' *********************************************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP085_FF_AddersLimits", _
             Me.MinMaxControlAdder.f_sFSPxxx_MinMaxValue_24Bits)


        ' *********************************************************************************************************************
        'FSP092_Ud_Correction_C1_ControlBitsAndSetValue
        ' *********************************************************************************************************************
        sTemp = Me.UdCorrectionControlC1.f_sFSPxxx_UdCorrectionValues()
        ' The correction values are fetched into sTemp first. The active state at position 0 then
        ' forms the leading flag byte, so the payload is that byte followed by the values.
        lTempHexData = mod_Functions_GenerateBitValue(0, Me.UdCorrectionControlC1.pbUdCorrectionActive)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
        "FSP092_Ud_Correction_C1_ControlBitsAndSetValue", mod_Convert_LongToHexString(lTempHexData, 2) & sTemp)

        '* FSP093_Ud_Correction_C1_Limits******************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP093_Ud_Correction_C1_Limits", _
             Me.UdCorrectionControlC1.f_sFSPxxx_MinMaxValue_24Bits)

        '******************************************************************************************
        'FSP109_PWM_PhaseShift_Reconf
        '******************************************************************************************
        Me.PwmControlVariableFrequenz_7_1.ps_CalcPLLValues()

        ' ps_CalcPLLValues runs just before this write, so f_sPWM_PLLPhaseShift_ReConfig reflects
        ' the current PWM settings. This first FSP109 write appends a control byte of "00". The
        ' next write sends the same phase-shift data with the real control byte, and the module
        ' receives both in that order.
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP109_PWM_PhaseShift_Reconf", _
             Me.PwmControlVariableFrequenz_7_1.f_sPWM_PLLPhaseShift_ReConfig & _
             "00")

        ' The control byte for the second FSP109 write is rebuilt from zero here, not carried over
        ' from the Ud correction flag above.
        lTempHexData = 0
        ' High-precision mode sets bit 0 (value 1). With it on, the byte becomes 1 + 16 = 17; with
        ' it off, it is 16.
        If Me.PwmControlVariableFrequenz_7_1.pbHighPresicionModeActive Then
            lTempHexData = lTempHexData + 1
        End If
        'Now set the PWM PLL
        lTempHexData = lTempHexData + 16   'this is the bit for enabling the PWM PLL (bit 4 = 1 -> PWM PLL is active)
        ' Same phase-shift string as the previous write, now followed by the control byte from
        ' above, in which bit 4 is always set.
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP109_PWM_PhaseShift_Reconf", _
             Me.PwmControlVariableFrequenz_7_1.f_sPWM_PLLPhaseShift_ReConfig & _
             mod_Convert_LongToHexString(lTempHexData, 2))

        '******************************************************************************************
        'FSP110_PWM_Config
        '******************************************************************************************
        Me.PwmControlVariableFrequenz_7_1.ps_CalcPLLValues()
        ' ps_CalcPLLValues is called again just before this read, so the configuration reflects
        ' the current settings. The payload is built by prepending, so this configuration part
        ' ends up last.
        sTemp = Me.PwmControlVariableFrequenz_7_1.f_sPWM_Config_23to0()
        ' The PWM1 set-value multiplexer index is put in front of the configuration part.
        sTemp = Me.MuxControlSetValuePWM1.f_sMuxSelectedIndexAsHexValue & sTemp
        ' The inversion flag at position 0 is formatted with width 1, not the width 2 used for the
        ' controller flag bytes. It goes in front, giving the final order flag, multiplexer index,
        ' PWM configuration.
        sTemp = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, Me.MuxControlSetValuePWM1.pbInvertedOutput), 1) & sTemp
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP110_PWM_Config", _
             sTemp)

        '******************************************************************************************
        'FSP111_PWMLimits
        '******************************************************************************************
        'Check if PWMlimits have been defined. Create the default value +/-10V if not 
        If Me.PwmControlVariableFrequenz_7_1.pdUoMaxValue = 0 And Me.PwmControlVariableFrequenz_7_1.pdUoMinValue = 0 Then
            ' Runs only when both limits are exactly zero. Yes writes +10 and −10 into the PWM
            ' control. No only shows a hint, and the zero limits are still queued, because the
            ' write below sits outside this check.
            If ShowMessage.ShowMessage.ShowMsg("No PWM Limits set.", "Do you want to use the default value +/-10V?", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button1, "No PWM Limits set.", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                Me.PwmControlVariableFrequenz_7_1.pdUoMaxValue = 10
                Me.PwmControlVariableFrequenz_7_1.pdUoMinValue = -10
            Else
                ShowMessage.ShowMessage.ShowMsg( _
                    "Please set your own PWM limits and send the parameters again", _
                    ShowMessage.ShowMsgImage.Information)
            End If
        End If

        ' f_sPWMLimits is read after the possible default above, so a Yes answer is already in
        ' this payload.
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP111_PWMLimits", _
             Me.PwmControlVariableFrequenz_7_1.f_sPWMLimits)

        '******************************************************************************************
        'FSP112_PWMInhibitValue
        '******************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP112_PWMInhibitValue", _
             Me.PwmControlVariableFrequenz_7_1.f_sPWMInhibitValue)
        ' *********************************************************************************************************************
        'FSP123_Controller_3_InputSourceSelectionMultiplexer
        ' *********************************************************************************************************************
        lTempHexData = mod_Functions_GenerateBitValue(0, Me.MuxControlSetValueC3.pbInvertedOutput)
        ' Controller 3 flags use the same positions as controllers 1 and 2: set-value inversion at
        ' 0, actual-value inversion at 1.
        lTempHexData = lTempHexData + mod_Functions_GenerateBitValue(1, Me.MuxControlActualValueC3.pbInvertedOutput)
        ' Same payload layout as the other controller multiplexer writes: flag value, actual-value
        ' index, set-value index.
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP123_Controller_3_InputSourceSelectionMultiplexer", _
             mod_Convert_LongToHexString(lTempHexData, 2) & _
             Me.MuxControlActualValueC3.f_sMuxSelectedIndexAsHexValue & _
             Me.MuxControlSetValueC3.f_sMuxSelectedIndexAsHexValue)
        '* FSP124_Controller_3_DifferenceCalculatorMultiplier********************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP124_Controller_3_DifferenceCalculatorMultiplier", _
             Me.DifferenceMultiplierControlC3.f_sMultiplierAsHexValue)
        ' *********************************************************************************************************************
        'FSP125_Controller_3_PI_Settings
        ' *********************************************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP125_Controller3_PI_Settings", _
             Me.PiControllerControl3.f_sPI_ControllerSettings)
        '* FSP126_Controller_3_Limits*******************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP126_Controller3_Limits", _
             Me.PiControllerControl3.f_sPI_ControllerUoLimits)
        '* FSP127_Controller_3_ComparatorLimits******************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP127_Controller2_ComparatorLimits", _
             Me.PiControllerControl3.f_sI_DisableComparatorThresholds & _
             Me.PiControllerControl3.f_sP2_EnableComparatorThresholds)

        ' *********************************************************************************************************************
        'FSP130_Ud_Correction_C2_ControlBitsAndSetValue
        ' *********************************************************************************************************************
        sTemp = Me.UdCorrectionControlC2.f_sFSPxxx_UdCorrectionValues()
        ' Same build as the C1 correction: the values are fetched first, then the C2 active state
        ' at position 0 becomes the leading flag byte.
        lTempHexData = mod_Functions_GenerateBitValue(0, Me.UdCorrectionControlC2.pbUdCorrectionActive)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
        "FSP130_Ud_Correction_C2_ControlBitsAndSetValue", mod_Convert_LongToHexString(lTempHexData, 2) & sTemp)

        '* FSP131_Ud_Correction_C2_Limits******************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP131_Ud_Correction_C2_Limits", _
             Me.UdCorrectionControlC2.f_sFSPxxx_MinMaxValue_24Bits)

        ' *********************************************************************************************************************
        'FSP132_Ud_Correction_C3_ControlBitsAndSetValue
        ' *********************************************************************************************************************
        sTemp = Me.UdCorrectionControlC3.f_sFSPxxx_UdCorrectionValues()
        ' Same build again for C3: the flag byte from the active state, followed by the C3
        ' correction values.
        lTempHexData = mod_Functions_GenerateBitValue(0, Me.UdCorrectionControlC3.pbUdCorrectionActive)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
        "FSP132_Ud_Correction_C3_ControlBitsAndSetValue", mod_Convert_LongToHexString(lTempHexData, 2) & sTemp)

        '* FSP133_Ud_Correction_C3_Limits******************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP133_Ud_Correction_C3_Limits", _
             Me.UdCorrectionControlC3.f_sFSPxxx_MinMaxValue_24Bits)

        ' The PWM3 multiplexer index comes before the PWM2 index in this payload.
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP134_PWM_SetValueC2C3_Sel (ThresholdValues)", _
             Me.MuxControlSetValuePWM3.f_sMuxSelectedIndexAsHexValue() & _
             Me.MuxControlSetValuePWM2.f_sMuxSelectedIndexAsHexValue())




    End Sub

    ''' <summary>
    ''' Re-runs the period validation when its unit changes, so the entered number is checked
    ''' against the new unit's range. It does nothing while the form is still loading, or while a
    ''' Leave handler is changing units itself, which prevents re-entry.
    ''' </summary>
    Private Sub cbo_CrowBarPulsePeriodValueTimeUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndexChanged
        If bFormCompletelyLoaded And Not bIgnore_CrowBarTimeUnitCbo_SelectedIndexChanges Then
            ' Called with Nothing for sender and e, which the Leave handler never reads.
            tbo_CrowBarPulsePeriod_Leave(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same guard for Ton. It matters here because tbo_CrowBarT_On_Leave sets this combo's
    ''' SelectedIndex itself when it has to lower Ton.
    ''' </summary>
    Private Sub cbo_CrowBarT_OnValueTimeUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_CrowBarT_OnValueTimeUnit.SelectedIndexChanged
        If bFormCompletelyLoaded And Not bIgnore_CrowBarTimeUnitCbo_SelectedIndexChanges Then
            tbo_CrowBarT_On_Leave(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Validates the crowbar pulse period for its selected unit and keeps it strictly above Ton,
    ''' comparing both in 10 ns ticks. The conversion is ns divided by 10, µs times 100, ms times
    ''' 100000. The text box ends up holding either the accepted whole number or, with a message,
    ''' one step above Ton in the period's unit. The ignore flag stays set for the whole run, so
    ''' unit changes made meanwhile do not trigger the combo handlers.
    ''' </summary>
    Private Sub tbo_CrowBarPulsePeriod_Leave(sender As Object, e As EventArgs) Handles tbo_CrowBarPulsePeriodValue.Leave
        ' *********************************************************************
        '* Get Values ********************************************************
        bIgnore_CrowBarTimeUnitCbo_SelectedIndexChanges = True
        ' *********************************************************************
        Dim sTemp As String = mod_Functions_StringRight(Me.tbo_CrowBarPulsePeriodValue.Name, Me.tbo_CrowBarPulsePeriodValue.Name.Length - 4)

        '* Get the current Ton Value and calc it to the current Pulse Period Time Unit 
        '* to enable the user to directly change the Ton Value after changing of the Pulse Period Value

        Dim iLocalTonValueIn10ns As Integer

        '* Calc the current Ton Value into 10ns Time Unit****************************************
        Select Case Me.cbo_CrowBarT_OnValueTimeUnit.SelectedIndex
            ' A Ton in ns becomes ticks by dividing by 10, for example "250" gives 25.
            ' Convert.ToInt32 on the text needs a whole number, so the Ton box must already hold
            ' integer text. With no unit selected (index −1), no case matches and the value stays
            ' 0.
            Case 0
                iLocalTonValueIn10ns = Convert.ToInt32((Convert.ToInt32(Me.tbo_CrowBarT_OnValue.Text) / 10))
            Case 1
                ' A Ton in µs is multiplied by 100, so "3" gives 300 ticks.
                iLocalTonValueIn10ns = Convert.ToInt32((Convert.ToInt32(Me.tbo_CrowBarT_OnValue.Text)) * 100)
            Case 2
                ' A Ton in ms is multiplied by 100000, so "2" gives 200000 ticks. The Integer
                ' product stays in range for the accepted maximum of 167 ms.
                iLocalTonValueIn10ns = Convert.ToInt32((Convert.ToInt32(Me.tbo_CrowBarT_OnValue.Text)) * 100000)
        End Select


        '* First get the value and the selected Time Unit ******************************************
        Dim dValue As Double = Convert.ToDouble(Me.tbo_CrowBarPulsePeriodValue.Text)
        Dim sTimeUnit As String
        Dim iPulsePeriodValueRounded As Integer
        Dim iCrowBar_PulsePeriodValue_In10ns As Integer

        '* Check the value and the selected Time Unit *********************************************
        Select Case Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex
            ' The nanosecond range is 10 to 167772150. The upper bound equals 16777215 ticks,
            ' which is 2^24 − 1.
            Case 0
                'Value between 10 ns and 167772150 ns
                If dValue < 10 Or dValue > 167772150 Then
                    ' The returned string replaces the text box contents, and every step below
                    ' works from that text rather than from dValue.
                    Me.tbo_CrowBarPulsePeriodValue.Text = mod_Strings_CheckAndFormatValue _
                            (dValue.ToString, _
                            167772150, _
                            10, _
                            "The """ & sTemp & """ value may not", _
                            "", _
                            "0", _
                            sTemp, _
                            False)
                End If


                '* Round the value if necessary *****************************************************************************
                '* First get the Unit into a local variable first*******************************************************************
                sTimeUnit = Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedItem.ToString
                '* Calc the value into 10ns Time Unit*******************************************************************************
                iPulsePeriodValueRounded = RoundValueIfNecessary _
                    (Convert.ToDouble(Me.tbo_CrowBarPulsePeriodValue.Text), _
                     sTimeUnit, _
                     "PulsePeriod")

                ' The rounded value is a multiple of 10, so dividing by 10 gives whole ticks, for
                ' example 1000 ns gives 100.
                iCrowBar_PulsePeriodValue_In10ns = Convert.ToInt32((iPulsePeriodValueRounded / 10))

                ' The period must be strictly greater than Ton; equal tick counts also go to the
                ' else branch.
                If iLocalTonValueIn10ns < iCrowBar_PulsePeriodValue_In10ns Then
                    'ignore it 
                    Me.tbo_CrowBarPulsePeriodValue.Text = iPulsePeriodValueRounded.ToString("0")
                Else
                    ' Sets the period to one tick above Ton, expressed in ns: a Ton of 300 ticks
                    ' gives (300 + 1) × 10 = 3010.
                    Me.tbo_CrowBarPulsePeriodValue.Text = ((iLocalTonValueIn10ns + 1) * 10).ToString("0")
                    '* Raise an internal Warning ************************************************************************
                    ShowMessage.ShowMessage.ShowMsg _
                        ("CrowBar {PulsePeriod} must be higher than CrowBar {Ton}" & _
                         vbNewLine & _
                         "Therefore the {PulsePeriod} value " & _
                         iPulsePeriodValueRounded.ToString() & sTimeUnit & _
                         " is increased to to " & Me.tbo_CrowBarPulsePeriodValue.Text & sTimeUnit, _
                         ShowMessage.ShowMsgImage.Information, _
                         "{PulsePeriod} value increased", _
                         "Microsoft Sans Serif", 8)
                End If
            ' The microsecond range is 1 to 167772, which is 16777200 ticks. No rounding to
            ' multiples of 10 is needed, since every whole µs is a whole number of ticks.
            Case 1
                'Between 1µs and 16.777 ms 
                If dValue < 1 Or dValue > 167772 Then
                    Me.tbo_CrowBarPulsePeriodValue.Text = mod_Strings_CheckAndFormatValue _
                            (dValue.ToString, _
                            167772, _
                            1, _
                            "The """ & sTemp & """ value may not", _
                            "", _
                            "0", _
                            sTemp, _
                            False)
                End If


                sTimeUnit = Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedItem.ToString
                ' The text is read as a Double and rounded to a whole number.
                iPulsePeriodValueRounded = Convert.ToInt32(Convert.ToDouble(Me.tbo_CrowBarPulsePeriodValue.Text))
                ' For example, 5 µs gives 500 ticks.
                iCrowBar_PulsePeriodValue_In10ns = Convert.ToInt32((iPulsePeriodValueRounded * 100))


                If iLocalTonValueIn10ns < iCrowBar_PulsePeriodValue_In10ns Then
                    'ignore it 
                    Me.tbo_CrowBarPulsePeriodValue.Text = iPulsePeriodValueRounded.ToString("0")
                Else
                    ' Sets the period one µs above Ton. "/" divides as Double and ToString("0")
                    ' rounds to a whole number. A Ton of 120 ticks with a 1 µs period (100 ticks)
                    ' gives 120 / 100 + 1 = 2.2, shown as "2".
                    Me.tbo_CrowBarPulsePeriodValue.Text = ((iLocalTonValueIn10ns / 100) + 1).ToString("0")
                    '* Raise an internal Warning ************************************************************************
                    ShowMessage.ShowMessage.ShowMsg _
                        ("CrowBar {PulsePeriod} must be higher than CrowBar {Ton}" & _
                         vbNewLine & _
                         "Therefore the {PulsePeriod} value " & _
                         iPulsePeriodValueRounded.ToString() & sTimeUnit & _
                         " is increased to to " & Me.tbo_CrowBarPulsePeriodValue.Text & sTimeUnit, _
                         ShowMessage.ShowMsgImage.Information, _
                         "{PulsePeriod} value increased", _
                         "Microsoft Sans Serif", 8)
                End If

            ' The millisecond range is 1 to 167, at most 16700000 ticks.
            Case 2
                'Between 1ms and 167 ms 
                If dValue < 1 Or dValue > 167 Then
                    Me.tbo_CrowBarPulsePeriodValue.Text = mod_Strings_CheckAndFormatValue _
                            (dValue.ToString, _
                            167, _
                            1, _
                            "The """ & sTemp & """ value may not", _
                            "", _
                            "0", _
                            sTemp, _
                            False)
                End If

                sTimeUnit = Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedItem.ToString
                iPulsePeriodValueRounded = Convert.ToInt32(Convert.ToDouble(Me.tbo_CrowBarPulsePeriodValue.Text))
                ' For example, 2 ms gives 200000 ticks.
                iCrowBar_PulsePeriodValue_In10ns = Convert.ToInt32((iPulsePeriodValueRounded * 100000))


                If iLocalTonValueIn10ns < iCrowBar_PulsePeriodValue_In10ns Then
                    'ignore it 
                    Me.tbo_CrowBarPulsePeriodValue.Text = iPulsePeriodValueRounded.ToString("0")
                Else
                    ' A Ton of 120000 ticks (1.2 ms) with a 1 ms period gives 1.2 + 1 = 2.2,
                    ' formatted as "2".
                    Me.tbo_CrowBarPulsePeriodValue.Text = ((iLocalTonValueIn10ns / 100000) + 1).ToString("0")
                    '* Raise an internal Warning ************************************************************************
                    ShowMessage.ShowMessage.ShowMsg _
                        ("CrowBar {PulsePeriod} must be higher than CrowBar {Ton}" & _
                         vbNewLine & _
                         "Therefore the {PulsePeriod} value " & _
                         iPulsePeriodValueRounded.ToString() & sTimeUnit & _
                         " is increased to to " & Me.tbo_CrowBarPulsePeriodValue.Text & sTimeUnit, _
                         ShowMessage.ShowMsgImage.Information, _
                         "{PulsePeriod} value increased", _
                         "Microsoft Sans Serif", 8)
                End If
        End Select
        ' Cleared at the end so that unit changes made by the user are handled again.
        bIgnore_CrowBarTimeUnitCbo_SelectedIndexChanges = False

    End Sub
    ''' <summary>
    ''' Rounds a nanosecond entry to the nearest multiple of 10 and tells the user when that changed
    ''' the value; _sTimeUnit and _sName only fill the message. Math.Round here rounds half to even,
    ''' so 125 gives 12.5 → 12 → 120, while 135 gives 140. Only the nanosecond branches of the two
    ''' Leave handlers call it.
    ''' </summary>
    Private Function RoundValueIfNecessary(ByVal _d As Double, ByVal _sTimeUnit As String, ByVal _sName As String) As Integer
        Dim dRoundedValue As Double = Math.Round(_d / 10, 0) * 10

        ' Mod on a Double returns the remainder as a Double, and any non-zero remainder converts
        ' to True. So 125 shows the message while 120 does not.
        If _d Mod 10 Then
            '* Raise an internal Warning ************************************************************************
            ShowMessage.ShowMessage.ShowMsg _
                    ("Only multiples of 10ns are allowed as a selection." & vbNewLine & _
                     "Therefore the {" & _sName & "} value " & _d.ToString() & _sTimeUnit & _
                     " is rounded to " & dRoundedValue.ToString() & _sTimeUnit, _
                     ShowMessage.ShowMsgImage.Information, _
                     "{" & _sName & "} value is rounded ", _
                     "Microsoft Sans Serif", 8)
        End If
        ' dRoundedValue is already whole, so this conversion only changes the type. The callers'
        ' range check keeps the value within Integer range.
        Return Convert.ToInt32(dRoundedValue)
    End Function
    ''' <summary>
    ''' Mirrors the period handler: validates Ton for its unit and keeps it strictly below the
    ''' period, comparing both in 10 ns ticks. When Ton is too large in the ns branch, it becomes
    ''' one tick below the period, in ns. In the µs and ms branches, the Ton unit combo is switched
    ''' to the period's unit and Ton is written there as one unit below the period.
    ''' </summary>
    Private Sub tbo_CrowBarT_On_Leave(sender As Object, e As EventArgs) Handles tbo_CrowBarT_OnValue.Leave
        ' *********************************************************************
        '* Get Values ********************************************************
        bIgnore_CrowBarTimeUnitCbo_SelectedIndexChanges = True
        ' *********************************************************************
        Dim sTemp As String = mod_Functions_StringRight(Me.tbo_CrowBarT_OnValue.Name, Me.tbo_CrowBarT_OnValue.Name.Length - 4)


        '* Get the current Pulse Period Value and calc it to the current Pulse Period Time Unit 
        '* to enable the user to directly change the Ton Value after changing of the Pulse Period Value

        Dim iPulsePeriodValueIn10ns As Integer
        '* Calc the current PulsePeried Value into 10ns Time Unit****************************************
        Select Case Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex
            Case 0
                ' The period in ns is divided by 10, for example "1000" gives 100 ticks. The
                ' period box must hold whole-number text, and with no unit selected the value
                ' stays 0.
                iPulsePeriodValueIn10ns = Convert.ToInt32((Convert.ToInt32(Me.tbo_CrowBarPulsePeriodValue.Text) / 10))
            Case 1
                iPulsePeriodValueIn10ns = Convert.ToInt32((Convert.ToInt32(Me.tbo_CrowBarPulsePeriodValue.Text)) * 100)
            Case 2
                iPulsePeriodValueIn10ns = Convert.ToInt32((Convert.ToInt32(Me.tbo_CrowBarPulsePeriodValue.Text)) * 100000)
        End Select

        '* First get the value and the selected Time Unit ******************************************
        Dim dValue As Double = Convert.ToDouble(Me.tbo_CrowBarT_OnValue.Text)
        Dim sTimeUnit As String
        Dim iTonValueRounded As Integer
        Dim iCrowBar_TonValue_In10ns As Integer

        '* Check the value and the selected Time Unit *********************************************
        Select Case Me.cbo_CrowBarT_OnValueTimeUnit.SelectedIndex
            ' Same nanosecond range as for the period, 10 to 167772150.
            Case 0
                'Value between 10 ns and 167772150 ns
                If dValue < 10 Or dValue > 167772150 Then
                    Me.tbo_CrowBarT_OnValue.Text = mod_Strings_CheckAndFormatValue _
                            (dValue.ToString, _
                            167772150, _
                            10, _
                            "The """ & sTemp & """ value may not", _
                            "", _
                            "0", _
                            sTemp, _
                            False)
                End If
                ' This branch takes the unit from the Ton combo. The µs and ms branches below take
                ' it from the period's combo, and the messages show that unit after the new value.
                sTimeUnit = Me.cbo_CrowBarT_OnValueTimeUnit.SelectedItem.ToString
                '* Round the value if necessary *****************************************************************************
                '* First get the Unit into a local variable first*******************************************************************

                '* Calc the value into 10ns Time Unit*******************************************************************************
                iTonValueRounded = RoundValueIfNecessary _
                    (Convert.ToDouble(Me.tbo_CrowBarT_OnValue.Text), _
                     sTimeUnit, _
                     "Ton")

                ' For example, 1200 ns gives 120 ticks.
                iCrowBar_TonValue_In10ns = Convert.ToInt32((iTonValueRounded / 10))

                ' Ton must be strictly below the period; equal tick counts go to the else branch.
                If iCrowBar_TonValue_In10ns < iPulsePeriodValueIn10ns Then
                    'ignore it 
                    Me.tbo_CrowBarT_OnValue.Text = iTonValueRounded.ToString("0")
                Else
                    ' One tick below the period, in ns: a 1000 ns period (100 ticks) with a Ton of
                    ' 1200 gives (100 − 1) × 10 = 990.
                    Me.tbo_CrowBarT_OnValue.Text = ((iPulsePeriodValueIn10ns - 1) * 10).ToString("0")
                    '* Raise an internal Warning ************************************************************************
                    ShowMessage.ShowMessage.ShowMsg _
                        ("CrowBar {Ton} must be lower than CrowBar {PulsePeriod}." & _
                         vbNewLine & _
                         "Therefore {Ton} value " & _
                         iTonValueRounded.ToString() & sTimeUnit & _
                         " is decreased to to " & Me.tbo_CrowBarT_OnValue.Text & sTimeUnit, _
                         ShowMessage.ShowMsgImage.Information, _
                         "{Ton} value decreased", _
                         "Microsoft Sans Serif", 8)
                End If
            ' The microsecond range is 1 to 167772.
            Case 1
                'Between 1µs and 16.777 ms 
                If dValue < 1 Or dValue > 167772 Then
                    Me.tbo_CrowBarT_OnValue.Text = mod_Strings_CheckAndFormatValue _
                            (dValue.ToString, _
                            167772, _
                            1, _
                            "The """ & sTemp & """ value may not", _
                            "", _
                            "0", _
                            sTemp, _
                            False)
                End If
                sTimeUnit = Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedItem.ToString
                iTonValueRounded = Convert.ToInt32(Convert.ToDouble(Me.tbo_CrowBarT_OnValue.Text))
                ' For example, 5000 µs gives 500000 ticks.
                iCrowBar_TonValue_In10ns = Convert.ToInt32((iTonValueRounded * 100))

                If iCrowBar_TonValue_In10ns < iPulsePeriodValueIn10ns Then
                    'ignore it 
                    Me.tbo_CrowBarT_OnValue.Text = iTonValueRounded.ToString("0")
                Else
                    ' The old unit text is kept so the message can show the value as it was
                    ' entered.
                    Dim sTonCurrentTimeUnit As String = Me.cbo_CrowBarT_OnValueTimeUnit.SelectedItem.ToString
                    ' Moves Ton to the period's unit so the new value can be written in that unit.
                    ' The ignore flag set at the top stops the combo's handler from re-running
                    ' this method.
                    Me.cbo_CrowBarT_OnValueTimeUnit.SelectedIndex = Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex

                    If Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex = 0 Then
                        ' With the period in ns, Ton becomes one tick below the period, written in
                        ' ns.
                        Me.tbo_CrowBarT_OnValue.Text = ((iPulsePeriodValueIn10ns - 1) * 10).ToString("0")
                    ElseIf Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex = 1 Then
                        ' With the period in µs, a 2 µs period (200 ticks) makes Ton 200 / 100 − 1
                        ' = 1.
                        If Not iCrowBar_TonValue_In10ns < iPulsePeriodValueIn10ns Then Me.tbo_CrowBarT_OnValue.Text = ((iPulsePeriodValueIn10ns / 100) - 1).ToString("0")
                    Else
                        ' With the period in ms, a 3 ms period (300000 ticks) gives 300000 /
                        ' 100000 − 1 = 2, written in ms.
                        Me.tbo_CrowBarT_OnValue.Text = ((iPulsePeriodValueIn10ns / 100000) - 1).ToString("0")

                    End If
                    '* Raise an internal Warning ************************************************************************
                    ShowMessage.ShowMessage.ShowMsg _
                        ("CrowBar {Ton} must be lower than CrowBar Pulse Period" & _
                         vbNewLine & _
                         "Therefore {Ton} value " & _
                         iTonValueRounded.ToString() & sTonCurrentTimeUnit & _
                         " is decreased to to " & Me.tbo_CrowBarT_OnValue.Text & sTimeUnit, _
                         ShowMessage.ShowMsgImage.Information, _
                         "{Ton} value decreased", _
                         "Microsoft Sans Serif", 8)
                End If

            ' The millisecond range is 1 to 167.
            Case 2
                'Between 1ms and 167 ms 
                If dValue < 1 Or dValue > 167 Then
                    Me.tbo_CrowBarT_OnValue.Text = mod_Strings_CheckAndFormatValue _
                            (dValue.ToString, _
                            167, _
                            1, _
                            "The """ & sTemp & """ value may not", _
                            "", _
                            "0", _
                            sTemp, _
                            False)
                End If
                sTimeUnit = Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedItem.ToString
                iTonValueRounded = Convert.ToInt32(Convert.ToDouble(Me.tbo_CrowBarT_OnValue.Text))
                ' For example, 2 ms gives 200000 ticks; the accepted maximum of 167 gives
                ' 16700000.
                iCrowBar_TonValue_In10ns = Convert.ToInt32((iTonValueRounded * 100000))


                If iCrowBar_TonValue_In10ns < iPulsePeriodValueIn10ns Then
                    'ignore it 
                    Me.tbo_CrowBarT_OnValue.Text = iTonValueRounded.ToString("0")
                Else
                    Dim sTonCurrentTimeUnit As String = Me.cbo_CrowBarT_OnValueTimeUnit.SelectedItem.ToString
                    ' Same unit switch as in the µs branch, protected by the same ignore flag.
                    Me.cbo_CrowBarT_OnValueTimeUnit.SelectedIndex = Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex

                    If Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex = 0 Then
                        Me.tbo_CrowBarT_OnValue.Text = ((iPulsePeriodValueIn10ns - 1) * 10).ToString("0")
                    ElseIf Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex = 1 Then
                        ' With the period in µs, for example 500 ticks gives 500 / 100 − 1 = 4,
                        ' written in µs.
                        Me.tbo_CrowBarT_OnValue.Text = ((iPulsePeriodValueIn10ns / 100) - 1).ToString("0")
                    Else
                        If Not iCrowBar_TonValue_In10ns < iPulsePeriodValueIn10ns Then Me.tbo_CrowBarT_OnValue.Text = ((iPulsePeriodValueIn10ns / 100000) - 1).ToString("0")

                    End If

                    '* Raise an internal Warning ************************************************************************
                    ShowMessage.ShowMessage.ShowMsg _
                        ("CrowBar {Ton} must be lower than CrowBar {PulsePeriod}" & _
                         vbNewLine & _
                         "Therefore {Ton} value " & _
                         iTonValueRounded.ToString() & sTonCurrentTimeUnit & _
                         " is decreased to to " & Me.tbo_CrowBarT_OnValue.Text & sTimeUnit, _
                         ShowMessage.ShowMsgImage.Information, _
                         "{Ton} value decreased", _
                         "Microsoft Sans Serif", 8)
                End If
        End Select
        ' Cleared so that later unit changes by the user re-run validation.
        bIgnore_CrowBarTimeUnitCbo_SelectedIndexChanges = False

    End Sub
    Private Sub tbo_CrowBarBurstLength_Leave(sender As Object, e As EventArgs) Handles tbo_CrowBarBurstLengthValue.Leave
        ' *********************************************************************
        '* Get Values ********************************************************
        ' *********************************************************************
        Dim sTemp As String = mod_Functions_StringRight(Me.tbo_CrowBarBurstLengthValue.Name, Me.tbo_CrowBarBurstLengthValue.Name.Length - 4)
        Dim dValue As Double = Convert.ToDouble(Me.tbo_CrowBarBurstLengthValue.Text)
        '* Check the value ************************************************************************
        Me.tbo_CrowBarBurstLengthValue.Text = mod_Strings_CheckAndFormatValue _
            (dValue.ToString, _
             255, _
             1, _
             "The """ & sTemp & """ value may not", _
             "", _
             "0", _
             sTemp, _
             False)
    End Sub
    ''' <summary>
    ''' Queues the crowbar registers directly; it does not re-run the Leave validation first, so it
    ''' sends whatever the boxes hold.
    ''' </summary>
    Private Sub bnt_WriteCrowBarSettingsINtoModuleRAM_Click(sender As Object, e As EventArgs) Handles bnt_WriteCrowBarSettingsIntoModuleRAM.Click
        WriteCrowBarSettings()
    End Sub
    ''' <summary>
    ''' Queues three crowbar registers in order: period, Ton, then burst length. Period and Ton are
    ''' scaled to 10 ns ticks by CrowBarTicksPerUnit, each using its own unit combo; burst length is
    ''' sent unscaled. The timing payloads use width 6, and the largest value the Leave handlers
    ''' accept is 16777215 ticks (2^24 − 1).
    ''' </summary>
    Private Sub WriteCrowBarSettings()
        Dim dValue As Double
        Dim lValue As Int64

        ' Held as a Double so that the 0.1 factor for nanoseconds keeps its fraction until
        ' Convert.ToInt64 rounds it, for example 250 ns gives 25.
        dValue = mod_Convert_StringToInteger(Me.tbo_CrowBarPulsePeriodValue.Text)
        ' The value is scaled to 10 ns ticks for its selected unit, so "5" µs gives 500. Convert.ToInt64 rounds to the
        ' nearest integer, so a product like 499.99999 from floating-point error still gives 500.
        lValue = Convert.ToInt64(Convert.ToDouble((dValue * CrowBarTicksPerUnit(Me.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex))))
        ' The period goes to FSP067 as a tick count with width 6.
        mod_Events_WriteIntoUSBSendBuffer _
                ("WR", _
                 strctModulePosition.iUSINr, _
                 strctModulePosition.iModuleNr, _
                 "FSP067_Crowbar_PulsePeriod", _
                 mod_Convert_LongToHexString(lValue, 6))

        dValue = mod_Convert_StringToInteger(Me.tbo_CrowBarT_OnValue.Text)
        ' Same scaling as the period, using the Ton unit: "3" µs gives 300.
        lValue = Convert.ToInt64(dValue * CrowBarTicksPerUnit(Me.cbo_CrowBarT_OnValueTimeUnit.SelectedIndex))
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP068_Crowbar_T_on", _
             mod_Convert_LongToHexString(lValue, 6))



        ' The burst length is sent as the plain count with width 2; the Leave check keeps it
        ' within 1..255.
        lValue = mod_Convert_StringToInteger(Me.tbo_CrowBarBurstLengthValue.Text)
        mod_Events_WriteIntoUSBSendBuffer _
            ("WR", _
             strctModulePosition.iUSINr, _
             strctModulePosition.iModuleNr, _
             "FSP069_Crowbar_BurstLength", _
             mod_Convert_LongToHexString(lValue, 2))
    End Sub

    ''' <summary>
    ''' Maps a unit combo index to 10 ns ticks per unit. Index 0 (ns) gives 0.1 and 2 (ms) gives
    ''' 100000. Every other index, including 1 (µs) and −1 for no selection, gives 100.
    ''' </summary>
    Private Function CrowBarTicksPerUnit(ByVal _iUnitIndex As Integer) As Double
        Select Case _iUnitIndex
            Case 0
                Return 0.1
            Case 2
                Return 100000
            Case Else
                Return 100
        End Select
    End Function


End Class
End Namespace
