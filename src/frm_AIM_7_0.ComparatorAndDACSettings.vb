' Handles the interlock, comparator and DAC settings of this form. Text entries are checked and
' reformatted when they lose focus. Edited controls are painted LightSalmon once
' bFormCompletelyLoaded is set. Each comparator's labels and boxes on two tabs are enabled or
' disabled to match its enable checkbox. The write routines read the current control values and
' pack them into hex strings, which they queue through mod_Events_WriteIntoUSBSendBuffer as "WR"
' commands addressed by strctModulePosition.iUSINr and iModuleNr. All routines share
' bFormCompletelyLoaded and strctModulePosition. The write routines send whatever the boxes hold
' at that moment, so they rely on the Leave handlers having already checked the text.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form

#Region "Gain & offset : DAC X to DAC X for AIM 7.0 and above"
#End Region

    'Comparator Setup tab
    'Threshold

#Region "Interlocks"
    'subs to write actual values/settings into module
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' All three masks start at zero, so each pass of the loop adds only the contribution of
        ' its own interlock.
        Dim lInterlocksPendingMask As Long = 0
        Dim lInterlocksMemorizationMask As Long = 0
        Dim lInterlocksEnableMask As Long = 0
        Dim lIndex As Integer
        ' Walks the 24 interlock positions, bit index 0 to 23. The one InterlocklistControl is
        ' pointed at each index in turn, and its flags are read straight after.
        For lIndex = 0 To 23
            'for each interlock
            InterlocklistControl.piInterlockBitIndex = lIndex

            ' Order matters here. piInterlockBitIndex must be set before this read, or the pb*
            ' flags below would still describe the previous interlock.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)


            ' The pending and memorization masks use the negated capture flags, so a set capture
            ' flag goes to mod_Functions_GenerateBitValue as False. Each call passes lIndex, which
            ' places the interlock's contribution at its own position.
            lInterlocksPendingMask = lInterlocksPendingMask + mod_Functions_GenerateBitValue(lIndex, Not (InterlocklistControl.pbCapturePendingInterlock))
            'Feedback: (RW) Interrupt sources (0 = interlock is not considered in any interrupt routine; 1 = interlock is considered in dedicated interrupt routine)
            '	Bit 15-0: TX/RX_Interlocks(15 Downto 0)

            lInterlocksMemorizationMask = lInterlocksMemorizationMask + mod_Functions_GenerateBitValue(lIndex, Not (InterlocklistControl.pbCaptureMemorizedInterlock))
            'Feedback: (RW) Interlock memorization (0 = interlock condition memorized; 1 = current interlock condition)
            '	Bit 15-0: TX/RX_Interlocks(15 Downto 0)

            lInterlocksEnableMask = lInterlocksEnableMask + mod_Functions_GenerateBitValue(lIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
            'Feedback: (RW) Interlock enabling (0 = interlock inactive; 1 = interlock active)
            '	Bit 15-0: TX/RX_Interlocks(15 Downto 0)

        Next lIndex

        ' The register name is the same in both branches, but the payload is not. The new
        ' interlock model sends the enable, memorization and pending masks, each formatted to
        ' width 4, in that order. The other branch leaves out the enable mask, so its payload is
        ' one field shorter.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then 'IL_SCHEMATICS_MODULE_10198_100111_FSP_Interlock
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                         "FSP011_ModuleInterlocksMask_n",
                                         mod_Convert_LongToHexString(lInterlocksEnableMask, 4) &
                                         mod_Convert_LongToHexString(lInterlocksMemorizationMask, 4) &
                                         mod_Convert_LongToHexString(lInterlocksPendingMask, 4))
        Else 'ELSE_IL_SCHEMATICS_MODULE_10198_100111_FSP_Interlock
            'only the memorization and pending masks are sent

            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                             "FSP011_ModuleInterlocksMask_n",
                                             mod_Convert_LongToHexString(lInterlocksMemorizationMask, 4) &
                                             mod_Convert_LongToHexString(lInterlocksPendingMask, 4))

        End If ' END_IF_IL_SCHEMATICS_MODULE_10198_100111_FSP_Interlock


    End Sub
#End Region

#Region "Comparator settings"

    ''' <summary>
    ''' Resets every TextBox directly on the comparator tab to zero with two decimals and a white
    ''' background, and turns checkboxes white. Setting Text fires TextChanged. That handler colors
    ''' the box only when bFormCompletelyLoaded is True, so calling this before loading finishes
    ''' leaves the boxes white.
    ''' </summary>
    Private Sub tbo_ComparatorThresholdSetValueXn_Init()
        Dim contr As Control


        For Each contr In tab_ComparatorSettings.Controls
            ' Only direct children of tab_ComparatorSettings are visited. A box placed inside a
            ' nested container on that tab would not be reset.
            If TypeOf contr Is TextBox Then
                contr.BackColor = Color.White
                contr.Text = 0.ToString("0.00")
            End If
            If TypeOf contr Is CheckBox Then
                contr.BackColor = Color.White
            End If
        Next contr
    End Sub
    ''' <summary>
    ''' One handler serves the positive and negative threshold boxes of X1 to X6. It does nothing
    ''' until bFormCompletelyLoaded is True, so assigning text during form setup skips validation.
    ''' </summary>
    Private Sub tbo_ComparatorThresholdSetValueXn_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ComparatorPosThresholdSetValueX2.Leave, _
                                                                                                                    tbo_ComparatorPosThresholdSetValueX3.Leave, _
                                                                                                                    tbo_ComparatorPosThresholdSetValueX4.Leave, _
        tbo_ComparatorPosThresholdSetValueX5.Leave, tbo_ComparatorPosThresholdSetValueX6.Leave, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX2.Leave, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX3.Leave, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX4.Leave, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX5.Leave, _
        tbo_ComparatorNegThresholdSetValueX6.Leave, tbo_ComparatorPosThresholdSetValueX1.Leave, _
        tbo_ComparatorNegThresholdSetValueX1.Leave

        Dim tbo As TextBox = sender
        Dim sLimitValue As String

        If bFormCompletelyLoaded = True Then
            ' Asks mod_Functions_StringRight for Length minus 4 characters of the control name.
            ' For tbo_ComparatorPosThresholdSetValueX2 (36 characters) that is 32 characters, used
            ' in both the message and the caption.
            sLimitValue = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' The returned string replaces the box text. It is checked against
            ' dComparatorXnMaxTreshold and dComparatorXnMinTreshold, formatted "0.00" and given
            ' the unit "V". The last argument is False in every call in this file.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, _
                                       dComparatorXnMaxTreshold, dComparatorXnMinTreshold, _
                                       "The " & sLimitValue & " value must not", _
                                       "V", _
                                       "0.00", _
                                       "Comparator threshold settings - " & sLimitValue, _
                                        False)
        End If



    End Sub


    ''' <summary>
    ''' Any change to a threshold box after loading paints it LightSalmon. Nothing in this file
    ''' paints it white again except tbo_ComparatorThresholdSetValueXn_Init, so writing to the
    ''' module leaves the color as it is.
    ''' </summary>
    Private Sub tbo_ComparatorThresholdSetValueXn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ComparatorPosThresholdSetValueX2.TextChanged, _
                                                                                                                    tbo_ComparatorPosThresholdSetValueX3.TextChanged, _
                                                                                                                    tbo_ComparatorPosThresholdSetValueX4.TextChanged, _
        tbo_ComparatorPosThresholdSetValueX5.TextChanged, tbo_ComparatorPosThresholdSetValueX6.TextChanged, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX2.TextChanged, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX3.TextChanged, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX4.TextChanged, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX5.TextChanged, _
        tbo_ComparatorNegThresholdSetValueX6.TextChanged, tbo_ComparatorPosThresholdSetValueX1.TextChanged, _
        tbo_ComparatorNegThresholdSetValueX1.TextChanged

        ' The cast relies on this handler only being wired to TextBox events.
        Dim tbo As TextBox = sender
        'light salmon
        If bFormCompletelyLoaded = True Then tbo.BackColor = Color.LightSalmon

    End Sub
    ''' <summary>
    ''' Coloring is guarded by bFormCompletelyLoaded, but the enable refresh below runs on every
    ''' check change. Controls therefore follow their checkbox even while the form is still loading.
    ''' </summary>
    Private Sub chk_ComparatorEnableXn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ComparatorEnableX2.CheckedChanged, _
                                                                                                                       chk_ComparatorEnableX3.CheckedChanged, _
                                                                                                                       chk_ComparatorEnableX4.CheckedChanged, _
                                                                                                                           chk_ComparatorEnableX5.CheckedChanged, _
    chk_ComparatorEnableX6.CheckedChanged, chk_ComparatorEnableX1.CheckedChanged
        Dim chk As CheckBox = sender
        'light salmon
        If bFormCompletelyLoaded = True Then chk.BackColor = Color.LightSalmon

        ' Refreshes all six comparators, not only the one whose checkbox changed.
        cbo_ComparatorEnableDisableXn()
    End Sub
    ''' <summary>
    ''' For comparators 1 to 6, sets Enabled on each related control to match
    ''' chk_ComparatorEnableX&lt;n&gt;. Controls are looked up by name in the tab's own Controls
    ''' collection. If a control is renamed or moved into a nested container, the lookup returns
    ''' Nothing and setting Enabled throws a NullReferenceException.
    ''' </summary>
    Private Sub cbo_ComparatorEnableDisableXn()
        Dim iIndex As Integer

        For iIndex = 1 To 6
            'Comparator Xn settings
            'Threshold
            CType(tab_ComparatorSettings.Controls("lbl_ComparatorX" & iIndex), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_ComparatorSettings.Controls("lbl_ComparatorNameX" & iIndex), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_ComparatorSettings.Controls("tbo_ComparatorPosThresholdSetValueX" & iIndex), TextBox).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_ComparatorSettings.Controls("tbo_ComparatorNegThresholdSetValueX" & iIndex), TextBox).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

            CType(tab_ComparatorSettings.Controls("lbl_ComparatorPosThresholdSetValueVX" & iIndex), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_ComparatorSettings.Controls("lbl_ComparatorNegThresholdSetValueVX" & iIndex), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked


            'environment data
            CType(tab_EnvironmentData.Controls("lbl_InterlockNameComp" & (iIndex + 4).ToString("00")), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_EnvironmentData.Controls("lbl_Comparator" & (iIndex + 4).ToString("00")), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

            CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdMeasured" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

            CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

            CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdMeasured" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

            CType(tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

        Next
    End Sub
    ''' <summary>
    ''' The handler omits the sender and e parameters, which VB's relaxed delegate binding allows
    ''' for Click.
    ''' </summary>
    Private Sub btn_WriteComparatorSettingsIntoModuleRAM_Click() Handles btn_WriteComparatorSettingsIntoModuleRAM.Click
        WriteComparatorSettingsIntoModuleRAM()
    End Sub

    ''' <summary>
    ''' Builds one payload for all six comparators, from X6 down to X1. Each comparator contributes
    ''' its enable flag at width 2, then its negative threshold and positive threshold at width 4.
    ''' Disabled comparators still send their thresholds. Every threshold uses the same conversion
    ''' parameters, so the module reads all twelve the same way.
    ''' </summary>
    Private Sub WriteComparatorSettingsIntoModuleRAM()

        'FSP070_X1_to_X6_CompThr = for each comparator X6 down to X1:
        '		ComparatorEnableDisable & NegativeThresholdSetValue & PositiveThresholdSetValue

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                         "FSP070_X1_to_X6_CompThr", _
                                            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX6.Checked), 2) & _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX6.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX6.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX5.Checked), 2) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX5.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX5.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX4.Checked), 2) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX4.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX4.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX3.Checked), 2) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX3.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX3.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX2.Checked), 2) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX2.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX2.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX1.Checked), 2) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX1.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX1.Text), 4, 11, -11, 32, 5.122274161577754E-09))

    End Sub
#End Region

    'DACxSource
    Private Sub FillDACMuxComboBoxesControls()
        'DAC1
        MuxControlDAC1.pcboMuxItems.Clear()
        ' List position is the selectable index. Position 0 is "Disabled", 1 to 10 are the
        ' comparator inputs, 11 to 13 are the high-speed port slices and 14 is a fixed bit
        ' pattern. WriteDACSettingsIntoModule sends each control's f_sMuxSelectedIndexAsHexValue,
        ' so reordering or inserting entries changes what is written.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        ' DAC1 and DAC3 list the unfiltered comparator inputs, while DAC2 and DAC4 list the
        ' filtered ones. Only the last entry differs among all four DACs.
        MuxControlDAC1.pcboMuxItems.Add("Comparator 1 (X11) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 2 (X22) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 3 (X10) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 4 (X23) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 5 (X1) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 6 (X2) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 7 (X3) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 8 (X4) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 9 (X5) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 10 (X6) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("HighSpeed Port received[31..12]")
        MuxControlDAC1.pcboMuxItems.Add("HighSpeed Port received[31..18],GND[5..0]")
        MuxControlDAC1.pcboMuxItems.Add("HighSpeed Port received[17..4],GND[5..0]")
        MuxControlDAC1.pcboMuxItems.Add("VCC[19..10],GND[9..0]")
        ' Each refill clears the items, so the selection is set back to index 0 ("Disabled").
        MuxControlDAC1.piMuxSelectedIndex = 0
        'DAC2
        MuxControlDAC2.pcboMuxItems.Clear()
        ' Same layout as DAC1, but with filtered inputs and a different fixed pattern at position
        ' 14.
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 1 (X11) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 2 (X22) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 3 (X10) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 4 (X23) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 5 (X1) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 6 (X2) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 7 (X3) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 8 (X4) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 9 (X5) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 10 (X6) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("HighSpeed Port received[31..12]")
        MuxControlDAC2.pcboMuxItems.Add("HighSpeed Port received[31..18],GND[5..0]")
        MuxControlDAC2.pcboMuxItems.Add("HighSpeed Port received[17..4],GND[5..0]")
        MuxControlDAC2.pcboMuxItems.Add("GND[19..10],VCC[9..0]")
        MuxControlDAC2.piMuxSelectedIndex = 0
        'DAC3
        MuxControlDAC3.pcboMuxItems.Clear()
        ' Same layout as DAC1, including unfiltered inputs, with its own fixed pattern at position
        ' 14.
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 1 (X11) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 2 (X22) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 3 (X10) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 4 (X23) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 5 (X1) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 6 (X2) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 7 (X3) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 8 (X4) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 9 (X5) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 10 (X6) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("HighSpeed Port received[31..12]")
        MuxControlDAC3.pcboMuxItems.Add("HighSpeed Port received[31..18],GND[5..0]")
        MuxControlDAC3.pcboMuxItems.Add("HighSpeed Port received[17..4],GND[5..0]")
        MuxControlDAC3.pcboMuxItems.Add("VCC[19..15],GND[14..10],VCC[9..5]")
        MuxControlDAC3.piMuxSelectedIndex = 0
        'DAC4
        MuxControlDAC4.pcboMuxItems.Clear()
        ' Same layout as DAC2, including filtered inputs, with its own fixed pattern at position
        ' 14.
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 1 (X11) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 2 (X22) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 3 (X10) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 4 (X23) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 5 (X1) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 6 (X2) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 7 (X3) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 8 (X4) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 9 (X5) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 10 (X6) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("HighSpeed Port received[31..12]")
        MuxControlDAC4.pcboMuxItems.Add("HighSpeed Port received[31..18],GND[5..0]")
        MuxControlDAC4.pcboMuxItems.Add("HighSpeed Port received[17..4],GND[5..0]")
        MuxControlDAC4.pcboMuxItems.Add("GND[19..10],VCC[14..10],GND[9..5]")
        MuxControlDAC4.piMuxSelectedIndex = 0

        'show only input mapping and output mapping
        MuxControlDAC1.pbExpandControlButtonVisible = False
        ' Hidden for all four DACs, so only the source list and the inversion option are offered.
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC4.pbExpandControlButtonVisible = False

        ' The inversion checkbox is shown because WriteDACSettingsIntoModule reads
        ' pbInvertedOutput from each control.
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True

    End Sub


#Region "DAC settings"
#Region "section gain & offset"

    ''' <summary>
    ''' Validates the four offset boxes only after loading is complete. The limits are fixed at -10
    ''' and 10 here rather than taken from a variable, and the value is formatted with four decimals
    ''' and the unit "V".
    ''' </summary>
    Private Sub tbo_DACOffset_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset2.Leave, _
                                                                                                tbo_DACOffset1.Leave, _
                                                                                                tbo_DACOffset3.Leave, _
                                                                                                tbo_DACOffset4.Leave

        Dim tbo As TextBox = sender
        Dim sLimitValue As String

        If bFormCompletelyLoaded = True Then
            ' For tbo_DACOffset1 (14 characters) this requests 10 characters for the message and
            ' caption.
            sLimitValue = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, _
                                                10, -10, _
                                                "The " & sLimitValue & " value must not", _
                                                "V", _
                                                "0.0000", "DAC Offset settings - " & sLimitValue, _
                                                False)
        End If

    End Sub
    ''' <summary>
    ''' Despite its name, this handler serves the gain boxes as well as the offset boxes. It paints
    ''' any of the eight LightSalmon once loading is complete.
    ''' </summary>
    Private Sub tbo_DACOffset_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain4.TextChanged, _
        tbo_DACGain3.TextChanged, tbo_DACGain1.TextChanged, tbo_DACGain2.TextChanged, tbo_DACOffset4.TextChanged, _
        tbo_DACOffset3.TextChanged, tbo_DACOffset1.TextChanged, tbo_DACOffset2.TextChanged


        Dim tbo As TextBox = sender
        'light salmon
        If bFormCompletelyLoaded = True Then tbo.BackColor = Color.LightSalmon

    End Sub
    '--------------------------------------------------------------------------------------------

    Private Sub btn_WriteDACSettingsIntoModuleRAM_Click() Handles btn_WriteDACSettingsIntoModuleRAM.Click

        ' Reads every DAC control and queues two register writes.
        WriteDACSettingsIntoModule()

    End Sub
    ''' <summary>
    ''' Queues the multiplexer register first, then the gain and offset register. Both are addressed
    ''' by strctModulePosition.
    ''' </summary>
    Private Sub WriteDACSettingsIntoModule()

        Dim lTempLong As Long = 0
        'FSP061_DACxSourceSelectionMultiplexer    = InvertedOutput & MUX_DAC4SourceSelect & MUX_DAC3SourceSelect & MUX_DAC2SourceSelect & MUX_DAC1SourceSelect


        lTempLong = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        ' Each DAC's inversion flag goes to its own bit index, DAC1 at 0 up to DAC4 at 3. The sum
        ' is sent at width 2, ahead of the four source selections.
        lTempLong = lTempLong + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lTempLong = lTempLong + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lTempLong = lTempLong + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)


        ' The source selections are concatenated from DAC4 down to DAC1, after the inversion
        ' field.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                     "FSP061_DACxSourceSelectionMultiplexer", _
                                     mod_Convert_LongToHexString(lTempLong, 2) & _
                                     MuxControlDAC4.f_sMuxSelectedIndexAsHexValue() & _
                                     MuxControlDAC3.f_sMuxSelectedIndexAsHexValue() & _
                                     MuxControlDAC2.f_sMuxSelectedIndexAsHexValue() & _
                                     MuxControlDAC1.f_sMuxSelectedIndexAsHexValue())


        'FSP062_DACGain_Offset    = DAC4_Gain & DAC4_Offset & DAC3_Gain & DAC3_Offset & DAC2_Gain & DAC2_Offset & DAC1_Gain & DAC1_Offset

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                    "FSP062_DACGain_Offset", _
                                    mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain4.Text) * 4194304.0), 6) & _
                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset4.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain3.Text) * 4194304.0), 6) & _
                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset3.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain2.Text) * 4194304.0), 6) & _
                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset2.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain1.Text) * 4194304.0), 6) & _
                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset1.Text), 6, 11, -11, 32, 5.122274161577754E-09))


    End Sub

#End Region
#End Region

#Region "DAC Gain 1 to DAC Gain 4 Leave event"
    ''' <summary>
    ''' Checks gain entries against dMinDACGainValue and dMaxDACGainValue with four decimals, no
    ''' unit and an "AIM" caption. Unlike the offset and threshold handlers, it does not test
    ''' bFormCompletelyLoaded, so it also runs if a gain box loses focus during loading.
    ''' </summary>
    Private Sub tbo_DAC_Gain_x_TextBoxLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain1.Leave, _
                                                                                                        tbo_DACGain2.Leave, _
                                                                                                        tbo_DACGain3.Leave, _
                                                                                                        tbo_DACGain4.Leave
        Dim tbo As TextBox = sender
        Dim sLimitValue As String

        ' For tbo_DACGain2 (12 characters) this requests 8 characters for the message and caption.
        sLimitValue = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
        ' The checked and formatted result replaces the text. If it differs, TextChanged fires
        ' and, after loading, the box turns LightSalmon.
        tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, _
                                        dMaxDACGainValue, dMinDACGainValue, _
                                        "The " & sLimitValue & " value must not", _
                                        "", _
                                        "0.0000", _
                                        "AIM " & sLimitValue, _
                                        False)
    End Sub
#End Region

End Class
End Namespace
