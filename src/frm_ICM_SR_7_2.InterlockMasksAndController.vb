' Builds interlock mask, multiplexer and digital filter register values from the shared interlock
' list and queues them for the module; it also sets up and validates the controller tab's
' controls. Interlock data is read through InterlocklistControl as a single cursor:
' piInterlockBitIndex selects an interlock, ReadInterlockDataFromInterlockList(-1) loads it into
' the control's properties, and edits go back with CopyInterlockIntoInterlockList, so the index
' must be set before each read. Leave handlers check and reformat typed values once
' bFormCompletelyLoaded is set. The write routines turn that text into hex fields for
' mod_Events_WriteIntoUSBSendBuffer, addressed by the USI and module numbers in
' strctModulePosition.
Imports Power_Config_Advanced

Namespace Power_Config_Advanced
#Region "Imports"

#End Region
Partial Friend Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks,
               IInterlockNotPending,
               IInterlockNotMemorized,
               Iplst_AllInterlockTexts,
               IpsModuleName,
               Ichk_AddConfigurationToParameters,
               ISendModuleConfiguration

    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click
        Call WriteFSP011_InterlockMasksConfiguration()
        Call WriteFSP064_InterlockSelectMUX()
        Call WriteFSP094_DigitalFilterSettings()
    End Sub

    ''' <summary>
    ''' Handles both filter delay boxes. When the matching time unit combo is at index 0 (us), the
    ''' value is forced to a multiple of 10; other units are left to the range handlers further
    ''' down.
    ''' </summary>
    Private Sub tbo_xxxDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave,
                                                                                                                  tbo_ElectricalInterlockDigitalFilterDelayValue.Leave
        'This procedure correct the step size of the tbo_xxxDigitalFilterDelayValue box
        Dim box As TextBox = CType(sender, TextBox)
        ' Drops the four-character prefix, so tbo_WaterFlowInterlockDigitalFilterDelayValue gives
        ' WaterFlowInterlockDigitalFilterDelayValue, and the next lines rebuild the matching
        ' cbo_...TimeUnit name from it.
        Dim ValueName As String = mod_Functions.mod_Functions_StringRight(box.Name, box.Name.Length - 4)
        ' The box's direct parent must be a page of tabctl_FunctionalityCollection whose Name is
        ' its key, and the time unit combo must sit directly on that page. Otherwise IndexOfKey
        ' returns -1 or Controls(...) returns Nothing, and the lookups below throw.
        Dim iTabNr As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(CType(sender, TextBox).Parent.Name)
        Dim sTimeUnitBoxName As String = "cbo_" & ValueName & "TimeUnit"
        ' Empty or non-numeric text is left for the range checks to correct. Unlike them, this
        ' handler runs even before bFormCompletelyLoaded is set.
        Dim dValue As Double
        If Not Double.TryParse(box.Text, dValue) Then Exit Sub

        If CType(tabctl_FunctionalityCollection.TabPages(iTabNr).Controls(sTimeUnitBoxName), ComboBox).SelectedIndex = 0 Then
            ' The selected item's text (the unit) is appended to the numbers in the message. At
            ' index 0, SelectedItem is the first combo entry.
            Dim sCurrentUnit As String = CType(tabctl_FunctionalityCollection.TabPages(iTabNr).Controls(sTimeUnitBoxName), ComboBox).SelectedItem.ToString
            ' Example: 125 gives 12.5, Math.Round rounds a tie to even, giving 12, and the box
            ' becomes 120; 135 gives 13.5, which rounds to 14 and becomes 140.
            Dim dCorrectedValue As Double = Math.Round(dValue / 10, 0) * 10
            ' Mod keeps fractions, so 120.5 also counts as off-step and shows the message. An
            ' exact multiple such as 120 shows nothing but is still written back below.
            If Convert.ToBoolean(dValue Mod 10) = True Then
                ShowMessage.ShowMessage.ShowMsg("Only multiples of 10us are allowed as a selection." & vbNewLine &
                                                "Therefore the input value " & dValue.ToString & sCurrentUnit & " is rounded to " & dCorrectedValue.ToString & sCurrentUnit,
                                                ShowMessage.ShowMsgImage.Info,
                                                "Value is rounded ",
                                                "Microsoft Sans Serif",
                                                8)
            End If
            ' Written even when the value is unchanged, which reformats the text with
            ' Double.ToString, for example 120.0 becomes 120.
            box.Text = dCorrectedValue.ToString 'unit stays always the same for the time_unit = 0 case
        End If
    End Sub

    ''' <summary>
    ''' Builds the FSP094 value from two per-type bitmasks and two delay counts in steps of 10 us. A
    ''' value in us is divided by 10, a value in ms is multiplied by 100, and for the water flow box
    ''' only, a value in s is multiplied by 100000. Examples: 2.5 ms gives 250 and 1 s gives 100000.
    ''' The range handlers cap the counts at 65535 for the electrical delay (655350 us or 655.35 ms)
    ''' and 262143 for water flow (2621430 us, 2621.43 ms or 2.62143 s).
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        'Write FSP094_InputFilterDelay
        Dim piNbr As Integer
        Dim plElectricalInterlockBitMask As Int64
        Dim pbElectricalDigFilterValue As Int64
        Dim piNbr_2 As Integer
        Dim plWaterFlowInterlockBitMask As Int64
        Dim pbWaterFlowDigFilterValue As Int64
        Dim dtempValue As Double
        Dim piNbr_3 As Integer

        'Check all types of interlocks and set the filtervalue to 0 (off) or 1 (on)
        For piNbr_3 = 0 To ciNumberOfModuleInterlocks - 1
            ' piNbr_2 and piNbr count only interlocks of type 2 and type 4. So each mask packs its
            ' interlocks into consecutive positions from 0 in list order, not at their list index.
            ' Example: if interlocks 3 and 7 are the only type 2 entries, they go to
            ' GenerateBitValue as positions 0 and 1 of the water flow mask. Each position receives
            ' the inverted filter-enabled flag.
            InterlocklistControl.piInterlockBitIndex = piNbr_3
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' Type 2 feeds the water flow mask and type 4 the electrical mask; any other type is
            ' skipped and advances neither counter.
            If InterlocklistControl.piInterlockType = 2 Then
                plWaterFlowInterlockBitMask += mod_Functions.mod_Functions_GenerateBitValue(piNbr_2, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                piNbr_2 += 1
            End If
            If InterlocklistControl.piInterlockType = 4 Then
                plElectricalInterlockBitMask += mod_Functions.mod_Functions_GenerateBitValue(piNbr, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                piNbr += 1
            End If
        Next piNbr_3


        'electrical interlock
        dtempValue = Convert.ToDouble(tbo_ElectricalInterlockDigitalFilterDelayValue.Text)
        If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dtempValue = dtempValue / 10 'unit = us -> value x 1/10
        ElseIf cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dtempValue = dtempValue * 100 'unit = ms -> value x 100
        End If
        ' Convert.ToInt64 rounds to the nearest integer with ties to even, so 25 us gives 2.5 and
        ' then 2.
        pbElectricalDigFilterValue = Convert.ToInt64(dtempValue)
        'waterflow interlock
        dtempValue = Convert.ToDouble(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text)
        If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dtempValue = dtempValue / 10 'unit = us -> value x 1/10
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dtempValue = dtempValue * 100 'unit = ms -> value x 100
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
            ' Only the water flow delay has a seconds option; 2.62143 s times 100000 is 262143,
            ' the same count as 2621430 us divided by 10.
            dtempValue = dtempValue * 100000 'unit = s -> value x 100000
        End If
        ' The payload is concatenated as electrical mask (width 3), water flow delay (5), water
        ' flow mask (4), electrical delay (4). This differs from the order the values are computed
        ' in, and the field order must be kept when editing.
        pbWaterFlowDigFilterValue = Convert.ToInt64(dtempValue)

        'Electrical interlocks & Waterflow interlock
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR",
                                                     strctModulePosition.iUSINr,
                                                     strctModulePosition.iModuleNr,
                                                     "FSP094_InputFilterDelay",
                                                     mod_Convert.mod_Convert_LongToHexString(plElectricalInterlockBitMask, 3) &
                                                     mod_Convert.mod_Convert_LongToHexString(pbWaterFlowDigFilterValue, 5) &
                                                     mod_Convert.mod_Convert_LongToHexString(plWaterFlowInterlockBitMask, 4) &
                                                     mod_Convert.mod_Convert_LongToHexString(pbElectricalDigFilterValue, 4))
    End Sub

    ''' <summary>
    ''' Range check for the electrical delay, run on Leave and on every unit change. Index 1 means
    ''' ms, with a 655.35 limit and two decimals; any other index is treated as us, with 655350 and
    ''' no decimals. Rounding to 10 us steps is done by the shared handler above, not here.
    ''' </summary>
    Private Sub tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ElectricalInterlockDigitalFilterDelayValue.Leave

        If bFormCompletelyLoaded Then 'Prevents premature value checks
            Dim psMaxValue As Double = 655350
            Dim psControlNameComplete As String = "us"
            Dim psFormatValue As String = "0"
            If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                psMaxValue = 655.35
                psControlNameComplete = "ms"
                psFormatValue = "0.00"
            End If
            'Store default value into max time parameter textbox
            Dim psControlName As String = mod_Functions.mod_Functions_StringRight(tbo_ElectricalInterlockDigitalFilterDelayValue.Name, tbo_ElectricalInterlockDigitalFilterDelayValue.Name.Length - 4)
            ' The lower bound is 0, and psControlName is used both in the message prefix and as
            ' the name argument.
            tbo_ElectricalInterlockDigitalFilterDelayValue.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_ElectricalInterlockDigitalFilterDelayValue.Text, psMaxValue, 0, "The """ & psControlName & """ must not", psControlNameComplete, psFormatValue, psControlName, False)
        End If
    End Sub

    ''' <summary>
    ''' Same check for the water flow delay, with three units: us up to 2621430 with no decimals, ms
    ''' up to 2621.43 with two decimals, and s up to 2.62143 with five decimals.
    ''' </summary>
    Private Sub tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave

        If bFormCompletelyLoaded Then 'Prevents premature value checks
            Dim psMaxValue As Double = 2621430
            Dim psControlNameComplete As String = "us"
            Dim psFormatValue As String = "0"
            If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                psMaxValue = 2621.43
                psControlNameComplete = "ms"
                psFormatValue = "0.00"
            ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
                psMaxValue = 2.62143
                psControlNameComplete = "s"
                psFormatValue = "0.00000"
            End If
            'Store default value into max time parameter textbox
            Dim psControlName As String = mod_Functions.mod_Functions_StringRight(tbo_WaterFlowInterlockDigitalFilterDelayValue.Name, tbo_WaterFlowInterlockDigitalFilterDelayValue.Name.Length - 4)
            tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text, psMaxValue, 0, "The """ & psControlName & """ must not", psControlNameComplete, psFormatValue, psControlName, False)
        End If
    End Sub

    ''' <summary>
    ''' Re-checks the current number against the newly chosen unit's limit. The number itself is not
    ''' converted, so 1000 entered as us stays 1000 after switching to ms and then exceeds 655.35.
    ''' Only the range handler is called, because the shared step-rounding handler casts sender to
    ''' TextBox, and here sender is the form.
    ''' </summary>
    Private Sub cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        Me.tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Same re-check for the water flow box; for example, 5 left in the box after switching to s
    ''' exceeds 2.62143.
    ''' </summary>
    Private Sub cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Builds three masks over all interlocks. The pending and memorized capture masks hold
    ''' inverted capture flags, and the enable mask holds the conditionally-enabled flag as it is.
    ''' The new interlock model sends enable, memorized and capture; the other model sends only
    ''' memorized and capture, each with width 12.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim plHWInterlockMask_Capture As Long
        Dim plHWInterlockMask_CaptureMemorized As Long
        Dim plHWInterlockMask_Enable As Long
        Dim piNbr As Integer

        For piNbr = 0 To ciNumberOfModuleInterlocks - 1
            ' Every index from 0 to ciNumberOfModuleInterlocks - 1 gets its own position, so a bit
            ' position here equals the interlock index, unlike the packed masks in
            ' WriteFSP094_DigitalFilterSettings.
            InterlocklistControl.piInterlockBitIndex = piNbr
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' The condition is true only for indices 32 to 35 while the opto extension box is
            ' unchecked. Those positions get True in all three masks whatever the list holds; this
            ' is the same range that chk_OptoExtensionModuleConnected_CheckedChanged resets.
            If Not chk_OptoExtensionModuleConnected.Checked And piNbr > 31 And Not chk_OptoExtensionModuleConnected.Checked And piNbr < 36 Then 'Hide Opto Interlocks.
                plHWInterlockMask_Capture += mod_Functions.mod_Functions_GenerateBitValue(piNbr, True)
                plHWInterlockMask_CaptureMemorized += mod_Functions.mod_Functions_GenerateBitValue(piNbr, True)
                plHWInterlockMask_Enable += mod_Functions.mod_Functions_GenerateBitValue(piNbr, True)
            Else
                plHWInterlockMask_Capture += mod_Functions.mod_Functions_GenerateBitValue(piNbr, Not InterlocklistControl.pbCapturePendingInterlock)
                plHWInterlockMask_CaptureMemorized += mod_Functions.mod_Functions_GenerateBitValue(piNbr, Not InterlocklistControl.pbCaptureMemorizedInterlock)
                plHWInterlockMask_Enable += mod_Functions.mod_Functions_GenerateBitValue(piNbr, InterlocklistControl.pbInterlockConditionallyEnabled)
            End If
        Next piNbr

        ' Decides whether the enable mask leads the payload; the memorized capture mask always
        ' comes before the pending capture mask.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR",
                                                              strctModulePosition.iUSINr,
                                                              strctModulePosition.iModuleNr,
                                                              "FSP011_ModuleInterlocksMask_n",
                                                              mod_Convert.mod_Convert_LongToHexString(plHWInterlockMask_Enable, 12) &
                                                              mod_Convert.mod_Convert_LongToHexString(plHWInterlockMask_CaptureMemorized, 12) &
                                                              mod_Convert.mod_Convert_LongToHexString(plHWInterlockMask_Capture, 12))
        Else
            Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR",
                                                              strctModulePosition.iUSINr,
                                                              strctModulePosition.iModuleNr,
                                                              "FSP011_ModuleInterlocksMask_n",
                                                              mod_Convert.mod_Convert_LongToHexString(plHWInterlockMask_CaptureMemorized, 12) &
                                                              mod_Convert.mod_Convert_LongToHexString(plHWInterlockMask_Capture, 12))
        End If

    End Sub

    ''' <summary>
    ''' Sends three interlock bit numbers, each with width 2, in the order main contactor, PSS,
    ''' external controller lock. Each passes through mod_Functions_CheckSmallerZero before
    ''' conversion.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()
        Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR",
                                                          strctModulePosition.iUSINr,
                                                          strctModulePosition.iModuleNr,
                                                          "FSP064_InterlockSelectMUX",
                                                          mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) &
                                                          mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) &
                                                          mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

    ''' <summary>
    ''' When the extension is connected, marks interlocks 32 to 35 as in use with type 3. When it is
    ''' disconnected, sets type 0 and clears the capture, filter and enable flags. Neither type is 2
    ''' or 4, so these interlocks never enter the filter masks in either state. Each interlock is
    ''' read, edited, updated in the special function lists and copied back before the next index is
    ''' selected, because the cursor holds one interlock at a time.
    ''' </summary>
    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged
        Dim piNbr As Integer

        For piNbr = 32 To 35
            InterlocklistControl.piInterlockBitIndex = piNbr
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            InterlocklistControl.pbInterlockBitIsInUse = chk_OptoExtensionModuleConnected.Checked
            If chk_OptoExtensionModuleConnected.Checked = True Then
                InterlocklistControl.piInterlockType = 3
            Else
                InterlocklistControl.piInterlockType = 0
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If
            ' Runs while the edited values are still in the cursor properties, before they are
            ' copied back to the list.
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            InterlocklistControl.CopyInterlockIntoInterlockList()
        Next piNbr

        'This line draws the module into the interlock list.
        InterlocklistControl.DrawInterlockListNew()
        'Writes the changes in the Opto Extension Display into the module configuration
        InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(35)

    End Sub

    ''' <summary>
    ''' Copies the displayed names of interlocks 0, 2, 4, 6 and 8 into the comparator labels CH1 to
    ''' CH5. It leaves piInterlockBitIndex at 8, so code that runs after the UpdateInterlockList
    ''' event must select its own index before reading.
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
    ''' Resets the controller tab's custom controls to their starting state. Each mux's item list is
    ''' rebuilt from scratch, and an item's index is its position, so inserting or reordering
    ''' entries changes what an existing selected index refers to. The balance muxes offer Disabled,
    ''' one set value (A for input 1, B for input 2) and four external ADC channels.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Clear()
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("Disabled")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch1")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch2")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch3")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch4")
        ' All four balance muxes get a visible expand button, start collapsed and hide the
        ' inverted output checkbox.
        MuxControlBalanceCtrl_1_1.pbExpandControlButtonVisible = True
        MuxControlBalanceCtrl_1_1.pbchk_ExpandControl = False
        MuxControlBalanceCtrl_1_1.pbInvertedOutputCheckBoxVisible = False
        MuxControlBalanceCtrl_1_1.psControlName = "Balance Ctrl Adder 1 input 1"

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

        MuxControlAdder1_1.pcboMuxItems.Clear()
        MuxControlAdder1_1.pcboMuxItems.Add("Disabled")
        MuxControlAdder1_1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlAdder1_1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControlAdder1_1.pcboMuxItems.Add("HSPort_Sl1_Received(20b)")
        MuxControlAdder1_1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlAdder1_1.pcboMuxItems.Add("SlopeLimiterC1Out")
        MuxControlAdder1_1.pbExpandControlButtonVisible = True
        MuxControlAdder1_1.pbchk_ExpandControl = False
        ' The four adder input muxes share the same six sources and, unlike the balance muxes,
        ' show the inverted output checkbox.
        MuxControlAdder1_1.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder1_1.psControlName = "Adder 1 In 1"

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

        SR_Control_PWM_Gen.pbchk_ExpandControl = False
        SR_Control_PWM_Gen.psControlName = "SR PWM Control"
        ' ChangeAllFieldBackColorsToUnchangedFieldContent is called last for the PWM and slope
        ' limiter controls, after their names and collapsed state are set.
        SR_Control_PWM_Gen.ChangeAllFieldBackColorsToUnchangedFieldContent()

        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        SlopeLimiterControl_C1.psControlName = "Slope limiter"
        ' These two calls run after pbchk_ExpandControl is set to False; the live view and
        ' expert-mode settings come after them.
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.ps_ExpertModeCheck()
        SlopeLimiterControl_C1.pbLiveViewEnabled = False
        SlopeLimiterControl_C1.pbchk_ExpertModeVisible = False 'is configured as a replacement for the controlvariables visibility which is lost by a expand and compress action of the control
        SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' The PI controller starts collapsed, with its static output comparator disabled and its
        ' expert mode checkbox hidden.
        PiControllerControl1.pbchk_ExpandControl = False
        PiControllerControl1.psControlName = "PI Controller 1"
        PiControllerControl1.pbStaticValueOutComparatorEnable = False
        PiControllerControl1.pbchk_ExpertMode_Visible = False

        ' The optical output mux has two entries, Tripline Status at index 0 and Reset at index 1;
        ' its tooltip text is set both on the mux and through ToolTip_ICMIII.
        muxc_ICM_SR_D63_OptSigSel.pcboMuxItems.Clear()
        muxc_ICM_SR_D63_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_ICM_SR_D63_OptSigSel.pcboMuxItems.Add("Reset")
        muxc_ICM_SR_D63_OptSigSel.pbExpandControlButtonVisible = True
        muxc_ICM_SR_D63_OptSigSel.pbchk_ExpandControl = False
        muxc_ICM_SR_D63_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_ICM_SR_D63_OptSigSel.psControlName = "ICM_LastOptOut"
        muxc_ICM_SR_D63_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset"
        'Set tooltip for ICM III mux 
        ToolTip_ICMIII.SetToolTip(Me.muxc_ICM_SR_D63_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset")

        chk_SourceThreePhaseSyncIsInternal.Checked = False

        ' The delay checkbox starts unchecked with value 0, and its value box and unit label are
        ' hidden. Its text and coral color are set directly here, not through a handler.
        chk_EnDelay.Checked = False
        chk_EnDelay.Text = "Disabled"
        tbo_USI1HS_DelayVal.Text = "0"
        tbo_USI1HS_DelayVal.Visible = False
        lbl_10ns.Visible = False
        chk_EnDelay.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        ' CheckedChanged fires only on a change, so if the box was already False, the assignment
        ' above ran no handler. This call applies the green External Three-Phase-Sync look in
        ' either case.
        Call chk_SourceThreePhaseSync_CheckedChanged(Nothing, EventArgs.Empty) 'force a value update.
        'Set the checkbox thus the other checkboxes are disabled.
        chk_ControllerLiveView.Checked = True
        'Set it back to false that the other checkboxes are enabled after writing the module config
        chk_ControllerLiveView.Checked = False
    End Sub

    ''' <summary>
    ''' Sets the checkbox's color and text, blanks the four adder output labels to "- - -" when live
    ''' view is disabled, and copies the state to ten controls' pbLiveViewEnabled. InitControls sets
    ''' Checked to True and then False, so this handler runs for False at least once whatever the
    ''' starting state.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        Dim MyBox As CheckBox
        MyBox = CType(sender, CheckBox)

        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"

            lbl_balanceAdder1_out.Text = "- - -"
            lbl_balanceAdder2_out.Text = "- - -"
            lbl_Adder1SumOut.Text = "- - -"
            lbl_Adder2SumOut.Text = "- - -"
        End If
        ' The slope limiter and PWM controls are not in this list; the slope limiter's live view
        ' is switched off once in ControllerConfiguration_InitControls.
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
    ''' Runs the range check first, passing the text box as sender so ValueName becomes SetValueA.
    ''' It then parses the text to a double and hex-encodes it with the conversion parameters shown.
    ''' The check only acts once bFormCompletelyLoaded is set; before that, the text is converted as
    ''' typed.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click
        Call tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR",
                                                          Me.strctModulePosition.iUSINr,
                                                          Me.strctModulePosition.iModuleNr,
                                                          "FSP030_SetValue_A",
                                                          mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueA.Text),
                                                                                                    6,
                                                                                                    11,
                                                                                                    -11,
                                                                                                    32,
                                                                                                    5.122274161577754E-09))
    End Sub
    ''' <summary>
    ''' Same as the A button, but for tbo_SetValueB and FSP031_SetValue_B, with identical conversion
    ''' parameters.
    ''' </summary>
    Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click
        Call tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR",
                                                          Me.strctModulePosition.iUSINr,
                                                          Me.strctModulePosition.iModuleNr,
                                                          "FSP031_SetValue_B",
                                                          mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueB.Text),
                                                                                                    6,
                                                                                                    11,
                                                                                                    -11,
                                                                                                    32,
                                                                                                    5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Limits a set value to the range -11 to 11, with unit V and two decimals. The name comes from
    ''' sender, so callers must pass the text box itself; the send buttons do so, with Nothing for
    ''' e.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        'Exit this function while the userform is not completely loaded
        Dim box As TextBox = CType(sender, TextBox)
        Dim ValueName As String = mod_Functions.mod_Functions_StringRight(box.Name, box.Name.Length - 4)

        If bFormCompletelyLoaded Then 'Prevents premature value checks
            box.Text = mod_Strings.mod_Strings_CheckAndFormatValue(box.Text, 11, -11, "The """ & ValueName & """ must not", "V", "0.00", ValueName, False)
        End If
    End Sub

    ''' <summary>
    ''' Accepts whole numbers from 0 to 16777215, with clkPulses as the unit.
    ''' </summary>
    Private Sub tbo_SlopeActTime_Leave() Handles tbo_SlopeActTime.Leave
        Dim psControlName As String

        psControlName = mod_Functions.mod_Functions_StringRight(tbo_SlopeActTime.Name, tbo_SlopeActTime.Name.Length - 4)
        If bFormCompletelyLoaded Then
            tbo_SlopeActTime.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_SlopeActTime.Text, 16777215, 0, "The """ & psControlName & """ value must not", "clkPulses", "0", psControlName, False)
        End If
    End Sub

    ''' <summary>
    ''' Same range, unit and format as tbo_SlopeActTime.
    ''' </summary>
    Private Sub tbo_MainSyncMaxPeriod_Leave() Handles tbo_MainSyncMaxPeriod.Leave
        Dim psControlName As String

        psControlName = mod_Functions.mod_Functions_StringRight(tbo_MainSyncMaxPeriod.Name, tbo_MainSyncMaxPeriod.Name.Length - 4)
        If bFormCompletelyLoaded Then
            tbo_MainSyncMaxPeriod.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_MainSyncMaxPeriod.Text, 16777215, 0, "The """ & psControlName & """ value must not", "clkPulses", "0", psControlName, False)
        End If
    End Sub

    ''' <summary>
    ''' Only changes appearance: checked shows coral with the Internal text, unchecked shows green
    ''' with the External text. ControllerConfiguration_InitControls also calls it directly after
    ''' resetting the box.
    ''' </summary>
    Private Sub chk_SourceThreePhaseSync_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_SourceThreePhaseSyncIsInternal.CheckedChanged
        If chk_SourceThreePhaseSyncIsInternal.Checked = True Then
            chk_SourceThreePhaseSyncIsInternal.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_SourceThreePhaseSyncIsInternal.Text = "Internal Three-Phase-Sync"
        Else
            chk_SourceThreePhaseSyncIsInternal.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_SourceThreePhaseSyncIsInternal.Text = "External Three-Phase-Sync"
        End If
    End Sub

    ''' <summary>
    ''' Hands the whole controller tab write to SendControllerConfigTabParameters.
    ''' </summary>
    Private Sub btn_WriteControllerConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteControllerConfigurationIntoModuleRAM.Click
        Call SendControllerConfigTabParameters()
    End Sub

End Class
End Namespace
