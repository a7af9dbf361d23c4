' Builds parameter payloads from the settings on this form and queues them as "WR" requests
' through mod_Events_WriteIntoUSBSendBuffer, each addressed by the USI and module numbers in
' strctModulePosition. Each payload is a hex string joined from text boxes, check boxes and the
' fsp-formatting members of embedded user controls. Requests go into the buffer in the order of
' the calls. Check-box handlers keep labels, colours and visibility in step with the flags that
' the write routines later read. The data-logger part fills a list of channel names, and the
' recording handler matches substrings of those names to choose which "RD" requests to queue.
Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration



#Region "ICM_SR_GeneralSettings Events"
    Private Sub chk_SourceThreePhaseSync_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_SourceThreePhaseSyncIsInternal.CheckedChanged
        ' Checked means internal sync, shown in light coral. SendControllerConfigTabParameters
        ' reads this same Checked state as bit 0 of FSP083, so the label always matches the bit
        ' that is sent.
        If chk_SourceThreePhaseSyncIsInternal.Checked Then
            chk_SourceThreePhaseSyncIsInternal.BackColor = ProjectWideConstants.cColorLightCoral
            chk_SourceThreePhaseSyncIsInternal.Text = "Internal Three-Phase-Sync"
        Else
            chk_SourceThreePhaseSyncIsInternal.BackColor = ProjectWideConstants.cColorLightGreen
            chk_SourceThreePhaseSyncIsInternal.Text = "External Three-Phase-Sync"
        End If
    End Sub

    ''' <summary>
    ''' This function transmits the current settings to the Interpreter (SW Version 1.07)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_WriteControllerConfigurationIntoModuleRAM_Click(sender As Object, e As System.EventArgs) Handles btn_WriteControllerConfigurationIntoModuleRAM.Click
        ' All the work is in SendControllerConfigTabParameters, which is Friend so other code in
        ' the assembly can start the same transfer without a button click.
        SendControllerConfigTabParameters()
    End Sub

    Friend Sub SendControllerConfigTabParameters()
        Dim flTemp As Long = 0
        Dim sFSP_Content As String = String.Empty
        ' Only the charging time is checked before sending. Answering Yes puts 5 into the box, so
        ' 5 is sent. Answering No leaves the value of zero or less in place, and it is still sent
        ' in FSP060.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", "Should a standard charging time of 5 seconds be entered?", ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button1, "No charging time is defined", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If
        ' FSP060 joins four fields with width argument 2, in this order: reclosing blocking time,
        ' blocking time before the controller enables, the fixed value 1, and capacitor-bank
        ' charging time.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) + mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) + mod_Convert_LongToHexString(Convert.ToInt32(1), 2) + mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))
        'However, since "SlopeLimiterC1" is only 18 bit wide, the unused bits should be removed before assigning it to the object to be written
        'can cause unexpected results as soon as the format of the content as defined in "SigAbC_Parameters.xml" is changed.
        sFSP_Content = SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings
        ' Keeps the first 2 characters and the 18 characters starting at index 42 of the
        ' slope-limiter string. The string must be at least 60 characters long, or Substring
        ' throws ArgumentOutOfRangeException.
        sFSP_Content = SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings.Substring(0, 2) + SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings.Substring(42, 18)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_SlopeLimiter_C1", sFSP_Content)
        ' The same MinMaxCtrlBalancelAdder value is also sent as FSP078 further down.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_BalanceCtrl_AdderLimits", MinMaxCtrlBalancelAdder.f_sFSPxxx_MinMaxValue_24Bits)
        ' Bit 0 holds the delay enable flag. When the delay is disabled,
        ' chk_EnDelay_CheckedChanged has already set the delay box to "0", so the delay byte sent
        ' is 00.
        flTemp = mod_Functions_GenerateBitValue(0, chk_EnDelay.Checked)
        ' The delay text is rounded to a whole number by Convert.ToInt64, for example "12.6"
        ' becomes 13, and then formatted as at least two hex digits, giving "0D".
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_SlopeLimiterInputDelay", mod_Convert_LongToHexString(flTemp, 2) + Convert.ToInt64(Convert.ToDouble(tbo_USI1HS_DelayVal.Text)).ToString("X2"))
        'GetAdder2SourceSelectionMultiplexerConfiguration and write it
        flTemp = mod_Functions_GenerateBitValue(0, MuxControlAdder2_1.pbInvertedOutput)
        ' Adding the two bit values gives one flag field: output inversion of adder-2 mux 1 at
        ' position 0 and mux 2 at position 1.
        flTemp += mod_Functions_GenerateBitValue(1, MuxControlAdder2_2.pbInvertedOutput)
        'format the content according to the definition in sigab_c_parameters.xml
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_Adder_2_SourceSelectionMultiplexer", mod_Convert_LongToHexString(flTemp, 2) + MuxControlAdder2_2.f_sMuxSelectedIndexAsHexValue + MuxControlAdder2_1.f_sMuxSelectedIndexAsHexValue)
        ' The four balance-controller mux indices are joined from 2_2 down to 1_1, so 1_1 ends up
        ' in the last, lowest-order characters.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", MuxControlBalanceCtrl_2_2.f_sMuxSelectedIndexAsHexValue + MuxControlBalanceCtrl_2_1.f_sMuxSelectedIndexAsHexValue + MuxControlBalanceCtrl_1_2.f_sMuxSelectedIndexAsHexValue + MuxControlBalanceCtrl_1_1.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierControl1.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds + PiControllerControl1.f_sP2_EnableComparatorThresholds)
        'GetAdder1SourceSelectionMultiplexerConfiguration and write it
        flTemp = mod_Functions_GenerateBitValue(0, MuxControlAdder1_1.pbInvertedOutput)
        ' Same flag layout as FSP067, this time for the adder-1 muxes.
        flTemp += mod_Functions_GenerateBitValue(1, MuxControlAdder1_2.pbInvertedOutput)
        'format the content according to the definition in sigab_c_parameters.xml
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Adder_1_SourceSelectionMultiplexer", mod_Convert_LongToHexString(flTemp, 2) + MuxControlAdder1_2.f_sMuxSelectedIndexAsHexValue + MuxControlAdder1_1.f_sMuxSelectedIndexAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", MinMaxCtrlBalancelAdder.f_sFSPxxx_MinMaxValue_24Bits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_SR_0_degree_L1_L3_Shift_Value", SR_Control_PWM_Gen.f_sFSPxxx_SR_System_1__L1_L3_Shift_Value)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_SR_30_degree_L1_L3_Shift_Value", SR_Control_PWM_Gen.f_sFSPxxx_SR_System_2__L1_L3_Shift_Value)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_SR_Global_Shift_Value", SR_Control_PWM_Gen.f_sFSPxxx_GlobalShift)

        'Read the Sync bit (bit 0) and the sync edge bit (bit 1)
        flTemp = mod_Functions_GenerateBitValue(0, chk_SourceThreePhaseSyncIsInternal.Checked)
        ' Bit 1 holds the sync-edge selection from the PWM generator control. It sits next to the
        ' internal/external sync flag in bit 0.
        flTemp += mod_Functions_GenerateBitValue(1, SR_Control_PWM_Gen.pbSyncEdgeMux)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_SR_Configword", mod_Convert_LongToHexString(flTemp, 2) + SR_Control_PWM_Gen.f_sFSPxxx_ConfigWord)
        ' "X6" gives at least six hex digits, for example 1000 becomes "0003E8". Larger values
        ' give more digits rather than being cut off.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_MainSyncMaxPeriod", Convert.ToInt64(Convert.ToDouble(tbo_MainSyncMaxPeriod.Text)).ToString("X6"))
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_SlopeActivationPeriod", Convert.ToInt64(Convert.ToDouble(tbo_SlopeActTime.Text)).ToString("X6"))
        ' A literal "0" goes in front of the mux index hex value to build the FSP107 payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_LastOpticOutputDrivingCircuit", "0" + muxc_ICM_SR_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' Queues only FSP113. The btn_WriteUSIHighSpeedConfigurationIntoModuleRAM button calls it,
    ''' separately from the controller-tab transfer.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()
        ' This implements ICM-SW-FS-1.08.20_Final-ICM-SR_7_1
        ' 2014-10-15, Implemented parameter FSP113 from ICM-SW-FS-1.08.20_Final-ICM-SR_7_1.docx
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer", mod_Convert_LongToHexString(0L, 1) + MuxControlUSIHighSpeedTransferChannel_USI1.f_sMuxSelectedIndexAsHexValue)
    End Sub
    ''' <summary>
    ''' Converts the user offsets and gains of four ADC channels into 16-bit hex words. Each
    ''' parameter lists channel 4 first and channel 1 last.
    ''' </summary>
    Private Sub WriteICMOnBoardADC_Cfg()
        ' This implements ICM-SW-FS-1.08.20_Final-ICM-SR_7_1
        ' 2014-10-15, ICMOnBoardADC_Implementation, Implement parameter FSP124 UserOffset
        ' 2014-10-15, ICMOnBoardADC_Implementation, Implement parameter FSP125 UserGain
        'Offset (16 bit) = Offset (Volt) / (Vref(2.75V) / 2^13)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH4.Text) / 0.000335693359375)).ToString("X4") + Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH3.Text) / 0.000335693359375)).ToString("X4") + Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH2.Text) / 0.000335693359375)).ToString("X4") + Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH1.Text) / 0.000335693359375)).ToString("X4"))
        ' Internal Gain (16 bit) = User Gain (digit) * 16384
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain", mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH4.Text) * (2 ^ 14)).ToString("X"), 8).Substring(4, 4) + mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH3.Text) * (2 ^ 14)).ToString("X"), 8).Substring(4, 4) + mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH2.Text) * (2 ^ 14)).ToString("X"), 8).Substring(4, 4) + mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH1.Text) * (2 ^ 14)).ToString("X"), 8).Substring(4, 4))
    End Sub
#End Region

#Region "High Speed Transfer Channel 1 USI #1 Events"
    Private Sub chk_EnDelay_CheckedChanged(sender As Object, e As EventArgs) Handles chk_EnDelay.CheckedChanged
        ' Turning the delay off resets the value to "0" and hides the box and its unit label. The
        ' next FSP063 write therefore sends a zero delay along with the cleared enable bit.
        If chk_EnDelay.Checked Then
            chk_EnDelay.BackColor = ProjectWideConstants.cColorLightGreen
            chk_EnDelay.Text = "Enabled"
            tbo_USI1HS_DelayVal.Visible = True
            lbl_10ns.Visible = True
        Else
            chk_EnDelay.BackColor = ProjectWideConstants.cColorLightCoral
            chk_EnDelay.Text = "Disabled"
            tbo_USI1HS_DelayVal.Text = "0"
            tbo_USI1HS_DelayVal.Visible = False
            lbl_10ns.Visible = False
        End If
    End Sub

    Private Sub tbo_USI1HS_DelayVal_Leave(sender As Object, e As EventArgs) Handles tbo_USI1HS_DelayVal.Leave
        Dim sTextBox As String
        ' Takes the rightmost Length-4 characters of the control name, which drops the "tbo_"
        ' prefix and leaves "USI1HS_DelayVal". That text is used in the validation message.
        sTextBox = mod_Functions_StringRight(tbo_USI1HS_DelayVal.Name, tbo_USI1HS_DelayVal.Name.Length - 4)
        ' Range checking and reformatting, with bounds 127 and 0 and default "0", run only once
        ' bFormCompletelyLoaded is set. Leave events during loading therefore leave the text
        ' untouched.
        If bFormCompletelyLoaded Then tbo_USI1HS_DelayVal.Text = mod_Strings_CheckAndFormatValue(tbo_USI1HS_DelayVal.Text, 127, 0, "The """ & sTextBox & """ value must not", "clkPulses", "0", sTextBox, False)
    End Sub

    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

#End Region

#Region "Waterflow"
    Private Sub chk_WaterFlowLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged
        ' The local variable hides the form field of the same name and takes the check box from
        ' sender.
        Dim chk_WaterFlowLiveView As CheckBox = CType(sender, CheckBox)
        If chk_WaterFlowLiveView.Checked Then
            chk_WaterFlowLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_WaterFlowLiveView.Text = "Live View Enabled"
        Else
            chk_WaterFlowLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_WaterFlowLiveView.Text = "Live View Disabled"
        End If
        'Enable the automatic readout of the controlled parameters
        WaterMeasurementControl01.pbLiveViewEnabled = chk_WaterFlowLiveView.Checked
        WaterMeasurementControl02.pbLiveViewEnabled = chk_WaterFlowLiveView.Checked
    End Sub
    Private Sub btn_WriteWaterflowConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteWaterflowConfigurationIntoModuleRAM.Click
        ' The defaults "00000000" and 0 are sent for a channel whose tab holds no
        ' uc_SPI_IO_Extension_Module_00_00 control. If a tab holds more than one, the last control
        ' found wins.
        Dim sFSP101_CommonConfigOfChannelNbr() As String = {"00000000", "00000000"}
        Dim flFSP055_CommonConfigOfChannelNbr(1) As Long
        Dim I = 1
        Dim iIndexOfCorrespondingSubTab As Integer

        For I = 1 To 2 'Channel#1 (low byte); Channel#2 (high byte)
            ' Finds the tabs by the keys "tabpg_SPIHubCH1" and "tabpg_SPIHubCH2". A missing key
            ' gives -1, and indexing TabPages with -1 throws.
            iIndexOfCorrespondingSubTab = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & I.ToString)
            For Each ctrl As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfCorrespondingSubTab).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If TypeOf (ctrl) Is uc_SPI_IO_Extension_Module_00_00 Then
                    sFSP101_CommonConfigOfChannelNbr(I - 1) = ctrl.fsGenerateFSP101Content
                    flFSP055_CommonConfigOfChannelNbr(I - 1) = ctrl.flGenerateFSP055Content
                End If
            Next
        Next 'I
        ' FSP101 joins the channel 2 thresholds, then channel 1, then the minimum pulse spacing
        ' for meter 2, then meter 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlowThresholds", String.Concat(sFSP101_CommonConfigOfChannelNbr(1), sFSP101_CommonConfigOfChannelNbr(0), WaterMeasurementControl02.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us, WaterMeasurementControl01.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us))
        ' FSP055 follows the same channel-2-first order, first for the extension-module fields and
        ' then for the two meter types. The three fixed values 6, 100 and 101 end the payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP055_WaterFlowMeassurement", mod_Convert_LongToHexString(flFSP055_CommonConfigOfChannelNbr(1), 2) + mod_Convert_LongToHexString(flFSP055_CommonConfigOfChannelNbr(0), 2) + mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl02.piWaterFlowMeterType), 1) + mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl01.piWaterFlowMeterType), 1) + mod_Convert_LongToHexString(Convert.ToInt64(6), 2) + mod_Convert_LongToHexString(Convert.ToInt64(100), 2) + mod_Convert_LongToHexString(Convert.ToInt64(101), 2))
    End Sub

#End Region


#Region "DataLogger Initialisation"
    ''' <summary>
    ''' The order of the list sets the order offered by the data-logger control, with "Disabled"
    ''' first. DataLogger_RecordData picks its read requests by substrings of these names ("supply",
    ''' "Comp. CH", "MuxControlBalanceCtrl", "Controller", "Adder", "Waterflow"), so renaming an
    ''' entry can stop its data from being read.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim plstDataLoggerEntrys As New List(Of String) 'List that holds all channels to be logged
        plstDataLoggerEntrys.Clear()
        'Add all possible entries to the list:
        plstDataLoggerEntrys.Add("Disabled")
        plstDataLoggerEntrys.Add("+1,2V supply")
        plstDataLoggerEntrys.Add("+2,5V supply")
        plstDataLoggerEntrys.Add("+3,3V supply")
        plstDataLoggerEntrys.Add("+5,0V supply")
        plstDataLoggerEntrys.Add("+12,0V supply")
        plstDataLoggerEntrys.Add("-12,0V supply")
        plstDataLoggerEntrys.Add("+2,75 supply (Vref)")
        plstDataLoggerEntrys.Add("MuxControlBalanceCtrl_1_1")
        plstDataLoggerEntrys.Add("MuxControlBalanceCtrl_1_2")
        plstDataLoggerEntrys.Add("MuxControlBalanceCtrl_2_1")
        plstDataLoggerEntrys.Add("MuxControlBalanceCtrl_2_2")
        plstDataLoggerEntrys.Add("Controller SetValue")
        plstDataLoggerEntrys.Add("Controller ActualValue")
        plstDataLoggerEntrys.Add("Controller SetValueDeviation")
        plstDataLoggerEntrys.Add("Controller P_Output")
        plstDataLoggerEntrys.Add("Controller I_Output")
        plstDataLoggerEntrys.Add("Controller PI_Output")
        plstDataLoggerEntrys.Add("Comp. CH1 raw value")
        plstDataLoggerEntrys.Add("Comp. CH1 filtered value")
        plstDataLoggerEntrys.Add("Comp. CH1 tresh. value pos.")
        plstDataLoggerEntrys.Add("Comp. CH1 tresh. value neg.")
        plstDataLoggerEntrys.Add("Comp. CH2 raw value")
        plstDataLoggerEntrys.Add("Comp. CH2 filtered value")
        plstDataLoggerEntrys.Add("Comp. CH2 tresh. value pos.")
        plstDataLoggerEntrys.Add("Comp. CH2 tresh. value neg.")
        plstDataLoggerEntrys.Add("Comp. CH3 raw value")
        plstDataLoggerEntrys.Add("Comp. CH3 filtered value")
        plstDataLoggerEntrys.Add("Comp. CH3 tresh. value pos.")
        plstDataLoggerEntrys.Add("Comp. CH3 tresh. value neg.")
        plstDataLoggerEntrys.Add("Comp. CH4 raw value")
        plstDataLoggerEntrys.Add("Comp. CH4 filtered value")
        plstDataLoggerEntrys.Add("Comp. CH4 tresh. value pos.")
        plstDataLoggerEntrys.Add("Comp. CH4 tresh. value neg.")
        plstDataLoggerEntrys.Add("Comp. CH5 raw value")
        plstDataLoggerEntrys.Add("Comp. CH5 filtered value")
        plstDataLoggerEntrys.Add("Comp. CH5 tresh. value pos.")
        plstDataLoggerEntrys.Add("Adder 1 SumOut")
        plstDataLoggerEntrys.Add("Adder 2 SumOut")
        plstDataLoggerEntrys.Add("Waterflow 1")
        plstDataLoggerEntrys.Add("Waterflow 2")
        UserControl_DataLogger.plstDataLoggerEntrys = plstDataLoggerEntrys
    End Sub
    ''' <summary>
    ''' Runs only while capture is on and an interface is open. For each of the logger slots 1 to 20
    ''' that is in use and assigned to a form whose name this form's Name contains, it queues the
    ''' "RD" request for that channel's group. Two slots in the same group queue the same read
    ''' twice.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer
        If ProjectWideVariables.bDataLoggerCapturesData Then
            If ProjectWideVariables.bFT_DeviceOpen Then 'Check whether an interface is open
                For i = 1 To 20
                    If FriendGlobal_strctDataLogger(i).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then
                        ' The branches are tested in order and at most one runs per slot. None of
                        ' the names in DataLogger_Init contains more than one of these tags, so
                        ' each name selects exactly one read.
                        If FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("supply") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Comp. CH") Then
                            ' A comparator channel needs two reads, the potentiometer values and
                            ' the comparator values.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("MuxControlBalanceCtrl") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_MuxBalanceCtrl", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Controller") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Adder") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Adders_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Waterflow") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
