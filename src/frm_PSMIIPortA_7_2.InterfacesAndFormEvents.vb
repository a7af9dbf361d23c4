' Builds the configuration of one PSMII Port A module and queues it for the USB link as a series
' of "WR" parameter writes, addressed by the USI and module numbers that the Load handler parses
' from the form name. SendModuleParameters reads each controller, adder, pilot, PWM and mux
' control in turn and turns its settings into a hex payload. Load must therefore run before any
' send; after initialising the controls, it attaches the shared handlers. Closing by the user
' either cancels and minimises the form or, when the global flag is set, removes those handlers
' and lets it close.
Imports System.Threading

Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Declaration"
#Region "Event Handling Declarations"
#Region "Form_Load Event Declaration"
#End Region
#End Region
#End Region

#Region "Controls"
#End Region

#Region "Main Form Routines"

    ''' <summary>
    ''' Exposes the checkbox state through the interface; Load sets it to True, so it reads True
    ''' until the user clears it.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Queues the writes in a fixed order. Most blocks share one pattern: a flag word built from
    ''' each mux's inverted-output setting, then the mux indices. Textbox values go through Val,
    ''' which yields 0 for non-numeric text, and then Convert.ToInt32, which rounds half to even, so
    ''' "2.5" gives 2. The module address used in every write comes from strctModulePosition, filled
    ''' by the Load handler.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim lValue As Long = 0
        Dim sTemp As String = ""

        '###############################################################################
        'Set- and Actual value Adder 1
        lValue = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        ' Each mux gets its own bit index (0 for the set value, 1 for the actual value) when its
        ' inverted flag is added into lValue.
        lValue += mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)

        ' The payload is the flag word in two hex digits, then the mux indices from the highest
        ' bit index down to bit 0. The actual-value mux is therefore written before the set-value
        ' mux, even though the set-value mux owns bit 0.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer",
                 mod_Convert.mod_Convert_LongToHexString(lValue, 2) & _
                  MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue() & MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue())

        'Difference Multiplier value Adder 1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier",
                     DifferenceMultiplierControl1.f_sMultiplierAsHexValue())

        'PI Controller settings Adder 1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings())

        'PI Controller limit value Adder 1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits())

        'PI Controller comparator Thresholds
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits",
                 PiControllerControl1.f_sI_DisableComparatorThresholds() & PiControllerControl1.f_sP2_EnableComparatorThresholds())

        '###############################################################################
        'Adder inputs selection summ 1 to 4
        lValue = mod_Functions_GenerateBitValue(0, MuxControlAdder1.pbInvertedOutput)
        ' Adder muxes 2 to 4 take bits 1 to 3, next to Adder 1 at bit 0.
        lValue += mod_Functions_GenerateBitValue(1, MuxControlAdder2.pbInvertedOutput)
        lValue += mod_Functions_GenerateBitValue(2, MuxControlAdder3.pbInvertedOutput)
        lValue += mod_Functions_GenerateBitValue(3, MuxControlAdder4.pbInvertedOutput)

        ' Mux indices go in descending order, Adder4 first and Adder1 last, to match the bit
        ' order. The limits write that follows likewise places Adder 2 before Adder 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer",
                 mod_Convert.mod_Convert_LongToHexString(lValue, 2) & _
                  MuxControlAdder4.f_sMuxSelectedIndexAsHexValue() & _
                  MuxControlAdder3.f_sMuxSelectedIndexAsHexValue() & _
                  MuxControlAdder2.f_sMuxSelectedIndexAsHexValue() & _
                  MuxControlAdder1.f_sMuxSelectedIndexAsHexValue())

        'Adder min and max threshold Adder 1 and Adder 2
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", _
                 AdderControl2.f_sFSPxxx_MinMaxValue_24Bits() & AdderControl1.f_sFSPxxx_MinMaxValue_24Bits())

        '###############################################################################
        'Actual Value mux
        lValue = mod_Functions_GenerateBitValue(0, MuxControlLimitController1.pbInvertedOutput)

        ' Only bit 0 can be set here, so a single hex digit is enough for the flag field.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
                 mod_Convert.mod_Convert_LongToHexString(lValue, 1) & _
                 MuxControlLimitController1.f_sMuxSelectedIndexAsHexValue())

        'P-Value of controller 2
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_P_Settings", LimitControllerControl1.f_sController_P_Settings())

        'Limit values
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", LimitControllerControl1.f_sControllerUoLimits())

        'Comparator Thresholds
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", LimitControllerControl1.f_sControllerThresholds())

        '###############################################################################
        'Actual Value mux
        lValue = mod_Functions_GenerateBitValue(0, MuxControlPESetValue1.pbInvertedOutput)
        ' Bit 1 belongs to the actual-value mux and bit 0 to the set-value mux, so the payload
        ' below lists the actual value first.
        lValue += mod_Functions_GenerateBitValue(1, MuxControlPEActualValue2.pbInvertedOutput)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_Controller_3_InputSourceSelectionMultiplexer", _
                 mod_Convert.mod_Convert_LongToHexString(lValue, 2) & _
                 MuxControlPEActualValue2.f_sMuxSelectedIndexAsHexValue() & _
                 MuxControlPESetValue1.f_sMuxSelectedIndexAsHexValue())

        'Difference Multiplier value Adder 1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_Controller3_DifferenceCalculatorMultiplier", _
                 DifferenceMultiplierControl3.f_sMultiplierAsHexValue())

        'PI Controller settings Adder 1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_Controller3_PI_Settings", PiControllerControl3.f_sPI_ControllerSettings())

        'PI Controller limit value Adder 1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_Controller3_Limits", PiControllerControl3.f_sPI_ControllerUoLimits())

        'PI Controller comparator Thresholds
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_Controller3_ComparatorLimits", _
                 PiControllerControl3.f_sI_DisableComparatorThresholds() & PiControllerControl3.f_sP2_EnableComparatorThresholds())
        '###############################################################################
        'Actual Value mux
        lValue = mod_Functions_GenerateBitValue(0, MuxControlPilotControllerA.pbInvertedOutput)
        ' The pilot controller uses five flag bits: A to D at bits 0 to 3 and the set value at bit
        ' 4.
        lValue += mod_Functions_GenerateBitValue(1, MuxControlPilotControllerB.pbInvertedOutput)
        lValue += mod_Functions_GenerateBitValue(2, MuxControlPilotControllerC.pbInvertedOutput)
        lValue += mod_Functions_GenerateBitValue(3, MuxControlPilotControllerD.pbInvertedOutput)
        lValue += mod_Functions_GenerateBitValue(4, MuxControlPilotControllerSetValue.pbInvertedOutput)

        ' Five bits can reach 31, which is wider than two hex digits of flags allow for other
        ' blocks, so a width of 3 is requested. The mux indices follow from SetValue (bit 4) down
        ' to A (bit 0).
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_Pilot_Control_InputSourceSelectionMultiplexer", _
                 mod_Convert.mod_Convert_LongToHexString(lValue, 3) & _
                 MuxControlPilotControllerSetValue.f_sMuxSelectedIndexAsHexValue() & _
                 MuxControlPilotControllerD.f_sMuxSelectedIndexAsHexValue() & _
                 MuxControlPilotControllerC.f_sMuxSelectedIndexAsHexValue() & _
                 MuxControlPilotControllerB.f_sMuxSelectedIndexAsHexValue() & _
                 MuxControlPilotControllerA.f_sMuxSelectedIndexAsHexValue())


        'P- Value settings of Adder 4
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_Controller4_P1_Settings", PilotControllerControl1.f_sController_P_Settings())

        'Limit values of Controller 4
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_Controller4_Limits", PilotControllerControl1.f_sControllerUoLimits())

        'Pulse values
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP104_Controller4_PulseValues", PilotControllerControl1.f_sController_PulseSettings())

        'Blocking time for Atom Frame config
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", _
                 mod_Convert.mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_BlockingTimeForReclosing.Text)), 2) & _
                 mod_Convert.mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_BlockingTimeBeforeControllerEnables.Text)), 2) & _
                 mod_Convert.mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_WaitTime2Value.Text)), 2) & _
                 mod_Convert.mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_ChargingTimeForTheCapacitorBank.Text)), 2))

        '#################################################################################
        'Max. Frequency etc. of PWM
        WriteHighSpeedParam()

        ' The PLL values are computed before the PWM config string is read, so FSP120 reflects the
        ' current control settings.
        PwmControl_PF.ps_CalcPLLValues()
        ' This payload comes from the PWM control after ps_CalcPLLValues.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP120_PWM_Config", PwmControl_PF.f_sPWM_Config_23to0())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP121_PWMLimits", PwmControl_PF.f_sPWMLimits())

        ' The inhibit value is queued before the firing-signal output config.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP122_PWMInhibitValue", PwmControl_PF.f_sPWMInhibitValue())
        ' A literal "0" comes before the mux index to form this field.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP123_USI_Slave1_PTF_STF_OpticalOutput_Cfg", "0" & muxc_STFPTF_FiringSignalsCfg.f_sMuxSelectedIndexAsHexValue())
        ' The PLL values are computed again right before the phase-shift string is read for
        ' FSP119.
        PwmControl_PF.ps_CalcPLLValues()
        ' FSP119 is queued twice. This first write ends in "00"; the second, below, ends in the
        ' flag byte.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP119_PWM_PhaseShift_Reconf", PwmControl_PF.f_sPWM_PLLPhaseShift_ReConfig() & "00")

        ' lValue is reset here because this flag byte is built independently of the mux flags
        ' above.
        lValue = 0
        ' 2 ^ 0 is a Double in VB, so Convert.ToInt32 turns it into 1 for bit 0.
        If PwmControl_PF.pbHighPresicionModeActive Then lValue += Convert.ToInt32(2 ^ 0)
        ' Bit 4 (16) is always set. With high-precision mode active the byte is 1 + 16 = 17,
        ' otherwise 16.
        lValue += Convert.ToInt32(2 ^ 4)
        ' This is the second FSP119 write, with the same phase-shift string followed by the
        ' two-digit flag byte.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP119_PWM_PhaseShift_Reconf", PwmControl_PF.f_sPWM_PLLPhaseShift_ReConfig() & mod_Convert.mod_Convert_LongToHexString(lValue, 2))


        '###############################################################################
        'Controller 5
        lValue = mod_Functions_GenerateBitValue(0, MuxControlController5SetValue.pbInvertedOutput)
        ' Controller 5 repeats the Controller 1 layout: set value at bit 0, actual value at bit 1.
        lValue += mod_Functions_GenerateBitValue(1, MuxControlController5ActualValue.pbInvertedOutput)

        ' As with FSP070, the payload is the flag word, then the actual-value index, then the
        ' set-value index.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP130_Controller_5_InputSourceSelectionMultiplexer",
                 mod_Convert.mod_Convert_LongToHexString(lValue, 2) & _
                  MuxControlController5ActualValue.f_sMuxSelectedIndexAsHexValue() & MuxControlController5SetValue.f_sMuxSelectedIndexAsHexValue())

        'Difference Multiplier value Adder 1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP131_Controller5_DifferenceCalculatorMultiplier",
                     DifferenceMultiplierController5.f_sMultiplierAsHexValue())

        'PI Controller settings Adder 1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP132_Controller5_PI_Settings", PiControllerControl5.f_sPI_ControllerSettings())

        'PI Controller limit value Adder 1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP133_Controller5_Limits", PiControllerControl5.f_sPI_ControllerUoLimits())

        'PI Controller comparator Thresholds
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP134_Controller5_ComparatorLimits",
                 PiControllerControl5.f_sI_DisableComparatorThresholds() & PiControllerControl5.f_sP2_EnableComparatorThresholds())


        '###############################################################################
        'Adder inputs selection summ 1 to 4
        lValue = mod_Functions_GenerateBitValue(0, MuxControlController5Adder1Mux1.pbInvertedOutput)
        ' The four Controller 5 adder muxes take bits 0 to 3 in the order Adder1Mux1, Adder1Mux2,
        ' Adder2Mux1, Adder2Mux2.
        lValue += mod_Functions_GenerateBitValue(1, MuxControlController5Adder1Mux2.pbInvertedOutput)
        lValue += mod_Functions_GenerateBitValue(2, MuxControlController5Adder2Mux1.pbInvertedOutput)
        ' Adder2Mux2 takes bit 3, the highest, so its index leads the payload below.
        lValue += mod_Functions_GenerateBitValue(3, MuxControlController5Adder2Mux2.pbInvertedOutput)

        ' The indices run from bit 3 down to bit 0, as in FSP077.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP137_Controller5_AdderSourceSelectionMultiplexer",
                 mod_Convert.mod_Convert_LongToHexString(lValue, 2) & _
                  MuxControlController5Adder2Mux2.f_sMuxSelectedIndexAsHexValue() & _
                  MuxControlController5Adder2Mux1.f_sMuxSelectedIndexAsHexValue() & _
                  MuxControlController5Adder1Mux2.f_sMuxSelectedIndexAsHexValue() & _
                  MuxControlController5Adder1Mux1.f_sMuxSelectedIndexAsHexValue())

        'Adder min and max threshold Adder 1 and Adder 2
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP138_Controller5_AdderLimits", _
                 Adder2Controller5Control.f_sFSPxxx_MinMaxValue_24Bits() & Adder1Controller5Control.f_sFSPxxx_MinMaxValue_24Bits())


        '###############################################################################

        btn_SendSetValueA_Click()
        ' The set-value handlers are called directly, without arguments, so their writes follow
        ' the parameter block in the order A, B, C, D.
        btn_SendSetValueB_Click()
        btn_SendSetValueC_Click()
        btn_SendSetValueD_Click()
        ' The interlock and filter writers run after the set values.
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()
        WriteFSP094_DigitalFilterSettings()

        ' The DAC configuration is queued last in the whole send sequence.
        btn_SetDACConfiguartion_Click()

    End Sub


#Region "Form_Load (Includes all initialisations)"

    ''' <summary>
    ''' Parses the module address and initialises every control. The common handlers are attached
    ''' only after InitAllControls and the module-name update, so they are not connected while those
    ''' routines set control values. The timer is enabled as the final step.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The USI and module numbers are read only when the form name contains the "USI No.:"
        ' marker. Otherwise an error is shown and strctModulePosition keeps its previous values.
        If InStr(Me.Name, "USI No.:") > 0 Then
            ' Takes the two characters right after the marker and parses them. For a name holding
            ' "USI No.:03", Mid returns "03" and the result is 3. Non-numeric characters make
            ' Convert.ToInt32 throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Mid(Me.Name, InStr(Me.Name, "USI No.:") + Len("USI No.:"), 2))
            ' The module number is parsed the same way: "Module No.:12" gives 12.
            strctModulePosition.iModuleNr = Convert.ToInt32(Mid(Me.Name, InStr(Me.Name, "Module No.:") + Len("Module No.:"), 2))
        Else
            ' The form still finishes loading after this message.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [PSMII Port A]", ShowMessage.ShowMsgImage.Critical)
        End If
        ' The window title is the form name, so it shows the USI and module text used for
        ' decoding.
        Me.Text = Me.Name
        ' The handler is called with Nothing as its event argument, so it must not depend on e.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        ' Turns on the option exposed through pbchk_AddConfigurationToParameters.
        chk_AddConfigurationToParameters.Checked = True
        ' Called after the environment live-view handler, which keeps this order on every load.
        chk_ControllerLiveView_CheckedChanged()

        'Init all DAC Toolstrips
        mod_Functions_InitDACOffsetGainSettings(Me)

        'Init All General Multiplexer Items
        EnterAllCommonMultiplexerItems()
        'Init Interlock List Control
        'Init All Interlock ToolStrip Items
        InitInterlockListControl(True)

        'Init All other Controls
        InitAllControls()

        'Create the Module Name
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        'Add Handlers
        AddHandlers()

        'Set the timer enabled
        Timer100ms.Enabled = True

    End Sub
    ''' <summary>
    ''' Passes the form's own _handler, the same instance RemoveHandlers uses, so removal targets
    ''' what was added.
    ''' </summary>
    Private Sub AddHandlers()
        mod_Functions.mod_Functions_AddCommonHandlers(Me, Me._handler)
    End Sub
    ''' <summary>
    ''' Called only when a user close is allowed to go through.
    ''' </summary>
    Private Sub RemoveHandlers()
        mod_Functions.mod_Functions_RemoveCommonHandlers(Me, Me._handler)
    End Sub
#End Region
#End Region

#Region "Form_Shown"
    ''' <summary>
    ''' bFormCompletelyLoaded becomes True only here, after Load has finished and the form is first
    ''' displayed.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.bFormCompletelyLoaded = True
    End Sub
#End Region

#Region "Form_Closing"

    ''' <summary>
    ''' Only a user close is handled; every other close reason goes ahead without removing the
    ''' handlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            ' By default the close is cancelled and the form is minimised, so it stays alive and
            ' keeps its settings.
            Case CloseReason.UserClosing
                'Close or Minimize only ?
                If mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    'Minimize Windows and Exit
                    e.Cancel = True
                    ' Minimising takes effect because e.Cancel was set, so the form is not
                    ' disposed.
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'Remove Handlers
                    RemoveHandlers()
                End If

                ' The flag is cleared after either branch, so each real close needs it set to True
                ' again just before the close.
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            ' The shutdown case, like the application-exit and task-manager cases, does nothing,
            ' so the close proceeds.
            Case CloseReason.WindowsShutDown

        End Select

    End Sub
#End Region
End Class
End Namespace
