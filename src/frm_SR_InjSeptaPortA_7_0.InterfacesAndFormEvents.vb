' Holds the interface members and form-level events of the configuration form for one module port.
' On load it decodes the USI and module numbers from the form's name, fills the controls with
' defaults and attaches the common handlers. On request it turns the state of the controls into
' register writes. SendModuleParameters reads text boxes and child controls (multiplexers,
' multipliers, PI controllers and the PWM generator) and queues "WR" commands through
' mod_Events_WriteIntoUSBSendBuffer, each one addressed by the decoded position.
' strctModulePosition is shared state that every write depends on, so Load must have run before
' any send.
Imports ShowMessage
Imports ShowMessage.ShowMessage
Namespace Power_Config_Advanced

''' <summary>
''' Form class for the special configuration of the injection septa module or extractor magnet.
''' Because a lot of variables from the base class are used the form class exists only once.
''' All different modules are handles as one but the setup of the form will be different
''' in the ports from the module.
''' </summary>
Partial Class frm_SR_InjSeptaPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Lets callers that only know the Ichk_AddConfigurationToParameters interface ask whether the
    ''' user wants this module's configuration added to the parameters. Load sets the box to
    ''' checked, so this returns True until the user clears it.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            ' The checkbox state is read live on each call, so it always shows what the user sees
            ' at that moment.
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Queues the module's complete configuration as a fixed sequence of "WR" commands. The order
    ''' is: the charging-time check, the valve timing, controllers 1 to 4, PWM frequency, limits,
    ''' inhibit and phase-shift settings, the PWM set-value selector, DAC and high-speed settings,
    ''' the four set values, the interlock masks and the digital filter. Each command carries the
    ''' USI and module numbers decoded at load, a register name and a hex payload built by
    ''' concatenating fixed-width fields. The valve payload holds four fields in this order:
    ''' reclosing blocking time, controller-enable blocking time, the constant 1 and the charging
    ''' time.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Scratch value reused for each controller's selector flags and later for the phase-shift
        ' mode byte. Each use starts with a plain assignment, so nothing carries over from one
        ' block to the next.
        Dim lValue As Long = 0

        '-------------------------------------------------------------------------
        'Check the charging time. If the value 0 the power supply will never switch on
        '-------------------------------------------------------------------------
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            ' Runs when the charging-time text parses to zero or less. If the user answers Yes,
            ' the text is replaced and the valve payload below parses the new value. If the user
            ' answers No, the text stays as entered and the value goes out unchanged.
            If ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on." _
                       , "Should a standard charging time of 5 seconds be entered?", ShowMsgImage.Warning, ShowMsgButtons.YesNo _
                       , ShowMsgDefaultButton.Button1, "No charging time is defined", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                ' Assigning the integer 5 to Text stores the string "5", which
                ' mod_Convert_StringToInteger turns back into 5 when the valve payload is built.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If
        '-------------------------------------------------------------------------
        'Valve Control Settings (FSP060_ValCounter_USI_Slave_1)
        '-------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP060_ValCounter_USI_Slave_1" _
                                          , mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) _
                                          & mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) _
                                          & mod_Convert_LongToHexString(Convert.ToInt32(1), 2) _
                                          & mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        'Controller Selector
        lValue = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C1.pbInvertedOutput)
        ' Sums the values from mod_Functions_GenerateBitValue for position 0 (set-value
        ' multiplexer inversion) and position 1 (actual-value multiplexer inversion). The
        ' two-position result forms the first field of the selector payload.
        lValue = lValue + mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C1.pbInvertedOutput)
        ' The payload order is flags, then the actual-value index, then the set-value index. This
        ' is the reverse of the order in which the flags were computed, so keep both hex strings
        ' in this order when editing.
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP070_Controller_InputSourceSelectionMultiplexer_USI_Slave_1" _
                                          , mod_Convert_LongToHexString(lValue, 2) & MuxControl_ActVal_C1.f_sMuxSelectedIndexAsHexValue & MuxControl_SetVal_C1.f_sMuxSelectedIndexAsHexValue)
        'Difference Multiplier
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP071_DifferenceCalculatorMultiplier_USI_Slave_1" _
                                          , DifferenceMultiplierC1.f_sMultiplierAsHexValue)
        'PI1 Controller Settings
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP072_Controller1_PI_Settings_USI_Slave_1" _
                                          , PiController_C1.f_sPI_ControllerSettings)
        'PI1_Controller Limitsettings
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP073_Controller1_Limits_USI_Slave_1" _
                                          , PiController_C1.f_sPI_ControllerUoLimits)
        ' The comparator-limit payload is the I-disable thresholds immediately followed by the
        ' P2-enable thresholds, with no separator. The receiver relies on each part having its
        ' fixed length.
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP074_Controller1_ComparatorLimits_USI_Slave_1" _
                                          , PiController_C1.f_sI_DisableComparatorThresholds _
                                          & PiController_C1.f_sP2_EnableComparatorThresholds)
        'PI1_Controller (ADC) Setbackvalue => DAC setValue
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP078_USI_Slave_1_C1_ADC_CompVal_DorF_Sel" _
                                          , MuxControlADC_ActVal_C1.f_sMuxSelectedIndexAsHexValue & MuxControlADC_SetVal_C1.f_sMuxSelectedIndexAsHexValue)

        '========================================================================================================================
        'Controller 2 settings ============================================================================================
        '========================================================================================================================
        'Controller Selector
        lValue = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C2.pbInvertedOutput)
        ' Controller 2 repeats the controller 1 pattern with its own controls. Its register
        ' numbers are FSP080 to FSP088, ten above controller 1's FSP070 to FSP078.
        lValue = lValue + mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C2.pbInvertedOutput)
        ' Controllers 2 and 4 use register names without the "_USI_Slave_1" suffix that
        ' controllers 1 and 3 carry. The names are passed on as written, so any edit must keep
        ' each string exactly as the module expects it.
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP080_Controller_2_InputSourceSelectionMultiplexer" _
                                          , mod_Convert_LongToHexString(lValue, 2) & MuxControl_ActVal_C2.f_sMuxSelectedIndexAsHexValue & MuxControl_SetVal_C2.f_sMuxSelectedIndexAsHexValue)
        'Difference Multiplier
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP081_Controller2_DifferenceCalculatorMultiplier" _
                                          , DifferenceMultiplierC2.f_sMultiplierAsHexValue)
        'PI2 Controller Settings
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP082_Controller2_PI_Settings" _
                                          , PiController_C2.f_sPI_ControllerSettings)
        'PI2_Controller Limitsettings
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP083_Controller2_Limits" _
                                          , PiController_C2.f_sPI_ControllerUoLimits)
        'PI2_Controller Comparator Limits
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP084_Controller2_ComparatorLimits" _
                                          , PiController_C2.f_sI_DisableComparatorThresholds _
                                          & PiController_C2.f_sP2_EnableComparatorThresholds)
        'PI2_Controller (ADC) Setbackvalue => DAC setValue
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP088_USI_Slave_1_C2_ADC_CompVal_DorF_Sel" _
                                          , MuxControlADC_ActVal_C2.f_sMuxSelectedIndexAsHexValue & MuxControlADC_SetVal_C2.f_sMuxSelectedIndexAsHexValue)

        '========================================================================================================================
        'Controller 3 settings ============================================================================================
        '========================================================================================================================
        'Controller Selector
        lValue = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C3.pbInvertedOutput)
        ' Controller 3 jumps to FSP100 to FSP108 rather than FSP090, because FSP090 to FSP094 are
        ' used further down for the PWM and phase-control settings.
        lValue = lValue + mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C3.pbInvertedOutput)
        ' Same payload layout as the other controllers: selector flags, then the actual index,
        ' then the set index.
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP100_Controller_InputSourceSelectionMultiplexer_USI_Slave_1" _
                                          , mod_Convert_LongToHexString(lValue, 2) & MuxControl_ActVal_C3.f_sMuxSelectedIndexAsHexValue & MuxControl_SetVal_C3.f_sMuxSelectedIndexAsHexValue)
        'Difference Multiplier
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP101_DifferenceCalculatorMultiplier_USI_Slave_1" _
                                          , DifferenceMultiplierC3.f_sMultiplierAsHexValue)
        'PI3 Controller Settings
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP102_Controller3_PI_Settings_USI_Slave_1" _
                                          , PiController_C3.f_sPI_ControllerSettings)
        'PI3_Controller Limitsettings
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP103_Controller3_Limits_USI_Slave_1" _
                                          , PiController_C3.f_sPI_ControllerUoLimits)
        'PI3_Controller Comparator Limits
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP104_Controller3_ComparatorLimits_USI_Slave_1" _
                                          , PiController_C3.f_sI_DisableComparatorThresholds _
                                          & PiController_C3.f_sP2_EnableComparatorThresholds)
        'PI3_Controller (ADC) Setbackvalue => DAC setValue
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP108_USI_Slave_1_C3_ADC_CompVal_DorF_Sel" _
                                          , MuxControlADC_ActVal_C3.f_sMuxSelectedIndexAsHexValue & MuxControlADC_SetVal_C3.f_sMuxSelectedIndexAsHexValue)

        '========================================================================================================================
        'Controller 4 settings ============================================================================================
        '========================================================================================================================
        'Controller Selector
        lValue = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C4.pbInvertedOutput)
        ' Controller 4 uses FSP110 to FSP118, following the same ten-step spacing as controller 3.
        lValue = lValue + mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C4.pbInvertedOutput)
        ' Completes the last of the four identical controller blocks. A change to the layout of
        ' one block should be mirrored in all four.
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP110_Controller_4_InputSourceSelectionMultiplexer" _
                                          , mod_Convert_LongToHexString(lValue, 2) & MuxControl_ActVal_C4.f_sMuxSelectedIndexAsHexValue & MuxControl_SetVal_C4.f_sMuxSelectedIndexAsHexValue)
        'Difference Multiplier
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP111_Controller4_DifferenceCalculatorMultiplier" _
                                          , DifferenceMultiplierC4.f_sMultiplierAsHexValue)
        'PI4 Controller Settings
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP112_Controller4_PI_Settings" _
                                          , PiController_C4.f_sPI_ControllerSettings)
        'PI4_Controller Limitsettings
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP113_Controller4_Limits" _
                                          , PiController_C4.f_sPI_ControllerUoLimits)
        'PI4_Controller Comparator Limits
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP114_Controller4_ComparatorLimits" _
                                          , PiController_C4.f_sI_DisableComparatorThresholds _
                                          & PiController_C4.f_sP2_EnableComparatorThresholds)
        'PI4_Controller (ADC) Setbackvalue => DAC setValue
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP118_USI_Slave_1_C4_ADC_CompVal_DorF_Sel" _
                                          , MuxControlADC_ActVal_C4.f_sMuxSelectedIndexAsHexValue & MuxControlADC_SetVal_C4.f_sMuxSelectedIndexAsHexValue)

        '-------------------------------------------------------------------------
        'Write PWM Settings
        '-------------------------------------------------------------------------
        'Calc DeviceSpecific PWM Counters and PLL Multip - Devider (Optimized Version V7.0). Must be executed before
        'function "f_sPWM_Config_23to0" is called.
        PWM_GeneratorInjSepta_7_2.ps_CalcPLLValues()
        'Frequency Setting
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP090_USI_Slave_1_PWM_Config" _
                                          , PWM_GeneratorInjSepta_7_2.f_sPWM_Config_23to0.Substring(4, 2))
        ' Both limits are compared, because And does not short-circuit. Only an exact 0 for both
        ' the maximum and the minimum counts as "no limits set". A range such as 0 to 5 passes
        ' without a prompt.
        If PWM_GeneratorInjSepta_7_2.pdUoMaxValue = 0 And PWM_GeneratorInjSepta_7_2.pdUoMinValue = 0 Then
            ' A Yes answer writes the defaults into the generator, so the FSP091 payload built
            ' just below already carries them.
            If ShowMsg("No PWM Limits set.", "Do you want to use the default value +/-10V?", ShowMsgImage.Warning _
                          , ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, "No PWM Limits set", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                ' Sets the generator's limits before f_sPWMLimits is read, so the new values are
                ' included in this send.
                PWM_GeneratorInjSepta_7_2.pdUoMaxValue = 10
                ' The symmetric default gives a range from -10 to +10.
                PWM_GeneratorInjSepta_7_2.pdUoMinValue = -10
            Else
                ' This message only informs the user. Sending continues, and FSP091 goes out with
                ' both limits still at 0.
                ShowMsg("Please set your own PWM limits and send the parameters again", "", ShowMsgImage.OK _
                        , ShowMsgButtons.OK, ShowMsgDefaultButton.Button2, "", "Microsoft Sans Serif", 8)
            End If
        End If
        'PWM Limits
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP091_USI_Slave_1_PWMLimits" _
                                          , PWM_GeneratorInjSepta_7_2.f_sPWMLimits)
        'Inhibit to Zero (Not relevant for PWM Generator 0)
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP092_USI_Slave_1_PWM_InhibitValue" _
                                          , PWM_GeneratorInjSepta_7_2.f_sPWMInhibitValue)
        'Phase Shift reconfigure (FSP093_USI_Slave_1_PWM_PhaseShift) / disable high precision mode
        'Must be sent to module before PWM_Select / precise mode setting is sent
        'Calc DeviceSpecific PWM Counters and PLL Multip - Devider (Optimized Version V7.0). Must be executed before
        'function "f_sPWM_Config_23to0" is called.
        PWM_GeneratorInjSepta_7_2.ps_CalcPLLValues()
        ' The first write to the phase-shift register ends in the byte "00", which clears the mode
        ' field. The second write below sets the real mode on the same register, so the
        ' reconfiguration is received before precision mode and phase selection are switched on.
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP093_USI_Slave_1_PWM_PhaseShift_Reconf" _
                                          , PWM_GeneratorInjSepta_7_2.f_sPWM_PLLPhaseShift_ReConfig & "00")
        'PWM Phase Shift reconfigure (FSP093_USI_Slave_1_PWM_PhaseShift),
        'Phasenschieber muss empfangen haben, sonst verdreht sich die negative Phase
        lValue = 0
        'Set High Precision Mode (Wenn lValue zwischen 1 und 255 ist, dann w. der Wert direkt als Spgs. von PWM-Generator
        'nach 20 ggC benoetigt Takte als 0degC geschrieben (1 Takt = "lValue" x 31.25ns), um die "High precision Mode" zu aktivieren,
        'muss Zahl zwischen 1 und 255 geschrieben werden.
        If PWM_GeneratorInjSepta_7_2.pbHighPresicionModeActive = True Then lValue = lValue + Convert.ToInt32(1.0)
        'Set phase shift only for PWM Generators A, C and E,G,I or K
        lValue = lValue + Convert.ToInt32(16.0)
        ' Second write to the same register, carrying the mode byte. lValue starts at 0, gains 1
        ' when high-precision mode is active and always gains 16. It is therefore 17 in
        ' high-precision mode and 16 otherwise, formatted with width 2 after the PLL phase-shift
        ' string.
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP093_USI_Slave_1_PWM_PhaseShift_Reconf" _
                                          , PWM_GeneratorInjSepta_7_2.f_sPWM_PLLPhaseShift_ReConfig & mod_Convert_LongToHexString(lValue, 2))

        '-------------------------------------------------------------------------
        'Write Phase Control Settings (FSP094_USI_Slave_1_PWM_SetValSelector ...... FSP176_USI_Slave_1_PWM12_270degSet)
        '-------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR" _
                                          , strctModulePosition.iUSINr _
                                          , strctModulePosition.iModuleNr _
                                          , "FSP094_USI_Slave_1_PWM_SetValSelector" _
                                          , MuxControlSetPWM_270_Value.f_sMuxSelectedIndexAsHexValue _
                                          & MuxControlSetPWM_180_Value.f_sMuxSelectedIndexAsHexValue _
                                          & MuxControlSetPWM_90_Value.f_sMuxSelectedIndexAsHexValue _
                                          & MuxControlSetPWM_0_Value.f_sMuxSelectedIndexAsHexValue)
        '-------------------------------------------------------------------------
        'FSP100_USI_Slave_1_DACSetting
        WriteDAC_Settings()
        '-------------------------------------------------------------------------
        'Write High Speed Settings (FSP170_USI_Slave_1_High_Speed_Param ...... FSP172_USI_Slave_1_ CH8_Offset_Val_and_MUX)
        '-------------------------------------------------------------------------
        WriteHighSpeedParam()
        '-------------------------------------------------------------------------
        'Write Set Values
        '-------------------------------------------------------------------------
        btn_WriteSetValueA_Click()
        ' The four set values are written by calling the button routines directly, so each value
        ' is encoded exactly as when that button's write runs on its own.
        btn_WriteSetValueB_Click()
        ' Set value B follows A. Each call queues its own command.
        btn_WriteSetValueC_Click()
        ' Set value D is the last set value, queued before the interlock masks and the digital
        ' filter settings.
        btn_WriteSetValueD_Click()
        '-------------------------------------------------------------------------
        'Write Interlock Masks
        '-------------------------------------------------------------------------
        WriteFSP011_InterlockMasksConfiguration()
        '-------------------------------------------------------------------------
        'Write Digital Filter Setting
        '-------------------------------------------------------------------------
        WriteFSP094_DigitalFilterSettings()
    End Sub

    ''' <summary>
    ''' Prepares the form on first load. The order matters: the position is decoded first, then the
    ''' controls get their defaults and initialization, the common handlers are attached, and only
    ''' then does the 100 ms timer start.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The form name must contain "USI No.:" followed by two digits, and "Module No.:" followed
        ' by two digits. For example, a name containing "USI No.:03" and "Module No.:12" gives USI
        ' 3 and module 12.
        If Me.Name.Contains("USI No.:") Then
            ' Takes exactly the two characters after the marker. Convert.ToInt32 throws if they
            ' are not numeric, such as a single digit followed by a space.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            ' The module number is read the same way, two characters after its own marker.
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' If decoding fails, strctModulePosition keeps its previous values, and every later
            ' register write is addressed with them.
            ShowMsg("The form name decoding is failed [SR_InjSepta Port A].", ShowMsgImage.Error)
        End If

        'Init all Labels or local variables
        tbo_ChargingTimeForTheCapacitorBank.Text = Format(0, "0")
        ' The three timing boxes start at "0". Unless the user changes the charging time, the
        ' first send will trigger the charging-time prompt.
        tbo_BlockingTimeBeforeControllerEnables.Text = Format(0, "0")
        tbo_BlockingTimeForReclosing.Text = Format(0, "0")
        ' The set-value boxes start with two decimals, "0.00", unlike the integer timing fields.
        tbo_SetValueA.Text = Format(0, "0.00")
        tbo_SetValueB.Text = Format(0, "0.00")
        tbo_SetValueC.Text = Format(0, "0.00")
        tbo_SetValueD.Text = Format(0, "0.00")
        ' The caption copies the form name, so the window title shows the USI and module numbers
        ' it was decoded from.
        Me.Text = Me.Name
        'Default setting for the alive LEDs
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        ' Adding the configuration to the parameters is on by default, as reported by
        ' pbchk_AddConfigurationToParameters.
        chk_AddConfigurationToParameters.Checked = True
        ' Selects the first delay entry. This requires the combo box to hold at least one item by
        ' this point, otherwise setting SelectedIndex to 0 throws.
        cbo_DigFilterDelay.SelectedIndex = 0

        'Init all DAC Offset and Gain settings. These values must be root, otherwise you will not see a reaction on the set/actual diagramm
        mod_Functions_InitDACOffsetGainSettings(Me)

        ' The multiplexer items are entered before InitAllControls, so the multiplexer controls
        ' already have their item lists when the controls are initialized.
        EnterAllCommonMultiplexerItems()

        'Init InterlockList Control and Softwarelimit Control
        InitInterlockListControl()

        ' Runs after the position is decoded and the text boxes are set, so initialization sees
        ' the final default values.
        InitAllControls()
        ' The high-speed and module-configuration button states are set once at load, after the
        ' controls are initialized.
        SetHS_Buttons()
        ' Follows SetHS_Buttons, so both button groups are ready before handlers are attached.
        SetModuleCfg_Buttons()
        ' Calls the name text-change handler directly with an empty argument, so anything that
        ' depends on the module name is applied once without waiting for a user edit.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)
        ' Handlers are attached last, so all the default assignments above happen before the
        ' common handlers are hooked up.
        AddHandlers()

        ' The periodic timer starts only after every control and handler is in place.
        Timer100ms.Enabled = True
    End Sub
    ''' <summary>
    ''' Add all event handlers to form controls.
    ''' </summary>
    Private Sub AddHandlers()
        ' The same _handler field is passed here and in RemoveHandlers, so the removal targets the
        ' handlers that were added.
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    ''' <summary>
    ''' Remove all event handlers to form controls.
    ''' </summary>
    Private Sub RemoveHandlers()
        ' Called only from the real-close path of FormClosing, which undoes what AddHandlers set
        ' up at load.
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Shown is raised the first time the form is displayed, after Load has finished.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown
        ' Marks the end of startup. The flag is set only after all the Load initialization has
        ' run.
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Decides between hiding and really closing, based on who started the close.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close has special handling. For Task Manager, Windows shutdown and
        ' application-exit closes nothing is cancelled, so the form closes without RemoveHandlers
        ' being called.
        Select Case e.CloseReason
            ' A user close is turned into a minimize unless the global flag asks for a real close.
            Case CloseReason.UserClosing
                ' With the flag unset, the close is cancelled, which keeps the form and its
                ' decoded position alive.
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    ' Cancelling stops the form from being disposed, so it can be restored later
                    ' with its state intact.
                    e.Cancel = True
                    ' Minimizing gives the user visible feedback for the cancelled close.
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' On a real close, the common handlers are detached before the form goes away.
                    RemoveHandlers()
                End If
                ' The flag is cleared after either outcome, so every real close needs it to be set
                ' again first.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            ' For these close reasons the handler does nothing, and the close goes ahead.
            Case CloseReason.TaskManagerClosing
                'the form is closed by the taskmanager
            Case CloseReason.WindowsShutDown
                'windows will shutdown
            Case CloseReason.ApplicationExitCall
        End Select
    End Sub
End Class
End Namespace
