' Lets the user edit one module's controller configuration and sends it to the hardware, and
' handles the form's life cycle. SendModuleParameters reads the multiplexer, PI controller, adder,
' static converter, timing and text box controls. It encodes each group as a hex string and queues
' it through mod_Events_WriteIntoUSBSendBuffer as a "WR" of a named parameter. Every write is
' addressed by strctModulePosition, which Load fills by decoding the USI and module numbers from
' the form name. A user close only minimizes the form unless the global close flag is set, and
' Shown marks the form as completely loaded.
Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Exposes the checkbox state through the interface; Load sets the box to True, so it reads
    ''' True until the user clears it.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return Me.chk_AddConfigurationToParameters.Checked
        End Get
    End Property

#Region "mandatory declarations"
    ''' <summary>
    ''' Queues the writes in a fixed order: controller 1, then controller 2, then the common
    ''' parameters, then the helper routines, the set values A to D, the interlock settings and the
    ''' DAC settings.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' One accumulator is reused for every flag field; each group starts with a plain
        ' assignment, so no bits from the previous group remain.
        Dim l_lngData As Long = 0

        'Controller No.1 *********************************************************************

        l_lngData = mod_Functions_GenerateBitValue(0, Me.MuxControlController1SetValue.pbInvertedOutput)
        ' Bit position 0 goes to the set-value multiplexer and 1 to the actual-value multiplexer;
        ' the results are added, so each bit position may be used only once per group.
        l_lngData += mod_Functions_GenerateBitValue(1, Me.MuxControlController1ActualValue.pbInvertedOutput)

        ' Payload is the flag field, then the actual-value index, then the set-value index, which
        ' is the reverse of their bit order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(l_lngData, 2) & _
                                                                                                                                    Me.MuxControlController1ActualValue.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                    Me.MuxControlController1SetValue.f_sMuxSelectedIndexAsHexValue)
        ' The multiplier, PI settings, limits and comparator thresholds each come as ready-made
        ' hex strings from their controls, and FSP074 joins two of them.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", Me.DifferenceMultiplierController1.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", Me.PiController1Control.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", Me.PiController1Control.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", Me.PiController1Control.f_sI_DisableComparatorThresholds & Me.PiController1Control.f_sP2_EnableComparatorThresholds)

        ' The four adder input multiplexers take bit positions 0 to 3, Adder1Mux1 lowest.
        l_lngData = mod_Functions_GenerateBitValue(0, Me.MuxControlController1Adder1Mux1.pbInvertedOutput)
        l_lngData += mod_Functions_GenerateBitValue(1, Me.MuxControlController1Adder1Mux2.pbInvertedOutput)
        l_lngData += mod_Functions_GenerateBitValue(2, Me.MuxControlController1Adder2Mux1.pbInvertedOutput)
        l_lngData += mod_Functions_GenerateBitValue(3, Me.MuxControlController1Adder2Mux2.pbInvertedOutput)

        ' The selected indices are appended from Adder2Mux2 down to Adder1Mux1, opposite to the
        ' bit order above, so reordering either list changes the meaning of the payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(l_lngData, 2) & _
                                                                                                                                    Me.MuxControlController1Adder2Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                    Me.MuxControlController1Adder2Mux1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                    Me.MuxControlController1Adder1Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                    Me.MuxControlController1Adder1Mux1.f_sMuxSelectedIndexAsHexValue)
        ' Adder 2's 24-bit min/max string comes before adder 1's.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", Me.Adder2Controller1Control.f_sFSPxxx_MinMaxValue_24Bits() & Me.Adder1Controller1Control.f_sFSPxxx_MinMaxValue_24Bits)

        'Controller No.2 *********************************************************************

        l_lngData = mod_Functions_GenerateBitValue(0, Me.MuxControlController2SetValue.pbInvertedOutput)
        ' Controller 2 repeats the controller 1 sequence with its own controls, and its parameter
        ' names are numbered ten higher (FSP08x instead of FSP07x).
        l_lngData += mod_Functions_GenerateBitValue(1, Me.MuxControlController2ActualValue.pbInvertedOutput)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(l_lngData, 2) & _
                                                                                                                                    Me.MuxControlController2ActualValue.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                    Me.MuxControlController2SetValue.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", Me.DifferenceMultiplierController2.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", Me.PiController2Control.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", Me.PiController2Control.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", Me.PiController2Control.f_sI_DisableComparatorThresholds & Me.PiController2Control.f_sP2_EnableComparatorThresholds)

        l_lngData = mod_Functions_GenerateBitValue(0, Me.MuxControlController2Adder1Mux1.pbInvertedOutput)
        l_lngData += mod_Functions_GenerateBitValue(1, Me.MuxControlController2Adder1Mux2.pbInvertedOutput)
        l_lngData += mod_Functions_GenerateBitValue(2, Me.MuxControlController2Adder2Mux1.pbInvertedOutput)
        l_lngData += mod_Functions_GenerateBitValue(3, Me.MuxControlController2Adder2Mux2.pbInvertedOutput)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_Controller2_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(l_lngData, 2) & _
                                                                                                                                    Me.MuxControlController2Adder2Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                    Me.MuxControlController2Adder2Mux1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                    Me.MuxControlController2Adder1Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                    Me.MuxControlController2Adder1Mux1.f_sMuxSelectedIndexAsHexValue)

        ' As for controller 1, adder 2's limits precede adder 1's.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_Controller2_AdderLimits", Me.Adder2Controller2Control.f_sFSPxxx_MinMaxValue_24Bits & Me.Adder1Controller2Control.f_sFSPxxx_MinMaxValue_24Bits)

        'Common parameters *********************************************************************

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_TimingSystemValue", Me.TimingVoltageControl.f_sFSPxxx_Value)


        ' All three shift values come from StaticConverterControl1: the 0 degree and 30 degree
        ' systems and a global shift.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_SR_0_degree_L1_L3_Shift_Value", Me.StaticConverterControl1.f_sFSPxxx_SR_System_1__L1_L3_Shift_Value)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_SR_30_degree_L1_L3_Shift_Value", Me.StaticConverterControl1.f_sFSPxxx_SR_System_2__L1_L3_Shift_Value)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_SR_Global_Shift_Value", Me.StaticConverterControl1.f_sFSPxxx_GlobalShift)

        ' Flag field for the converter config word: bit 0 is the three-phase sync checkbox, bit 1
        ' the converter's sync edge multiplexer and bit 2 the ExtBoardD14 mode checkbox.
        l_lngData = mod_Functions_GenerateBitValue(0, Me.chk_SourceThreePhaseSync.Checked)
        l_lngData += mod_Functions_GenerateBitValue(1, Me.StaticConverterControl1.pbSyncEdgeMux)
        l_lngData += mod_Functions_GenerateBitValue(2, chk_ExtBoardD14Mode.Checked)

        ' The flag field is placed ahead of the converter's own config word string.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_SR_Configword", mod_Convert_LongToHexString(l_lngData, 2) & _
             Me.StaticConverterControl1.f_sFSPxxx_ConfigWord)

        ' Runs at this point, so whatever it queues comes after FSP103 and before FSP060.
        WriteSignComp_Settings()
        ' Four text boxes become four hex fields, each formatted with width argument 2. Val yields
        ' 0 for empty or non-numeric text, so a blank box sends zero. Convert.ToInt32 rounds the
        ' Double to the nearest even integer on ties: "12.5" becomes 12 and "13.5" becomes 14. A
        ' value outside the Int32 range throws OverflowException.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", mod_Convert_LongToHexString(Convert.ToInt32(Val(Me.tbo_BlockingTimeForReclosing.Text)), 2) & _
                                                                                             mod_Convert_LongToHexString(Convert.ToInt32(Val(Me.tbo_BlockingTimeBeforeControllerEnables.Text)), 2) & _
                                                                                             mod_Convert_LongToHexString(Convert.ToInt32(Val(Me.tbo_WaitTime2Value.Text)), 2) & _
                                                                                             mod_Convert_LongToHexString(Convert.ToInt32(Val(Me.tbo_ChargingTimeForTheCapacitorBank.Text)), 2))
        ' Queued after the counter values; keep this position if the order of sends matters to the
        ' module.
        WriteHighSpeedParam()


        ' Calls the set-value send handlers directly, so set values A to D go out with every full
        ' configuration send and not only on a button press.
        btn_ControllerConfiguration_SendSetValueA_Click()
        btn_ControllerConfiguration_SendSetValueB_Click()
        btn_ControllerConfiguration_SendSetValueC_Click()
        btn_ControllerConfiguration_SendSetValueD_Click()

        ' Send the value for interlock mask
        WriteFSP011_InterlockMasksConfiguration()
        ' The interlock mask is queued before the interlock multiplexer selection, and both before
        ' the DAC settings.
        WriteFSP064_InterlockSelectMUX()

        WriteDAC_Settings()

    End Sub
#End Region


    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Expects the name to contain "USI No.:" and "Module No.:", each followed by two digits.
        ' For example, "USI No.:03 Module No.:12" gives iUSINr 3 and iModuleNr 12. Only the first
        ' marker is checked here.
        If Me.Name.Contains("USI No.:") Then
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' Shows the error and loading continues, so strctModulePosition keeps whatever values
            ' it already had.
            ShowMessage.ShowMessage.ShowMsg("The form name decoding is failed [SCMIII Port A].", ShowMessage.ShowMsgImage.Critical)
        End If

        ' The caption shows the same text the position was decoded from.
        Me.Text = Me.Name

        ' Runs the live view checkbox handlers once so their current state takes effect without a
        ' user click.
        chk_EnvironmentLiveView_CheckedChanged(Me.chk_EnvironmentLiveView, Nothing)

        chk_ControllerLiveView_CheckedChanged()
        ' Defaults to adding this form's configuration to the parameters reported by
        ' pbchk_AddConfigurationToParameters.
        Me.chk_AddConfigurationToParameters.Checked = True

        mod_Functions_InitDACOffsetGainSettings(Me)

        ' Multiplexer items and the interlock list are filled before InitAllControls runs.
        EnterAllCommonMultiplexerItems()
        InitInterlockListControl(True)


        InitAllControls()

        ' Runs the module name handler once so the initial name is applied as if it had been
        ' typed.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' The common handlers are attached and the 100 ms timer started only after every control
        ' is initialised, so none of them runs against controls that are half set up.
        AddHandlers()
        Me.Timer100ms.Enabled = True

    End Sub

    Private Sub AddHandlers()
        ' The same _handler instance is passed here and in RemoveHandlers, which is what lets the
        ' removal match the earlier add.
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is intercepted; exits for every other close reason leave e.Cancel
        ' untouched and let the form close.
        Select Case e.CloseReason

            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' Unless the global flag requests a real close, the close is cancelled and the
                ' form is minimized, so its state and handlers survive.
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so a caller must set it again before
                ' each real close.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select

    End Sub

    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after Load completes, so the flag becomes True only once initialisation has
        ' finished.
        bFormCompletelyLoaded = True
    End Sub

#Region "Form Objects"


#End Region
#Region "Sign Comparator"

#End Region '(sign comparator)
#Region "DAC Settings"



#End Region

End Class
End Namespace
