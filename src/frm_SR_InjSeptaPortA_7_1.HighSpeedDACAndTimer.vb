' Builds the high-speed and DAC parts of the injection septa module form. Setup routines set the
' display and tooltip state of each multiplexer control. Button handlers turn the chosen
' multiplexer indexes and DAC settings into write requests on the USB send buffer. A periodic tick
' queues read requests for whichever tab is showing. The tick runs only while the device is open,
' no flash programming or parameter writing is active, the form is the active, non-minimized
' window, and the connected module matches the defined one. It is throttled by how full the send
' buffer is.
Imports System.Diagnostics.Eventing.Reader
Imports System.Windows.Forms.DataVisualization.Charting
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

#Region "Mandantory Interface"
#Region "Timer Execution"

#Region "Timer Execution - Set High Speed Buttons"
    '*************************************************************************************************************************
    ' 
    'Subroutine Name:           Set High Speed Buttons
    '
    'Subroutine Tasks:
    ' 
    '1) Initialize the buttons which are High Speed relevant with the texts which shall be used for thos buttons
    '
    '*************************************************************************************************************************
    Private Sub SetHS_Buttons()
        'ToolTipp info: A empty ToolTipp text does not show the ToolTipp -> it denotes that there shall be no ToolTipp

#Region "Tooltipp Sektion - HS Mux "
#Region "super USI Clock"
        ' Each mux starts collapsed with its expand button shown and the inverted-output checkbox
        ' hidden. The same pattern repeats for every mux in this routine, so a new mux should get
        ' all five property settings.
        MuxControl_HighspeedInput_A.pbExpandControlButtonVisible = True
        MuxControl_HighspeedInput_A.pbchk_ExpandControl = False
        MuxControl_HighspeedInput_A.pbInvertedOutputCheckBoxVisible = False
        MuxControl_HighspeedInput_A.psControlName = "Incoming HS Data mux A"
        MuxControl_HighspeedInput_A.psToolTip = "This multiplexer selects the high speed incoming signal"
        ' The tooltip text goes both into the control's own psToolTip property and into the form's
        ' ToolTip component. The two strings must be kept identical by hand when edited.
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_HighspeedInput_A, "This multiplexer selects the high speed incoming signal")

        MuxControl_HighspeedInput_B.pbExpandControlButtonVisible = True
        MuxControl_HighspeedInput_B.pbchk_ExpandControl = False
        MuxControl_HighspeedInput_B.pbInvertedOutputCheckBoxVisible = False
        MuxControl_HighspeedInput_B.psControlName = "Incoming HS Data mux B"
        MuxControl_HighspeedInput_B.psToolTip = "This multiplexer selects the high speed incoming signal"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_HighspeedInput_B, "This multiplexer selects the high speed incoming signal")
#End Region


#Region "ADC Related to HS Output Buffer"
        ' The ADC muxes feed the outgoing high-speed data mux, so their selections end up in the
        ' FSP061 write below, not in FSP062.
        MuxControl_HighspeedOutputADC_A.pbExpandControlButtonVisible = True
        MuxControl_HighspeedOutputADC_A.pbchk_ExpandControl = False
        MuxControl_HighspeedOutputADC_A.pbInvertedOutputCheckBoxVisible = False
        MuxControl_HighspeedOutputADC_A.psControlName = "ADC Outgoing HS Data mux A"
        MuxControl_HighspeedOutputADC_A.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the Outgoing HS Data mux"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_HighspeedOutputADC_A, "This multiplexer selects one analog to digital converted signal as possible input of the Outgoing HS Data mux")

        MuxControl_HighspeedOutputADC_B.pbExpandControlButtonVisible = True
        MuxControl_HighspeedOutputADC_B.pbchk_ExpandControl = False
        MuxControl_HighspeedOutputADC_B.pbInvertedOutputCheckBoxVisible = False
        MuxControl_HighspeedOutputADC_B.psControlName = "ADC Outgoing HS Data mux B"
        MuxControl_HighspeedOutputADC_B.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the Outgoing HS Data mux"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_HighspeedOutputADC_B, "This multiplexer selects one analog to digital converted signal as possible input of the Outgoing HS Data mux")
#End Region

#Region "USI Slave Output SEND - HS "
        ' "Up" muxes carry the upper 14 bits of the outgoing word for a USI, and "Dw" muxes carry
        ' the lower 14 bits. All four are concatenated into FSP061 by WriteHighSpeedParam.
        MuxControl_SendingHS_USI1_Up.pbExpandControlButtonVisible = True
        MuxControl_SendingHS_USI1_Up.pbchk_ExpandControl = False
        MuxControl_SendingHS_USI1_Up.pbInvertedOutputCheckBoxVisible = False
        MuxControl_SendingHS_USI1_Up.psControlName = "HS USI 1 Up"
        MuxControl_SendingHS_USI1_Up.psToolTip = "This multiplexer selects the upper 14 bits of the outgoing high speed data for the USI 1"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SendingHS_USI1_Up, "This multiplexer selects the upper 14 bits of the outgoing high speed data for the USI 1")

        MuxControl_SendingHS_USI1_Dw.pbExpandControlButtonVisible = True
        MuxControl_SendingHS_USI1_Dw.pbchk_ExpandControl = False
        MuxControl_SendingHS_USI1_Dw.pbInvertedOutputCheckBoxVisible = False
        MuxControl_SendingHS_USI1_Dw.psControlName = "HS USI 1 Dw"
        MuxControl_SendingHS_USI1_Dw.psToolTip = "This multiplexer selects the lower 14 bits of the outgoing high speed data for the USI 1"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SendingHS_USI1_Dw, "This multiplexer selects the lower 14 bits of the outgoing high speed data for the USI 1")

        MuxControl_SendingHS_USI3_Up.pbExpandControlButtonVisible = True
        MuxControl_SendingHS_USI3_Up.pbchk_ExpandControl = False
        MuxControl_SendingHS_USI3_Up.pbInvertedOutputCheckBoxVisible = False
        MuxControl_SendingHS_USI3_Up.psControlName = "HS USI 3 Up"
        MuxControl_SendingHS_USI3_Up.psToolTip = "This multiplexer selects the upper 14 bits of the outgoing high speed data for the USI 3"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SendingHS_USI3_Up, "This multiplexer selects the upper 14 bits of the outgoing high speed data for the USI 3")

        MuxControl_SendingHS_USI3_Dw.pbExpandControlButtonVisible = True
        MuxControl_SendingHS_USI3_Dw.pbchk_ExpandControl = False
        MuxControl_SendingHS_USI3_Dw.pbInvertedOutputCheckBoxVisible = False
        MuxControl_SendingHS_USI3_Dw.psControlName = "HS USI 3 Dw"
        MuxControl_SendingHS_USI3_Dw.psToolTip = "This multiplexer selects the lower 14 bits of the outgoing high speed data for the USI 3"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SendingHS_USI3_Dw, "This multiplexer selects the lower 14 bits of the outgoing high speed data for the USI 3")
#End Region
#End Region
    End Sub
#End Region

#Region "Write High Speed Parameter to MFU"
    ''' <summary>
    ''' Sends two "WR" requests to the module at strctModulePosition. Each parameter value is a
    ''' plain string concatenation of the muxes' hex-formatted selected indexes. For FSP061 the
    ''' leftmost part is USI3_Dw and the rightmost is ADC_A. Reordering the operands changes which
    ''' field each selection lands in.
    ''' </summary>
    Private Sub WriteHighSpeedParam()
        ' sCommand, iUSINr, iModuleNr, sParName, sValue
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP061_USI_Slave_1_Backchannel_InputSourceSelectionMultiplexer", MuxControl_SendingHS_USI3_Dw.f_sMuxSelectedIndexAsHexValue + MuxControl_SendingHS_USI3_Up.f_sMuxSelectedIndexAsHexValue + MuxControl_SendingHS_USI1_Dw.f_sMuxSelectedIndexAsHexValue + _
                                          MuxControl_SendingHS_USI1_Up.f_sMuxSelectedIndexAsHexValue + MuxControl_HighspeedOutputADC_B.f_sMuxSelectedIndexAsHexValue + MuxControl_HighspeedOutputADC_A.f_sMuxSelectedIndexAsHexValue)

        ' For FSP062 input mux B is placed before input mux A, so A's hex digits form the right
        ' end of the value string.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP062_USI_Slave_1_HighSpeed_InputSourceSelectionMultiplexer", MuxControl_HighspeedInput_B.f_sMuxSelectedIndexAsHexValue + MuxControl_HighspeedInput_A.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' The write is only triggered by this button. Changing a mux selection does not send anything
    ''' by itself.
    ''' </summary>
    Private Sub btn_WrHS_Param_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btn_WrHS_Param.Click
        WriteHighSpeedParam()
    End Sub

    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(sender As Object, e As EventArgs) Handles btn_DefineHS_DummyModuleUSI3.Click
        ' Passes the form's Name, not a reference, so the called routine must identify this form
        ' by that string.
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub


#End Region

#Region "Timer Execution -All relevant buttons "

    ''' <summary>
    ''' Same setup pattern as SetHS_Buttons for the four DAC channel muxes. These muxes also reset
    ''' their field background colors to the "unchanged" state, marking the shown values as not yet
    ''' edited.
    ''' </summary>
    Private Sub SetModuleCfg_Buttons()

#Region "Test and develop auto resize and arragnge"
#Region "Test and develop auto resize and arragnge - Set DAC buttons"

        ' Property order matches the HS muxes: expand button, collapsed state, inverted checkbox,
        ' name, then tooltip.
        MuxControlDAC1.pbExpandControlButtonVisible = True
        MuxControlDAC1.pbchk_ExpandControl = False
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC1.psControlName = "DAC ch1 mux"
        MuxControlDAC1.psToolTip = "This multiplexer selects DAC channel 1 input signal"
        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        ToolTip_SR_InjSepta.SetToolTip(MuxControlDAC1, "This multiplexer selects DAC channel 1 input signal")

        MuxControlDAC2.pbExpandControlButtonVisible = True
        MuxControlDAC2.pbchk_ExpandControl = False
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC2.psControlName = "DAC ch2 mux"
        MuxControlDAC2.psToolTip = "This multiplexer selects DAC channel 2 input signal"
        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        ToolTip_SR_InjSepta.SetToolTip(MuxControlDAC2, "This multiplexer selects DAC channel 2 input signal")

        MuxControlDAC3.pbExpandControlButtonVisible = True
        MuxControlDAC3.pbchk_ExpandControl = False
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC3.psControlName = "DAC ch3 mux"
        MuxControlDAC3.psToolTip = "This multiplexer selects DAC channel 3 input signal"
        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()
        ToolTip_SR_InjSepta.SetToolTip(MuxControlDAC3, "This multiplexer selects DAC channel 3 input signal")

        MuxControlDAC4.pbExpandControlButtonVisible = True
        MuxControlDAC4.pbchk_ExpandControl = False
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC4.psControlName = "DAC ch4 mux"
        MuxControlDAC4.psToolTip = "This multiplexer selects DAC channel 4 input signal"
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()
        ToolTip_SR_InjSepta.SetToolTip(MuxControlDAC4, "This multiplexer selects DAC channel 4 input signal")
#End Region
#End Region
    End Sub
#End Region

#Region "Timer Execution -DAC Leave Event"
    ''' <summary>
    ''' Shared Leave handler for the four DAC gain text boxes. It validates and reformats the text
    ''' only after the form has finished loading, so initial value loading is not checked.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(sender As Object, e As EventArgs) Handles tbo_DACGain_1.Leave, _
                                                                                       tbo_DACGain_2.Leave, _
                                                                                       tbo_DACGain_3.Leave, _
                                                                                       tbo_DACGain_4.Leave
        'local triggered subroutine level declarations
        Dim ctl_ThisTextBox As TextBox
        Dim sString As String
        ' The assignment relies on an implicit conversion from Object. It works because only
        ' TextBox Leave events are wired to this handler.
        ctl_ThisTextBox = sender

        ' Drops the first four characters of the control name (the "tbo_" prefix). For
        ' "tbo_DACGain_1" (13 characters), Right keeps 9, giving "DACGain_1". That label is used
        ' in the validation message and the caption.
        sString = Microsoft.VisualBasic.Right(ctl_ThisTextBox.Name, Len(ctl_ThisTextBox.Name) - 4)

        ' The gain limits dMinDACGainValue and dMaxDACGainValue bound the value, and the result is
        ' formatted as "0.0000". Out-of-range or non-numeric input is handled inside
        ' mod_Strings_CheckAndFormatValue, and its return replaces the text.
        If bFormCompletelyLoaded Then
            ctl_ThisTextBox.Text = mod_Strings_CheckAndFormatValue(ctl_ThisTextBox.Text, dMaxDACGainValue, dMinDACGainValue, _
                                                                   "The " & sString & " value must not", "", "0.0000", "DAC " & sString, False)
        End If
    End Sub

    ''' <summary>
    ''' Offset counterpart of the gain handler. It uses the same name trimming, so "tbo_DACOffset_2"
    ''' becomes "DACOffset_2", checked against the offset limits instead.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(sender As Object, e As EventArgs) Handles tbo_DACOffset_1.Leave, _
                                                                                         tbo_DACOffset_2.Leave, _
                                                                                         tbo_DACOffset_3.Leave, _
                                                                                         tbo_DACOffset_4.Leave
        'local triggered subroutine level declarations
        Dim ctl_ThisTextBox As TextBox

        Dim sString As String
        ctl_ThisTextBox = sender

        sString = Microsoft.VisualBasic.Right(ctl_ThisTextBox.Name, Len(ctl_ThisTextBox.Name) - 4)

        ' As with gain, nothing is checked before bFormCompletelyLoaded is True, and the text is
        ' replaced by the formatted result.
        If bFormCompletelyLoaded Then ctl_ThisTextBox.Text = mod_Strings_CheckAndFormatValue(ctl_ThisTextBox.Text, dMaxDACOffsetValue, dMinDACOffsetValue, _
                                                                   "The " & sString & " value must not", "", "0.0000", "DAC " & sString, False)
    End Sub

    ''' <summary>
    ''' Handles a Click event with no parameters, which Visual Basic accepts through relaxed
    ''' delegate conversion. It only forwards to WriteDAC_Settings.
    ''' </summary>
    Private Sub SetDACConfiguartion() Handles btn_WriteDACConfiguartion.Click
        WriteDAC_Settings()
    End Sub
#End Region

#Region "Timer Execution - Timer_Timer handling "
    '###################################################################################################################################
    '   Subroutine Tasks Listed in This subroutine:
    '1) Check if required for the current frm buttons execution
    '2) Execute the buttons
    '   
    '
    '###################################################################################################################################

    '
    ' Bevor der Timer_Tick ausgeführt wird, muss das Programm wissen, wo das Fenster auf dem Screen steht und
    ' welches der aktive Tab ist.
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer100ms.Tick
        ' All three global conditions must hold on each tick; otherwise the tick does nothing at
        ' all. This keeps polling reads out of the buffer during flash programming or while
        ' parameters are being written.
        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

            ' Throttles polling by buffer load. With the buffer at 30 percent, the counter climbs
            ' from 0 to 30 over 30 skipped ticks, and the 31st tick resets it and runs. At 0
            ' percent every tick runs.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then 'run timer if empty (empty =0)
                iSkipTimerExecutionCounter = 0
            Else
                ' Each skipped tick increments the counter and returns. The counter is compared
                ' again on the next tick against the fill level at that moment, which may have
                ' changed.
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                Exit Sub
            End If

            ' Polls only when this form is visible and is the active window. The module's
            ' attribute flags must also have the bMIA_ConnectedAndDefinedModuleDoMatch bit set, so
            ' a mismatched module is never polled.
            If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then

                ' The selected tab decides which parameter group is read. Tabs not listed here
                ' cause no reads.
                Select Case TabControl.SelectedTab.Name

                    ' The environment tab queues seven reads, covering status, serial number,
                    ' supply, potentiometers, comparators, temperatures and the HS ADC value. It
                    ' does so only while its live-view box is checked.
                    Case TabEnvironmentData.Name
                        If chk_EnvironmentLiveView.Checked Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring_USI_Slave_1", "")

                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_HS_ADC_Value_USI_Slave_1", "")
                        End If

                    Case TabInterlockConfiguration.Name
                        ' Always true here, because the outer condition already excludes the
                        ' minimized state.
                        If Me.WindowState <> FormWindowState.Minimized Then
                            If InterlocklistControl.pbchk_LiveView_Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks_USI_Slave_1", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable_USI_Slave_1", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues_USI_Slave_1", "")

                                ' Refreshes every interlock bit in the list control. For each bit,
                                ' the property values must be set before
                                ' CopyInterlockActualValuesIntoInterlockList is called, because
                                ' that call reads them for the row given by piInterlockBitIndex.
                                For iBitIndex As Integer = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
                                    Select Case iBitIndex
                                        ' Even bits map to a comparator's positive threshold, at
                                        ' index iBitIndex / 2. For example, bit 4 uses comparator
                                        ' 2. The division is exact for even values.
                                        Case 0, 2, 4, 6, 8, 10, 12 'bits over the comparators
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(iBitIndex / 2).dPosAdjustedThresholdValue
                                        Case 1, 3, 5, 7, 9, 11 'bits over the comparators
                                            ' Odd bits map to the negative threshold of comparator
                                            ' (iBitIndex - 1) / 2, so bit 5 also uses comparator
                                            ' 2. Bits above 12 set no comparator value, and the
                                            ' property keeps whatever the previous bit assigned.
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule((iBitIndex - 1) / 2).dNegAdjustedThresholdValue
                                    End Select
                                    ' Pending, memorized and hardware-jumper states come from
                                    ' FriendClass_strctInterlockData at the same bit index.
                                    InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(iBitIndex).bInterlockNotPending
                                    InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(iBitIndex).bInterlockNotMemorized
                                    InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(iBitIndex).bInterlockArmedByHWJumperActualValue

                                    InterlocklistControl.piInterlockBitIndex = iBitIndex

                                    InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()
                                Next iBitIndex
                                ' The list is redrawn once after all bits are copied, not once per
                                ' bit.
                                InterlocklistControl.RefreshInterlockList()
                            End If
                        End If

                    ' The controller tab queues reads for two mux/ADC comparator parameters and
                    ' five controller value sets, only while its own live-view box is checked.
                    Case TabControllerConfiguration.Name
                        If chk_ControllerLiveView.Checked Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP068_Mux_C_3_4_ADC_CompVal_DorF_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Mux_C_1_2_ADC_CompVal_DorF_USI_Slave_1", "")

                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller1_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller2_Values", "")

                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_Controller3_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP119_Controller4_Values", "")

                        End If
                End Select
            End If
        End If
    End Sub
#End Region
#End Region
#End Region
End Class
End Namespace
