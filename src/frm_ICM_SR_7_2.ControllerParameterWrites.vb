' Turns values entered on this form into hex-string payloads and queues each one as a "WR" write
' for the module at strctModulePosition (USI number, module number), one named FSP register per
' mod_Events_WriteIntoUSBSendBuffer call. SendControllerConfigTabParameters writes the controller
' tab registers in a single pass, while separate button handlers write the USI high-speed return
' channel (FSP113) and the water flow registers (FSP101, FSP055). The Init methods fill the
' multiplexer item lists and the data logger source list, and the position of each item there is
' the index that the muxes later send. The event handlers keep dependent controls consistent, for
' example by zeroing the slope limiter delay when it is disabled and by locking the Up/Dw muxes
' unless the main mux selects index 16, so the values written later match what the user sees.
' WriteICMOnBoardADC_Cfg scales ADC offsets and gains into 16-bit fixed-point hex words.
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Collections
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_SetCtrlLayout
Imports Power_Config_Advanced.mod_Logfiles
Imports Power_Config_Advanced.mod_Calculations
Imports Power_Config_Advanced.mod_Validate
Imports Power_Config_Advanced.mod_Load_and_Save
Imports Power_Config_Advanced.mod_Globals
Imports Power_Config_Advanced.mod_FromToString
Imports Power_Config_Advanced.mod_Mailing


Imports NationalInstruments.NI4882
Imports ZedGraph
Imports ACU_Controls

Namespace Power_Config_Advanced

Partial Friend Class frm_ICM_SR_7_2
    Inherits Form

    '##################################################################################
    '###################################################################################
    '## Methoden, die je nach Leiterplattenkonstellation unterschiedlich implementiert werden
    '###################################################################################
    '###################################################################################

#Region "Daten auf LP schreiben"

    'Ausgänge konfigurieren, Auslösezähler konfigurieren, (FSP060)
    ' Abweichungen zum 7.0 --> Ausgang ACU_Ausgang_1 wird aktiviert
    Friend Sub SendControllerConfigTabParameters()
        'Vorgabewert
        Dim flFSPWert As Long = 0&
        ' Working buffer for payloads that are assembled from a control's longer settings string
        ' before they are sent.
        Dim sFSPInhalt As String = String.Empty

        'Prüfen, ob sinnvolle Zeiten eingegeben wurden
        'Prüfen, ob Ladezeiten vorhanden sind
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            ' Runs when the charging time is zero, negative or converts to zero. The default
            ' button is No, so if the user just confirms, the zero charging time is still written
            ' in FSP060 below.
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", "Should a standard charging time of 5 seconds be entered?", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button2, "No charging time is defined") = Windows.Forms.DialogResult.Yes Then
                ' The integer 5 is implicitly converted to the text "5", and FSP060 reads that
                ' text back on the next write.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If
        ' The FSP060 payload is four two-digit hex fields, most significant first: the blocking
        ' time for reclosing, the blocking time before the controller enables, a fixed 1, and the
        ' capacitor bank charging time.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & mod_Convert_LongToHexString(Convert.ToInt32(1), 2) & mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        'SlopeLimiter, (FSP061)
        sFSPInhalt = SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings
        ' Keeps characters 0–1 and 42–59 of the slope limiter settings, 20 characters in all, and
        ' drops the rest. The settings string must be at least 60 characters long, or Substring
        ' throws ArgumentOutOfRangeException.
        sFSPInhalt = SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings.Substring(0, 2) & SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings.Substring(42, 18)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_SlopeLimiter_C1", sFSPInhalt)

        'Deviation Ctrl Adder-Limiter configuration
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_BalanceCtrl_AdderLimits", MinMaxCtrlBalancelAdder.f_sFSPxxx_MinMaxValue_24Bits())

        ' Bit 0 carries the delay enable flag. The FSP063 payload is this flag byte followed by
        ' the delay. The delay text is parsed as a Double, rounded by Convert.ToInt64 (halves go
        ' to the even neighbour), and formatted with at least two hex digits: 12.6 becomes 13 and
        ' then "0D". The Leave handler keeps the value within 0–127, so two digits are enough.
        ' Text that is not a number throws FormatException.
        flFSPWert = mod_Functions_GenerateBitValue(0, chk_EnDelay.Checked)
        ' convert first to int then to string to eliminate the floating point
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_SlopeLimiterInputDelay", mod_Convert_LongToHexString(flFSPWert, 2) & Convert.ToInt64(Convert.ToDouble(tbo_USI1HS_DelayVal.Text)).ToString("X2"))

        'Konfiguration des Ökoskops
        'Mux Adder2_1 and Adder2_2 (FSP067)
        flFSPWert = mod_Functions_GenerateBitValue(0, MuxControlAdder2_1.pbInvertedOutput)
        ' The two flags sit at bit positions 0 and 1, so adding them cannot carry. Inverting both
        ' outputs gives 3.
        flFSPWert = flFSPWert + mod_Functions_GenerateBitValue(1, MuxControlAdder2_2.pbInvertedOutput)
        ' The FSP067 payload is the flag byte, then the Adder2_2 selection, then the Adder2_1
        ' selection, so the second channel comes before the first. FSP070 and FSP077 use the same
        ' order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_Adder_2_SourceSelectionMultiplexer", mod_Convert_LongToHexString(flFSPWert, 2) & MuxControlAdder2_2.f_sMuxSelectedIndexAsHexValue() & MuxControlAdder2_1.f_sMuxSelectedIndexAsHexValue())

        'Multiplexerkonfiguration von BalanceCntrl_xx, (FSP070)
        'Balance Ctrl multiplexers A1_2|A1_1|B1_2|B1_1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", MuxControlBalanceCtrl_2_2.f_sMuxSelectedIndexAsHexValue & MuxControlBalanceCtrl_2_1.f_sMuxSelectedIndexAsHexValue & MuxControlBalanceCtrl_1_2.f_sMuxSelectedIndexAsHexValue & MuxControlBalanceCtrl_1_1.f_sMuxSelectedIndexAsHexValue)

        'Deviation Ctrl Differenz (f_sBalanceCtrlDifferenceMultiplier)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierControl1.f_sMultiplierAsHexValue())

        'PI Config (f_sBalanceInputParameters)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings())

        'Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits())

        'Comparators
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds() & PiControllerControl1.f_sP2_EnableComparatorThresholds())

        'Mux Adder1_1 and Adder1_2
        flFSPWert = mod_Functions_GenerateBitValue(0, MuxControlAdder1_1.pbInvertedOutput)
        ' Bit 0 holds the Adder1_1 invert flag and bit 1 the Adder1_2 invert flag, combined in the
        ' same way as for FSP067.
        flFSPWert = flFSPWert + mod_Functions_GenerateBitValue(1, MuxControlAdder1_2.pbInvertedOutput)
        ' The FSP077 payload follows the FSP067 layout: flag byte, then the 1_2 selection, then
        ' the 1_1 selection.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Adder_1_SourceSelectionMultiplexer", mod_Convert_LongToHexString(flFSPWert, 2) & MuxControlAdder1_2.f_sMuxSelectedIndexAsHexValue() & MuxControlAdder1_1.f_sMuxSelectedIndexAsHexValue())

        'Adder Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", MinMaxCtrlBalancelAdder.f_sFSPxxx_MinMaxValue_24Bits())
        ' FSP080 and FSP081 receive the L1–L3 shift values of the 0° and 30° systems, taken in
        ' full from SR_Control_PWM_Gen.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_SR_0_degree_L1_L3_Shift_Value", SR_Control_PWM_Gen.f_sFSPxxx_SR_System_1__L1_L3_Shift_Value())
        ' Same source control as FSP080, but this write uses the second system's shift value.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_SR_30_degree_L1_L3_Shift_Value", SR_Control_PWM_Gen.f_sFSPxxx_SR_System_2__L1_L3_Shift_Value())

        ' The global shift comes from the same SR_Control_PWM_Gen control as the two per-system
        ' shift values.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_SR_Global_Shift_Value", SR_Control_PWM_Gen.f_sFSPxxx_GlobalShift())

        ' Bit 0 of the FSP083 flag byte is set when the three-phase sync source is internal.
        flFSPWert = mod_Functions_GenerateBitValue(0, chk_SourceThreePhaseSyncIsInternal.Checked)
        ' Bit 1 of the flag byte follows the sync edge mux setting of SR_Control_PWM_Gen.
        flFSPWert = flFSPWert + mod_Functions_GenerateBitValue(1, SR_Control_PWM_Gen.pbSyncEdgeMux)
        ' The flag byte is placed in front of the config word that SR_Control_PWM_Gen supplies.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_SR_Configword", mod_Convert_LongToHexString(flFSPWert, 2) & SR_Control_PWM_Gen.f_sFSPxxx_ConfigWord())

        ' The text is parsed as a Double, rounded to Int64 and formatted with at least six hex
        ' digits: 1000 becomes "0003E8". Values above 0xFFFFFF produce more digits because nothing
        ' truncates them. Negative values come out as 16 two's-complement digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_MainSyncMaxPeriod", Convert.ToInt64(Convert.ToDouble(tbo_MainSyncMaxPeriod.Text)).ToString("X6"))
        ' Converted the same way as FSP084, with at least six hex digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_SlopeActivationPeriod", Convert.ToInt64(Convert.ToDouble(tbo_SlopeActTime.Text)).ToString("X6"))

        'Opticsignal Driving Circuit Selector
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_LastOpticOutputDrivingCircuit", "0" & muxc_ICM_SR_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue)

    End Sub

    ''' <summary>
    ''' Index 16 is the "14+14" item, the last one added to the main mux in
    ''' USIHighSpeedReturnChannel_Init. Only in that mode are the separate Up and Dw selections
    ''' sent.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()

        ' In split mode the payload is "01" followed by the Dw selection and then the Up
        ' selection.
        If MuxControlUSIHighSpeedTransferChannel_USI1.piMuxSelectedIndex = 16 Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer", "01" & MuxControlUSIHighSpeedTransferChannel_USI1_Dw.f_sMuxSelectedIndexAsHexValue & MuxControlUSIHighSpeedTransferChannel_USI1_Up.f_sMuxSelectedIndexAsHexValue)
        Else
            ' In single mode the payload is "000" followed by the main mux selection. The index
            ' here is at most 15, because 16 takes the other branch.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer", "000" & MuxControlUSIHighSpeedTransferChannel_USI1.f_sMuxSelectedIndexAsHexValue)
        End If
    End Sub

    ''' <summary>
    ''' Offsets are entered in volts and converted to counts at 1.375 V / 4096 = 0.000335693359375 V
    ''' per count. Gains are scaled by 16384. Channels are packed from CH4 down to CH1, four hex
    ''' digits each.
    ''' </summary>
    Private Sub WriteICMOnBoardADC_Cfg()
        Dim sFSP124 As String
        Dim sFSP125 As String
        ' offset value in entire 12Bit range: +/- 4096 --> 1,375V --> 0.000335693359375 V per Count --> 0.286V full scal equals (4096 - i16_UserOffset) * 0. ...here to get i16_UserOffset value
        sFSP124 = Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH4.Text) / 0.000335693359375)).ToString("X4")
        ' CH3 offset, converted the same way as CH4 and appended after it.
        sFSP124 &= Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH3.Text) / 0.000335693359375)).ToString("X4")
        ' CH2 offset, appended after CH3.
        sFSP124 &= Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH2.Text) / 0.000335693359375)).ToString("X4")
        ' CH1 offset, appended last, so it holds the lowest four digits of FSP124.
        sFSP124 &= Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH1.Text) / 0.000335693359375)).ToString("X4")
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", sFSP124)

        ' A gain of 1.0 gives 16384, written as "00004000", and characters 4–7 give "4000". A gain
        ' of 1.5 gives "6000". Padding to eight digits and taking the low four keeps only the
        ' lower 16 bits. A gain of 4.0 (65536) therefore becomes "0000", and a negative gain gives
        ' its 16-bit two's complement.
        sFSP125 = mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH4.Text) * 16384).ToString("X"), 8).Substring(4, 4)
        ' CH3 gain, converted like CH4 and appended after it.
        sFSP125 &= mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH3.Text) * 16384).ToString("X"), 8).Substring(4, 4)
        ' CH2 gain, appended after CH3.
        sFSP125 &= mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH2.Text) * 16384).ToString("X"), 8).Substring(4, 4)
        ' CH1 gain, appended last.
        sFSP125 &= mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH1.Text) * 16384).ToString("X"), 8).Substring(4, 4)
        ' FSP125 receives four 16-bit gain words with CH4 first.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain", sFSP125)
    End Sub

    'Neuer Delay in Slope Limiter
    Private Sub chk_EnDelay_CheckedChanged(sender As Object, e As EventArgs) Handles chk_EnDelay.CheckedChanged

        ' Enabling shows the delay box and its unit label. The value already in the box is kept
        ' and sent in FSP063.
        If chk_EnDelay.Checked = True Then
            chk_EnDelay.BackColor = ProjectWideConstants.cColorLightGreen
            chk_EnDelay.Text = "Enabled"
            tbo_USI1HS_DelayVal.Visible = True
            lbl_10ns.Visible = True
        Else
            chk_EnDelay.BackColor = ProjectWideConstants.cColorLightCoral
            chk_EnDelay.Text = "Disabled"
            ' Disabling resets the delay to "0" before the box is hidden. FSP063 then sends a zero
            ' delay together with the cleared enable bit, and no stale value stays behind the
            ' hidden box.
            tbo_USI1HS_DelayVal.Text = "0"
            tbo_USI1HS_DelayVal.Visible = False
            lbl_10ns.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Checks the delay when the user leaves the box, so SendControllerConfigTabParameters reads a
    ''' value that has already been validated.
    ''' </summary>
    Private Sub tbo_USI1HS_DelayVal_Leave(sender As Object, e As EventArgs) Handles tbo_USI1HS_DelayVal.Leave
        Dim sLabelName As String

        ' Removes the first four characters of the control name, so "tbo_USI1HS_DelayVal" becomes
        ' "USI1HS_DelayVal". That name is used in the message text.
        sLabelName = mod_Functions_StringRight(tbo_USI1HS_DelayVal.Name, tbo_USI1HS_DelayVal.Name.Length - 4)
        ' Validation is skipped while the form is still loading, because leave events fired during
        ' loading would otherwise write values into the data structure.
        If bFormCompletelyLoaded = True Then  'Das läd sich sonst selbst und die anderen Felder in die Datenstruktur. Ich habe es so schon versucht, das ging nicht

            ' Checks the text against the bounds 127 and 0 in clock pulses, with "0" as the
            ' fallback. The formatted result replaces the text.
            tbo_USI1HS_DelayVal.Text = mod_Strings_CheckAndFormatValue(tbo_USI1HS_DelayVal.Text, 127, 0, "The """ & sLabelName & """ value must not", "clkPulses", "0", sLabelName, False)
        End If
    End Sub

    ''' <summary>
    ''' The order of the items below defines the index that each mux sends in FSP113. Moving,
    ''' inserting or removing an item changes what the module receives.
    ''' </summary>
    Private Sub USIHighSpeedReturnChannel_Init()
        'USI High Speed Return Channel
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Clear()
        ' Index 0 is "Disabled" on all three muxes. The change handler resets the Up/Dw muxes to
        ' this index.
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("Disabled")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("AdderBlcCtrl1_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("AdderBlcCtrl2_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("SlopeLimiterC1_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("PI C1 Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("Mult Delta C1")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("Adder1Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("Adder2Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch1")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch2")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch3")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch4")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch1")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch2")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch3")
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch4")
        ' The expand button is shown but starts collapsed. The invert checkbox is hidden because
        ' FSP113 carries no invert bits.
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannel_USI1_Up.psControlName = "USI Up Sl1 Ch."

        ' The Dw list repeats the Up list item for item, so one index stands for the same source
        ' on both muxes.
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Clear()
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("Disabled")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("AdderBlcCtrl1_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("AdderBlcCtrl2_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("SlopeLimiterC1_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("PI C1 Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("Mult Delta C1")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("Adder1Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("Adder2Out")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch1")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch2")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch3")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch4")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch1")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch2")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch3")
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch4")
        ' Same display settings as the Up mux.
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannel_USI1_Dw.psControlName = "USI Dw Sl1 Ch."

        ' The main mux has the same 16 items as Up/Dw plus one more.
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Clear()
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("Disabled")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("AdderBlcCtrl1_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("AdderBlcCtrl2_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("SlopeLimiterC1_Out")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("PI C1 Out")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("Mult Delta C1")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("Adder1Out")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("Adder2Out")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch1")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch2")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch3")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch4")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch1")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch2")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch3")
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("SPI_ADC_Ext_4_Ch4")
        ' "14+14" lands at index 16. Both WriteFSP113_HS_TransferChannelCfg and the change handler
        ' test for that index.
        MuxControlUSIHighSpeedTransferChannel_USI1.pcboMuxItems.Add("14+14")
        ' Same display settings as the Up and Dw muxes.
        MuxControlUSIHighSpeedTransferChannel_USI1.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannel_USI1.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannel_USI1.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannel_USI1.psControlName = "USI Sl1 Ch."

    End Sub

    ''' <summary>
    ''' Writes only FSP113. The other registers on this form are sent by their own routines.
    ''' </summary>
    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

    ''' <summary>
    ''' Runs on both a selection change and an invert change of the main mux.
    ''' </summary>
    Private Sub MuxControlUSIHighSpeedTransferChannel_USI1_MultiplexerControlChanged(sender As Object, e As EventArgs) Handles MuxControlUSIHighSpeedTransferChannel_USI1.evt_MuxControlSelectedIndexORInvertCheckedChanged
        ' The Up/Dw muxes can only be edited in "14+14" mode, the only mode in which FSP113 sends
        ' their selections.
        If MuxControlUSIHighSpeedTransferChannel_USI1.piMuxSelectedIndex = 16 Then
            MuxControlUSIHighSpeedTransferChannel_USI1_Up.Enabled = True
            MuxControlUSIHighSpeedTransferChannel_USI1_Dw.Enabled = True
        Else
            ' Outside split mode the Up/Dw muxes are reset to "Disabled", collapsed and locked, so
            ' they keep no hidden selection when split mode is chosen again.
            MuxControlUSIHighSpeedTransferChannel_USI1_Up.piMuxSelectedIndex = 0
            MuxControlUSIHighSpeedTransferChannel_USI1_Dw.piMuxSelectedIndex = 0
            MuxControlUSIHighSpeedTransferChannel_USI1_Up.pbchk_ExpandControl = False
            MuxControlUSIHighSpeedTransferChannel_USI1_Dw.pbchk_ExpandControl = False
            MuxControlUSIHighSpeedTransferChannel_USI1_Up.Enabled = False
            MuxControlUSIHighSpeedTransferChannel_USI1_Dw.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Looks up the two measurement controls by the names "WaterMeasurementControl01" and "02" on
    ''' the water flow tab. Renaming either control makes the lookup return Nothing and the property
    ''' access throw.
    ''' </summary>
    Private Sub WaterFlowConfiguration_Init()
        Dim iCmp As Integer

        For iCmp = 1 To 2
            ' Live view starts enabled here, while chk_WaterFlowLiveView_CheckedChanged later sets
            ' it from the checkbox.
            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & iCmp.ToString("00")), WaterMeasurementControl_7_0).pbLiveViewEnabled = True
            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & iCmp.ToString("00")), WaterMeasurementControl_7_0).pbExpandControlPossible = True
            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & iCmp.ToString("00")), WaterMeasurementControl_7_0).pbchk_ExpandControl = False
        Next
    End Sub

    ''' <summary>
    ''' The sender is cast to CheckBox, so this handler only fits checkbox events.
    ''' </summary>
    Private Sub chk_WaterFlowLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged
        Dim wchk_lv As CheckBox

        wchk_lv = CType(sender, CheckBox)

        If wchk_lv.Checked Then
            wchk_lv.BackColor = ProjectWideConstants.cColorLightGreen
            wchk_lv.Text = "Live View Enabled"
        Else
            wchk_lv.BackColor = ProjectWideConstants.cColorLightCoral
            wchk_lv.Text = "Live View Disabled"
        End If

        ' Both measurement controls follow the same checkbox.
        WaterMeasurementControl01.pbLiveViewEnabled = wchk_lv.Checked
        WaterMeasurementControl02.pbLiveViewEnabled = wchk_lv.Checked

    End Sub

    ''' <summary>
    ''' Collects the threshold content and the FSP055 byte from the SPI extension control on each
    ''' hub tab, then writes FSP101 and FSP055 together.
    ''' </summary>
    Private Sub btn_WriteWaterflowConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteWaterflowConfigurationIntoModuleRAM.Click
        Dim idx As Integer
        ' The "00000000" defaults are sent when a hub tab has no SPI extension control.
        Dim sFSP101 As String() = {"00000000", "00000000"}
        Dim lFSP055 As Long()
        Dim iTab As Integer
        Dim uc_spi As uc_SPI_IO_Extension_Module_00_00

        ' Makes lFSP055 a two-element array, both elements zero, for the same no-control case.
        ReDim lFSP055(1)

        'SPI Module SPI_hub1 and SPI_hub2 and populate into WaterMeasurementControl 01 and 02
        ' -> power module address is fixed
        For idx = 1 To 2

            ' Index 1 maps to tab "tabpg_SPIHubCH1" and index 2 to "tabpg_SPIHubCH2". If a key is
            ' missing, IndexOfKey returns −1 and the Item lookup throws.
            iTab = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & idx.ToString)

            ' OfType already yields only this control type. If a tab has several such controls,
            ' the values of the last one are kept.
            For Each uc_spi In tabctl_FunctionalityCollection.TabPages.Item(iTab).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()

                If TypeOf uc_spi Is uc_SPI_IO_Extension_Module_00_00 Then
                    ' The results are stored at idx − 1, so hub 1 goes into slot 0 and hub 2 into
                    ' slot 1.
                    sFSP101(idx - 1) = uc_spi.fsGenerateFSP101Content
                    lFSP055(idx - 1) = uc_spi.flGenerateFSP055Content
                End If
            Next

        Next

        ' Hub 2 comes before hub 1 in the payload, and measurement control 02 before 01. This
        ' matches the second-before-first order used by the other registers.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlowThresholds", sFSP101(1) & sFSP101(0) & WaterMeasurementControl02.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us & WaterMeasurementControl01.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us)
        ' The FSP055 payload is the hub 2 and hub 1 bytes, the one-digit meter types of controls
        ' 02 and 01, and then the fixed values 6, 100 and 101 as two-digit fields.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP055_WaterFlowMeassurement", mod_Convert_LongToHexString(lFSP055(1), 2) & mod_Convert_LongToHexString(lFSP055(0), 2) & mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl02.piWaterFlowMeterType), 1) & mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl01.piWaterFlowMeterType), 1) & mod_Convert_LongToHexString(Convert.ToInt64(6), 2) & mod_Convert_LongToHexString(Convert.ToInt64(100), 2) & mod_Convert_LongToHexString(Convert.ToInt64(101), 2))

    End Sub

    ''' <summary>
    ''' The list order is the source index used by the data logger control. Index 0 is "Disabled",
    ''' and the entries must stay in this order.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim plstSources As List(Of String)

        ' A fresh list is built on each call, so the Clear below has nothing to remove.
        plstSources = New List(Of String)

        plstSources.Clear()
        plstSources.Add("Disabled")
        plstSources.Add("+1,2V supply")
        plstSources.Add("+2,5V supply")
        plstSources.Add("+3,3V supply")
        plstSources.Add("+5,0V supply")
        plstSources.Add("+12,0V supply")
        plstSources.Add("-12,0V supply")
        plstSources.Add("+2,75 supply (Vref)")
        ' Entries 8–11 name the four balance controller multiplexers, ordered 1_1, 1_2, 2_1, 2_2.
        plstSources.Add("MuxControlBalanceCtrl_1_1")
        plstSources.Add("MuxControlBalanceCtrl_1_2")
        plstSources.Add("MuxControlBalanceCtrl_2_1")
        plstSources.Add("MuxControlBalanceCtrl_2_2")
        plstSources.Add("Controller SetValue")
        plstSources.Add("Controller ActualValue")
        plstSources.Add("Controller SetValueDeviation")
        plstSources.Add("Controller P_Output")
        plstSources.Add("Controller I_Output")
        plstSources.Add("Controller PI_Output")
        ' Each comparator channel has raw, filtered and positive and negative threshold entries.
        ' CH5 has only the positive threshold.
        plstSources.Add("Comp. CH1 raw value")
        plstSources.Add("Comp. CH1 filtered value")
        plstSources.Add("Comp. CH1 tresh. value pos.")
        plstSources.Add("Comp. CH1 tresh. value neg.")
        plstSources.Add("Comp. CH2 raw value")
        plstSources.Add("Comp. CH2 filtered value")
        plstSources.Add("Comp. CH2 tresh. value pos.")
        plstSources.Add("Comp. CH2 tresh. value neg.")
        plstSources.Add("Comp. CH3 raw value")
        plstSources.Add("Comp. CH3 filtered value")
        plstSources.Add("Comp. CH3 tresh. value pos.")
        plstSources.Add("Comp. CH3 tresh. value neg.")
        plstSources.Add("Comp. CH4 raw value")
        plstSources.Add("Comp. CH4 filtered value")
        plstSources.Add("Comp. CH4 tresh. value pos.")
        plstSources.Add("Comp. CH4 tresh. value neg.")
        plstSources.Add("Comp. CH5 raw value")
        plstSources.Add("Comp. CH5 filtered value")
        plstSources.Add("Comp. CH5 tresh. value pos.")
        plstSources.Add("Adder 1 SumOut")
        plstSources.Add("Adder 2 SumOut")
        plstSources.Add("Waterflow 1")
        plstSources.Add("Waterflow 2")

        ' The data logger control receives this list object itself, not a copy.
        UserControl_DataLogger.plstDataLoggerEntrys = plstSources


    End Sub


#End Region

End Class
End Namespace
