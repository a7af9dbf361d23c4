' Gathers a power module's configuration from this form's controls and queues it as a series of
' "WR" parameter writes to the USB send buffer. Each write is addressed by the USI and module
' numbers in strctModulePosition, which Load parses from the form's Name, so sending relies on
' Load having run first. Load also fills the multiplexer lists, the interlock list and the default
' values before it wires the common handlers and starts the 100 ms timer. A user close only
' minimizes the form unless a shared flag asks for a real close, which also removes the handlers.
Imports NationalInstruments
Imports NationalInstruments.NI4882
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports ShowMessage
Imports ShowMessage.ShowMessage

Imports System.Drawing.Imaging
Imports System
Imports System.ComponentModel
Imports System.IO.File
Imports System.Threading.Timer
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Namespace Power_Config_Advanced
Partial Friend Class frm_TS1MU1PortA_7_0
    Inherits System.Windows.Forms.Form

    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Exposes the check box state through the interface so other code can ask whether to add the
    ''' configuration to the parameters; Load turns it on by default.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>Write the parameters in the flash</summary>
    Private Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Reused as a flag accumulator for the FSP070, FSP080 and FSP093 payloads; each use
        ' assigns or zeroes it first, so no earlier value leaks in.
        Dim lFSP_Parameter As Long = 0
        Dim sPWM_ConfigAs24BitString As String = ""

        ' Only a converted value of zero or below prompts; if the user answers No, that value is
        ' still written in FSP060 below.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            'No charging time is defined for the capacitor bank. 
            'The power supply can not be switched on. Should a standard charging time of 5 seconds be entered?
            If ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", _
                   "Should a standard charging time of 5 seconds be entered?", _
                   ShowMsgImage.Warning, _
                   ShowMsgButtons.YesNo, _
                   ShowMsgDefaultButton.Button1, _
                   "No charging time is defined", _
                   "Microsoft Sans Serif", _
                   8) = System.Windows.Forms.DialogResult.Yes Then
                ' The check runs before the FSP060 write below, so the new charging time goes out.
                tbo_ChargingTimeForTheCapacitorBank.Text = CStr(5)
            End If
        End If

        ''' <remarks>
        ''' FSP060: "_BlockingTimeForReclosing, _BlockingTimeBeforeControllerEnables, 1," +
        ''' "_ChargingTimeForTheCapacitorBank"
        ''' </remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter_USI_Slave_1", _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt32(1), 2) & _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        ''' <remarks>"FSP061_HS_ComparatorThrs_USI_Slave_1"</remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_HS_ComparatorThrs_USI_Slave_1", _
                                        TS1MU1SetValGenControl.f_sS_H_CompThrs)

        ''' <remarks>"FSP062_SampleAndHold_inputsSel_USI_Slave_1"</remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_SampleAndHold_inputsSel_USI_Slave_1", _
                                        mod_Convert_LongToHexString(TS1MU1SetValGenControl.pi_mco_Val2Sample_SelectedIndex, 1) & _
                                        mod_Convert_LongToHexString(TS1MU1SetValGenControl.pi_mco_FSPSetValueSel_SelectedIndex, 1))

        ''' <remarks>FSP070: inverted set value output (0), inverted actual value output (1)</remarks>
        lFSP_Parameter = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C1.pbInvertedOutput)
        ' Bit 0 comes from the set value multiplexer's inversion and bit 1 from the actual value
        ' multiplexer's, summed into one value.
        lFSP_Parameter = lFSP_Parameter + mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C1.pbInvertedOutput)
        ' The payload is the flag value, then the actual value selection, then the set value
        ' selection, which is the reverse of the bit order above.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_InputSourceSelectionMultiplexer_USI_Slave_1", _
                                        mod_Convert_LongToHexString(lFSP_Parameter, 2) & _
                                        MuxControl_ActVal_C1.f_sMuxSelectedIndexAsHexValue & MuxControl_SetVal_C1.f_sMuxSelectedIndexAsHexValue)

        ' Controller 1's multiplier, PI settings, output limits and comparator thresholds go out
        ' as separate parameters in this fixed order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_DifferenceCalculatorMultiplier_USI_Slave_1", _
                                        DifferenceMultiplierController1.f_sMultiplierAsHexValue())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings_USI_Slave_1", _
                                        PiController1Control.f_sPI_ControllerSettings())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits_USI_Slave_1", _
                                        PiController1Control.f_sPI_ControllerUoLimits())

        ' The I-disable thresholds come before the P2-enable thresholds in the single FSP074
        ' payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits_USI_Slave_1", _
                                        PiController1Control.f_sI_DisableComparatorThresholds() & _
                                        PiController1Control.f_sP2_EnableComparatorThresholds())

        ''' <remarks>"FSP077_C1_SlopeLimiter_USI_Slave_1"</remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_C1_SlopeLimiter_USI_Slave_1", _
                                          SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings)

        ''' <remarks>FSP078_USI_Slave_1_C1_ADC_CompVal_DorF_Sel</remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_USI_Slave_1_C1_ADC_CompVal_DorF_Sel", _
                                          MuxControlADC_ActVal_C1.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlADC_SetVal_C1.f_sMuxSelectedIndexAsHexValue)

        ' Controller 2 uses the same layout as FSP070, with the flag value first and then the
        ' actual and set value selections.
        lFSP_Parameter = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C2.pbInvertedOutput)
        lFSP_Parameter = lFSP_Parameter + mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C2.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
                                        mod_Convert_LongToHexString(lFSP_Parameter, 2) & _
                                        MuxControl_ActVal_C2.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControl_SetVal_C2.f_sMuxSelectedIndexAsHexValue)

        ' The controller 2 block mirrors controller 1: multiplier, PI settings, limits and
        ' comparator thresholds, using the second set of controls.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", _
                                        DifferenceMultiplierController2.f_sMultiplierAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", _
                                        PiController2Control.f_sPI_ControllerSettings)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", _
                                        PiController2Control.f_sPI_ControllerUoLimits)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", _
                                        PiController2Control.f_sI_DisableComparatorThresholds() & _
                                        PiController2Control.f_sP2_EnableComparatorThresholds())

        ''' <remarks>"FSP087_C2_SlopeLimiter_USI_Slave_1"</remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_C2_SlopeLimiter_USI_Slave_1", _
                                          SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings)

        ''' <remarks>FSP088_USI_Slave_1_C2_ADC_CompVal_DorF_Sel</remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_USI_Slave_1_C2_ADC_CompVal_DorF_Sel", _
                                          MuxControlADC_ActVal_C2.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlADC_SetVal_C2.f_sMuxSelectedIndexAsHexValue)

        ' The PLL values are recalculated before the configuration string is read, so FSP090
        ' reflects the current PWM inputs.
        PwmControlVariableFrequenz_TS1MU1.ps_CalcPLLValues()

        ' The string is kept in a local and sent in the FSP090 write that follows.
        sPWM_ConfigAs24BitString = PwmControlVariableFrequenz_TS1MU1.f_sPWM_Config_23to0()

        ''' <remarks>FSP090_USI_Slave_1_PWM_Config</remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_USI_Slave_1_PWM_Config", sPWM_ConfigAs24BitString)

        ''' <remarks>FSP091_USI_Slave_1_PWMLimits</remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_USI_Slave_1_PWMLimits", _
                                        PwmControlVariableFrequenz_TS1MU1.f_sPWMLimits)

        ''' <remarks>FSP092_USI_Slave_1_PWMInhibitValue</remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_USI_Slave_1_PWMInhibitValue", _
                                        PwmControlVariableFrequenz_TS1MU1.f_sPWMInhibitValue)

        ''' <remarks>FSP093_USI_Slave_1_PWM_PhaseShift_Reconf: PWM PhaseShift change of the PLL</remarks>
        PwmControlVariableFrequenz_TS1MU1.ps_CalcPLLValues()
        ' This first FSP093 write sends the phase shift followed by a "00" flag byte; a second
        ' FSP093 write with the real flags follows, and both stay queued in this order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_USI_Slave_1_PWM_PhaseShift_Reconf", _
                                        PwmControlVariableFrequenz_TS1MU1.f_sPWM_PLLPhaseShift_ReConfig() & "00")

        ''' <remarks>FSP093_USI_Slave_1_PWM_PhaseShift_Reconf: Configuration for PWM change in high precision Mode</remarks>
        lFSP_Parameter = 0
        ' Only the high precision mode adds bit 0.
        If PwmControlVariableFrequenz_TS1MU1.pbHighPresicionModeActive = True Then
            lFSP_Parameter = lFSP_Parameter + Convert.ToInt32(2 ^ 0)
        End If

        ' Bit 4 is always set, so the value is 16, or 1 + 16 = 17 when high precision mode is
        ' active.
        lFSP_Parameter = lFSP_Parameter + Convert.ToInt32(2 ^ 4)

        ' The second FSP093 write repeats the phase shift and appends the computed flags.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_USI_Slave_1_PWM_PhaseShift_Reconf", _
                                        PwmControlVariableFrequenz_TS1MU1.f_sPWM_PLLPhaseShift_ReConfig() & _
                                        mod_Convert_LongToHexString(lFSP_Parameter, 2))

        ''' <remarks>FSP094_USI_Slave_1_PWM_SetValSelector: PWM set value selection</remarks>
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_USI_Slave_1_PWM_SetValSelector", _
                                          "0" & MuxControlSetPWM_Value.f_sMuxSelectedIndexAsHexValue)

        ' DAC settings and high-speed parameters are queued after the FSP block, so they follow it
        ' in the send buffer.
        WriteDAC_Settings()

        WriteHighSpeedParam()

        ''' <remarks>Set values A and B</remarks>
        btn_WriteSetValueA_Click()
        ' The set value button handlers are called directly, so the set values are written with
        ' the same logic as a button press.
        btn_WriteSetValueB_Click()

        ''' <remarks>Set values C and D</remarks>
        btn_WriteSetValueC_Click()
        ' Set values C and D follow A and B in the buffer.
        btn_WriteSetValueD_Click()

        ' The interlock masks are queued last.
        WriteFSP011_InterlockMasksConfiguration()
    End Sub


    ''' <summary>
    ''' The order of the steps matters: module position, view state, list contents and defaults are
    ''' set up before the handlers and the timer start.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Expects a name holding "USI No.:" followed by a two-character number and "Module No.:"
        ' followed by another; for example "...USI No.:03 Module No.:12" gives USI 3 and module
        ' 12.
        If Me.Name.Contains("USI No.:") Then
            ' Substring takes exactly two characters after the label, so numbers must be written
            ' with two digits.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure only a message is shown, and strctModulePosition keeps whatever values it
            ' already had.
            ShowMsg("The form name decoding is failed [TS1MU1 Port A].", ShowMsgImage.Info)
        End If
        ' The window title is the full form name, including the USI and module numbers.
        Me.Text = Me.Name

        ' The handler is called directly so the live-view controls match the check box's initial
        ' state.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        ' Including the configuration in the parameters is on by default.
        chk_AddConfigurationToParameters.Checked = True

        ' The DAC offset and gain controls are initialised for this form before the other controls
        ' get their defaults.
        mod_Functions.mod_Functions_InitDACOffsetGainSettings(Me)

        ''' <summary>Fill the multiplexer comboboxes</summary>
        EnterAllCommonMultiplexerItems()

        ''' <summary>Fill the LED_Display Interlock Listbox</summary>
        InitInterlockListControl()

        ''' <summary>Fill the input fields with default values: order is important</summary>
        InitAllControls()

        ' Runs the module name handler once so anything that depends on the name reflects the
        ' initial text.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' The common handlers are attached only after the defaults are filled in, so the initial
        ' filling doesn't run them.
        AddHandlers()

        ' The 100 ms timer starts only once the form is fully initialised.
        Timer100ms.Enabled = True
    End Sub

    ''' <summary>
    ''' The same _handler is passed to both AddHandlers and RemoveHandlers, so a removal undoes
    ''' exactly what was added.
    ''' </summary>
    Private Sub AddHandlers()
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        ' Called only on a real user close, after Load has attached the handlers.
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Shown fires after Load, so this flag marks the point where initialisation and the first
    ''' display are finished.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As System.Object, ByVal e As EventArgs) Handles Me.Shown
        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only UserClosing changes anything; the other listed reasons, and any unlisted one, let
        ' the close proceed.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' By default a user close is cancelled and the form is minimized, which keeps its
                ' state and handlers alive so it can be restored.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True 'Don't close the corresponding module port sub-form
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' The handlers are detached only when a real close was requested.
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so the next close minimizes again
                ' unless the flag is set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select

    End Sub

End Class
End Namespace
