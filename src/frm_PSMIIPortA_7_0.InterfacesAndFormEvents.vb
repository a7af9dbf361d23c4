' Configures one module from a Windows form, using the USI and module numbers that it reads from
' the form's own Name into strctModulePosition. Load fills that position, initializes the embedded
' controls, attaches the common handlers and starts Timer100ms. When the user clicks the close
' box, the form is minimized instead of closed unless the global close flag is set.
' SendModuleParameters asks each embedded control for its hex-encoded settings and queues them as
' a series of "WR" writes to the USB send buffer, addressed by strctModulePosition. Load must
' therefore have decoded the position before any send.
Imports ShowMessage.ShowMessage
Imports Power_Config_Advanced.mod_Enums
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_USB_Events
Imports ACU_Controls.Globals
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Convert

Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InStr returns a 1-based position, or 0 when the label is absent, so ">= 1" means the
        ' label was found.
        If InStr(Name, "USI No.:") >= 1 Then
            ' Mid takes the two characters right after the label; for example, a Name containing
            ' "USI No.:03" gives "03", which becomes 3. Convert.ToInt32 throws if those two
            ' characters are not numeric.
            strctModulePosition.iUSINr = Convert.ToInt32(Mid(Name, InStr(Name, "USI No.:") + Len("USI No.:"), 2))
            ' Only the USI label is tested, so this line assumes the Name also contains "Module
            ' No.:" followed by two digits.
            strctModulePosition.iModuleNr = Convert.ToInt32(Mid(Name, InStr(Name, "Module No.:") + Len("Module No.:"), 2))
        Else
            ' On this path strctModulePosition keeps whatever values it already had, and the rest
            ' of Load still runs.
            ShowMsg("Form name decoding failed. [PSMII Port A]", ShowMessage.ShowMsgImage.Warning)
        End If

        Me.Text = Name


        ' The handler is called directly, with Nothing as its event args, so the checkbox's
        ' initial state is applied during Load.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        ' Setting Checked can raise the checkbox's CheckedChanged event; the value is exposed
        ' through pbchk_AddConfigurationToParameters.
        chk_AddConfigurationToParameters.Checked = True

        chk_ControllerLiveView_CheckedChanged()

        mod_Functions_InitDACOffsetGainSettings(Me)

        EnterAllCommonMultiplexerItems()


        InitInterlockListControl(True)

        InitAllControls()

        ' The TextChanged handler is called directly so that the initial module name is processed
        ' once, without waiting for an edit.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Handlers are attached only after all the setup calls above, so those setup changes run
        ' before the common handlers are attached.
        AddHandlers()

        ' The periodic timer is started last, once controls and handlers are in place.
        Timer100ms.Enabled = True

    End Sub
    Private Sub AddHandlers()
        ' The same _handler is passed to the add and remove routines, so both act on one shared
        ' handler reference.
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    Private Sub RemoveHandlers()
        Call mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after Load has finished, so any code that checks this flag sees False for
        ' the whole of Load.
        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only UserClosing takes any action; for every other close reason the Case is empty and
        ' the close goes ahead.
        Select Case e.CloseReason

            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' used pressed 'x'
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancelling the close and minimizing keeps the form instance, and its
                    ' attached handlers, alive for later use.
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Handlers are detached only when the form really closes, which pairs with
                    ' AddHandlers in Load.
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so each real close needs the flag to
                ' be set again beforehand.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                ' Windows is ending the session
        End Select

    End Sub

    ''' <summary>
    ''' Exposes the checkbox state through the interface, so callers can read it without knowing
    ''' this form's type.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim lTemp As Long = 0
        Dim sTemp As String = ""

        ' The inversion flags of the two input multiplexers are combined into lTemp at bit
        ' positions 0 and 1.
        lTemp = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)

        ' The payload is the flag byte as two hex digits, then the actual-value mux index, then
        ' the set-value mux index: the mux at the higher bit position comes first.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue & MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)
        ' The comparator payload joins the I-disable thresholds and the P2-enable thresholds in
        ' that order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds() & PiControllerControl1.f_sP2_EnableComparatorThresholds())

        ' The four adder multiplexer inversion flags take bit positions 0 to 3.
        lTemp = mod_Functions_GenerateBitValue(0, MuxControlAdder1.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(1, MuxControlAdder2.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(2, MuxControlAdder3.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(3, MuxControlAdder4.pbInvertedOutput)

        ' The mux indices go in reverse bit order, Adder4 down to Adder1, after the two-digit flag
        ' value.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & MuxControlAdder4.f_sMuxSelectedIndexAsHexValue & MuxControlAdder3.f_sMuxSelectedIndexAsHexValue & MuxControlAdder2.f_sMuxSelectedIndexAsHexValue & MuxControlAdder1.f_sMuxSelectedIndexAsHexValue)

        ' Adder2's 24-bit min/max value is placed before Adder1's, which keeps the same
        ' high-to-low order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", AdderControl2.f_sFSPxxx_MinMaxValue_24Bits() & AdderControl1.f_sFSPxxx_MinMaxValue_24Bits())

        ' This register has only one multiplexer, so its flag is written as a single hex digit.
        lTemp = mod_Functions_GenerateBitValue(0, MuxControlLimitController1.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 1) & MuxControlLimitController1.f_sMuxSelectedIndexAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_P_Settings", LimitControllerControl1.f_sController_P_Settings())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", LimitControllerControl1.f_sControllerUoLimits())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", LimitControllerControl1.f_sControllerThresholds())


        ' Controller 3 follows the same pattern as controller 1: bit 0 is the set-value mux, bit 1
        ' the actual-value mux, and the indices are in reverse order.
        lTemp = mod_Functions_GenerateBitValue(0, MuxControlPESetValue1.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(1, MuxControlPEActualValue2.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_Controller_3_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & MuxControlPEActualValue2.f_sMuxSelectedIndexAsHexValue & MuxControlPESetValue1.f_sMuxSelectedIndexAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_Controller3_DifferenceCalculatorMultiplier", DifferenceMultiplierControl3.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_Controller3_PI_Settings", PiControllerControl3.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_Controller3_Limits", PiControllerControl3.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_Controller3_ComparatorLimits", PiControllerControl3.f_sI_DisableComparatorThresholds() & PiControllerControl3.f_sP2_EnableComparatorThresholds())

        ' Five pilot multiplexer flags take bits 0 to 4, so the flag value is written with three
        ' hex digits in the payload below.
        lTemp = mod_Functions_GenerateBitValue(0, MuxControlPilotControllerA.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(1, MuxControlPilotControllerB.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(2, MuxControlPilotControllerC.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(3, MuxControlPilotControllerD.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(4, MuxControlPilotControllerSetValue.pbInvertedOutput)
        ' The mux indices run from the set-value mux (bit 4) down to A (bit 0).
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_Pilot_Control_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 3) & MuxControlPilotControllerSetValue.f_sMuxSelectedIndexAsHexValue & MuxControlPilotControllerD.f_sMuxSelectedIndexAsHexValue & MuxControlPilotControllerC.f_sMuxSelectedIndexAsHexValue & MuxControlPilotControllerB.f_sMuxSelectedIndexAsHexValue & MuxControlPilotControllerA.f_sMuxSelectedIndexAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_Controller4_P1_Settings", PilotControllerControl1.f_sController_P_Settings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_Controller4_Limits", PilotControllerControl1.f_sControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP104_Controller4_PulseValues", PilotControllerControl1.f_sController_PulseSettings)

        ' Val parses the leading number of each text box and gives 0 for empty or non-numeric
        ' text. Convert.ToInt32 then rounds that Double to the nearest integer, with halves going
        ' to the even one, and throws OverflowException outside the Int32 range. Each of the four
        ' values is written as two hex digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_BlockingTimeForReclosing.Text)), 2) & _
                                                                                                                    mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_BlockingTimeBeforeControllerEnables.Text)), 2) & _
                                                                                                                    mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_WaitTime2Value.Text)), 2) & _
                                                                                                                    mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_ChargingTimeForTheCapacitorBank.Text)), 2))


        WriteHighSpeedParam()

        ' The PLL values are calculated before the PWM configuration strings below are read from
        ' PwmControl_PF.
        PwmControl_PF.ps_CalcPLLValues()

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP120_PWM_Config", PwmControl_PF.f_sPWM_Config_23to0)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP121_PWMLimits", PwmControl_PF.f_sPWMLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP122_PWMInhibitValue", PwmControl_PF.f_sPWMInhibitValue)
        ' A literal "0" is placed in front of the firing-signal mux index to form the payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP123_USI_Slave1_PTF_STF_OpticalOutput_Cfg", "0" & muxc_STFPTF_FiringSignalsCfg.f_sMuxSelectedIndexAsHexValue)
        ' The PLL values are calculated again right before the phase-shift string is read.
        PwmControl_PF.ps_CalcPLLValues()
        ' FSP119 is first written with "00" as its trailing byte; it is written again below with
        ' the real flags.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP119_PWM_PhaseShift_Reconf", PwmControl_PF.f_sPWM_PLLPhaseShift_ReConfig & "00")


        lTemp = 0
        ' Bit 0 is set only in high-precision mode.
        If PwmControl_PF.pbHighPresicionModeActive Then
            lTemp = lTemp + Convert.ToInt32(&H1)
        End If

        ' Bit 4 is always set in this second FSP119 write; for example, high-precision mode gives
        ' &H11 ("11"), and otherwise &H10 ("10").
        lTemp = lTemp + Convert.ToInt32(&H10)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP119_PWM_PhaseShift_Reconf", PwmControl_PF.f_sPWM_PLLPhaseShift_ReConfig & mod_Convert_LongToHexString(lTemp, 2))

        ' Controller 5 uses the same layout as controller 1: set-value flag at bit 0, actual-value
        ' flag at bit 1.
        lTemp = mod_Functions_GenerateBitValue(0, MuxControlController5SetValue.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(1, MuxControlController5ActualValue.pbInvertedOutput)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP130_Controller_5_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & MuxControlController5ActualValue.f_sMuxSelectedIndexAsHexValue & MuxControlController5SetValue.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP131_Controller5_DifferenceCalculatorMultiplier", DifferenceMultiplierController5.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP132_Controller5_PI_Settings", PiControllerControl5.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP133_Controller5_Limits", PiControllerControl5.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP134_Controller5_ComparatorLimits", PiControllerControl5.f_sI_DisableComparatorThresholds() & PiControllerControl5.f_sP2_EnableComparatorThresholds())

        ' The four controller 5 adder muxes take bits 0 to 3; their indices are concatenated below
        ' from bit 3 down to bit 0.
        lTemp = mod_Functions_GenerateBitValue(0, MuxControlController5Adder1Mux1.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(1, MuxControlController5Adder1Mux2.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(2, MuxControlController5Adder2Mux1.pbInvertedOutput)
        lTemp = lTemp + mod_Functions_GenerateBitValue(3, MuxControlController5Adder2Mux2.pbInvertedOutput)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP137_Controller5_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & MuxControlController5Adder2Mux2.f_sMuxSelectedIndexAsHexValue & MuxControlController5Adder2Mux1.f_sMuxSelectedIndexAsHexValue & MuxControlController5Adder1Mux2.f_sMuxSelectedIndexAsHexValue & MuxControlController5Adder1Mux1.f_sMuxSelectedIndexAsHexValue)
        ' As for controller 1, the second adder's min/max value comes before the first's.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP138_Controller5_AdderLimits", Adder2Controller5Control.f_sFSPxxx_MinMaxValue_24Bits() & Adder1Controller5Control.f_sFSPxxx_MinMaxValue_24Bits())

        ' The set-value button handlers are called directly so that set values A to D are sent as
        ' part of a full configuration send.
        btn_SendSetValueA_Click()
        btn_SendSetValueB_Click()
        btn_SendSetValueC_Click()
        btn_SendSetValueD_Click()

        ' The interlock mask and interlock select multiplexer registers are written after all the
        ' controller and PWM registers.
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()

        ' The DAC configuration is sent last, through its button handler.
        btn_SetDACConfiguartion_Click()

    End Sub

End Class
End Namespace
