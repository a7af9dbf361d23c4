' Holds the interface and form-event code for a form that sends one module's controller,
' converter, timing and interlock settings as "WR" records through
' mod_Events_WriteIntoUSBSendBuffer. On load, the form reads the USI and module numbers out of its
' own name into strctModulePosition, and every write in SendModuleParameters is addressed with
' them. SendModuleParameters turns child-control values into hex strings, often starting with a
' word of summed flag bits, and writes the registers in a fixed order before handing off to other
' writer routines. A user close only minimizes the form unless a global flag asks for a real
' close.
Option Explicit On

Imports ACU_Controls.PIControllerControl
Imports ACU_Controls.DifferenceMultiplierControl
Imports ACU_Controls.MuxControl
Imports ACU_Controls.ValueControl
Imports ACU_Controls.MinMaxControl
Imports ACU_Controls.StaticConverterControl
Imports ACU_Controls.PICControllerControl

Imports System.Convert

Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Reports the checkbox state to callers through the interface; Load sets the box to checked
    ''' every time the form opens.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Builds each register payload from the current control state and queues it, grouped as
    ''' controller 1, controller 2, timing, static converter, comparator, counters, then the
    ''' delegated writers. The payload string order follows each register's layout, so reordering
    ''' the concatenations changes what the module receives.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Reused by each flag group; every group starts with a plain assignment so bits from the
        ' previous group do not carry over.
        Dim lBitValue As Long = 0

        ' The inversion flags of the set-value and actual-value multiplexers are generated for
        ' positions 0 and 1 and summed into one flag word.
        lBitValue = mod_Functions_GenerateBitValue(0, MuxControlController1SetValue.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(1, MuxControlController1ActualValue.pbInvertedOutput)
        ' The flag word comes first, then the actual-value index, then the set-value index, which
        ' is the reverse of the bit positions used above.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lBitValue, 2) & MuxControlController1ActualValue.f_sMuxSelectedIndexAsHexValue() & MuxControlController1SetValue.f_sMuxSelectedIndexAsHexValue())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierController1.f_sMultiplierAsHexValue())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", PiController1Control.f_sPI_ControllerSettings())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiController1Control.f_sPI_ControllerUoLimits())
        ' Puts the I-disable thresholds ahead of the P2-enable thresholds in one register.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", PiController1Control.f_sI_DisableComparatorThresholds() & PiController1Control.f_sP2_EnableComparatorThresholds())

        lBitValue = mod_Functions_GenerateBitValue(0, MuxControlController1Adder1Mux1.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(1, MuxControlController1Adder1Mux2.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(2, MuxControlController1Adder2Mux1.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(3, MuxControlController1Adder2Mux2.pbInvertedOutput)
        ' The four multiplexer indices run from Adder2Mux2 down to Adder1Mux1, the opposite of
        ' their flag positions 0 to 3.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lBitValue, 2) & MuxControlController1Adder2Mux2.f_sMuxSelectedIndexAsHexValue() & MuxControlController1Adder2Mux1.f_sMuxSelectedIndexAsHexValue() & MuxControlController1Adder1Mux2.f_sMuxSelectedIndexAsHexValue() & MuxControlController1Adder1Mux1.f_sMuxSelectedIndexAsHexValue())
        ' Adder 2 limits come before adder 1 limits, matching the descending order used for the
        ' multiplexers.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", Adder2Controller1Control.f_sFSPxxx_MinMaxValue_24Bits() & Adder1Controller1Control.f_sFSPxxx_MinMaxValue_24Bits())

        ' Controller 2 repeats the controller 1 layout with its own controls, written to registers
        ' FSP080 to FSP088.
        lBitValue = mod_Functions_GenerateBitValue(0, MuxControlController2SetValue.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(1, MuxControlController2ActualValue.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lBitValue, 2) & MuxControlController2ActualValue.f_sMuxSelectedIndexAsHexValue() & MuxControlController2SetValue.f_sMuxSelectedIndexAsHexValue())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", DifferenceMultiplierController2.f_sMultiplierAsHexValue())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", PiController2Control.f_sPI_ControllerSettings())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", PiController2Control.f_sPI_ControllerUoLimits())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", PiController2Control.f_sI_DisableComparatorThresholds() & PiController2Control.f_sP2_EnableComparatorThresholds())

        lBitValue = mod_Functions_GenerateBitValue(0, MuxControlController2Adder1Mux1.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(1, MuxControlController2Adder1Mux2.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(2, MuxControlController2Adder2Mux1.pbInvertedOutput)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(3, MuxControlController2Adder2Mux2.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_Controller2_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lBitValue, 2) & MuxControlController2Adder2Mux2.f_sMuxSelectedIndexAsHexValue() & MuxControlController2Adder2Mux1.f_sMuxSelectedIndexAsHexValue() & MuxControlController2Adder1Mux2.f_sMuxSelectedIndexAsHexValue() & MuxControlController2Adder1Mux1.f_sMuxSelectedIndexAsHexValue())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_Controller2_AdderLimits", Adder2Controller2Control.f_sFSPxxx_MinMaxValue_24Bits() & Adder1Controller2Control.f_sFSPxxx_MinMaxValue_24Bits())

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_TimingSystemValue", TimingVoltageControl.f_sFSPxxx_Value())

        ' All three shift values come from the same static converter control.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_SR_0_degree_L1_L3_Shift_Value", StaticConverterControl1.f_sFSPxxx_SR_System_1__L1_L3_Shift_Value())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_SR_30_degree_L1_L3_Shift_Value", StaticConverterControl1.f_sFSPxxx_SR_System_2__L1_L3_Shift_Value())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_SR_Global_Shift_Value", StaticConverterControl1.f_sFSPxxx_GlobalShift())

        ' Three flags come from two checkboxes and the converter's sync-edge setting, and the
        ' converter's own config word follows them.
        lBitValue = mod_Functions_GenerateBitValue(0, chk_SourceThreePhaseSync.Checked)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(1, StaticConverterControl1.pbSyncEdgeMux)
        lBitValue = lBitValue + mod_Functions_GenerateBitValue(2, chk_ExtBoardD14Mode.Checked)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_SR_Configword", mod_Convert_LongToHexString(lBitValue, 2) & StaticConverterControl1.f_sFSPxxx_ConfigWord())

        ' Only position 0 is set here, so this register carries a single flag.
        lBitValue = mod_Functions_GenerateBitValue(0, chk_SwitchOutputPort.Checked)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP104_Current_Compartor_Configword", mod_Convert_LongToHexString(lBitValue, 2))

        ' Each text box goes through Val and then ToInt32. Val reads the leading number and gives
        ' 0 for empty or non-numeric text, so "12abc" sends 12 and "" sends 0. ToInt32 rounds half
        ' to even, so "2.5" sends 2 and "3.5" sends 4. A value outside the Int32 range throws
        ' OverflowException.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", mod_Convert_LongToHexString(ToInt32(Val(tbo_BlockingTimeForReclosing.Text)), 2) & mod_Convert_LongToHexString(ToInt32(Val(tbo_BlockingTimeBeforeControllerEnables.Text)), 2) & mod_Convert_LongToHexString(ToInt32(Val(tbo_WaitTime2Value.Text)), 2) & mod_Convert_LongToHexString(ToInt32(Val(tbo_ChargingTimeForTheCapacitorBank.Text)), 2))

        WriteHighSpeedParam()

        ' Calls the send-set-value handlers directly, so the four set values are queued along with
        ' the configuration.
        btn_ControllerConfiguration_SendSetValueA_Click()
        btn_ControllerConfiguration_SendSetValueB_Click()
        btn_ControllerConfiguration_SendSetValueC_Click()
        btn_ControllerConfiguration_SendSetValueD_Click()

        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()

        WriteDAC_Settings()
    End Sub

    ''' <summary>
    ''' Uses the position decoded from the name for all module addressing, so it must run before any
    ''' send. It then initializes the controls and only afterwards attaches the shared handlers and
    ''' starts the timer.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Name.Contains("USI No.:") Then
            ' Takes the two characters after each label. For a name containing "USI No.:03" and
            ' "Module No.:12", this gives USI 3 and module 12.
            strctModulePosition.iUSINr = ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure only a message is shown; loading continues with strctModulePosition
            ' unchanged.
            ShowMessage.ShowMessage.ShowMsg("The form name decoding is failed [SCMIII Port A].", ShowMessage.ShowMsgImage.Critical)
        End If

        Text = Me.Name

        ' Runs the live-view handlers once so their initial checkbox states take effect before the
        ' timer starts.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_ControllerLiveView_CheckedChanged()

        chk_AddConfigurationToParameters.Checked = True

        mod_Functions_InitDACOffsetGainSettings(Me)

        EnterAllCommonMultiplexerItems()
        InitInterlockListControl(True)
        InitAllControls()

        ' Fires the module-name handler once so anything that depends on the current name is
        ' updated at load.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Control changes made during initialization happen before the common handlers are
        ' attached, so they do not trigger them.
        AddHandlers()

        ' The 100 ms timer starts only after all initialization is finished.
        Timer100ms.Enabled = True
    End Sub

    ''' <summary>
    ''' _handler is shared by the add and remove calls, so the same handler is detached when the
    ''' form really closes.
    ''' </summary>
    Private Sub AddHandlers()
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Only UserClosing is handled. Other reasons close the form without calling RemoveHandlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' A user close is cancelled and the form minimized unless the global flag is set.
                ' The flag is cleared after each user close, so every real close has to set it
                ' again.
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    e.Cancel = True
                    WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Set on the first Shown event, which fires after Load has finished.
        bFormCompletelyLoaded = True
    End Sub

End Class
End Namespace
