' Sends the controller, high-speed transfer channel, on-board ADC and water-flow settings from
' this form's controls to the module. Each setting goes out as a named FSP parameter whose payload
' is a concatenated hex string, passed with "WR" and the module position from strctModulePosition
' to mod_Events_WriteIntoUSBSendBuffer. Button handlers call the builder methods. Within a payload
' the higher-numbered channel or control usually comes first, so field order must stay as it is.
' The data logger part fills the list of selectable log channels, and on each recording event it
' issues "RD" requests for the parameter groups behind active channels that belong to this form.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
               IInterlockNotPending, _
               IInterlockNotMemorized, _
               Iplst_AllInterlockTexts, _
               IpsModuleName, _
               Ichk_AddConfigurationToParameters, _
               ISendModuleConfiguration

#Region " Declaration of Variables and Constants "

#End Region  ' Declaration of Variables and Constants

    ''' <summary>
    ''' Forwards to SendControllerConfigTabParameters, which is Friend, so other code in the
    ''' assembly can send the same parameter set without this button.
    ''' </summary>
    Private Sub btn_WriteControllerConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, _
                                                                    ByVal e As System.EventArgs) _
                                                                    Handles btn_WriteControllerConfigurationIntoModuleRAM.Click

        Call SendControllerConfigTabParameters()

    End Sub
    ''' <summary>
    ''' Sends FSP060 to FSP085 and FSP107 in a fixed sequence, each built from the current state of
    ''' the tab's controls and user controls; text boxes that do not parse make the Convert calls
    ''' below throw, and whatever was sent before that point stays sent.
    ''' </summary>
    Friend Sub SendControllerConfigTabParameters()

        ' Scratch value for the configuration bytes of FSP067, FSP077 and FSP083; each use starts
        ' with a plain assignment, so nothing carries over between parameters.
        Dim lTempHexValue As Long = 0
        Dim sTempCharValue As String = String.Empty

        ' At least a charging time is needed:
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            ' If the user answers No, the method still continues and sends FSP060 with the zero or
            ' negative charging time, so the prompt only offers a default and never blocks the
            ' write.
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", _
                                   "Should a standard charging time of 5 seconds be entered?", _
                                   ShowMessage.ShowMsgImage.WarningImage, _
                                   ShowMessage.ShowMsgButtons.YesNo, _
                                   ShowMessage.ShowMsgDefaultButton.DefButton1, _
                                   "No charging time is defined", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                ' The integer 5 is converted to the text "5" by VB's implicit conversion, so the
                ' FSP060 line below reads it back as 5.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        ' Build FSP060 and send it
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", _
            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & _
            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
            mod_Convert_LongToHexString(1, 2) & _
            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        ' FSP061 is built from only part of the slope limiter settings string: the first two
        ' characters plus the 18 characters starting at index 42, 20 characters in all, so that
        ' string must be at least 60 characters long or Substring throws.
        sTempCharValue = SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings()
        ' 070419: configword Bit 6 and 7 doesn't belong to FSP061
        sTempCharValue = SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings.Substring(0, 2) & SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings.Substring(42, 18)

        ' Sends the 20-character slope limiter payload assembled above.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_SlopeLimiter_C1", sTempCharValue)

        ' FSP062 and FSP078 below both take their payload from MinMaxCtrlBalancelAdder, so the two
        ' parameters always carry identical content.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_BalanceCtrl_AdderLimits", MinMaxCtrlBalancelAdder.f_sFSPxxx_MinMaxValue_24Bits())

        ' This following line belongs to FSP067
        lTempHexValue = mod_Functions_GenerateBitValue(0, MuxControlAdder2_1.pbInvertedOutput)
        ' Bit positions 0 and 1 are merged into one configuration byte by addition, and the
        ' multiplexer selections follow in the order 2_2 then 2_1, the reverse of the bit order.
        lTempHexValue = lTempHexValue + mod_Functions_GenerateBitValue(1, MuxControlAdder2_2.pbInvertedOutput)
        ' Payload layout is the two-character configuration byte followed by the two multiplexer
        ' index strings.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_Adder_2_SourceSelectionMultiplexer", mod_Convert_LongToHexString(lTempHexValue, 2) & _
                          MuxControlAdder2_2.f_sMuxSelectedIndexAsHexValue() & _
                          MuxControlAdder2_1.f_sMuxSelectedIndexAsHexValue())

        ' The following line includes FSP068 and FSP069
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", _
                            MuxControlBalanceCtrl_2_2.f_sMuxSelectedIndexAsHexValue() & _
                            MuxControlBalanceCtrl_2_1.f_sMuxSelectedIndexAsHexValue() & _
                            MuxControlBalanceCtrl_1_2.f_sMuxSelectedIndexAsHexValue() & _
                            MuxControlBalanceCtrl_1_1.f_sMuxSelectedIndexAsHexValue())

        ' The multiplier string from DifferenceMultiplierControl1 is passed through unchanged.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

        ' -----------------------------------------------------------------------------------------------------------------------------------------------------------
        '   FSP072: PI controller settings
        ' ----------------------------------------------------------------------------------------------------------------------------------------------------------- 

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits())
        ' Swapping the two threshold strings would swap their meaning for the module, because the
        ' payload is positional.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds() & _
                          PiControllerControl1.f_sP2_EnableComparatorThresholds)

        ' Build FSP077 and send it
        ' -------------------------------------------------------------------------------------------------
        ' This following line belongs to FSP077
        lTempHexValue = mod_Functions_GenerateBitValue(0, MuxControlAdder1_1.pbInvertedOutput)
        ' Same layout as FSP067 above, here for the controls of adder 1.
        lTempHexValue = lTempHexValue + mod_Functions_GenerateBitValue(1, MuxControlAdder1_2.pbInvertedOutput)
        ' Multiplexer 1_2 is placed before 1_1, again with the higher-numbered control first.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Adder_1_SourceSelectionMultiplexer", mod_Convert_LongToHexString(lTempHexValue, 2) & _
                          MuxControlAdder1_2.f_sMuxSelectedIndexAsHexValue() & _
                          MuxControlAdder1_1.f_sMuxSelectedIndexAsHexValue())                                         '      FSP077: combined summation voltage source selection

        ' Identical payload to FSP062, taken from the same control.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", MinMaxCtrlBalancelAdder.f_sFSPxxx_MinMaxValue_24Bits())

        ' Build FSP080/081 and send it
        ' --------------------------------------------------------------------------------------------------------------------------------------

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_SR_0_degree_L1_L3_Shift_Value", SR_Control_PWM_Gen.f_sFSPxxx_SR_System_1__L1_L3_Shift_Value())
        ' FSP080 to FSP082 pass the strings from SR_Control_PWM_Gen through without any change
        ' here.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_SR_30_degree_L1_L3_Shift_Value", SR_Control_PWM_Gen.f_sFSPxxx_SR_System_2__L1_L3_Shift_Value())
        ' The global shift is sent after both per-system shift values.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_SR_Global_Shift_Value", SR_Control_PWM_Gen.f_sFSPxxx_GlobalShift())
        ' Build FSP083 and send it
        ' --------------------------------------------------------------------------------------------------------------------------------------

        lTempHexValue = mod_Functions_GenerateBitValue(0, chk_SourceThreePhaseSyncIsInternal.Checked)
        ' Bit 0 is the checkbox for an internal three-phase sync source and bit 1 the sync edge
        ' multiplexer flag from SR_Control_PWM_Gen.
        lTempHexValue += mod_Functions_GenerateBitValue(1, SR_Control_PWM_Gen.pbSyncEdgeMux)

        ' The configuration byte built above is placed in front of the config word string supplied
        ' by SR_Control_PWM_Gen.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_SR_Configword", _
            mod_Convert_LongToHexString(lTempHexValue, 2) & SR_Control_PWM_Gen.f_sFSPxxx_ConfigWord)

        ' The text is parsed as Double in the current culture, rounded to Int64 by
        ' Convert.ToInt64, and formatted with at least six uppercase hex digits; e.g. "1000" gives
        ' "0003E8". Values above FFFFFF produce more than six digits, and negative values produce
        ' sixteen.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_MainSyncMaxPeriod", Convert.ToInt64(Convert.ToDouble(tbo_MainSyncMaxPeriod.Text)).ToString("X6"))

        ' SlopePeriod settings is a common factory setting
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_SlopeActivationPeriod", Convert.ToInt64(Convert.ToDouble(tbo_SlopeActTime.Text)).ToString("X6"))
        ' The literal "0" is placed in front of the multiplexer's hex index to build this payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_LastOpticOutputDrivingCircuit", "0" & muxc_ICM_SR_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue())

    End Sub
    ''' <summary>
    ''' Builds FSP113 from a zero converted with width 1, followed by the USI1 high-speed transfer
    ''' channel multiplexer index.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer",
                                          mod_Convert_LongToHexString(0, 1) &
                                          MuxControlUSIHighSpeedTransferChannel_USI1.f_sMuxSelectedIndexAsHexValue())
    End Sub
    ''' <summary>
    ''' Offsets are divided by the ADC resolution and rounded to counts. e.g. 0.1 /
    ''' 0.000335693359375 ≈ 297.89, which rounds to 298 and becomes "012A". Convert.ToInt16 throws
    ''' on results outside -32768..32767, and negatives appear in two's complement, e.g. -1 as
    ''' "FFFF". Gains are multiplied by 16384 and only the low four hex digits are kept, so 1.0
    ''' gives "4000" and 4.5 (73728, hex 12000) wraps to "2000". Channels are ordered CH4 first.
    ''' </summary>
    Private Sub WriteICMOnBoardADC_Cfg()
        ' only the red PS (i.e. ICM module) has an OnBoard ADC. 
        ' USB speed and reliability were poor when the hub writes large ammounts of data and configure the OnBoard-ADC at the same time, so this configuration
        '			is done in the config script on the µC.  But to be able to display the offset and gain currently applied, they are written to the USB-Outputbuffer whenever
        '			the FSP125 and FSP124 are accessed.

        ' Resolution	In decimal	 	0,000335693359375
        ' Offset
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH4.Text) / 0.000335693359375)).ToString("X4") &
                                                                           Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH3.Text) / 0.000335693359375)).ToString("X4") &
                                                                           Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH2.Text) / 0.000335693359375)).ToString("X4") &
                                                                           Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH1.Text) / 0.000335693359375)).ToString("X4"))
        ' Gain
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain",
                                          mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH4.Text) * 16384).ToString("X"), 8).Substring(4, 4) &
                                          mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH3.Text) * 16384).ToString("X"), 8).Substring(4, 4) &
                                          mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH2.Text) * 16384).ToString("X"), 8).Substring(4, 4) &
                                          mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH1.Text) * 16384).ToString("X"), 8).Substring(4, 4))

    End Sub
    ''' <summary>
    ''' Sends only FSP113; none of the controller parameters are written by this button.
    ''' </summary>
    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        Call WriteFSP113_HS_TransferChannelCfg()

    End Sub

    ''' <summary>
    ''' Colours and relabels the checkbox to show its state, then copies the state to both water
    ''' measurement controls so they switch live view together.
    ''' </summary>
    Private Sub chk_WaterFlowLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles chk_WaterFlowLiveView.CheckedChanged

        ' DirectCast requires the sender to be a CheckBox, which holds because this handler is
        ' bound only to chk_WaterFlowLiveView.
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        If chk.Checked = True Then
            chk.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk.Text = "Live View Enabled"
        Else
            chk.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk.Text = "Live View Disabled"
        End If
        ' Both controls get the same value, so live view cannot be enabled for only one flow meter
        ' from here.
        WaterMeasurementControl01.pbLiveViewEnabled = chk.Checked
        WaterMeasurementControl02.pbLiveViewEnabled = chk.Checked
    End Sub

    ''' <summary>
    ''' Reads FSP101 and FSP055 content from the IO extension control on each SPI hub sub-tab, then
    ''' sends both parameters with channel 2 data in front of channel 1 data.
    ''' </summary>
    Private Sub btn_WriteWaterflowConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
               Handles btn_WriteWaterflowConfigurationIntoModuleRAM.Click

        ' Loop counter over the SPI hub sub-tabs, which are numbered 1 and 2.
        Dim iSubTabCount As Integer
        Dim sSubTabKeyToSearchFor As String
        ' Defaults stay in place for a sub-tab that holds no IO extension control, so the payloads
        ' keep their full length.
        Dim ValidTimeBetweenPulse As String() = New String() {"00000000", "00000000"}
        ' Index 0 holds channel 1 and index 1 holds channel 2; each entry defaults to 0.
        Dim LatchByteControlIsActive As Long() = New Long() {0, 0}

        ' Sub-tabs are found by their keys "tabpg_SPIHubCH1" and "tabpg_SPIHubCH2".
        For iSubTabCount = 1 To 2
            sSubTabKeyToSearchFor = "tabpg_SPIHubCH" & iSubTabCount.ToString
            ' IndexOfKey returns -1 for a missing key, and the TabPages lookup below then throws,
            ' so both sub-tabs must exist.
            Dim iIndexOfCorrespondingSubTab As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(sSubTabKeyToSearchFor)

            ' Only direct children of the sub-tab are searched; if one page holds several such
            ' controls, the last one enumerated supplies that page's values.
            For Each ucIOExtension As uc_SPI_IO_Extension_Module_00_00 In
                tabctl_FunctionalityCollection.TabPages(iIndexOfCorrespondingSubTab).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()

                If TypeOf (ucIOExtension) Is uc_SPI_IO_Extension_Module_00_00 Then
                    ' Each control supplies its own FSP101 and FSP055 parts. FSP101 is sent with
                    ' channel 2 before channel 1, then the minimum pulse spacing of water control
                    ' 02 before that of 01.
                    ValidTimeBetweenPulse(iSubTabCount - 1) = ucIOExtension.fsGenerateFSP101Content
                    LatchByteControlIsActive(iSubTabCount - 1) = ucIOExtension.flGenerateFSP055Content
                End If
            Next
        Next

        '------------------------------------------------------------------------------------------------
        ' Write ValidTimeBetweenPulse to USB-Bfr and µC
        '------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlowThresholds",
                                           ValidTimeBetweenPulse(1) & ValidTimeBetweenPulse(0) &
                                           WaterMeasurementControl02.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us &
                                           WaterMeasurementControl01.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us)

        ' Layout: latch bytes for channel 2 then channel 1, the flow meter types of controls 02
        ' then 01 with width 1 each, and then the three fixed values 6, 100 and 101 with width 2
        ' each.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP055_WaterFlowMeassurement",
                                     mod_Convert_LongToHexString(LatchByteControlIsActive(1), 2) &
                                     mod_Convert_LongToHexString(LatchByteControlIsActive(0), 2) &
                                     mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl02.piWaterFlowMeterType), 1) &
                                     mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl01.piWaterFlowMeterType), 1) &
                                     mod_Convert_LongToHexString(6, 2) &
                                     mod_Convert_LongToHexString(100, 2) &
                                     mod_Convert_LongToHexString(101, 2))

    End Sub

    ''' <summary>
    ''' Builds the 41 channel names (indices 0 to 40) offered by the data logger control.
    ''' DataLogger_RecordData picks which parameter to read by matching substrings of these names,
    ''' so renaming or reordering entries changes both the indices and which read is issued.
    ''' </summary>
    Private Sub DataLogger_Init()

        ' A new list is created on each call and handed over at the end, so the logger control
        ' never sees a half-filled list.
        Dim lstDataLoggerEntrys As New List(Of String)

        lstDataLoggerEntrys.Clear

        lstDataLoggerEntrys.Add("Disabled")                           ' Index 0
        lstDataLoggerEntrys.Add("+1,2V supply")                       ' Index 1
        lstDataLoggerEntrys.Add("+2,5V supply")                       ' Index 2
        lstDataLoggerEntrys.Add("+3,3V supply")                       ' Index 3
        lstDataLoggerEntrys.Add("+5,0V supply")                       ' Index 4
        lstDataLoggerEntrys.Add("+12,0V supply")                      ' Index 5
        lstDataLoggerEntrys.Add("-12,0V supply")                      ' Index 6
        ' This entry also contains "supply", so it triggers the FSP050 read.
        lstDataLoggerEntrys.Add("+2,75 supply (Vref)")                ' Index 7

        ' Entries 8 to 11 use the control names themselves, which DataLogger_RecordData matches on
        ' "MuxControlBalanceCtrl".
        lstDataLoggerEntrys.Add("MuxControlBalanceCtrl_1_1")          ' Index 8
        lstDataLoggerEntrys.Add("MuxControlBalanceCtrl_1_2")          ' Index 9
        lstDataLoggerEntrys.Add("MuxControlBalanceCtrl_2_1")          ' Index 10
        lstDataLoggerEntrys.Add("MuxControlBalanceCtrl_2_2")          ' Index 11

        ' Entries 12 to 17 all contain "Controller" and map to the FSP079 read.
        lstDataLoggerEntrys.Add("Controller SetValue")                '    Index 12
        lstDataLoggerEntrys.Add("Controller ActualValue")             '    Index 13
        lstDataLoggerEntrys.Add("Controller SetValueDeviation")       '    Index 14    
        lstDataLoggerEntrys.Add("Controller P_Output")                '    Index 15
        lstDataLoggerEntrys.Add("Controller I_Output")                '    Index 16
        lstDataLoggerEntrys.Add("Controller PI_Output")               '    Index 17

        ' Entries 18 to 36 all contain "Comp. CH" and trigger reads of both FSP051 and FSP052.
        lstDataLoggerEntrys.Add("Comp. CH1 raw value")                '    Index 18 
        lstDataLoggerEntrys.Add("Comp. CH1 filtered value")           '    Index 19
        lstDataLoggerEntrys.Add("Comp. CH1 tresh. value pos.")        '    Index 20
        lstDataLoggerEntrys.Add("Comp. CH1 tresh. value neg.")        '    Index 21

        lstDataLoggerEntrys.Add("Comp. CH2 raw value")                '    Index 22 
        lstDataLoggerEntrys.Add("Comp. CH2 filtered value")           '    Index 23
        lstDataLoggerEntrys.Add("Comp. CH2 tresh. value pos.")        '    Index 24
        lstDataLoggerEntrys.Add("Comp. CH2 tresh. value neg.")        '    Index 25

        lstDataLoggerEntrys.Add("Comp. CH3 raw value")                '    Index 26 
        lstDataLoggerEntrys.Add("Comp. CH3 filtered value")           '    Index 27
        lstDataLoggerEntrys.Add("Comp. CH3 tresh. value pos.")        '    Index 28
        lstDataLoggerEntrys.Add("Comp. CH3 tresh. value neg.")        '    Index 29

        lstDataLoggerEntrys.Add("Comp. CH4 raw value")                '    Index 30 
        lstDataLoggerEntrys.Add("Comp. CH4 filtered value")           '    Index 31
        lstDataLoggerEntrys.Add("Comp. CH4 tresh. value pos.")        '    Index 32
        lstDataLoggerEntrys.Add("Comp. CH4 tresh. value neg.")        '    Index 33

        ' Channel 5 lists only three values, with no negative threshold entry, unlike channels 1
        ' to 4.
        lstDataLoggerEntrys.Add("Comp. CH5 raw value")                '    Index 34
        lstDataLoggerEntrys.Add("Comp. CH5 filtered value")           '    Index 35
        lstDataLoggerEntrys.Add("Comp. CH5 tresh. value pos.")        '    Index 36

        ' Entries 37 and 38 match "Adder" and map to the FSP089 read.
        lstDataLoggerEntrys.Add("Adder 1 SumOut")                     '    Index 37
        lstDataLoggerEntrys.Add("Adder 2 SumOut")                     '    Index 38

        ' Entries 39 and 40 match "Waterflow" and map to the FSP100 read.
        lstDataLoggerEntrys.Add("Waterflow 1")                     '        Index 39
        lstDataLoggerEntrys.Add("Waterflow 2")                     '        Index 40

        ' Hands the whole list over as the logger's selectable entries; list position is the index
        ' noted beside each entry.
        UserControl_DataLogger.plstDataLoggerEntrys = lstDataLoggerEntrys
    End Sub

    ''' <summary>
    ''' Event-handler signature; sender and e are not used.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Channel slots 1 to 20 of FriendGlobal_strctDataLogger are scanned.
        Dim iDataLoggerCh As Integer

        ' Nothing is requested unless capture is running and the device is open, so this handler
        ' can fire at any time without queuing reads.
        If mod_Variables.ProjectWideVariables.bDataLoggerCapturesData Then    ' i.e. logging occurs while program is running

            If mod_Variables.ProjectWideVariables.bFT_DeviceOpen Then

                For iDataLoggerCh = 1 To 20
                    ' A channel counts only if it is marked in use and this form's Name contains
                    ' the form name stored for that channel, so other forms' channels are skipped
                    ' here.
                    If mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerCh).bDLChannelInUse And Name.Contains(mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerCh).sDLChannelInUseByThisForm) Then
                        ' The first matching branch wins, and each active channel queues its own
                        ' read, so two supply channels queue FSP050 twice in one pass.
                        If mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerCh).sDLCurrentChannelName.Contains("supply") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerCh).sDLCurrentChannelName.Contains("Comp. CH") Then
                            ' Comparator channels need two reads, FSP051 and FSP052.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerCh).sDLCurrentChannelName.Contains("MuxControlBalanceCtrl") Then
                            ' Checked before "Controller"; the entry names
                            ' "MuxControlBalanceCtrl_x_y" contain "Control" but not "Controller".
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_MuxBalanceCtrl", "")
                        ElseIf mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerCh).sDLCurrentChannelName.Contains("Controller") Then
                            ' Covers the six controller entries, indices 12 to 17.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                        ElseIf mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerCh).sDLCurrentChannelName.Contains("Adder") Then
                            ' Covers both adder sum outputs.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Adders_Values", "")
                        ElseIf mod_Variables.FriendGlobal_strctDataLogger(iDataLoggerCh).sDLCurrentChannelName.Contains("Waterflow") Then
                            ' Issued for the two waterflow entries, indices 39 and 40.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "") 'For future use
                        End If
                    End If
                Next
            End If
        End If
    End Sub

End Class
End Namespace
