' Sends this power-supply module's configuration to the device and prepares the form when it
' loads. SendModuleParameters reads the on-screen controls, builds a hex string for each FSP
' parameter and queues it with mod_Events_WriteIntoUSBSendBuffer, one parameter per call, in a
' fixed order. Every write is addressed by strctModulePosition, which Form_Load fills by decoding
' the form's name, so the form must be loaded before parameters are sent. Form_Load then
' initializes the controls, attaches the common handlers and starts the 100 ms timer.
Imports ACU_Controls
Imports System.ComponentModel

Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Convert

Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Reads the checkbox each time it is queried rather than caching it, so callers always see the
    ''' current state; Form_Load checks the box by default.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            pbchk_AddConfigurationToParameters = chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    'REM ****************************************************************************
    '
    'REM Function: SendModuleParameters
    'REM
    'REM Description: Write parameters into the Power supply; Parameters as described
    'REM              in programming manual
    'REM
    'REM Parameter(s):
    'REM bSendParametersToFlash: 1 = Store new parameter into flash (Valid for
    'REM                                                       all flash parameters)
    'REM                                 0 = Do Not store new parameter into flash
    'REM Return value(s): NA
    'REM Called procedure(s): mod_Events_WriteIntoUSBSendBuffer   (Defined In Modul: mod_Events)
    'REM
    'REM ****************************************************************************
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters

        ' Reused as a scratch value for several FSP payloads; each use starts again from a plain
        ' assignment, so no bits leak from the previous parameter.
        Dim lMuxConfigByte As Long = 0

        ' The invert flags are added at positions 0 and 1, which are distinct, so the sum holds
        ' both flags in one value that is written as two hex digits.
        lMuxConfigByte = mod_Functions_GenerateBitValue(0, MuxControlController1SetValue.pbInvertedOutput)
        lMuxConfigByte = lMuxConfigByte + mod_Functions_GenerateBitValue(1, MuxControlController1ActualValue.pbInvertedOutput)
        ' The payload is the config value, then the actual-value mux index, then the set-value mux
        ' index, which is the reverse of the bit order above.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", _
                               mod_Convert_LongToHexString(lMuxConfigByte, 2) + MuxControlController1ActualValue.f_sMuxSelectedIndexAsHexValue() + MuxControlController1SetValue.f_sMuxSelectedIndexAsHexValue())


        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierController1.f_sMultiplierAsHexValue())

        ' The PI settings, output limits and comparator thresholds of controller 1 are sent as
        ' three separate parameters; for the thresholds, the I-disable value comes before the
        ' P2-enable value in one string.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", PiController1Control.f_sPI_ControllerSettings())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiController1Control.f_sPI_ControllerUoLimits())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", PiController1Control.f_sI_DisableComparatorThresholds() & PiController1Control.f_sP2_EnableComparatorThresholds())

        ' The actual-value selection comes before the set-value selection in this payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_ADCValAsSetActValue_C1_USI_Slave_1", _
                               mux_ADCValAsActVal_C1.f_sMuxSelectedIndexAsHexValue() + mux_ADCValAsSetVal_C1.f_sMuxSelectedIndexAsHexValue())

        ' Four adder multiplexer invert flags take positions 0 to 3 of the config value.
        lMuxConfigByte = mod_Functions_GenerateBitValue(0, MuxControlController1Adder1Mux1.pbInvertedOutput)
        lMuxConfigByte = lMuxConfigByte + mod_Functions_GenerateBitValue(1, MuxControlController1Adder1Mux2.pbInvertedOutput)
        lMuxConfigByte = lMuxConfigByte + mod_Functions_GenerateBitValue(2, MuxControlController1Adder2Mux1.pbInvertedOutput)
        lMuxConfigByte = lMuxConfigByte + mod_Functions_GenerateBitValue(3, MuxControlController1Adder2Mux2.pbInvertedOutput)

        ' After the config value, the selected indexes are listed from Adder2Mux2 down to
        ' Adder1Mux1, the opposite of their bit positions.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", _
                               mod_Convert_LongToHexString(lMuxConfigByte, 2) + MuxControlController1Adder2Mux2.f_sMuxSelectedIndexAsHexValue() + _
                               MuxControlController1Adder2Mux1.f_sMuxSelectedIndexAsHexValue() + MuxControlController1Adder1Mux2.f_sMuxSelectedIndexAsHexValue() + MuxControlController1Adder1Mux1.f_sMuxSelectedIndexAsHexValue())

        ' The Adder2 min/max limits are placed before the Adder1 limits in the same string.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", _
                               Adder2Controller1Control.f_sFSPxxx_MinMaxValue_24Bits() + Adder1Controller1Control.f_sFSPxxx_MinMaxValue_24Bits())



        ' Controller 2 repeats the controller 1 sequence, with the same field order, under the
        ' FSP08x parameter names.
        lMuxConfigByte = mod_Functions_GenerateBitValue(0, MuxControlController2SetValue.pbInvertedOutput)
        lMuxConfigByte = lMuxConfigByte + mod_Functions_GenerateBitValue(1, MuxControlController2ActualValue.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lMuxConfigByte, 2) + _
                               MuxControlController2ActualValue.f_sMuxSelectedIndexAsHexValue() + MuxControlController2SetValue.f_sMuxSelectedIndexAsHexValue())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", DifferenceMultiplierController2.f_sMultiplierAsHexValue())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", PiController2Control.f_sPI_ControllerSettings())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", PiController2Control.f_sPI_ControllerUoLimits())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", PiController2Control.f_sI_DisableComparatorThresholds() & PiController2Control.f_sP2_EnableComparatorThresholds())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_ADCValAsSetActValue_C2_USI_Slave_1", _
                               mux_ADCValAsActVal_C2.f_sMuxSelectedIndexAsHexValue() + mux_ADCValAsSetVal_C2.f_sMuxSelectedIndexAsHexValue())

        lMuxConfigByte = mod_Functions_GenerateBitValue(0, MuxControlController2Adder1Mux1.pbInvertedOutput)
        lMuxConfigByte = lMuxConfigByte + mod_Functions_GenerateBitValue(1, MuxControlController2Adder1Mux2.pbInvertedOutput)
        lMuxConfigByte = lMuxConfigByte + mod_Functions_GenerateBitValue(2, MuxControlController2Adder2Mux1.pbInvertedOutput)
        lMuxConfigByte = lMuxConfigByte + mod_Functions_GenerateBitValue(3, MuxControlController2Adder2Mux2.pbInvertedOutput)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_Controller2_AdderSourceSelectionMultiplexer", _
                               mod_Convert_LongToHexString(lMuxConfigByte, 2) + MuxControlController2Adder2Mux2.f_sMuxSelectedIndexAsHexValue() + _
                               MuxControlController2Adder2Mux1.f_sMuxSelectedIndexAsHexValue() + MuxControlController2Adder1Mux2.f_sMuxSelectedIndexAsHexValue() + MuxControlController2Adder1Mux1.f_sMuxSelectedIndexAsHexValue())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_Controller2_AdderLimits", _
                               Adder2Controller2Control.f_sFSPxxx_MinMaxValue_24Bits() + Adder1Controller2Control.f_sFSPxxx_MinMaxValue_24Bits())


        ' The timing value is sent by itself, between the controller blocks and the static
        ' converter block.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_TimingSystemValue", TimingVoltageControl.f_sFSPxxx_Value)


        ' The three shift values all come from the same static converter control and are sent as
        ' separate parameters.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_SR_0_degree_L1_L3_Shift_Value", StaticConverterControl1.f_sFSPxxx_SR_System_1__L1_L3_Shift_Value())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_SR_30_degree_L1_L3_Shift_Value", StaticConverterControl1.f_sFSPxxx_SR_System_2__L1_L3_Shift_Value())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_SR_Global_Shift_Value", StaticConverterControl1.f_sFSPxxx_GlobalShift())

        ' The FSP103 config value mixes two checkboxes on this form with the converter control's
        ' sync-edge flag at position 1; it is prefixed to the control's own config word.
        lMuxConfigByte = mod_Functions_GenerateBitValue(0, chk_SourceThreePhaseSync.Checked)
        lMuxConfigByte = lMuxConfigByte + mod_Functions_GenerateBitValue(1, StaticConverterControl1.pbSyncEdgeMux)
        lMuxConfigByte = lMuxConfigByte + mod_Functions_GenerateBitValue(2, chk_ExtBoardD14Mode.Checked)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_SR_Configword", mod_Convert_LongToHexString(lMuxConfigByte, 2) + StaticConverterControl1.f_sFSPxxx_ConfigWord())

        ' Called here so that its writes are queued between FSP103 and FSP060.
        WriteSignComp_Settings()

        ' Val reads any leading numeric text and gives 0 for text that is not a number. CInt then
        ' rounds to the nearest integer, rounding halves to even, and throws if the result is
        ' outside the Integer range. Each of the four timer values is formatted to width 2, so an
        ' entry of 10 gives "0A".
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", mod_Convert_LongToHexString(CInt(Val(tbo_BlockingTimeForReclosing.Text)), 2) + mod_Convert_LongToHexString(CInt(Val(tbo_BlockingTimeBeforeControllerEnables.Text)), 2) + mod_Convert_LongToHexString(CInt(Val(tbo_WaitTime2Value.Text)), 2) + mod_Convert_LongToHexString(CInt(Val(tbo_ChargingTimeForTheCapacitorBank.Text)), 2))


        ' The set-value click handlers are called directly so that a full send also transmits set
        ' values A to D, after the high-speed parameters and before the interlock and DAC
        ' settings.
        WriteHighSpeedParam()
        btn_ControllerConfiguration_SendSetValueA_Click()
        btn_ControllerConfiguration_SendSetValueB_Click()
        btn_ControllerConfiguration_SendSetValueC_Click()
        btn_ControllerConfiguration_SendSetValueD_Click()

        WriteFSP011_InterlockMasksConfiguration()

        WriteFSP064_InterlockSelectMUX()

        WriteDAC_Settings()

    End Sub


    ''' <summary>
    ''' The form name must contain "USI No.:" and "Module No.:", each followed by exactly two
    ''' digits; for example, a name ending in "USI No.:03 Module No.:12" yields USI 3 and module 12.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Me.Name.Contains("USI No.:") Then
            ' Substring takes only the two characters after the marker, and Convert.ToInt32 throws
            ' a FormatException if they are not numeric.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure the position fields are left unchanged and loading continues, so later
            ' writes use whatever values they already hold.
            ShowMessage.ShowMessage.ShowMsg("The form name decoding is failed [SCMIII Port A].", ShowMessage.ShowMsgImage.Error)
        End If

        ' The caption shows the full name, including the decoded address text.
        Me.Text = Me.Name
        ' The live-view handlers are invoked directly so that the initial checkbox states take
        ' effect when the form opens.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_ControllerLiveView_CheckedChanged()
        chk_AddConfigurationToParameters.Checked = True

        mod_Functions_InitDACOffsetGainSettings(Me)
        EnterAllCommonMultiplexerItems()
        InitInterlockListControl(True)
        InitAllControls()
        ' Runs the name-change logic once for the initial module name text.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' The common handlers are attached only after all the initialization above, so none of
        ' those initial assignments reach them.
        AddHandlers()

        ' The timer is enabled last, after the address and controls are set up.
        Timer100ms.Enabled = True

    End Sub
    ''' <summary>
    ''' Uses the same _handler instance as RemoveHandlers, which lets a later removal detach exactly
    ''' what was attached here.
    ''' </summary>
    Private Sub AddHandlers()
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    Private Sub RemoveHandlers()
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

End Class
End Namespace
