' Implements two interfaces on the form and handles its Load and Shown events.
' SendModuleParameters reads the form's child controls, builds hex-string payloads and queues each
' one with mod_Events_WriteIntoUSBSendBuffer as a "WR" command for a named FSP register. Each
' command is addressed by strctModulePosition, which the Load handler decodes from the form's
' Name, so Load must run before any send. Load also fills the multiplexers, initialises the
' interlock list and other controls, attaches the common handlers and then starts the 100 ms
' timer. Shown marks the form as completely loaded.
Imports System.Reflection


Imports NationalInstruments.NI4882


Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    '*************************************************
    '* While entring the form now we are going
    '* to fill all the Muxes by the same values
    '*************************************************
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            '++++++++++++++++++++++++++++++++++++++++++++++++++++
            'Returns the check box "AddConfigurationToParameters"
            '-----------------------------------------------------
            Return Me.chk_AddConfigurationToParameters.Checked
        End Get
    End Property
    ''' <summary>
    ''' Queues the full module configuration in a fixed order: counters, comparator and
    ''' sample-and-hold settings, controller 1 registers, controller 2 registers, PWM registers, DAC
    ''' and high-speed settings, the four set values, and finally the interlock masks. Each payload
    ''' is built by joining hex fragments, so the order of the fragments inside one payload matters
    ''' as much as the order of the registers.
    ''' </summary>
    Private Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Serves as a flag accumulator and is reused for FSP070, FSP080 and FSP093. It is reset
        ' before each use, either by assigning the first bit value directly or by setting it to 0.
        Dim bValue As Long = 0
        ''++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ''Send the channel values to the controller
        ''
        Dim sPwmValue As String = ""

        ' A charging time of zero or below triggers the prompt. If the user answers Yes, the text
        ' becomes 5 through implicit conversion. If the user answers No, the non-positive value is
        ' still sent in FSP060.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", "Should a standard charging time of 5 seconds be entered?", ShowMessage.ShowMsgImage.iImage_Warning, ShowMessage.ShowMsgButtons.iButtons_YesNo, ShowMessage.ShowMsgDefaultButton.iDefaultButton_Yes, "No charging time is defined", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then tbo_ChargingTimeForTheCapacitorBank.Text = 5
        End If

        ' The FSP060 payload joins four fields, each converted with width 2, in this order:
        ' reclosing blocking time, blocking time before the controller enables, a constant 1, and
        ' the capacitor-bank charging time.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter_USI_Slave_1", _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) + mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) + _
                                          mod_Convert_LongToHexString(Convert.ToInt32(1), 2) + mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        ' Both FSP061 and FSP062 come from the set value generator control. FSP062 puts the
        ' Val2Sample selector index first and the FSP set value selector index second, each
        ' converted with width 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_HS_ComparatorThrs_USI_Slave_1", Me.TS1MU1SetValGenControl.f_sS_H_CompThrs)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_SampleAndHold_inputsSel_USI_Slave_1", mod_Convert_LongToHexString(Me.TS1MU1SetValGenControl.pi_mco_Val2Sample_SelectedIndex, 1) & mod_Convert_LongToHexString(Me.TS1MU1SetValGenControl.pi_mco_FSPSetValueSel_SelectedIndex, 1))

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '** FSP070
        bValue = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C1.pbInvertedOutput)
        ' Combines the inversion flags of both controller 1 input multiplexers into one value. The
        ' set value multiplexer is passed position 0 and the actual value multiplexer position 1.
        bValue += mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C1.pbInvertedOutput)
        ' The layout is the flag field (width 2), then the actual value selector, then the set
        ' value selector. The actual value selector comes first here, even though the flags above
        ' start with the set value multiplexer.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_InputSourceSelectionMultiplexer_USI_Slave_1", mod_Convert_LongToHexString(bValue, 2) + MuxControl_ActVal_C1.f_sMuxSelectedIndexAsHexValue & MuxControl_SetVal_C1.f_sMuxSelectedIndexAsHexValue)

        ' FSP071 to FSP074 carry controller 1's difference multiplier, PI settings and output
        ' limits. FSP074 joins the I-disable thresholds with the P2-enable thresholds, in that
        ' order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_DifferenceCalculatorMultiplier_USI_Slave_1", Me.DifferenceMultiplierController1.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings_USI_Slave_1", Me.PiController1Control.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits_USI_Slave_1", Me.PiController1Control.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits_USI_Slave_1", Me.PiController1Control.f_sI_DisableComparatorThresholds + Me.PiController1Control.f_sP2_EnableComparatorThresholds)

        ' The slope limiter control builds the whole FSP077 payload itself.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_C1_SlopeLimiter_USI_Slave_1", Me.SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings)

        ' As in FSP070, the ADC actual value selector comes before the ADC set value selector.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_USI_Slave_1_C1_ADC_CompVal_DorF_Sel", Me.MuxControlADC_ActVal_C1.f_sMuxSelectedIndexAsHexValue & MuxControlADC_SetVal_C1.f_sMuxSelectedIndexAsHexValue)

        '+++++++++++++++++++++++
        '** FSP080
        bValue = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C2.pbInvertedOutput)
        ' Controller 2 reuses the controller 1 scheme: position 0 for its set value multiplexer
        ' and position 1 for its actual value multiplexer.
        bValue += mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C2.pbInvertedOutput)
        ' The fields are joined with "&" here and with "+" in FSP070. Both concatenate strings, so
        ' the layout is the same.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(bValue, 2) & MuxControl_ActVal_C2.f_sMuxSelectedIndexAsHexValue & MuxControl_SetVal_C2.f_sMuxSelectedIndexAsHexValue)

        '** FSP081
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", Me.DifferenceMultiplierController2.f_sMultiplierAsHexValue)
        '** FSP082
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", PiController2Control.f_sPI_ControllerSettings)
        '** FSP083

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", Me.PiController2Control.f_sPI_ControllerUoLimits)
        '** FSP084
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", Me.PiController2Control.f_sI_DisableComparatorThresholds + Me.PiController2Control.f_sP2_EnableComparatorThresholds)

        ' FSP087 and FSP088 mirror FSP077 and FSP078, using controller 2's slope limiter and ADC
        ' multiplexers.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_C2_SlopeLimiter_USI_Slave_1", Me.SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_USI_Slave_1_C2_ADC_CompVal_DorF_Sel", Me.MuxControlADC_ActVal_C2.f_sMuxSelectedIndexAsHexValue & MuxControlADC_SetVal_C2.f_sMuxSelectedIndexAsHexValue)

        ' Recalculates the PLL values before the PWM strings are read, so FSP090 to FSP092 reflect
        ' the current inputs. The calculation runs again before FSP093.
        PwmControlVariableFrequenz_TS1MU1.ps_CalcPLLValues()

        'write FSP090_USI_Slave_X_PWM_Config_23to0 USI Imin X-1 MU: 05 0953FA --> sent as : WR 11 05 FSP090_USI_Slave_1_PWM_Config 0953FA 
        sPwmValue = PwmControlVariableFrequenz_TS1MU1.f_sPWM_Config_23to0
        ' The PWM control supplies the FSP090 to FSP092 payloads as finished hex strings; none of
        ' them is formatted here.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_USI_Slave_1_PWM_Config", sPwmValue)

        'write FSP091_USI_Slave_X_PWMLimits_XXXXXXXXXXXXYYYY USI Imin X-1 MU: 05 1 f41e3cc8 --> sent as : WR 11 05 FSP091_USI_Slave_1_PWMLimits f41e3cc8
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_USI_Slave_1_PWMLimits", PwmControlVariableFrequenz_TS1MU1.f_sPWMLimits)
        'write FSP092_USI_Slave_X_PWMInhibitValue USI Imin X-1 MU: 05 0050 --> sent as : WR 11 05 FSP092_USI_Slave_1_PWMInhibitValue 0050 
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_USI_Slave_1_PWMInhibitValue", PwmControlVariableFrequenz_TS1MU1.f_sPWMInhibitValue)
        'write FSP093_USI_Slave_X_PWM_PhaseShift_Reconf USI Imin X-1 MU: 05 : 0,04444444444444

        'LSB is the spul uni and next lover reconfig, 7-bit 
        'next PLL change shift 
        'next mode of high resolution PWM
        'next repetor mode (right now only one can be disabled)
        'bit7 = High Presition mode If it’s set to one, the PWM is running with double frequency
        'bit 6 ...0 must be set to allways 0x00 
        PwmControlVariableFrequenz_TS1MU1.ps_CalcPLLValues()
        ' FSP093 is queued twice. This first write sends the PLL phase-shift/reconfig value with a
        ' low byte of "00".
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_USI_Slave_1_PWM_PhaseShift_Reconf", PwmControlVariableFrequenz_TS1MU1.f_sPWM_PLLPhaseShift_ReConfig & "00")
        'First set value for initializing 
        bValue = 0
        ' The second FSP093 low byte starts at 0 and gains 1 when high precision mode is active.
        If PwmControlVariableFrequenz_TS1MU1.pbHighPresicionModeActive Then bValue += 1
        ' 16 is always added, so the low byte is 16 without high precision mode and 17 with it,
        ' each converted with width 2.
        bValue += 16
        ' This write repeats the same PLL prefix as the first FSP093 write but replaces the "00"
        ' low byte with the computed value.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_USI_Slave_1_PWM_PhaseShift_Reconf", PwmControlVariableFrequenz_TS1MU1.f_sPWM_PLLPhaseShift_ReConfig & mod_Convert_LongToHexString(bValue, 2))

        'write PWM set value selection
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_USI_Slave_1_PWM_SetValSelector", "0" & MuxControlSetPWM_Value.f_sMuxSelectedIndexAsHexValue)

        ''++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ''Write the party config into the parameters
        '
        WriteDAC_Settings()
        ' The DAC and high-speed parameters are queued after all PWM registers and before the set
        ' values.
        WriteHighSpeedParam()

        ' The four set value button handlers are called directly, with no arguments. This queues
        ' set values A to D as part of the same send.
        btn_WriteSetValueA_Click()
        btn_WriteSetValueB_Click()
        btn_WriteSetValueC_Click()
        btn_WriteSetValueD_Click()

        'FSP011 InterlockMask
        WriteFSP011_InterlockMasksConfiguration()
    End Sub
    ''' <summary>
    ''' Prepares the form in this order: decode the module position, refresh the caption and
    ''' live-view state, set defaults, fill the controls, attach the change handlers, and start the
    ''' timer. The handlers are attached only after initialisation, so the setup itself does not go
    ''' through them.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Name.Contains("USI No.:") Then
            ' Reads the two characters after "USI No.:" as an integer. For example, a name
            ' containing "USI No.:11 Module No.:05" gives iUSINr 11 and iModuleNr 5, matching the
            ' "WR 11 05" commands shown above. Non-numeric characters make Convert.ToInt32 throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + Len("USI No.:"), 2))
            ' The module number is read the same way, from the two characters after "Module No.:".
            ' Only the "USI No.:" marker is checked by the If.
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + Len("Module No.:"), 2))
        Else
            ' When decoding fails, only a message is shown and strctModulePosition keeps whatever
            ' values it already held.
            ShowMessage.ShowMessage.ShowMsg("The form name decoding is failed [TS1MU1 Port A].", ShowMessage.ShowMsgImage.iImage_Error)
        End If

        ' The caption shows the full name, including the USI and module numbers.
        Me.Text = Me.Name

        '** Lets disable the LiveView check event be set it to show...
        Me.chk_EnvironmentLiveView_CheckedChanged(Me.chk_EnvironmentLiveView, Nothing)

        ' New forms default to adding their configuration to the parameters. This value is what
        ' pbchk_AddConfigurationToParameters reports.
        Me.chk_AddConfigurationToParameters.Checked = True
        Call mod_Functions_InitDACOffsetGainSettings(Me)

        '++++++++++++++++++++++++++++++++++++++++++++++
        'Lets generate all controllers by Fast selector
        '----------------------------------------------
        'Fill all mulitplexer with all common items
        Me.EnterAllCommonMultiplexerItems()

        'Init of the Interlock list control
        Call InitInterlockListControl()

        'Call some init procedures for the form
        Call InitAllControls()

        ' Calls the text-changed handler once so that the initial module name is applied without a
        ' user edit.
        Me.tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Let put all the commen Event handler to enable live view while something changes
        Me.AddHandlers()

        ' The 100 ms timer is enabled last, after all controls are initialised and the handlers
        ' are attached.
        Timer100ms.Enabled = True
    End Sub
    ''' <summary>
    ''' AddHandlers and RemoveHandlers pass the same _handler field, so the handler that was
    ''' attached is the one that can be removed.
    ''' </summary>
    Private Sub AddHandlers()
        Call mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    Private Sub RemoveHandlers()
        Call mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub
    ''' <summary>
    ''' bFormCompletelyLoaded becomes True only here, after the Load handler has completed and the
    ''' form has been displayed.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.bFormCompletelyLoaded = True
    End Sub
End Class
End Namespace
