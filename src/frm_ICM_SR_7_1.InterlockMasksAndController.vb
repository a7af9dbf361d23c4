' Configures the module's interlock masks, interlock multiplexer bits and input digital filters,
' and sets up the controller-path controls on this form. Interlock data is read through
' InterlocklistControl as a shared cursor: code sets piInterlockBitIndex, then calls
' ReadInterlockDataFromInterlockList(-1) so the p* properties describe that interlock, and writes
' changes back with CopyInterlockIntoInterlockList. The write routines turn those properties into
' bit masks or scaled delay counts, then into fixed-width hex strings. They queue them with
' mod_Events_WriteIntoUSBSendBuffer, addressed by the module's USI and module numbers. Leave
' handlers range-check and reformat text entries once bFormCompletelyLoaded is set, and the unit
' combo boxes re-run those checks when the unit changes.
Imports ACU_Controls
Imports NationalInstruments.NI4882


Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Queues the three interlock registers in a fixed order: the mask register first, then the
    ''' multiplexer bit selection, then the digital filter settings, all taken from the current
    ''' interlock list and filter text boxes.
    ''' </summary>
    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()
        WriteFSP094_DigitalFilterSettings()
    End Sub

    ''' <summary>
    ''' Shared Leave handler for both filter delay boxes. The electrical and water flow boxes also
    ''' have their own Leave handlers on the same events, which do the range check. This one only
    ''' enforces the 10 us step when the unit is microseconds.
    ''' </summary>
    Private Sub tbo_xxxDigitalFilterDelayValue_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave, tbo_ElectricalInterlockDigitalFilterDelayValue.Leave
        Dim tbo_xxxDigitalFilterDelayValue As TextBox = sender
        ' Drops the four-character "tbo_" prefix. For example,
        ' "tbo_WaterFlowInterlockDigitalFilterDelayValue" becomes
        ' "WaterFlowInterlockDigitalFilterDelayValue", which is then used to build the matching
        ' combo box name.
        Dim xxxDigitalFilterDelayValue As String = mod_Functions_StringRight(tbo_xxxDigitalFilterDelayValue.Name, tbo_xxxDigitalFilterDelayValue.Name.Length - 4)
        ' The combo box is looked up on the tab page that is the text box's parent, so the text
        ' box and its unit combo box must sit directly on the same tab page, and that page's Name
        ' must be its key in the tab control.
        Dim TabPageNumber As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(CType(sender, System.Windows.Forms.Control).Parent.Name)
        Dim TimeUnitComboBoxName As String = "cbo_" & xxxDigitalFilterDelayValue & "TimeUnit"
        Dim DigFilterValue As Double
        ' Text that is not a number is left untouched here; the range-checking Leave handler deals
        ' with it.
        If Not Double.TryParse(tbo_xxxDigitalFilterDelayValue.Text, DigFilterValue) Then Exit Sub

        ' Index 0 of the unit combo box is microseconds. Other units are not rounded, because the
        ' hardware count is in 10 us steps and ms or s entries are checked only by the range
        ' handlers.
        If CType(tabctl_FunctionalityCollection.TabPages(TabPageNumber).Controls.Item(TimeUnitComboBoxName), ComboBox).SelectedIndex = 0 Then
            '   "us"
            Dim TimeUnit As String = CType(tabctl_FunctionalityCollection.TabPages(TabPageNumber).Controls.Item(TimeUnitComboBoxName), ComboBox).SelectedItem.ToString
            ' Rounds to the nearest multiple of 10. For example, 1234 becomes 123.4, then 123,
            ' then 1230. Math.Round defaults to rounding halves to even, so 125 gives 12.5, then
            ' 12, then 120, while 135 gives 140.
            Dim DigFilterValueModified As Double = Math.Round(DigFilterValue / 10.0, 0) * 10
            ' Any remainder, including a fractional one such as 1230.5 Mod 10 = 0.5, counts as
            ' true, so the user is told that the value changed.
            If Convert.ToBoolean(DigFilterValue Mod 10) Then
                ' Round the value
                ShowMessage.ShowMessage.ShowMsg("Only multiples of 10us are allowed as a selection." & vbNewLine & _
                       "Therefore the input value " & DigFilterValue.ToString & TimeUnit & " is rounded to " & _
                       DigFilterValueModified.ToString & TimeUnit, _
                       ShowMessage.ShowMsgImage.Info, "Value is rounded ", "Microsoft Sans Serif", 8)
            End If
            ' Written back even when the value was already a multiple of 10, which also normalises
            ' its text format.
            tbo_xxxDigitalFilterDelayValue.Text = DigFilterValueModified.ToString
        End If
    End Sub


    ''' <summary>
    ''' Builds the digital filter register. It has two enable masks, one bit per interlock of type 2
    ''' and one per interlock of type 4, plus two delay counts in units of 10 us. The payload is 3
    ''' hex digits of the type 4 mask, 5 digits of the water flow delay, 4 digits of the type 2
    ''' mask, then 4 digits of the electrical delay.
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        ' 0x15 0x5E
        ' FSP094.8_InterlockDigilatFilterEN | FSP094.7.6 FSP094.5.4 FSP094.3.2.1.0 FSP094.B3 FSP094.B2 FSP094.B1 FSP094.B0
        ' [0]: 0x0.0                        | 0                      0xE_6A43        0             0x4E20    0x2D0
        ' [0]: maskID {0 = ICM##, 1 = ICM_SM} | xxxx InterlockType {0}| DigitalFilterTime{0-655,35ms}
        ' [0]: maskID {0 = ICM##, 1 = ICM_SM} | Secondary InterlockType | WaterflowInterlock{0-2621,43ms} | ElectricalInterlock{0-655,35ms}

        Dim idx As Integer = 0

        ' Bit positions count only interlocks of the matching type. The third type 2 interlock in
        ' the list gets bit 2, whatever its index in the full list.
        Dim PrimaryDigitalFilterBitPosition As Integer = 0
        Dim PrimaryDigitalFilterEnableBitMask As Long = 0
        ' 4 hex digits hold at most 0xFFFF = 65535 counts, which is 655.35 ms at 10 us per count.
        Dim ElectricalInterlockDigitalFilterDelayValue As Long = 0 '  = {0-65535}  {0us-655,35ms}
        ' 5 hex digits could hold more, but the water flow entry is limited to 262143 counts,
        ' which is 2621.43 ms at 10 us per count.
        Dim WaterflowInterlockDigitalFilterDelayValue As Long = 0 '   = {0-262143} {0us-2621,43ms}

        Dim SecondaryDigitalFilterBitPosition As Integer = 0
        Dim SecondaryDigitalFilterEnableBitMask As Long = 0
        Dim DigitalFilterDelayValue As Double


        ' Moves the shared cursor over every module interlock. After the loop, piInterlockBitIndex
        ' is left at the last index.
        For idx = 0 To ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = idx
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)


            ' The inverted enable flag is passed, so the bit this adds depends on the filter being
            ' disabled rather than enabled.
            If InterlocklistControl.piInterlockType = 2 Then
                ' Water flow interlock', the primary digital filter will be relevant for the web flow interlock
                PrimaryDigitalFilterEnableBitMask += mod_Functions_GenerateBitValue(PrimaryDigitalFilterBitPosition, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                ' Advances only for type 2 interlocks, so these bits are packed with no gaps for
                ' interlocks of other types.
                PrimaryDigitalFilterBitPosition += 1
            End If


            ' Same packing as for type 2, with its own counter, for interlocks of type 4.
            If InterlocklistControl.piInterlockType = 4 Then
                SecondaryDigitalFilterEnableBitMask += mod_Functions_GenerateBitValue(SecondaryDigitalFilterBitPosition, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                SecondaryDigitalFilterBitPosition += 1
            End If
        Next

        ' The text is expected to be numeric, as left by the range-checking Leave handler. Both
        ' branches convert the value to 10 us counts: 655350 us / 10 = 65535, and 655.35 ms * 100
        ' = 65535.
        DigitalFilterDelayValue = Convert.ToDouble(tbo_ElectricalInterlockDigitalFilterDelayValue.Text)
        If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            ' "us"
            DigitalFilterDelayValue /= 10.0
        ElseIf cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            ' "ms"
            DigitalFilterDelayValue *= 100
        End If
        ' Convert.ToInt64 rounds to the nearest integer with halves to even, so 15 us (1.5 counts)
        ' becomes 2 and 25 us (2.5 counts) also becomes 2.
        ElectricalInterlockDigitalFilterDelayValue = Convert.ToInt64(DigitalFilterDelayValue)


        ' Same conversion for the water flow delay, with seconds as a third unit. For example,
        ' 2.62143 s * 100000 = 262143 counts, which equals 2621.43 ms * 100.
        DigitalFilterDelayValue = Convert.ToDouble(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text)
        If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            ' "us"
            DigitalFilterDelayValue /= 10.0
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            ' "ms"
            DigitalFilterDelayValue *= 100
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
            ' "s"
            DigitalFilterDelayValue *= 100000
        End If
        WaterflowInterlockDigitalFilterDelayValue = Convert.ToInt64(DigitalFilterDelayValue)

        ' Field order in the payload matters: the type 4 mask, the water flow delay, the type 2
        ' mask, then the electrical delay. Each hex string is given a fixed width so the fields
        ' line up.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP094_InputFilterDelay", _
                                          mod_Convert_LongToHexString(SecondaryDigitalFilterEnableBitMask, _
                                                                      3) & _
                                          mod_Convert_LongToHexString(WaterflowInterlockDigitalFilterDelayValue, 5) & _
                                          mod_Convert_LongToHexString(PrimaryDigitalFilterEnableBitMask, _
                                                                      4) & _
                                          mod_Convert_LongToHexString(ElectricalInterlockDigitalFilterDelayValue, 4))
    End Sub

    ''' <summary>
    ''' Range-checks the electrical filter delay from 0 up to the limit for the chosen unit, and
    ''' reformats it. Before the form has fully loaded, the text is left as set.
    ''' </summary>
    Private Sub tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_ElectricalInterlockDigitalFilterDelayValue.Leave
        If bFormCompletelyLoaded Then
            ' The default is microseconds: 655350 us is the 65535-count limit at 10 us per count.
            ' Any unit index other than 1 keeps these microsecond settings.
            Dim iElectricalDigitalFilterDelayValue As Double = 655350
            Dim sElectricalDigitalFilterDelayUnit As String = "us"
            Dim sElectricalDigitalFilterDelayFormatString As String = "0"

            ' For milliseconds the same limit is 655.35, shown with two decimals, which is the 10
            ' us resolution in ms.
            If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                ' "ms"
                iElectricalDigitalFilterDelayValue = 655.35
                sElectricalDigitalFilterDelayUnit = "ms"
                sElectricalDigitalFilterDelayFormatString = "0.00"
            End If

            ' The name without its "tbo_" prefix names the field in the check's message and
            ' caption.
            Dim sElectricalDigitalFilterDelayText As String = mod_Functions_StringRight(tbo_ElectricalInterlockDigitalFilterDelayValue.Name, tbo_ElectricalInterlockDigitalFilterDelayValue.Name.Length - 4)

            ' The arguments are the text, the upper limit, the lower limit of 0, the message
            ' start, the unit, and the format. The result replaces the box text, so a value
            ' outside the range or in another format is corrected here.
            tbo_ElectricalInterlockDigitalFilterDelayValue.Text = mod_Strings_CheckAndFormatValue( _
                tbo_ElectricalInterlockDigitalFilterDelayValue.Text, _
                iElectricalDigitalFilterDelayValue, _
                0, _
                "The """ & sElectricalDigitalFilterDelayText & """ must not", _
                sElectricalDigitalFilterDelayUnit, _
                sElectricalDigitalFilterDelayFormatString, _
                sElectricalDigitalFilterDelayText, _
                False)

        End If
    End Sub

    ''' <summary>
    ''' Range-checks the water flow filter delay. It works like the electrical check, but has three
    ''' units and a 262143-count limit.
    ''' </summary>
    Private Sub tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave
        If bFormCompletelyLoaded Then
            ' The microsecond limit is 2621430 us, which is 262143 counts of 10 us each.
            Dim iWaterDigitalFilterDelayValue As Double = 2621430
            Dim sWaterDigitalFilterDelayUnit As String = "us"
            Dim sWaterDigitalFilterDelayFormatString As String = "0"
            If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                ' "ms"
                iWaterDigitalFilterDelayValue = 2621.43
                sWaterDigitalFilterDelayUnit = "ms"
                sWaterDigitalFilterDelayFormatString = "0.00"
            ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
                ' "s"
                iWaterDigitalFilterDelayValue = 2.62143
                sWaterDigitalFilterDelayUnit = "s"
                sWaterDigitalFilterDelayFormatString = "0.00000"
            End If


            Dim sWaterDigitalFilterDelayText As String = mod_Functions_StringRight(tbo_WaterFlowInterlockDigitalFilterDelayValue.Name, tbo_WaterFlowInterlockDigitalFilterDelayValue.Name.Length - 4)

            tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = mod_Strings_CheckAndFormatValue( _
                tbo_WaterFlowInterlockDigitalFilterDelayValue.Text, _
                iWaterDigitalFilterDelayValue, _
                0, _
                "The """ & sWaterDigitalFilterDelayText & """ must not", _
                sWaterDigitalFilterDelayUnit, _
                sWaterDigitalFilterDelayFormatString, _
                sWaterDigitalFilterDelayText, _
                False)
        End If
    End Sub

    ''' <summary>
    ''' Changing the unit changes the allowed maximum and the format, so the current text is checked
    ''' again against the new unit. The handler does not use its sender, so passing Me is enough.
    ''' </summary>
    Private Sub cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        ' Refresh the Checking of the Entry
        tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(Me, System.EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Same re-check for the water flow unit. Only the range handler is called here, not the shared
    ''' 10 us rounding handler.
    ''' </summary>
    Private Sub cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        ' Refresh the Checking of the Entry
        tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(Me, System.EventArgs.Empty)
    End Sub


    ''' <summary>
    ''' Builds three masks with one bit per module interlock index: capture pending, capture
    ''' memorized and conditionally enabled. Each mask is sent as 12 hex digits. The pending and
    ''' memorized bits use the inverted capture flags, while the conditional enable bit uses the
    ''' flag as it is.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim piInterlockCapturePendingMask As Long = 0
        Dim piInterlockCaptureMemorizedMask As Long = 0
        Dim piInterlockConditionallyEnabledMask As Long = 0
        Dim idx As Integer = 0

        For idx = 0 To ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = idx
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' The condition reduces to: the opto extension box is unchecked and the index is 32 to
            ' 35. For those four interlocks, the stored flags are ignored and a fixed bit value is
            ' used in all three masks.
            If chk_OptoExtensionModuleConnected.Checked = False And idx > 31 And chk_OptoExtensionModuleConnected.Checked = False And idx < 36 Then
                piInterlockCapturePendingMask += mod_Functions_GenerateBitValue(idx, True) 'pbCapturePendingInterlock = True (thick)
                piInterlockCaptureMemorizedMask += mod_Functions_GenerateBitValue(idx, True) 'pbCaptureMemorizedInterlock = True (thick)
                piInterlockConditionallyEnabledMask += mod_Functions_GenerateBitValue(idx, True) 'pbInterlockConditionallyEnabled = True(thick)

            Else
                ' Unlike the type-packed filter masks, bit positions here equal the interlock
                ' index, so bit n always belongs to interlock n.
                piInterlockCapturePendingMask += mod_Functions_GenerateBitValue(idx, Not InterlocklistControl.pbCapturePendingInterlock)
                piInterlockCaptureMemorizedMask += mod_Functions_GenerateBitValue(idx, Not InterlocklistControl.pbCaptureMemorizedInterlock)
                piInterlockConditionallyEnabledMask += mod_Functions_GenerateBitValue(idx, InterlocklistControl.pbInterlockConditionallyEnabled)

            End If
        Next


        ' The new interlock model adds the conditional enable mask as the first 12-digit field,
        ' giving 36 hex digits. The old model sends only the memorized mask and then the pending
        ' mask, 24 hex digits in all.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                              "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(piInterlockConditionallyEnabledMask, 12) & _
                                              mod_Convert_LongToHexString(piInterlockCaptureMemorizedMask, 12) & _
                                              mod_Convert_LongToHexString(piInterlockCapturePendingMask, 12))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                              "FSP011_ModuleInterlocksMask_n", _
                                              mod_Convert_LongToHexString(piInterlockCaptureMemorizedMask, 12) & _
                                              mod_Convert_LongToHexString(piInterlockCapturePendingMask, 12))
        End If

    End Sub


    ''' <summary>
    ''' Sends the interlock bit numbers chosen for the main contactor, PSS and external controller
    ''' lock, in that order, as 2 hex digits each. Each is passed through
    ''' mod_Functions_CheckSmallerZero before conversion.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP064_InterlockSelectMUX", _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

    ''' <summary>
    ''' Adds or removes the four extension interlocks, indexes 32 to 35, from the list. Each is read
    ''' through the shared cursor, changed, then written back. The list is redrawn once after all
    ''' four are done.
    ''' </summary>
    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged
        Dim idx As Integer

        For idx = 32 To 35

            InterlocklistControl.piInterlockBitIndex = idx
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' An interlock is marked in use exactly when the extension module box is checked.
            InterlocklistControl.pbInterlockBitIsInUse = chk_OptoExtensionModuleConnected.Checked

            If (chk_OptoExtensionModuleConnected.Checked) Then
                ' Connecting the module gives these interlocks type 3 and keeps their other flags.
                ' Disconnecting clears the type and all capture, filter and conditional enable
                ' flags, so no leftover settings remain on unused bits.
                InterlocklistControl.piInterlockType = 3
            Else
                InterlocklistControl.piInterlockType = 0
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If

            ' Special function lists are updated before the interlock is copied back, while the
            ' cursor still holds this interlock's changed data.
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            InterlocklistControl.CopyInterlockIntoInterlockList()
        Next

        ' Redrawing after the loop rather than inside it draws the list once for all four changes.
        InterlocklistControl.DrawInterlockListNew()
        InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(35)
    End Sub

    ''' <summary>
    ''' When the interlock list changes, the display names of interlocks 0, 2, 4, 6 and 8 are copied
    ''' into the five comparator channel labels. The shared cursor is left at index 8, so other code
    ''' must set piInterlockBitIndex before reading.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        InterlocklistControl.piInterlockBitIndex = 0
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH1.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH2.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH3.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH4.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH5.Text = InterlocklistControl.psInterlockTFTDisplayedName


    End Sub


    ''' <summary>
    ''' Fills each multiplexer control's item list and sets its expand, inverted-output and name
    ''' settings. It also sets up the water measurement, slope limiter, PI controller and
    ''' synchronisation controls. Each list is cleared before it is filled, so calling this again
    ''' does not duplicate items.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()

        '*****Balance Controller 1/1 In 1 Mux Control ******
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Clear()
        ' The balance adder inputs offer Disabled, a set value (A for input 1, B for input 2) and
        ' the four channels of external ADC 3, in that order.
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("Disabled")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch1")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch2")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch3")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch4")
        MuxControlBalanceCtrl_1_1.pbExpandControlButtonVisible = True
        MuxControlBalanceCtrl_1_1.pbchk_ExpandControl = False
        MuxControlBalanceCtrl_1_1.pbInvertedOutputCheckBoxVisible = False
        MuxControlBalanceCtrl_1_1.psControlName = "Balance Ctrl Adder 1 input 1"
        '*****Balance Controller 1/2 In 2 Mux Control ******
        MuxControlBalanceCtrl_1_2.pcboMuxItems.Clear()
        MuxControlBalanceCtrl_1_2.pcboMuxItems.Add("Disabled")
        MuxControlBalanceCtrl_1_2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlBalanceCtrl_1_2.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch1")
        MuxControlBalanceCtrl_1_2.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch2")
        MuxControlBalanceCtrl_1_2.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch3")
        MuxControlBalanceCtrl_1_2.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch4")
        MuxControlBalanceCtrl_1_2.pbExpandControlButtonVisible = True
        MuxControlBalanceCtrl_1_2.pbchk_ExpandControl = False
        MuxControlBalanceCtrl_1_2.pbInvertedOutputCheckBoxVisible = False
        MuxControlBalanceCtrl_1_2.psControlName = "Balance Ctrl Adder 1 input 2"

        '*****Balance Controller 2/1 In 1 Mux Control ******
        MuxControlBalanceCtrl_2_1.pcboMuxItems.Clear()
        MuxControlBalanceCtrl_2_1.pcboMuxItems.Add("Disabled")
        MuxControlBalanceCtrl_2_1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlBalanceCtrl_2_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch1")
        MuxControlBalanceCtrl_2_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch2")
        MuxControlBalanceCtrl_2_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch3")
        MuxControlBalanceCtrl_2_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch4")
        MuxControlBalanceCtrl_2_1.pbExpandControlButtonVisible = True
        MuxControlBalanceCtrl_2_1.pbchk_ExpandControl = False
        MuxControlBalanceCtrl_2_1.pbInvertedOutputCheckBoxVisible = False
        MuxControlBalanceCtrl_2_1.psControlName = "Balance Ctrl Adder 2 input 1"
        '*****Balance Controller 2/2 In 2 Mux Control ******
        MuxControlBalanceCtrl_2_2.pcboMuxItems.Clear()
        MuxControlBalanceCtrl_2_2.pcboMuxItems.Add("Disabled")
        MuxControlBalanceCtrl_2_2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlBalanceCtrl_2_2.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch1")
        MuxControlBalanceCtrl_2_2.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch2")
        MuxControlBalanceCtrl_2_2.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch3")
        MuxControlBalanceCtrl_2_2.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch4")
        MuxControlBalanceCtrl_2_2.pbExpandControlButtonVisible = True
        MuxControlBalanceCtrl_2_2.pbchk_ExpandControl = False
        MuxControlBalanceCtrl_2_2.pbInvertedOutputCheckBoxVisible = False
        MuxControlBalanceCtrl_2_2.psControlName = "Balance Ctrl Adder 2 input 2"

        '*****Adder 1 In 1 Mux Control ******
        MuxControlAdder1_1.pcboMuxItems.Clear()
        ' The four adder inputs share one list, and unlike the balance inputs they show the
        ' inverted-output check box.
        MuxControlAdder1_1.pcboMuxItems.Add("Disabled")
        MuxControlAdder1_1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlAdder1_1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlAdder1_1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        MuxControlAdder1_1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlAdder1_1.pcboMuxItems.Add("SlopeLimiterC1Out")
        MuxControlAdder1_1.pbExpandControlButtonVisible = True
        MuxControlAdder1_1.pbchk_ExpandControl = False
        MuxControlAdder1_1.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder1_1.psControlName = "Adder 1 In 1"

        '*****Adder 1 In 2 Mux Control ******
        MuxControlAdder1_2.pcboMuxItems.Clear()
        MuxControlAdder1_2.pcboMuxItems.Add("Disabled")
        MuxControlAdder1_2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlAdder1_2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlAdder1_2.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        MuxControlAdder1_2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlAdder1_2.pcboMuxItems.Add("SlopeLimiterC1Out")
        MuxControlAdder1_2.pbExpandControlButtonVisible = True
        MuxControlAdder1_2.pbchk_ExpandControl = False
        MuxControlAdder1_2.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder1_2.psControlName = "Adder 1 In 2"

        '*****Adder 2 In 1 Mux Control ******
        MuxControlAdder2_1.pcboMuxItems.Clear()
        MuxControlAdder2_1.pcboMuxItems.Add("Disabled")
        MuxControlAdder2_1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlAdder2_1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlAdder2_1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        MuxControlAdder2_1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlAdder2_1.pcboMuxItems.Add("SlopeLimiterC1Out")
        MuxControlAdder2_1.pbExpandControlButtonVisible = True
        MuxControlAdder2_1.pbchk_ExpandControl = False
        MuxControlAdder2_1.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder2_1.psControlName = "Adder 2 In 1"

        '*****Adder 2 In 2 Mux Control ******
        MuxControlAdder2_2.pcboMuxItems.Clear()
        MuxControlAdder2_2.pcboMuxItems.Add("Disabled")
        MuxControlAdder2_2.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlAdder2_2.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlAdder2_2.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        MuxControlAdder2_2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlAdder2_2.pcboMuxItems.Add("SlopeLimiterC1Out")
        MuxControlAdder2_2.pbExpandControlButtonVisible = True
        MuxControlAdder2_2.pbchk_ExpandControl = False
        MuxControlAdder2_2.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder2_2.psControlName = "Adder 2 In 2"

        ' The PWM control's field colours are reset so that none shows as changed after setup.
        SR_Control_PWM_Gen.pbchk_ExpandControl = False
        SR_Control_PWM_Gen.psControlName = "SR PWM Control"
        SR_Control_PWM_Gen.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' Handles channels 1 and 2. The "00" format builds the control names
        ' "WaterMeasurementControl01" and "WaterMeasurementControl02", which must exist on the
        ' water flow tab page, or the cast fails.
        Dim iWaterChannel As Integer = 1

        Do Until iWaterChannel >= 3

            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & iWaterChannel.ToString("00")), WaterMeasurementControl_7_0).pbLiveViewEnabled = True
            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & iWaterChannel.ToString("00")), WaterMeasurementControl_7_0).pbExpandControlPossible = True
            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & iWaterChannel.ToString("00")), WaterMeasurementControl_7_0).pbchk_ExpandControl = False

            iWaterChannel += 1
        Loop


        ' The high-speed transfer channel offers Disabled and then fourteen internal or ADC
        ' signals.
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

        MuxControlUSIHighSpeedTransferChannel_USI1.pbExpandControlButtonVisible = True
        MuxControlUSIHighSpeedTransferChannel_USI1.pbchk_ExpandControl = False
        MuxControlUSIHighSpeedTransferChannel_USI1.pbInvertedOutputCheckBoxVisible = False
        MuxControlUSIHighSpeedTransferChannel_USI1.psControlName = "USI Sl1 Ch."

        ' The expand flag is set before chk_ExpandControl_DoWork and ps_ExpertModeCheck are
        ' called, so those calls see the collapsed state. The field colours are reset last.
        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        SlopeLimiterControl_C1.psControlName = "Slope limiter"
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.ps_ExpertModeCheck()
        SlopeLimiterControl_C1.pbLiveViewEnabled = False
        SlopeLimiterControl_C1.pbchk_ExpertModeVisible = False
        SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()


        ' ********************* PI Controller 1 ********************
        PiControllerControl1.pbchk_ExpandControl = False
        PiControllerControl1.psControlName = "PI Controller 1"
        PiControllerControl1.pbStaticValueOutComparatorEnable = False
        PiControllerControl1.pbchk_ExpertMode_Visible = False

        muxc_ICM_SR_D63_OptSigSel.pcboMuxItems.Clear()
        muxc_ICM_SR_D63_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_ICM_SR_D63_OptSigSel.pcboMuxItems.Add("Reset")
        muxc_ICM_SR_D63_OptSigSel.pbExpandControlButtonVisible = True
        muxc_ICM_SR_D63_OptSigSel.pbchk_ExpandControl = False
        muxc_ICM_SR_D63_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_ICM_SR_D63_OptSigSel.psControlName = "ICM_LastOptOut"
        ' The same text is set on the control's own tooltip property and on the form's ToolTip
        ' component.
        muxc_ICM_SR_D63_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset"
        ToolTip_ICMIII.SetToolTip(muxc_ICM_SR_D63_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset")
        chk_SourceThreePhaseSyncIsInternal.Checked = False
        ' The delay starts disabled: the value is 0, and the value box and its unit label are
        ' hidden, so no delay entry shows until the box is enabled.
        chk_EnDelay.Checked = False
        chk_EnDelay.Text = "Disabled"
        tbo_USI1HS_DelayVal.Text = "0"

        tbo_USI1HS_DelayVal.Visible = False
        lbl_10ns.Visible = False
        chk_EnDelay.BackColor = ProjectWideConstants.cColorLightCoral

        ' Runs the sync source handler once to apply the unchecked state set just above. It is
        ' called with a Nothing sender, so that handler must not depend on its sender.
        chk_SourceThreePhaseSync_CheckedChanged(Nothing, System.EventArgs.Empty)

        ' CheckedChanged fires only when the value changes. Setting True and then False makes the
        ' handler run with False even if the box was already unchecked. This resets the output
        ' labels and turns live view off on the controls.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False

    End Sub


    ''' <summary>
    ''' Turns live view on or off together for the balance and adder multiplexers, the difference
    ''' multiplier and the PI controller. The slope limiter and the transfer channel multiplexer are
    ''' not switched here.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        Dim chk_SenderLiveView As CheckBox = sender

        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
            ' With live view off, the output labels show placeholders instead of the last values
            ' read.
            lbl_balanceAdder1_out.Text = "- - -"
            lbl_balanceAdder2_out.Text = "- - -"
            lbl_Adder1SumOut.Text = "- - -"
            lbl_Adder2SumOut.Text = "- - -"

        End If

        MuxControlBalanceCtrl_1_1.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        MuxControlBalanceCtrl_1_2.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        MuxControlBalanceCtrl_2_1.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        MuxControlBalanceCtrl_2_2.pbLiveViewEnabled = chk_ControllerLiveView.Checked

        DifferenceMultiplierControl1.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        PiControllerControl1.pbLiveViewEnabled = chk_ControllerLiveView.Checked

        MuxControlAdder1_1.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        MuxControlAdder1_2.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        MuxControlAdder2_1.pbLiveViewEnabled = chk_ControllerLiveView.Checked
        MuxControlAdder2_2.pbLiveViewEnabled = chk_ControllerLiveView.Checked
    End Sub

    ''' <summary>
    ''' Runs the Leave check on set value A first, so the value sent is the text that the check has
    ''' just formatted. The check only runs once the form has fully loaded. The value is then
    ''' converted to 6 hex digits, using the same ±11 range and the other conversion arguments as
    ''' set value B.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP030_SetValue_A", _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same sequence as for set value A, but sent to the set value B register.
    ''' </summary>
    Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                        strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                         "FSP031_SetValue_B", _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Shared range check for both set value boxes: from -11 V to 11 V, shown with two decimals.
    ''' The field name comes from the box name without its "tbo_" prefix.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        Dim tbo_SetValueX As TextBox = sender
        Dim sString_SetValueX As String = mod_Functions_StringRight(tbo_SetValueX.Name, tbo_SetValueX.Name.Length - 4)
        If bFormCompletelyLoaded Then tbo_SetValueX.Text = mod_Strings_CheckAndFormatValue(tbo_SetValueX.Text, 11.0, -11.0, "The """ & sString_SetValueX & """ must not", "V", "0.00", sString_SetValueX, False)
    End Sub

    ''' <summary>
    ''' The upper limit 16777215 is 0xFFFFFF, the largest 24-bit value. The slope activation time is
    ''' a whole number of clock pulses from 0 to that limit.
    ''' </summary>
    Private Sub tbo_SlopeActTime_Leave() Handles tbo_SlopeActTime.Leave
        Dim sString_SlopeActTime As String = mod_Functions_StringRight(tbo_SlopeActTime.Name, tbo_SlopeActTime.Name.Length - 4)
        If bFormCompletelyLoaded Then tbo_SlopeActTime.Text = mod_Strings_CheckAndFormatValue(tbo_SlopeActTime.Text, 16777215.0, 0, "The """ & sString_SlopeActTime & """ value must not", "clkPulses", "0", sString_SlopeActTime, False)
    End Sub

    ''' <summary>
    ''' Same 24-bit clock-pulse range and whole-number format as the slope activation time, applied
    ''' to the main sync maximum period.
    ''' </summary>
    Private Sub tbo_MainSyncMaxPeriod_Leave() Handles tbo_MainSyncMaxPeriod.Leave
        Dim sString_MainSyncMaxPeriod As String = mod_Functions_StringRight(tbo_MainSyncMaxPeriod.Name, tbo_MainSyncMaxPeriod.Name.Length - 4)
        If bFormCompletelyLoaded Then tbo_MainSyncMaxPeriod.Text = mod_Strings_CheckAndFormatValue(tbo_MainSyncMaxPeriod.Text, 16777215.0, 0, "The """ & sString_MainSyncMaxPeriod & """ value must not", "clkPulses", "0", sString_MainSyncMaxPeriod, False)
    End Sub



End Class
End Namespace
