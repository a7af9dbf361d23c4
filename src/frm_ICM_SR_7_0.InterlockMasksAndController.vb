' Validates interlock and controller inputs on this form and turns them into "WR" commands queued
' with mod_Events_WriteIntoUSBSendBuffer. It also fills the controller-tab multiplexer and display
' controls when they are set up. InterlocklistControl acts as a shared cursor: code sets
' piInterlockBitIndex, then calls ReadInterlockDataFromInterlockList(-1), and the p-properties
' then describe only that bit until the next read. A write back needs
' CopyInterlockIntoInterlockList after the changes. Leave handlers recheck and reformat text boxes
' against unit-dependent limits only once bFormCompletelyLoaded is True, and time-unit combo
' changes rerun the matching Leave handler.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_0
    Inherits System.Windows.Forms.Form


#Region "Interlock LIST methods User Box related methods"
    ''' <summary>
    ''' Queues three commands in a fixed order: FSP011 masks, then FSP064 mux selection, then FSP094
    ''' filter settings. Each builder reads the interlock list as it stands at the moment of the
    ''' click.
    ''' </summary>
    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click
        ' ---------------------------------------------------------------------------------------------------------------------
        ' This function writes the data of each interlock bit into the USB Buffer
        ' ---------------------------------------------------------------------------------------------------------------------

        WriteFSP011_InterlockMasksConfiguration()
        ' Sends the three bit-number properties as they are; it does not loop over the list, so
        ' the cursor position left by the FSP011 loop is irrelevant here.
        WriteFSP064_InterlockSelectMUX()
        WriteFSP094_DigitalFilterSettings()
    End Sub
#End Region

#Region "Electrical Interlock Masks and Digital Filter Settings related methods"
    ''' <summary>
    ''' Shared Leave handler for both filter-delay text boxes. The two specific Leave handlers
    ''' further down are attached to the same events, so a Leave runs this microsecond rounding and
    ''' also the range check.
    ''' </summary>
    Private Sub tbo_xxxDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave,
                                                                                                                  tbo_ElectricalInterlockDigitalFilterDelayValue.Leave
        Dim CurrentTextBox As System.Windows.Forms.TextBox = DirectCast(sender, System.Windows.Forms.TextBox)
        ' Drops the four-character "tbo_" prefix, e.g.
        ' "tbo_WaterFlowInterlockDigitalFilterDelayValue" becomes
        ' "WaterFlowInterlockDigitalFilterDelayValue", so the matching combo box name can be built
        ' from it.
        Dim strWFDF As String = mod_Functions_StringRight(CurrentTextBox.Name, CurrentTextBox.Name.Length - 4)
        ' The combo box is looked up by key in this tab page's own Controls collection, which only
        ' finds direct children. The text box and its unit combo must therefore sit directly on
        ' the same tab page.
        Dim TabPageIndex As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey(CType(sender, System.Windows.Forms.TextBox).Parent.Name)

        ' Copy the values into a temp value which gets rounded to multiple of 10
        Dim sCBOName As String = "cbo_" + strWFDF + "TimeUnit"
        Dim dTmpValue As Double
        ' Text that is not a number leaves the box untouched; the range handlers deal with it.
        If Not Double.TryParse(CurrentTextBox.Text, dTmpValue) Then Exit Sub
        ' Index 0 is the microsecond unit, the same index that WriteFSP094 divides by 10.
        If CType(Me.tabctl_FunctionalityCollection.TabPages.Item(TabPageIndex).Controls.Item(sCBOName), System.Windows.Forms.ComboBox).SelectedIndex = 0 Then    ' only for us values!
            Dim sTmpTimeUnit As String = CType(Me.tabctl_FunctionalityCollection.TabPages.Item(TabPageIndex).Controls.Item(sCBOName), System.Windows.Forms.ComboBox).SelectedItem.ToString
            ' value has to be multiple of 10 us
            Dim dTmp10ValueRounded As Double = Math.Round((dTmpValue / 10), 0) * 10
            ' Mod works on Double here, so a fractional input also counts as off-grid: 12.5 Mod 10
            ' = 2.5, which is non-zero, so the message is shown.
            If Convert.ToBoolean(dTmpValue Mod 10) Then
                ShowMessage.ShowMessage.ShowMsg("Only multiples of 10us are allowed as a selection." + vbCrLf + "Therefore the input value " + dTmpValue.ToString + sTmpTimeUnit + " is rounded to " + dTmp10ValueRounded.ToString + sTmpTimeUnit, _
                                                ShowMessage.ShowMsgImage.Info, "Value is rounded ", "Microsoft Sans Serif", 8)
            End If
            ' The text is rewritten even when no rounding message was shown, so "120.0" becomes
            ' "120".
            CurrentTextBox.Text = dTmp10ValueRounded.ToString
        End If
        ' if cbo.Selindex <> 0 then nothing is done because the Min max values are integer and the leave events causes automatically the rounding
    End Sub
    ''' <summary>
    ''' Builds one 16-digit FSP094 payload from two reset bit masks and two filter delays. Each mask
    ''' collects one flag per interlock of its type, derived from the inverted
    ''' digital-filter-enabled flag. The delays are read from the text boxes and converted into 10
    ''' µs steps.
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        ' ------------------------------------------------------------------------------------------------------------------------------------------------------------------
        ' Writes the reset bit masks and the filter delays of the water flow and electrical interlocks
        ' ------------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim iWaterFlowInterlocksCounter As Integer = 0
        ' The type counters give each interlock of a type its own bit position in order of
        ' appearance, not by list index. The first water-flow interlock found uses position 0, the
        ' next position 1, and so on.
        Dim lWaterFlowInterlocksResetBitMask As Long = 0
        Dim lWaterFlowInterlocksTUDus As Long = 0
        Dim iElectricalInterlocksCounter As Integer = 0
        Dim lElectricalinterlocksREsetBitmask As Long = 0
        Dim lElectricalInterlocksTUDus As Long = 0
        Dim dTimeValue As Double

        ' Each module interlock is loaded into the cursor before its type and filter flag are
        ' read.
        For i As Integer = 0 To ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = i
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' Only type 2 (water flow) and type 4 (electrical) take part. Other types, such as 3
            ' set for optocoupler bits or 0 for undefined, add nothing and do not advance either
            ' counter.
            If InterlocklistControl.piInterlockType = 2 Then      ' Water Flow Interlocks
                lWaterFlowInterlocksResetBitMask = lWaterFlowInterlocksResetBitMask + mod_Functions_GenerateBitValue(iWaterFlowInterlocksCounter, Not (InterlocklistControl.pbInterlockDigitalFilterIsEnabled))
                iWaterFlowInterlocksCounter = iWaterFlowInterlocksCounter + 1
            End If
            If InterlocklistControl.piInterlockType = 4 Then    'Elektircal interlock
                lElectricalinterlocksREsetBitmask = lElectricalinterlocksREsetBitmask + mod_Functions_GenerateBitValue(iElectricalInterlocksCounter, Not (InterlocklistControl.pbInterlockDigitalFilterIsEnabled))
                iElectricalInterlocksCounter = iElectricalInterlocksCounter + 1
            End If
        Next

        ' Write the Setup fields
        ' ------------------------------------------------------------------------
        ' Copy the Electrical interlock input filter delay
        dTimeValue = Convert.ToDouble(tbo_ElectricalInterlockDigitalFilterDelayValue.Text)
        If (cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0) Then   ' Copy in us
            dTimeValue = dTimeValue / 10
        ElseIf (cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1) Then   ' Copy in ms
            dTimeValue = dTimeValue * 100
        End If
        ' Convert.ToInt64 rounds half to even. Because the Leave handlers keep microsecond input
        ' on multiples of 10, the scaled value is normally already whole. The electrical limits,
        ' 655350 us or 655.35 ms, both scale to 65535.
        lElectricalInterlocksTUDus = Convert.ToInt64(dTimeValue)

        ' Copy the WaterFlow interlock input filter delay
        dTimeValue = Convert.ToDouble(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text)
        ' The water-flow delay has a third unit, seconds, so its range is wider than the
        ' electrical one.
        If (cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0) Then   ' Copy in us
            dTimeValue = dTimeValue / 10
        ElseIf (cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1) Then   ' Copy in ms
            dTimeValue = dTimeValue * 100
        ElseIf (cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2) Then   ' Copy in s
            ' Seconds times 100000 gives 10 µs steps: the limit 2.62143 s becomes 262143, the same
            ' as 2621430 us / 10 and 2621.43 ms × 100.
            dTimeValue = dTimeValue * 100000
        End If
        ' At most 262143 after scaling, which is why this field gets five digits in the payload
        ' while the electrical delay gets four.
        lWaterFlowInterlocksTUDus = Convert.ToInt64(dTimeValue)

        ' In Communication all 64 bis will be send to keep the compatibility to the module which has all the 64 bits available
        ' ------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP094_InputFilterDelay", _
                                          mod_Convert_LongToHexString(lElectricalinterlocksREsetBitmask, 3) + _
                                          mod_Convert_LongToHexString(lWaterFlowInterlocksTUDus, 5) + _
                                          mod_Convert_LongToHexString(lWaterFlowInterlocksResetBitMask, 4) + _
                                          mod_Convert_LongToHexString(lElectricalInterlocksTUDus, 4))

    End Sub
    ''' <summary>
    ''' Limits the electrical delay to 0 to 655350 in microseconds as whole numbers, or 0 to 655.35
    ''' in milliseconds with two decimals. Both ceilings become 65535 steps in WriteFSP094. Nothing
    ''' runs before bFormCompletelyLoaded is True, which also covers combo changes raised during
    ''' setup.
    ''' </summary>
    Private Sub tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ElectricalInterlockDigitalFilterDelayValue.Leave
        If (bFormCompletelyLoaded = True) Then

            Dim dMaxValue As Double = 655350.0
            Dim sUnit As String = "us"
            Dim sFormat As String = "0"
            If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                dMaxValue = 655.35
                sUnit = "ms"
                sFormat = "0.00"
            End If
            ' Same prefix stripping as the shared handler; the result names the parameter in the
            ' validation message.
            Dim strParameterName As String = mod_Functions_StringRight(tbo_ElectricalInterlockDigitalFilterDelayValue.Name, tbo_ElectricalInterlockDigitalFilterDelayValue.Name.Length - 4)
            ' Check and Format Input data; check if Value is correct (Empty, number) Is number? is inside the min and max range
            tbo_ElectricalInterlockDigitalFilterDelayValue.Text = mod_Strings_CheckAndFormatValue(tbo_ElectricalInterlockDigitalFilterDelayValue.Text, dMaxValue, 0.0, _
                                    "The """ + strParameterName + _
                                    """ must not", sUnit, sFormat, strParameterName, False)
        End If
    End Sub
    ''' <summary>
    ''' Same checks for the water-flow delay with three units: 0 to 2621430 us, 0 to 2621.43 ms, or
    ''' 0 to 2.62143 s with five decimals. All three ceilings become 262143 steps in WriteFSP094.
    ''' </summary>
    Private Sub tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave
        If (bFormCompletelyLoaded = True) Then
            Dim dMaxValue As Double = 2621430.0
            Dim sUnit As String = "us"
            Dim sFormat As String = "0"
            If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                dMaxValue = 2621.43
                sUnit = "ms"
                sFormat = "0.00"
            ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
                dMaxValue = 2.62143
                sUnit = "s"
                sFormat = "0.00000"
            End If
            Dim strParameterName As String = mod_Functions_StringRight(tbo_WaterFlowInterlockDigitalFilterDelayValue.Name, tbo_WaterFlowInterlockDigitalFilterDelayValue.Name.Length - 4)
            ' Check and Format Input data; check if Value is correct (Empty, number) Is number? is inside the min and max range
            tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = mod_Strings_CheckAndFormatValue(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text, dMaxValue, 0.0, _
                                    "The """ + strParameterName + _
                                    """ must not", sUnit, sFormat, strParameterName, False)
        End If
    End Sub
    ''' <summary>
    ''' Rechecks the current number against the newly selected unit's limits. The number itself is
    ''' not converted, so 500 entered as us is then treated as 500 ms.
    ''' </summary>
    Private Sub cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        ' Me is passed as sender, which this handler does not use. The shared rounding handler is
        ' not called on a unit change.
        tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Rechecks the water-flow number against the new unit's limits without converting it between
    ''' units.
    ''' </summary>
    Private Sub cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Builds three masks over all module interlocks, one contribution per list index: a capture
    ''' mask from the inverted pending-capture flag, a filter mask from the inverted
    ''' memorized-capture flag, and a conditional mask from the conditionally-enabled flag. The new
    ''' interlock model sends all three; otherwise the conditional mask is left out.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' ------------------------------------------------------------------------------------------------------------------------------------------------------------------
        ' This function Writes the many interlock masks into the communication buffer ready to send. 
        ' amalized in a similar way than the monitor masks, just that this one is for interlocks. This means that the structure is equal to the monitor settings
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------

        Dim lInterlockCaptureMask As Long = 0
        Dim lInterlockDigitalFilterMask As Long = 0
        Dim lInterlockConditionallyMask As Long = 0

        For i As Integer = 0 To ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = i
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' Without the opto extension, indices 32 to 35 get True in all three masks whatever
            ' their stored flags say. VB's And evaluates every operand here, which only affects
            ' speed.
            If chk_OptoExtensionModuleConnected.Checked = False And i > 31 And i < 36 Then     ' if the Extension chk_OptoExtensionModuleConnected.Checked is not checked

                ' generate the 64 bit value into the 3 FSP011 registers
                lInterlockCaptureMask = lInterlockCaptureMask + mod_Functions_GenerateBitValue(i, True)
                lInterlockDigitalFilterMask = lInterlockDigitalFilterMask + mod_Functions_GenerateBitValue(i, True)
                lInterlockConditionallyMask = lInterlockConditionallyMask + mod_Functions_GenerateBitValue(i, True)

            Else

                ' generate the 64 bit value into the 3 FSP011 registers
                lInterlockCaptureMask = lInterlockCaptureMask + mod_Functions_GenerateBitValue(i, Not (InterlocklistControl.pbCapturePendingInterlock))
                ' The variable named DigitalFilterMask is filled from pbCaptureMemorizedInterlock,
                ' not from the digital filter flag that FSP094 uses.
                lInterlockDigitalFilterMask = lInterlockDigitalFilterMask + mod_Functions_GenerateBitValue(i, Not (InterlocklistControl.pbCaptureMemorizedInterlock))
                lInterlockConditionallyMask = lInterlockConditionallyMask + mod_Functions_GenerateBitValue(i, InterlocklistControl.pbInterlockConditionallyEnabled)

            End If
        Next

        ' Old Write function single Buffer -> Send, simply because all the data are more than 16 nibbles and too big for the communication interface,;  One U64 data + one U16 = 20 nibbles
        ' ------------------------------------------------------------------------------------------------------------------------------------------------------------------
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            ' New model payload is three 12-digit fields in the order conditional, digital filter,
            ' capture. The register name is the same in both branches; only the length and the
            ' presence of the conditional field differ.
            mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP011_ModuleInterlocksMask_n", _
                                          mod_Convert_LongToHexString(lInterlockConditionallyMask, 12) + _
                                          mod_Convert_LongToHexString(lInterlockDigitalFilterMask, 12) + _
                                          mod_Convert_LongToHexString(lInterlockCaptureMask, 12))
        Else    ' for backwards compatibility a shortened interlock buffer is sent
            ' Older payload is two 12-digit fields, filter then capture, so the receiver sees the
            ' capture mask in the last field in both layouts.
            mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP011_ModuleInterlocksMask_n", _
                                          mod_Convert_LongToHexString(lInterlockDigitalFilterMask, 12) + _
                                          mod_Convert_LongToHexString(lInterlockCaptureMask, 12))
        End If

    End Sub
    ''' <summary>
    ''' Sends the bit numbers chosen for main contactor, PSS and external controller lock, in that
    ''' order, as three 2-digit fields. Each value passes through mod_Functions_CheckSmallerZero
    ''' first.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()
        ' -----------------------------------------------------------------------------------------------------------------
        ' Writes the interlock control of up to 32+15 digital (Max) interlocks to the corresponding designated module signals
        ' -----------------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP064_InterlockSelectMUX", _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) + _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) + _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub
    ''' <summary>
    ''' Turns the four optocoupler interlocks, list indices 32 to 35, on or off together. Each one
    ''' is read into the cursor, changed, and written back, so fields not touched here keep their
    ''' stored values.
    ''' </summary>
    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged
        'The function handles the control of the input interlock optocoupler Module
        'Link the inputs into the interlocklist or remove the inputs
        Dim piTempInterlockCounter As Integer
        ' The 32 to 35 range must match the range that WriteFSP011 forces in its masks when the
        ' extension is unchecked.
        For piTempInterlockCounter = 32 To 35 'Optocoupler inputs BitIndex @ 32-35
            'Adress the inputs
            InterlocklistControl.piInterlockBitIndex = piTempInterlockCounter
            ' Read the comparator which is assiciated to the interlock
            ' It is important to get this information in order to get the Comparator Pending Interlock bit  "pbInterlockPending"
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' Checked marks the bit as in use and sets its type to 3. Unchecked frees it, sets
            ' type 0, and clears its capture, filter and conditional flags.
            InterlocklistControl.pbInterlockBitIsInUse = chk_OptoExtensionModuleConnected.Checked    'either true or false
            If chk_OptoExtensionModuleConnected.Checked = True Then
                InterlocklistControl.piInterlockType = 3        'Type is optocoupler
            Else
                InterlocklistControl.piInterlockType = 0           'Set OptoCoupler Type back to undefined
                'In case that a extension module is connected, the interlock has to follow the masks
                'In case that the extension module is not connected, only the digital filter and conditional masks should be set to "0"
                InterlocklistControl.pbCapturePendingInterlock = False								'Mask pending Bit
                InterlocklistControl.pbCaptureMemorizedInterlock = False							'Mask memorized Bit
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False                   'Toggle Digital Filter
                InterlocklistControl.pbInterlockConditionallyEnabled = False                     'Toggle conditional bit Bit
            End If
            ' Updates the special-function lists for the changed bit before it is copied back.
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()

            'copy back to the interlocklist
            InterlocklistControl.CopyInterlockIntoInterlockList()
        Next piTempInterlockCounter

        'Redraw the InterlockControl after the Interlock have been changed
        InterlocklistControl.DrawInterlockListNew()

        ' Redraws the list once after all four bits are written, then passes 35, the last index
        ' handled by the loop, to the user-box refresh.
        InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(35)

    End Sub
    ''' <summary>
    ''' Shows the displayed names of list indices 0, 2, 4, 6 and 8 on labels CH1 to CH5. Only every
    ''' second index is used, and the cursor is left on index 8 afterwards.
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
#End Region

#Region "Tabpage Controller Configuration related methods"
    ''' <summary>
    ''' Refills each multiplexer's item list from scratch, so an item's position in the list is the
    ''' index that the control selects. Adding or moving an item shifts the index of every item
    ''' after it. Controls start collapsed and get display names, and the two water measurement
    ''' controls are found by name.
    ''' </summary>
    Private Sub ControllerConfiguration_InitControls()
        ' ---------------------------------------------------------------------------------------------------------------------------------------
        ' Initialize the Mux Control items
        ' ---------------------------------------------------------------------------------------------------------------------------------------
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Clear()
        ' "Disabled" is added first in each list, so index 0 means no source.
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("Disabled")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch1")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch2")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch3")
        MuxControlBalanceCtrl_1_1.pcboMuxItems.Add("SPI_ADC_Ext_3_Ch4")
        ' Balance inputs hide the inverted-output checkbox; the adder inputs further down show it.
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
        SR_Control_PWM_Gen.ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' i.ToString("00") builds "WaterMeasurementControl01" and "WaterMeasurementControl02". A
        ' control renamed away from that pattern makes Item return Nothing, and the cast then
        ' fails.
        For i As Integer = 1 To 2
            CType(tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" + i.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbLiveViewEnabled = True
            CType(tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" + i.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbExpandControlPossible = True
            CType(tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" + i.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbchk_ExpandControl = False
        Next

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

        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        SlopeLimiterControl_C1.psControlName = "Slope limiter"
        ' Applies the collapsed state and the expert-mode check while expert mode is still
        ' visible, then turns live view off and hides the expert-mode checkbox.
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.ps_ExpertModeCheck()
        SlopeLimiterControl_C1.pbLiveViewEnabled = False
        SlopeLimiterControl_C1.pbchk_ExpertModeVisible = False
        SlopeLimiterControl_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        PiControllerControl1.pbchk_ExpandControl = False
        PiControllerControl1.psControlName = "PI Controller 1"
        PiControllerControl1.pbStaticValueOutComparatorEnable = False
        PiControllerControl1.pbchk_ExpertMode_Visible = False

        ' Two-entry list: index 0 is the tripline status signal and index 1 is reset.
        muxc_ICM_SR_D63_OptSigSel.pcboMuxItems.Clear()
        muxc_ICM_SR_D63_OptSigSel.pcboMuxItems.Add("Tripline Status")
        muxc_ICM_SR_D63_OptSigSel.pcboMuxItems.Add("Reset")
        muxc_ICM_SR_D63_OptSigSel.pbExpandControlButtonVisible = True
        muxc_ICM_SR_D63_OptSigSel.pbchk_ExpandControl = False
        muxc_ICM_SR_D63_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        muxc_ICM_SR_D63_OptSigSel.psControlName = "ICM_LastOptOut"
        muxc_ICM_SR_D63_OptSigSel.psToolTip = "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset"
        ' The same text is set as the control's own tooltip property and on the form's ToolTip
        ' component.
        ToolTip_ICMIII.SetToolTip(muxc_ICM_SR_D63_OptSigSel, "This multiplexer is used to select wich is the signal connected to the last ICM optical output signal between TRIPLINE OK and Reset")

        ' Loop further in case of checkboxes and so on
        ' ---------------------------------------------------------------------------------------------------------------------------------------------------------
        chk_SourceThreePhaseSyncIsInternal.Checked = False
        ' Setting Checked to a value it already has raises no CheckedChanged, so the handler is
        ' called directly to make sure the text and colour match the unchecked state.
        chk_SourceThreePhaseSync_CheckedChanged(Nothing, System.EventArgs.Empty)

        ' Setting True and then False raises at least one CheckedChanged and ends in the disabled
        ' state whatever the starting value. The output labels then show "- - -" and live view is
        ' switched off on every control the handler covers.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False
    End Sub

    ''' <summary>
    ''' Enabled is green and disabled is coral. Disabling also blanks the four sum labels. The
    ''' checked state is then copied to ten controls; the PWM, slope limiter, USI channel and
    ''' optical output controls are not among them.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged
        Dim CurrentCheckBox As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
        Else
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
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
    ''' Runs the Leave validation first so that the text sent is the checked and formatted value.
    ''' Before the form is fully loaded that validation does nothing and the raw text is converted.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click
        ' -----------------------------------------------------------------------------------
        ' Send set value A
        ' -----------------------------------------------------------------------------------
        ' raise that sub write data procedure before readind out the set value into the usb buffer
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        ' Getting the Set Value A, convert it into hex, writing the digital data value to the Microcontroller
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP030_SetValue_A", _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
    ''' <summary>
    ''' Same sequence as set value A, sent to the FSP031 register instead.
    ''' </summary>
    Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click
        ' -----------------------------------------------------------------------------------
        ' Send set value B
        ' -----------------------------------------------------------------------------------
        ' raise that sub write data procedure before readind out the set value into the usb buffer
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        ' Getting the Set Value B, convert it into hex, writing the digital data value to the Microcontroller
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP031_SetValue_B", _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
    ''' <summary>
    ''' Limits set values A and B to -11 to 11 V with two decimals. The name without its "tbo_"
    ''' prefix is used in the message. Being called from the send buttons, it must accept a Nothing
    ''' EventArgs, which it never reads.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        ' ----------------------------------------------------------------------------------------------------------------------
        ' Check and format Set Value A and B
        ' ----------------------------------------------------------------------------------------------------------------------
        Dim CurrentTextBox As System.Windows.Forms.TextBox = DirectCast(sender, System.Windows.Forms.TextBox)
        Dim CurrentTextBoxName As String = mod_Functions_StringRight(CurrentTextBox.Name, CurrentTextBox.Name.Length - 4)
        If (bFormCompletelyLoaded = True) Then
            CurrentTextBox.Text = mod_Strings_CheckAndFormatValue(CurrentTextBox.Text, 11.0, -11.0, "The """ + CurrentTextBoxName + _
                                                                  """ must not", "V", "0.00", CurrentTextBoxName, False)
        End If

    End Sub
#End Region


#Region "Tabpage Control related methods"
    ''' <summary>
    ''' Limits the slope time to 0 to 16777215 clock pulses, the largest 24-bit unsigned value,
    ''' shown as a whole number.
    ''' </summary>
    Private Sub tbo_SlopeActTime_Leave() Handles tbo_SlopeActTime.Leave
        ' ----------------------------------------------------------------------------------------------------------------------
        ' Check and format slope act time
        ' ----------------------------------------------------------------------------------------------------------------------
        Dim CurrentTextBoxName As String = mod_Functions_StringRight(tbo_SlopeActTime.Name, tbo_SlopeActTime.Name.Length - 4)
        If (bFormCompletelyLoaded = True) Then
            tbo_SlopeActTime.Text = mod_Strings_CheckAndFormatValue(tbo_SlopeActTime.Text, 16777215.0, 0.0, "The """ + CurrentTextBoxName + _
                                                                    """ value must not", "clkPulses", "0", CurrentTextBoxName, False)
        End If
    End Sub
#End Region


#Region "Tabpage Three phase Synchronization related methods"
    ''' <summary>
    ''' Same 0 to 16777215 clock-pulse range and integer format as the slope time.
    ''' </summary>
    Private Sub tbo_MainSyncMaxPeriod_Leave() Handles tbo_MainSyncMaxPeriod.Leave
        ' ----------------------------------------------------------------------------------------------------------------------
        ' Check and round the Main sync period value
        ' ----------------------------------------------------------------------------------------------------------------------
        Dim CurrentTextBoxName As String = mod_Functions_StringRight(tbo_MainSyncMaxPeriod.Name, tbo_MainSyncMaxPeriod.Name.Length - 4)
        If (bFormCompletelyLoaded = True) Then
            tbo_MainSyncMaxPeriod.Text = mod_Strings_CheckAndFormatValue(tbo_MainSyncMaxPeriod.Text, 16777215.0, 0.0, "The """ + CurrentTextBoxName + _
                                                                         """ value must not", "clkPulses", "0", CurrentTextBoxName, False)
        End If
    End Sub

    ''' <summary>
    ''' Shows the sync source on the checkbox: checked means internal with a coral background,
    ''' unchecked means external with a green background.
    ''' </summary>
    Private Sub chk_SourceThreePhaseSync_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_SourceThreePhaseSyncIsInternal.CheckedChanged
        If chk_SourceThreePhaseSyncIsInternal.Checked = True Then
            chk_SourceThreePhaseSyncIsInternal.BackColor = ProjectWideConstants.cColorLightCoral
            chk_SourceThreePhaseSyncIsInternal.Text = "Internal Three-Phase-Sync"
        Else
            chk_SourceThreePhaseSyncIsInternal.BackColor = ProjectWideConstants.cColorLightGreen
            chk_SourceThreePhaseSyncIsInternal.Text = "External Three-Phase-Sync"
        End If
    End Sub
#End Region

End Class
End Namespace
