' Builds the configuration of a power-supply module from this form's controls and sends it to the
' device as a series of "WR" entries in the USB send buffer. Each entry is addressed by the USI
' and module numbers that Load parses from the form's name, so sending depends on Load having run
' first. Load also resets the entry fields, initializes the controls, attaches the common handlers
' and starts the 100 ms timer. Shown then marks the form as fully loaded. A user close only
' minimizes the form unless a global flag allows a real close, in which case the handlers are
' detached.
Option Explicit On
Option Strict On
Option Infer On

Imports ACU_Controls.InterlocklistControlVII_7_1
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Exposes the checkbox state through the interface. Load sets it to True, so it reads True
    ''' until the user clears it.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Writes the registers in a fixed order: interlock masks, timing values, high-speed, DAC and
    ''' filter settings, controllers 1 and 2, the PWM generator, controllers 3 and 4, and finally
    ''' the four set values. Each write pairs a register name with a payload made by joining hex
    ''' strings from the controls. The sequence is only changed by the user's answers to the two
    ''' prompts.
    ''' </summary>
    Private Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters

        ' Reused as a flag accumulator for several registers. It is reassigned before each use,
        ' not carried over.
        Dim lwert As Long = 0

        WriteFSP011_InterlockMasksConfiguration()

        ' A charging time that parses to zero or less triggers a prompt. If the user answers No,
        ' the value in the text box is still sent below unchanged.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            If ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", _
                       "Should a standard charging time of 5 seconds be entered?", _
                       ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button1, _
                       "No charging time is defined") = DialogResult.Yes Then
                ' The box must be updated before the FSP060 payload is built, so the 5 is what
                ' gets sent.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5.ToString 'Enter standard charging time of 5s
            End If
        End If
        ' The payload fields go in this order: reclosing blocking time, blocking time before the
        ' controller enables, a constant 1, then the charging time. Each is converted with a width
        ' argument of 2.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter_USI_Slave_1", _
                                            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & _
                                            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
                                            mod_Convert_LongToHexString(Convert.ToInt32(1), 2) & _
                                            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))
        WriteHighSpeedParam()
        WriteDAC_Settings()
        WriteFSP065_DigitalFilterSettings()
        ' The set-value multiplexer's inversion goes to bit position 0 and the actual-value
        ' multiplexer's to position 1. The two results are added into one flag field.
        lwert = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C1.pbInvertedOutput)
        lwert += mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C1.pbInvertedOutput)
        ' The flag field comes first, then the actual-value selection, then the set-value
        ' selection. This is the reverse of the bit order used for the flags.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_InputSourceSelectionMultiplexer_USI_Slave_1", _
                                          mod_Convert_LongToHexString(lwert, 2) & _
                                            MuxControl_ActVal_C1.f_sMuxSelectedIndexAsHexValue & _
                                            MuxControl_SetVal_C1.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_DifferenceCalculatorMultiplier_USI_Slave_1", _
                                          DifferenceMultiplierC1.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings_USI_Slave_1", _
                                          PiController_C1.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits_USI_Slave_1", _
                                          PiController_C1.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits_USI_Slave_1", _
                                          PiController_C1.f_sI_DisableComparatorThresholds & _
                                          PiController_C1.f_sP2_EnableComparatorThresholds)
        ' The ADC comparison source selections follow the same actual-then-set order as the FSP070
        ' payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_USI_Slave_1_C1_ADC_CompVal_DorF_Sel", _
                                          MuxControlADC_ActVal_C1.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlADC_SetVal_C1.f_sMuxSelectedIndexAsHexValue)
        ' Controller 2 repeats the controller 1 pattern. These register names have no USI_Slave_1
        ' suffix, and each name must match the one the buffer expects.
        lwert = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C2.pbInvertedOutput)
        lwert += mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C2.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
                                        mod_Convert_LongToHexString(lwert, 2) & _
                                        MuxControl_ActVal_C2.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControl_SetVal_C2.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", _
                                          DifferenceMultiplierC2.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", _
                                          PiController_C2.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", _
                                          PiController_C2.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", _
                                          PiController_C2.f_sI_DisableComparatorThresholds & _
                                          PiController_C2.f_sP2_EnableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_USI_Slave_1_C2_ADC_CompVal_DorF_Sel", _
                                          MuxControlADC_ActVal_C2.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlADC_SetVal_C2.f_sMuxSelectedIndexAsHexValue)

        ' Limits that are both exactly zero are treated as unset. Answering No only shows a note;
        ' the PWM writes below still run with the zero limits.
        If (PWM_GeneratorInjSepta_7_2.pdUoMaxValue = 0.0# And PWM_GeneratorInjSepta_7_2.pdUoMinValue = 0.0#) Then
            If ShowMsg("No PWM Limits set.", _
                       "Do you want to use the default value +/-10V?", _
                       ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button1, _
                       "No PWM Limits set") = DialogResult.Yes Then
                'Default value 
                PWM_GeneratorInjSepta_7_2.pdUoMaxValue = 10.0#
                PWM_GeneratorInjSepta_7_2.pdUoMinValue = -10.0#
            Else
                ShowMsg("Please set your own PWM limits and send the parameters again")
            End If
        End If

        ' The PLL values must be calculated before the PWM strings are read, so the strings
        ' reflect the current limits and settings.
        PWM_GeneratorInjSepta_7_2.ps_CalcPLLValues()

        ' Takes the two characters starting at zero-based index 4; for example, "123456" gives
        ' "56". The string must be at least six characters long, or Substring throws.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_USI_Slave_1_PWM_Config", _
                                          PWM_GeneratorInjSepta_7_2.f_sPWM_Config_23to0.Substring(4, 2))
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_USI_Slave_1_PWMLimits", _
                                          PWM_GeneratorInjSepta_7_2.f_sPWMLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_USI_Slave_1_PWM_InhibitValue", _
                                          PWM_GeneratorInjSepta_7_2.f_sPWMInhibitValue)
        ' FSP093 is written twice. This first write appends "00" as the last field, and the second
        ' write below follows it with the computed flags.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_USI_Slave_1_PWM_PhaseShift_Reconf", _
                                          PWM_GeneratorInjSepta_7_2.f_sPWM_PLLPhaseShift_ReConfig & "00")
        ' Bit 0 marks high-precision mode and bit 4 is always set, so lwert is 17 when the mode is
        ' active and 16 when it is not. Convert.ToInt32 is needed because ^ yields a Double under
        ' Option Strict.
        lwert = 0
        If PWM_GeneratorInjSepta_7_2.pbHighPresicionModeActive Then lwert += Convert.ToInt32(2 ^ 0)
        lwert += Convert.ToInt32(2 ^ 4)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_USI_Slave_1_PWM_PhaseShift_Reconf", _
                                          PWM_GeneratorInjSepta_7_2.f_sPWM_PLLPhaseShift_ReConfig & mod_Convert_LongToHexString(lwert, 2))


        ' The four selections are joined from the 270 phase down to the 0 phase.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_USI_Slave_1_PWM_SetValSelector", _
                                          MuxControlSetPWM_270_Value.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlSetPWM_180_Value.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlSetPWM_90_Value.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlSetPWM_0_Value.f_sMuxSelectedIndexAsHexValue)

        ' Controller 3 uses the same flag, multiplexer, multiplier, PI, limit and comparator
        ' sequence as controller 1.
        lwert = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C3.pbInvertedOutput)
        lwert += mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C3.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_Controller_InputSourceSelectionMultiplexer_USI_Slave_1", _
                                          mod_Convert_LongToHexString(lwert, 2) & _
                                            MuxControl_ActVal_C3.f_sMuxSelectedIndexAsHexValue & _
                                            MuxControl_SetVal_C3.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_DifferenceCalculatorMultiplier_USI_Slave_1", _
                                          DifferenceMultiplierC3.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_Controller3_PI_Settings_USI_Slave_1", _
                                          PiController_C3.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_Controller3_Limits_USI_Slave_1", _
                                          PiController_C3.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP104_Controller3_ComparatorLimits_USI_Slave_1", _
                                          PiController_C3.f_sI_DisableComparatorThresholds & _
                                          PiController_C3.f_sP2_EnableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP108_USI_Slave_1_C3_ADC_CompVal_DorF_Sel", _
                                          MuxControlADC_ActVal_C3.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlADC_SetVal_C3.f_sMuxSelectedIndexAsHexValue)
        ' Controller 4 mirrors controller 2, again with register names that have no USI_Slave_1
        ' suffix.
        lwert = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C4.pbInvertedOutput)
        lwert += mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C4.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_Controller_4_InputSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(lwert, 2) & _
                                            MuxControl_ActVal_C4.f_sMuxSelectedIndexAsHexValue & _
                                            MuxControl_SetVal_C4.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_Controller4_DifferenceCalculatorMultiplier", _
                                          DifferenceMultiplierC4.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP112_Controller4_PI_Settings", _
                                          PiController_C4.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_Controller4_Limits", _
                                          PiController_C4.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP114_Controller4_ComparatorLimits", _
                                          PiController_C4.f_sI_DisableComparatorThresholds & _
                                          PiController_C4.f_sP2_EnableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP118_USI_Slave_1_C4_ADC_CompVal_DorF_Sel", _
                                          MuxControlADC_ActVal_C4.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlADC_SetVal_C4.f_sMuxSelectedIndexAsHexValue)

        ' The set values are sent last by calling the button handlers directly, so they use the
        ' same path as a manual button press.
        btn_WriteSetValueA_Click()
        btn_WriteSetValueB_Click()
        btn_WriteSetValueC_Click()
        btn_WriteSetValueD_Click()


    End Sub

    ''' <summary>
    ''' Reads two characters after each label in the form name. For example, a name containing "USI
    ''' No.:03 Module No.:07" yields 3 and 7. Only the USI label is checked for; the Module label is
    ''' assumed to be present as well.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If InStr(Name, "USI No.:") >= 1 Then
            strctModulePosition.iUSINr = Convert.ToInt32(Mid(Name, InStr(Name, "USI No.:") + Len("USI No.:"), 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Mid(Name, InStr(Name, "Module No.:") + Len("Module No.:"), 2))
        Else
            ' On failure the module position keeps its prior values, and the rest of Load still
            ' runs.
            ShowMsg("The form name decoding is failed [SR_InjSepta Port A].", ShowMessage.ShowMsgImage.Critical)
        End If

        ' Format(0, "0") gives "0", so the timing fields start at zero. That zero is what
        ' SendModuleParameters tests for when it offers the 5 s default.
        tbo_ChargingTimeForTheCapacitorBank.Text = Format(0, "0")
        tbo_BlockingTimeBeforeControllerEnables.Text = Format(0, "0")
        tbo_BlockingTimeForReclosing.Text = Format(0, "0")

        ' The set-value fields use two decimals and start at "0.00".
        tbo_SetValueA.Text = Format(0, "0.00")
        tbo_SetValueB.Text = Format(0, "0.00")
        tbo_SetValueC.Text = Format(0, "0.00")
        tbo_SetValueD.Text = Format(0, "0.00")

        'Fenstertext aktualisieren
        Me.Text = Name
        ' Calls the handler directly with no event arguments, so the live-view checkbox's initial
        ' state is applied without a user click.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        chk_AddConfigurationToParameters.Checked = True

        ' Choosing index 0 requires the combo box to already contain at least one item.
        cbo_DigFilterDelay.SelectedIndex = 0

        mod_Functions_InitDACOffsetGainSettings(Me)

        ' Handlers are attached only after every control has been filled and set, and the timer
        ' starts last, once all of that is done.
        EnterAllCommonMultiplexerItems()
        InitInterlockListControl()
        InitAllControls()
        SetHS_Buttons()
        SetModuleCfg_Buttons()
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)
        AddHandlers()
        Timer100ms.Enabled = True


    End Sub

    ''' <summary>
    ''' Attaches the common handlers using the same _handler that RemoveHandlers later detaches. The
    ''' two calls must use the same instance for the detach to match.
    ''' </summary>
    Private Sub AddHandlers()
        mod_Functions_AddCommonHandlers(Me, _handler)

    End Sub
    ''' <summary>
    ''' Called only on a real user close, undoing what AddHandlers attached during Load.
    ''' </summary>
    Private Sub RemoveHandlers()
        mod_Functions_RemoveCommonHandlers(Me, _handler)

    End Sub


    ''' <summary>
    ''' Shown fires after Load, so the flag is True only once initialization has finished and the
    ''' form is visible.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown
        'In this procedure, we prepare everything to be
        'shown the first time the form is visible
        bFormCompletelyLoaded = True

    End Sub

    ''' <summary>
    ''' Only a user close is intercepted. Every other close reason passes through with no action, so
    ''' the close proceeds without detaching the handlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'In this procedure, we take things away
        'from the user and do not let him close
        'the form. Instead, the form
        'is minimized

        Select Case e.CloseReason
            ' Application exit proceeds without any cleanup here.
            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                ' Without the global flag, the close is cancelled and the form is minimized. With
                ' it, the handlers are detached and the form closes. The flag is cleared
                ' afterwards in both branches, so each real close needs the flag set again.
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    'Don't let the user quit
                    e.Cancel = True
                    'instead, we minimize the form
                    Me.WindowState = FormWindowState.Minimized
                Else

                    RemoveHandlers()
                End If
                'Let's ensure the user doesn't close out the program by really closing the form by surprise
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            ' A Windows shutdown also proceeds without cleanup here.
            Case CloseReason.WindowsShutDown

        End Select

    End Sub


End Class
End Namespace
