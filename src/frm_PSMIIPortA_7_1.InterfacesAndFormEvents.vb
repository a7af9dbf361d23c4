' Sets up this form and sends its configuration to one module on a USI. SendModuleParameters reads
' each child control's settings as hex strings and queues them as "WR" records in the USB send
' buffer. Each record is addressed by the USI and module numbers that the Load handler parses from
' the form's Name, so Load must run before any send. Load also initialises the DAC settings,
' multiplexer lists, interlock control and other controls, then attaches the common handlers and
' starts the 100 ms timer. A user close minimises the form unless the global close flag is set; in
' that case the handlers are detached.
Imports System.IO
Imports NationalInstruments.NI4882
Imports ACU_Controls
Imports MessagingToolkit.QRCode.Codec
Imports System.Windows.Forms.DataVisualization.Charting
Imports iTextSharp.text.pdf        'importing all the libraries of itextsharp
Imports iTextSharp.text
Imports System.Math


Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Gives the state of chk_AddConfigurationToParameters through the interface. Load sets it to
    ''' True, so it starts checked.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Queues every FSP record in a fixed order: controllers 1 to 4, timing values, high-speed
    ''' parameters, PWM, controller 5, the SPI set values, interlock masks and multiplexer, and
    ''' finally the DAC configuration. Multiplexer records start with a hex field built from the
    ''' muxes' inverted-output flags. The selected indexes follow, from the highest bit's mux down
    ''' to bit 0's mux.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Scratch value, reused for each flag field and for the PWM mode field.
        Dim iTempValue As Long = 0
        Dim sText As String = ""

        ' Controller 1 uses two flag positions: position 0 for the set value mux and position 1
        ' for the actual value mux. These go into a two-character field, followed by the actual
        ' value index and then the set value index.
        iTempValue = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        'FSP070:Controller"1"_InputSourceSelectionMultiplexer
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(iTempValue, 2) + MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue + MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)

        'FSP071:Controller"1"_DifferenceCalculatorMultiplier
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

        'FSP072:Controller"1"_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)

        'FSP073:Controller"1"_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)

        'FSP074:Controller"1"_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds + PiControllerControl1.f_sP2_EnableComparatorThresholds)

        'FSP077:Controller"1"_AdderSourceSelectionMultiplexer
        iTempValue = mod_Functions_GenerateBitValue(0, MuxControlAdder1.pbInvertedOutput)
        ' Adds adder mux flags 2 to 4 to adder 1's position 0. The string is then appended from
        ' Adder4 down to Adder1, to match the positions.
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(1, MuxControlAdder2.pbInvertedOutput)
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(2, MuxControlAdder3.pbInvertedOutput)
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(3, MuxControlAdder4.pbInvertedOutput)
        ' Field layout: two flag characters, then the selected indexes of Adder4, Adder3, Adder2
        ' and Adder1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(iTempValue, 2) + MuxControlAdder4.f_sMuxSelectedIndexAsHexValue + MuxControlAdder3.f_sMuxSelectedIndexAsHexValue + MuxControlAdder2.f_sMuxSelectedIndexAsHexValue + MuxControlAdder1.f_sMuxSelectedIndexAsHexValue)

        'FSP078:Controller"1"_AdderLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", AdderControl2.f_sFSPxxx_MinMaxValue_24Bits + AdderControl1.f_sFSPxxx_MinMaxValue_24Bits)

        'FSP080:Controller"2"_InputSourceSelectionMultiplexer
        iTempValue = mod_Functions_GenerateBitValue(0, MuxControlLimitController1.pbInvertedOutput)
        ' Controller 2 has a single input mux, so its flag field is one character wide.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(iTempValue, 1) + MuxControlLimitController1.f_sMuxSelectedIndexAsHexValue)

        'FSP082:Controller"2"_P_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_P_Settings", LimitControllerControl1.f_sController_P_Settings)

        'FSP083:Controller"2"_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", LimitControllerControl1.f_sControllerUoLimits)

        'FSP084:Controller"2"_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", LimitControllerControl1.f_sControllerThresholds)

        'FSP090:Controller"3"_InputSourceSelectionMultiplexer
        iTempValue = mod_Functions_GenerateBitValue(0, MuxControlPESetValue1.pbInvertedOutput)
        ' Controller 3 uses the same two-mux layout as FSP070: the actual value index comes before
        ' the set value index.
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(1, MuxControlPEActualValue2.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_Controller_3_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(iTempValue, 2) + MuxControlPEActualValue2.f_sMuxSelectedIndexAsHexValue + MuxControlPESetValue1.f_sMuxSelectedIndexAsHexValue)

        'FSP091:Controller"3"_DifferenceCalculatorMultiplier
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_Controller3_DifferenceCalculatorMultiplier", DifferenceMultiplierControl3.f_sMultiplierAsHexValue)

        'FSP092:Controller"3"_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_Controller3_PI_Settings", PiControllerControl3.f_sPI_ControllerSettings)

        'FSP093:Controller"3"_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_Controller3_Limits", PiControllerControl3.f_sPI_ControllerUoLimits)

        'FSP094:Controller"3"_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_Controller3_ComparatorLimits", PiControllerControl3.f_sI_DisableComparatorThresholds + PiControllerControl3.f_sP2_EnableComparatorThresholds)

        'FSP100:Pilot_Control_InputSourceSelectionMultiplexer
        iTempValue = mod_Functions_GenerateBitValue(0, MuxControlPilotControllerA.pbInvertedOutput)
        ' The pilot control has five muxes: A to D at positions 0 to 3 and the set value mux at
        ' position 4.
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(1, MuxControlPilotControllerB.pbInvertedOutput)
        ' Positions accumulate into the same value; each call adds the contribution of its own
        ' mux.
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(2, MuxControlPilotControllerC.pbInvertedOutput)
        ' Mux D sits at position 3, just below the set value mux.
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(3, MuxControlPilotControllerD.pbInvertedOutput)
        ' The set value mux takes the highest position, 4. Its index is therefore written first in
        ' the string.
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(4, MuxControlPilotControllerSetValue.pbInvertedOutput)
        ' The flag field is written as three hex characters here. The indexes follow in the order
        ' SetValue, D, C, B, A.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_Pilot_Control_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(iTempValue, 3) + MuxControlPilotControllerSetValue.f_sMuxSelectedIndexAsHexValue + MuxControlPilotControllerD.f_sMuxSelectedIndexAsHexValue + MuxControlPilotControllerC.f_sMuxSelectedIndexAsHexValue + MuxControlPilotControllerB.f_sMuxSelectedIndexAsHexValue + MuxControlPilotControllerA.f_sMuxSelectedIndexAsHexValue)


        'FSP102:Controller"4"_P1_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_Controller4_P1_Settings", PilotControllerControl1.f_sController_P_Settings)

        'FSP103:Controller"4"_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_Controller4_Limits", PilotControllerControl1.f_sControllerUoLimits)

        'FSP104:Controller"4"_PulseValues
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP104_Controller4_PulseValues", PilotControllerControl1.f_sController_PulseSettings)

        'FSP060:Val_Counter
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", mod_Convert_LongToHexString(CInt(Val(tbo_BlockingTimeForReclosing.Text)), 2) + _
                                                                                                                                  mod_Convert_LongToHexString(CInt(Val(tbo_BlockingTimeBeforeControllerEnables.Text)), 2) + mod_Convert_LongToHexString(CInt(Val(tbo_WaitTime2Value.Text)), 2) + _
                                                                                                                                  mod_Convert_LongToHexString(CInt(Val(tbo_ChargingTimeForTheCapacitorBank.Text)), 2))


        'FSP107:HighSpeedParam

        'FSP108:HighSpeed param 1kHz scaling
        'FSP111:HighSpeed param Value
        'FSP112:HighSpeed param Limit
        Call WriteHighSpeedParam()

        'FSP120:PWM_Config"23_to_0"
        PwmControl_PF.ps_CalcPLLValues()                                  'Calculate the Divider and the Multiplier Values for the PLL
        ' The ps_CalcPLLValues call just before this computes the PLL divider and multiplier that
        ' the config string is read from. Reordering the calls would send values that had not been
        ' calculated.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP120_PWM_Config", PwmControl_PF.f_sPWM_Config_23to0)

        'FSP121:PWM_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP121_PWMLimits", PwmControl_PF.f_sPWMLimits)

        'FSP122:PWM_InhibitValue
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP122_PWMInhibitValue", PwmControl_PF.f_sPWMInhibitValue)

        'FSP123:USI_Slave1_PTF/STF_OpticallOutput_Cfg
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP123_USI_Slave1_PTF_STF_OpticalOutput_Cfg", "0" + muxc_STFPTF_FiringSignalsCfg.f_sMuxSelectedIndexAsHexValue)

        'FSP119:PWM_PhaseShift_Reconf
        PwmControl_PF.ps_CalcPLLValues()                                  'Calculate the Divider and the Multiplier Values for the PLL
        ' FSP119 is queued twice. This first write appends a literal "00" in place of the mode
        ' field. The PLL values are recalculated just before it.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP119_PWM_PhaseShift_Reconf", PwmControl_PF.f_sPWM_PLLPhaseShift_ReConfig & "00")

        ' Builds the mode field for the second FSP119 write.
        iTempValue = 0
        ' CInt(1 ^ 0) is 1. The low nibble is set only when high-precision mode is active.
        If PwmControl_PF.pbHighPresicionModeActive Then iTempValue = iTempValue + CInt(1 ^ 0)
        ' CInt(16 ^ 1) is 16, which is always added. So the field is 17 (hex 11) in high-precision
        ' mode and 16 (hex 10) otherwise.
        iTempValue = iTempValue + CInt(16 ^ 1)

        ' The second FSP119 write uses the same phase-shift string, now followed by the
        ' two-character mode field.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP119_PWM_PhaseShift_Reconf", PwmControl_PF.f_sPWM_PLLPhaseShift_ReConfig + mod_Convert_LongToHexString(iTempValue, 2))

        '------------------------------------------------------ Controller 5
        'FSP130:Controller"5"_InputSourceSelectionMultiplexer
        iTempValue = mod_Functions_GenerateBitValue(0, MuxControlController5SetValue.pbInvertedOutput)
        ' Controller 5 uses the same layout as controllers 1 and 3: set value flag at position 0,
        ' actual value flag at position 1.
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(1, MuxControlController5ActualValue.pbInvertedOutput)
        ' Field order: flags, then the actual value index, then the set value index.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP130_Controller_5_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(iTempValue, 2) + MuxControlController5ActualValue.f_sMuxSelectedIndexAsHexValue + MuxControlController5SetValue.f_sMuxSelectedIndexAsHexValue)


        'FSP131:Controller"5"_DifferenceCalculatorMultiplier
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP131_Controller5_DifferenceCalculatorMultiplier", DifferenceMultiplierController5.f_sMultiplierAsHexValue)

        'FSP132:Controller"5"_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP132_Controller5_PI_Settings", PiControllerControl5.f_sPI_ControllerSettings)

        'FSP133:Controller"5"_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP133_Controller5_Limits", PiControllerControl5.f_sPI_ControllerUoLimits)

        'FSP134:Controller"5"_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP134_Controller5_ComparatorLimits", PiControllerControl5.f_sI_DisableComparatorThresholds + PiControllerControl5.f_sP2_EnableComparatorThresholds)

        'FSP137:Controller"5"_AdderSourceSelectionMultiplexer
        iTempValue = mod_Functions_GenerateBitValue(0, MuxControlController5Adder1Mux1.pbInvertedOutput)
        ' Controller 5 has two adders with two muxes each. Adder1 takes positions 0 and 1, and
        ' Adder2 takes positions 2 and 3.
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(1, MuxControlController5Adder1Mux2.pbInvertedOutput)
        ' Adder2 Mux1 is at position 2.
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(2, MuxControlController5Adder2Mux1.pbInvertedOutput)
        ' Adder2 Mux2 takes the top position, 3, so its index comes first in the string.
        iTempValue = iTempValue + mod_Functions_GenerateBitValue(3, MuxControlController5Adder2Mux2.pbInvertedOutput)
        ' Indexes follow the flags from the highest position down: Adder2Mux2, Adder2Mux1,
        ' Adder1Mux2, Adder1Mux1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP137_Controller5_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(iTempValue, 2) + MuxControlController5Adder2Mux2.f_sMuxSelectedIndexAsHexValue + MuxControlController5Adder2Mux1.f_sMuxSelectedIndexAsHexValue + MuxControlController5Adder1Mux2.f_sMuxSelectedIndexAsHexValue + MuxControlController5Adder1Mux1.f_sMuxSelectedIndexAsHexValue)

        'FSP138:Controller"5"_AdderLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP138_Controller5_AdderLimits", Adder2Controller5Control.f_sFSPxxx_MinMaxValue_24Bits + Adder1Controller5Control.f_sFSPxxx_MinMaxValue_24Bits)

        'FSP150:SPI Slave 1 SetValue A
        btn_SendSetValueA_Click()
        'FSP151:SPI Slave 1 SetValue B
        btn_SendSetValueB_Click()
        'FSP152:SPI Slave 1 SetValue C
        btn_SendSetValueC_Click()
        'FSP153:SPI Slave 1 SetValue D
        btn_SendSetValueD_Click()


        ' The interlock records are queued after the SPI set values, which were sent through their
        ' button handlers.
        WriteFSP011_InterlockMasksConfiguration()
        ' The interlock select multiplexer follows the masks.
        WriteFSP064_InterlockSelectMUX()
        ' The DAC configuration is the last record queued, using the same handler as its button.
        Call btn_SetDACConfiguartion_Click()

    End Sub

    ''' <summary>
    ''' Reads the module address from the form's Name, then initialises the controls in a required
    ''' order before enabling events.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InStr is 1-based and returns 0 when the marker is absent. In that case the address is
        ' left unchanged and an error is shown.
        If InStr(Me.Name, "USI No.:") >= 1 Then
            ' Takes the two characters after the marker. For example, a name containing "USI
            ' No.:03" gives iUSINr = 3. CInt raises an exception if those characters are not
            ' numeric.
            strctModulePosition.iUSINr = CInt(Mid(Me.Name, InStr(Me.Name, "USI No.:") + Len("USI No.:"), 2))          'Save into global variable from which USI the form was started
            ' The module number is read the same way, from the two characters after "Module No.:".
            ' Only the USI marker is checked, so the name must contain both markers.
            strctModulePosition.iModuleNr = CInt(Mid(Me.Name, InStr(Me.Name, "Module No.:") + Len("Module No.:"), 2))     'Save into global variable from which Modul of the USI the form was started
        Else
            ' Load continues after this message, so the rest of the initialisation still runs.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [PSMII Port A]", ShowMessage.ShowMsgImage.Errormessage)
        End If

        ' The form caption shows the full name, including the USI and module numbers.
        Me.Text = Me.Name
        ' Calls the live view handler directly so that the USB stream matches the checkbox before
        ' any events are wired.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)    'to bring the USB Stream in the right state
        ' The configuration checkbox starts checked, which the interface property then reports.
        chk_AddConfigurationToParameters.Checked = True
        ' Brings the controller live view into line with its checkbox, as the environment view was
        ' above.
        chk_ControllerLiveView_CheckedChanged()

        ' The DAC offset and gain settings are loaded before the controls that use them.
        mod_Functions_InitDACOffsetGainSettings(Me) 'In order to have all the DAC settings

        ' The multiplexer comboboxes must be filled before InitAllControls sets their selections.
        EnterAllCommonMultiplexerItems()            'Enter everything necessary into the Multiplexer selection comboboxes
        ' Runs before InitAllControls because initialising the control items changes the module
        ' variables. The reverse order would overwrite the module's values.
        InitInterlockListControl(True)     'Init all variables inside the Control and also the Controlitems, need to do before my Modulevariables cause my Modulevariables changes after init the Controlitems
        ' Sets every control from the module variables prepared above.
        InitAllControls()
        ' Runs once by hand while the common handlers are still detached, so the name update does
        ' not trigger the general change handling.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)     'Must be called here before the handlers are activated

        ' Handlers are attached only after all initial values are set. This way none of the
        ' initialisation above triggers the common handlers.
        AddHandlers()
        ' The timer is started last, after the form's state is complete.
        Timer100ms.Enabled = True
    End Sub

    ''' <summary>
    ''' Attaches the common handlers through _handler. RemoveHandlers passes the same field, so it
    ''' detaches the same handler.
    ''' </summary>
    Private Sub AddHandlers()
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Set on the first Shown event, which comes after Load has finished initialising the controls.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Only a user close is intercepted. Application exit, Task Manager and Windows shutdown close
    ''' the form without detaching handlers here.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                'Do nothing
            Case CloseReason.TaskManagerClosing
                'Do nothing
            Case CloseReason.UserClosing
                ' When the global flag is not set, the close is cancelled and the form is
                ' minimised. The form, its timer and its module address stay alive.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' On a real close the common handlers are detached before the form goes away.
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close. Each forced close therefore has to set
                ' it again.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                'Do nothing
        End Select
    End Sub

End Class
End Namespace
