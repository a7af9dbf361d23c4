' Configures one module from its form and holds the form's lifecycle handling.
' SendModuleParameters reads the form's text boxes and controller, multiplexer, PWM and ADC user
' controls, encodes each setting as a hex string and queues it with
' mod_Events_WriteIntoUSBSendBuffer under a named FSP register for this form's USI and module
' numbers. Those numbers are parsed from the form name on Load, and every write and both embedded
' user controls depend on them. The load path wires the embedded controls, subscribes handlers and
' starts the timer. Closing by the user only minimizes the form unless the global close flag is
' set, and the handlers are removed only on a real close. The read-only properties give other code
' the interlock texts, module name and configuration checkbox through the implemented interfaces.
Imports System.Windows.Forms
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Events
Imports ShowMessage
Imports ShowMessage.ShowMessage
Imports ACU_Controls


Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOM_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration



    '#########################################################################################
    '#########################################################################################


    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Scratch values reused through the method: the Long collects multiplexer invert flags and
        ' the String assembles the PWM payload.
        Dim lSendDataValue As Long = 0
        Dim sSendDataValue As String = ""

        ' A charging time of zero or below is checked before anything is queued, because the same
        ' text box supplies the last field of FSP066.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            If ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", _
                       "Should a standard charging time of 5 seconds be entered?", _
                       ShowMsgImage.Question, _
                       ShowMsgButtons.YesNo, ShowMsgDefaultButton.Second, _
                       "No charging time is defined", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                ' The value is written back into the text box before FSP066 reads it, so 5 becomes
                ' the fourth 2-digit hex field after the two blocking times and a fixed zero. If
                ' the user answers No, the zero or negative value is sent unchanged.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        'Prepare the blocking counter values
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ValCounter", _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt32(0), 2) & _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        'Prepare the ADC - Average determination
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_AverageDetermination", _
                                          mod_Convert_LongToHexString(UserControl_ADCCalibration.ADCConfiguration_SetGet_AverageDeterminationInfo(), 2))


        'Prepare controller 1
        lSendDataValue = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)       'Set = 0
        ' Following the inline comments, the set-value invert flag goes to bit position 0 and the
        ' actual-value flag to position 1, and the two results are added into one flag value.
        lSendDataValue = lSendDataValue + mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)  'Ist = 1
        ' Payload order is the 2-digit flag value, then the actual-value mux index, then the
        ' set-value mux index, each as hex text from the mux controls.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lSendDataValue, 2) & _
                                          MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)

        ' The multiplier, PI settings, output limits and comparator thresholds for controller 1 go
        ' to FSP071 to FSP074 as hex strings already formatted by the user controls.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", _
                                          DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", _
                                          PiControllerControl1.f_sPI_ControllerSettings)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", _
                                          PiControllerControl1.f_sPI_ControllerUoLimits)

        ' The I-disable thresholds come first and the P2-enable thresholds follow in the same
        ' payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", _
                                          PiControllerControl1.f_sI_DisableComparatorThresholds & _
                                          PiControllerControl1.f_sP2_EnableComparatorThresholds)


        'Prepare controller 2
        lSendDataValue = mod_Functions_GenerateBitValue(0, MuxControlSetValue2.pbInvertedOutput)       'Set = 0
        ' Controller 2 repeats the controller 1 encoding with its own controls and the FSP080 to
        ' FSP084 registers.
        lSendDataValue = lSendDataValue + mod_Functions_GenerateBitValue(1, MuxControlActualValue2.pbInvertedOutput)  'Ist = 1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lSendDataValue, 2) & _
                                          MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", _
                                          DifferenceMultiplierControl2.f_sMultiplierAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", _
                                          PiControllerControl2.f_sPI_ControllerSettings)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", _
                                          PiControllerControl2.f_sPI_ControllerUoLimits)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", _
                                          PiControllerControl2.f_sI_DisableComparatorThresholds & _
                                          PiControllerControl2.f_sP2_EnableComparatorThresholds)


        'Send the controller adder parameters 
        lSendDataValue = mod_Functions_GenerateBitValue(0, MuxControlAdder1.pbInvertedOutput)
        ' Adder 1's invert flag takes position 0 and adder 2's takes position 1.
        lSendDataValue = lSendDataValue + mod_Functions_GenerateBitValue(1, MuxControlAdder2.pbInvertedOutput)
        ' The mux indexes follow the flag value in the order adder 2, then adder 1, which matches
        ' the controller payloads where the position-1 source comes first.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lSendDataValue, 2) & _
                                          MuxControlAdder2.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlAdder1.f_sMuxSelectedIndexAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", _
                                          AdderControl1.f_sFSPxxx_MinMaxValue_24Bits)


        'Send the PWM parameters
        sSendDataValue = PwmControl1.f_sPWM_Config_23to0
        ' Each step prepends to the string, so the final order is the 1-digit invert flag, then
        ' the mux index hex, then PWM config bits 23 to 0.
        sSendDataValue = MuxControlPWM.f_sMuxSelectedIndexAsHexValue & sSendDataValue  '( + 24 = 9 Bits for Mux index (3x3 bits))
        sSendDataValue = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, MuxControlPWM.pbInvertedOutput), 1) & sSendDataValue

        ' The invert flag in FSP110 is one hex digit wide, while the other flag fields in this
        ' method are two digits wide.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_PWM_Config", _
                                          sSendDataValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_PWMLimits", _
                                          PwmControl1.f_sPWMLimits)

        ' PWM limits and the inhibit value are preformatted by the PWM control and are sent as
        ' they stand.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP112_PWMInhibitValue", _
                                          PwmControl1.f_sPWMInhibitValue)

        'write the USI high speed return channel configuration
        WriteUSIHighSpeedReturnChannelConfiguration()

        'set the interlock masks
        WriteFSP011_InterlockMasksConfiguration()
        ' The remaining writes are delegated to the form's own routines, which queue the
        ' high-speed return channel, interlock masks, comparator thresholds, interlock select mux,
        ' DAC compare settings and ADC multiplexer setup in this order.
        WriteFSP121_Generic_ADCs_ComparatorThresholds()

        'Write the interlock select mux control byte
        WriteFSP064_InterlockSelectMUX()


        'Write the FSP065 Compare settings
        btn_WriteDACConfigurationIntoModuleRAM_Click()


        'Write FSP095
        SetADCMultiplexerConfiguartion()

        'First ICJX__Integrator_Config
        'Run independantlly false
        chk_ICJXRunsIndependently.Checked = False
        ' SetICHausConfiguration runs three times, each time with the checkbox state set just
        ' before the call: unchecked, checked, then unchecked. The box is left unchecked when the
        ' method returns.
        SetICHausConfiguration()

        'Second ICJX__Integrator_2_Config
        'Run independantlly true
        chk_ICJXRunsIndependently.Checked = True
        SetICHausConfiguration()


        'Third ICJX__Integrator_Config
        'Run independantlly false
        chk_ICJXRunsIndependently.Checked = False
        SetICHausConfiguration()
    End Sub


    ''' <summary>
    ''' Passes requests raised by the ADC calibration control straight into the shared USB send
    ''' buffer, with read/write mode, positions, register name and data copied field by field.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub

    ''' <summary>
    ''' The load order matters. The module position is parsed first because both embedded user
    ''' controls receive it below, and handlers and the timer are enabled last, after every control
    ''' has been initialized.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'With this text, we determine the usi number and module number of this form


        If Me.Name.Contains("USI No.:") = True Then
            ' Reads the two characters that follow each marker. A name containing "USI No.:03" and
            ' "Module No.:12" gives USINr 3 and ModuleNr 12. Convert.ToInt32 throws if either pair
            ' is not numeric.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' If the marker is missing, the form reports an error and keeps loading without parsed
            ' positions.
            ShowMsg("The form name decoding failed. [ADIOM]", ShowMsgImage.Error)
        End If

        'Set initial event handlers
        InitMuxControls()

        ' The change handlers are called directly so the initial checkbox states are applied to
        ' the dependent controls.
        chk_UseMultiplexer_CheckedChanged()
        chk_ICJXRunsIndependently_CheckedChanged()

        ' The window title shows the form name, including its USI and module numbers.
        Me.Text = Me.Name

        'Initial events
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        ' Both live-view checkboxes are run through the shared handler with their current state.
        ' Only the controller checkbox is also wired to it through Handles.
        chk_LiveView_CheckedChanged(chk_ControllerLiveView, Nothing)


        ' On by default. Other code reads this through pbchk_AddConfigurationToParameters.
        chk_AddConfigurationToParameters.Checked = True

        'Prepare the calibration user control
        With UserControl_ADCCalibration
            .piParentUSINr = strctModulePosition.iUSINr
            .piParentModuleNr = strctModulePosition.iModuleNr
            ' The calibration control builds its own requests from these FSP register names, which
            ' are raised back through the event handled above.
            .psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
            .psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"

            .psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
            .psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
            .psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
            .psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"
            .pchk_CalibrateManually = True
        End With

        'Prepare the internal function generator user control
        With UserControl_intFunctionGenerator
            .piParentUSINr = strctModulePosition.iUSINr
            .piParentModuleNr = strctModulePosition.iModuleNr
            .piParentUSINr = strctModulePosition.iUSINr
            .piParentModuleNr = strctModulePosition.iModuleNr
            .psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator"

            ' Each list is cleared before it is filled, so it holds exactly these entries and
            ' index 0 is pulse mode and free running.
            .pcbo_FGModeSelectionItems.Clear()
            .pcbo_FGModeSelectionItems.Add("Pulse mode")
            .pcbo_FGModeSelectionItems.Add("Ramp mode")

            .pcbo_FGTriggerSourceItems.Clear()
            .pcbo_FGTriggerSourceItems.Add("None (free running)")
            .pcbo_FGTriggerSourceItems.Add("User Button")
        End With

        'prepare controls
        InitInterlockListControl()
        InitAllControls()

        'set limit values
        mod_Functions_InitDACOffsetGainSettings(Me)
        ' Raises the module name change once so the initial name is processed like a user edit.
        tbo_ModuleName_TextChanged(Me, System.EventArgs.Empty)
        ' Subscribing after full initialization means forwarded read responses cannot reach
        ' EvaluateResponseOfReadFSPxx_Event while controls are still being set up.
        AddHandlers()
        ' The timer starts only at the end of Load.
        TimerXXXms.Enabled = True
    End Sub

    ''' <summary>
    ''' Must stay symmetric with RemoveHandlers: every subscription added here needs a matching
    ''' removal there, using the same _handler.
    ''' </summary>
    Private Sub AddHandlers()
        'Write your own add handlers here
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Add all commen handlers
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub


    ''' <summary>
    ''' This is called only on a real user close, so a minimized form keeps its subscriptions.
    ''' </summary>
    Private Sub RemoveHandlers()
        'Write your own remove handlers here
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'remove all common handlers
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' bFormCompletelyLoaded is set only after both user controls have finished their post-show
    ''' work, so code that checks it sees a fully prepared form.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Put here everything what has tobe done AFTER the show event 
        'e.g. graphics, variables set by the user
        'evaluate the new calibration values
        UserControl_ADCCalibration.uc_ADCCalibration_Shown()

        'For the internal function generator it is better to do this after the form shown
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()

        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Application exit, task manager and shutdown closes fall through and close the form
        ' without further action here.
        Select Case e.CloseReason
            'Closing will be done by...
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                'close the form ?
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancelling and minimizing keeps the form instance alive, so its handlers and
                    ' timer keep running in the background.
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'Remove the handlers only if the form has been shown
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close attempt, so each real close needs the
                ' flag to be set again first.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

    ''' <summary>
    ''' The sender must be a CheckBox because CType throws otherwise. Load calls this directly for
    ''' the environment checkbox, and the controller checkbox reaches it through its event.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        Dim chk_LiveView As CheckBox = CType(sender, CheckBox)

        If chk_LiveView.Checked = True Then
            chk_LiveView.BackColor = cColorLightGreen
            chk_LiveView.Text = "Live View Enabled"
        Else
            chk_LiveView.BackColor = cColorLightCoral
            chk_LiveView.Text = "Live View Disabled"
        End If


        'Make the live view batches in to grey as standard
        If chk_LiveView.Name = "chk_EnvironmentLiveView" And chk_LiveView.Checked = False Then
            ' Only unchecking the environment live view resets the displays. Each value label
            ' shows the placeholder "- - -" built from character codes 45 and 32, power labels
            ' turn white, and temperature and status labels turn light gray.
            lbl_ModuleDigitalPowerPos1_2V_Value.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ModuleDigitalPowerPos2_5V_Value.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ModuleDigitalPowerPos3_3V_Value.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ModuleDigitalPowerPos5_0V_Value.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)

            lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = Color.White


            lbl_ModuleAnalogPowerPos5_0V_Value.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ModuleAnalogPowerPos12_0V_Value.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ModuleAnalogPowerNeg12_0V_Value.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ModuleAnalogPowerPos2_75V_Value.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)

            lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = Color.White


            lbl_ComparatorInputPositive.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ComparatorInputNegative.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ComparatorThresholdPositive.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ComparatorThresholdNegative.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)


            lbl_EnvironmentTemperatureValue.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_DigitalRegulatorTemperatureValue.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_AnalogRegulatorTemperatureValue.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)

            lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            lbl_DigitalRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            lbl_AnalogRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)


            lbl_ActualValueADC.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)

            lbl_ModuleSerialNumber.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_AnalogInputValueA.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_AnalogInputValueB.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_AnalogInputValueC.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_AnalogInputValueD.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_MuxedADCValueChannel1.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_MuxedADCValueChannel2.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_MuxedADCValueChannel3.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_MuxedADCValueChannel4.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)

            lbl_MainContactorClosed.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ExtControllerLock.BackColor = Color.FromArgb(224, 224, 224)
            lbl_PSSActive.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
            lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
            lbl_Interlocks.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleReady.BackColor = Color.FromArgb(224, 224, 224)
            lbl_CheckSum.BackColor = Color.FromArgb(224, 224, 224)
            lbl_PSUStatus.BackColor = Color.FromArgb(224, 224, 224)

            lbl_MainContactorClosed.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ExtControllerLock.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_PSSActive.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_ControllerEnable.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_USIInHighspeed.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)

            lbl_Interlocks.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)

            lbl_ModuleReady.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_CheckSum.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
            lbl_PSUStatus.Text = Chr(45) & Chr(32) & Chr(45) & Chr(32) & Chr(45)
        End If

    End Sub

    ''' <summary>
    ''' A new list is built on each read, holding 24 display names for interlock indexes 0 to 23 in
    ''' index order.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts() As System.Collections.Generic.List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lst_AllInterlockTexts As New List(Of String)
            Dim iIndex As Integer

            For iIndex = 0 To 23
                lst_AllInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iIndex))
            Next iIndex

            Return lst_AllInterlockTexts
        End Get
    End Property

    ''' <summary>
    ''' Returns the text box content as it is at the moment of the read, so edits show up right
    ''' away.
    ''' </summary>
    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property

    ''' <summary>
    ''' Reflects the checkbox state live. It is checked on Load but the user can change it.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

End Class
End Namespace
