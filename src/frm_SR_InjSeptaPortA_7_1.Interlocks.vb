' Builds the interlock table for this module form, keeps it in step with the X28 extension
' checkbox, and turns it into the mask and filter strings written to the module over the USB send
' buffer. InterlocklistControl works as one shared record. Each entry is described by setting its
' properties and then calling AddNewInterlockToAllLists. Each stored entry is read back by setting
' piInterlockBitIndex and calling ReadInterlockDataFromInterlockList(-1), which leaves that bit's
' data in the same properties. InitInterlockListControl must run before any handler that reads
' bits back, and the read-modify-copy order in the X28 handler keeps the other fields of an entry
' intact.
Namespace Power_Config_Advanced
Partial Friend Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form

    Private Sub tbo_ModuleName_TextChanged(sender As Object, e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' The prefix is the module name, a space, and then the USI number and module number as
        ' uppercase hex with no padding and no separator between them. For example, name "Septa",
        ' USI 2 and module 11 give "Septa 2B".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    Private Sub chk_EnvironmentLiveView_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        ' The sender is cast rather than using the field, so the handler works on whichever
        ' CheckBox raised the event; here that is only chk_EnvironmentLiveView.
        Dim checkbox As CheckBox = CType(sender, CheckBox)
        ' Green with "Enabled" text when checked, coral with "Disabled" text otherwise, so the
        ' colour and caption always follow the Checked state.
        If checkbox.Checked = True Then
            checkbox.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            checkbox.Text = "Live View Enabled"
        Else
            checkbox.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            checkbox.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' The clipboard text is the SR_InjSepta serial line, then one line per comparator module 1 to
    ''' 7, then the MDS text for this module's USI and module position.
    ''' </summary>
    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim sClipboardText As String = ""
        sClipboardText = "SR_InjSepta Module S/N: " & lbl_SR_InjSeptaReadSN.Text & vbNewLine

        '##################################
        'Save Comparator Module S/N
        '##################################
        Dim i As Integer

        ' Labels are looked up by name, "lbl_ComparatorModuleSN1" to "lbl_ComparatorModuleSN7",
        ' directly in TabEnvironmentData.Controls. The string indexer returns Nothing for a name
        ' it does not find, so each label must sit directly on that tab.
        For i = 0 To 6
            sClipboardText = sClipboardText & "Comparator module " & Format((i + 1), "0") & " S/N: " & CType(TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format((i + 1), "0")), Label).Text & vbNewLine
        Next

        ' The third argument passed to the MDS text builder is False; the text it returns is
        ' appended after the last comparator line with no extra separator.
        sClipboardText = sClipboardText & mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)

        ' The whole text is placed on the clipboard in one call, replacing whatever it held
        ' before.
        My.Computer.Clipboard.SetText(sClipboardText)
    End Sub

    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        ' Strips the four-character control prefix from the name, so "tbo_FieldToleranceBand"
        ' becomes "FieldToleranceBand", which is then used in the message and as the option name.
        Dim sOptionName As String = Microsoft.VisualBasic.Right(tbo_FieldToleranceBand.Name, Len(tbo_FieldToleranceBand.Name) - 4)

        ' The check only runs once bFormCompletelyLoaded is set, so focus leaving the box during
        ' loading does not run it. The box text is replaced by whatever
        ' mod_Strings_CheckAndFormatValue returns, given 1000 and 0, the unit "mV" and the format
        ' "0".
        If bFormCompletelyLoaded Then tbo_FieldToleranceBand.Text = mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The """ & sOptionName & """ value must not", "mV", "0", sOptionName, False)
    End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' Green means this module's configuration is added to the parameters; yellow means it is
        ' left out.
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add SR_InjSepta configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add SR_InjSepta configuration to parameters"
        End If
        ' The main form is told the new state together with this module's USI and module number,
        ' so its direct-access menu item for this position can change colour to match.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Defines all 40 interlock bits, 0 to 39, in bit order: comparators 0-13, unused 14-15,
    ''' optical 16-23, quench 24, electrical 25-28, the two USI slave high-speed bits 29-30, unused
    ''' 31, X28 extension optical 32-35 and unused 36-39. The closing call to the X28 checkbox
    ''' handler then sets the in-use state of bits 32 to 39 to match the checkbox.
    ''' </summary>
    Private Sub InitInterlockListControl()
        ' ReDim with an upper bound of FriendClass_ciNumberOfModuleInterlocks gives indices 0 to
        ' that constant inclusive, one more element than the count.
        ReDim FriendClass_strctInterlockData(FriendClass_ciNumberOfModuleInterlocks)

        ' These four bit selectors are hidden because this module defines none of those special
        ' interlock bits.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False

        ' The four trip lines set here match the four tripline flags set for every entry below.
        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        InterlocklistControl.piMaxNumberOfTripLines = 4

        ' The model checkbox is hidden and checked, so WriteFSP011_InterlockMasksConfiguration
        ' takes its three-mask branch unless that property is changed elsewhere.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        'Comparators base board
        Dim Index As Integer
        ' Bits 0 to 13 are fourteen comparators, named by Index+1, so bit 0 is "Comparator 01" and
        ' bit 13 is "Comparator 14".
        For Index = 0 To 13
            ' Every property is set again on each pass because the control keeps the last values
            ' assigned; AddNewInterlockToAllLists uses whatever the control holds at that moment.
            InterlocklistControl.piInterlockType = 1
            InterlocklistControl.psInterlockName = "Comparator " & Format((Index + 1), "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            ' Even bits are positive comparators and odd bits negative, for example bit 0 positive
            ' and bit 1 negative. InterlocklistUpdate reads only the even bits 0 to 12 for its
            ' seven channel labels.
            If (((Index) Mod 2) = 0) Then
                'Even
                InterlocklistControl.pbInterlockComparatorValuePositive = True
            Else
                'Uneven
                InterlocklistControl.pbInterlockComparatorValuePositive = False
            End If
            ' The threshold and filter module ID start at 0 for every comparator; this method sets
            ' no other value.
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            ' Comparators start connected to all four trip lines and may be reconnected, because
            ' the connection is marked editable.
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Unused bits
        For Index = 14 To 15
            ' pbInterlockComparatorValuePositive is not assigned in this block or any later block,
            ' so entries from here on are added with whatever value the control holds for it at
            ' that point.
            InterlocklistControl.piInterlockType = 0
            ' There is no space before the number here, giving "Unused Bit14" and "Unused Bit15",
            ' unlike "Unused Bit 36" further down.
            InterlocklistControl.psInterlockName = "Unused Bit" & Format((Index), "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            ' Unused bits are marked not in use, cannot be connected to any trip line, and capture
            ' nothing.
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Optical interlocks base board
        For Index = 16 To 23
            ' Bits 16 to 23 are named by Index-15, so bit 16 is "Optical Interlock 01" and bit 23
            ' is "Optical Interlock 08".
            InterlocklistControl.piInterlockType = 3
            InterlocklistControl.psInterlockName = "Optical Interlock " & Format((Index - 15), "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Unlike the comparators, optical entries have a hardware disable jumper, and both its
            ' set and actual values start as armed.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Quench Detection
        InterlocklistControl.piInterlockType = 3
        ' Because this single entry is added between the loop ending at bit 23 and the loop
        ' starting at 25, it takes bit 24.
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        ' Quench Detection uses the same settings as the optical entries: the same type, armed by
        ' jumper, and connected to all four trip lines.
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = True
        InterlocklistControl.pbInterlockConnectedToTripline3 = True
        InterlocklistControl.pbInterlockConnectedToTripline4 = True
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        'Electrical interlocks base board
        For Index = 25 To 28
            ' Bits 25 to 28 are named by Index-24, so bit 25 is "Electrical Interlock 01".
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & Format((Index - 24), "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'USI Slave3 HighSpeed
        InterlocklistControl.piInterlockType = 7
        ' Added after bit 28, so it is bit 29. It is in use but cannot connect to any trip line
        ' and captures no pending or memorized state. It still supports conditional enable and the
        ' digital filter, so those flags still reach the write routines.
        InterlocklistControl.psInterlockName = "USI_Slave3_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        'USI Slave1 HighSpeed
        InterlocklistControl.piInterlockType = 7
        ' Added as bit 30, with the same settings as bit 29 apart from the name.
        InterlocklistControl.psInterlockName = "USI_Slave1_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        'Unused fast optical bit (used as spare bit)
        InterlocklistControl.piInterlockType = 0
        ' The name is written out in full because this entry is outside any loop; its position
        ' makes it bit 31.
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        InterlocklistControl.AddNewInterlockToAllLists()

        'Optical interlocks X28 Extension board
        For Index = 32 To 35
            ' This block and the block for bits 36 to 39 each assign
            ' pbInterlockSupportsDigitalFilter, so neither keeps the value left by an earlier
            ' entry.
            InterlocklistControl.piInterlockType = 3
            ' Bits 32 to 35 are named by Index-31, so bit 32 is "X28 Extension Interlock 01".
            InterlocklistControl.psInterlockName = "X28 Extension Interlock " & Format((Index - 31), "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            ' These start armed and in use, but the X28 handler called at the end of this method
            ' rewrites the in-use flag of bits 32 to 39 from the checkbox.
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Unused bits
        For Index = 36 To 39
            InterlocklistControl.piInterlockType = 0
            ' These names include a space, for example "Unused Bit 36".
            InterlocklistControl.psInterlockName = "Unused Bit " & Format((Index), "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            ' After this call the list holds bits 0 to 39 in the order added, which the
            ' index-based reads in the other methods depend on.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Remove the x28 extension board interlocks as the board is unplugged
        chk_X28ExtensionModuleConnected_CheckedChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The FSP011 masks are queued first and the FSP065 filter settings second, as two separate
    ''' writes into the USB send buffer.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP065_DigitalFilterSettings()
    End Sub

    ''' <summary>
    ''' Builds one Int64 as the sum of mod_Functions_GenerateBitValue over the bits. Each bit's flag
    ''' is the inverse of its filter-enabled setting, so a bit with its filter disabled passes True.
    ''' The delay code is then appended, and the result is queued under the FSP065 register name.
    ''' </summary>
    Private Sub WriteFSP065_DigitalFilterSettings()
        Dim localValue As Int64 = 0
        Dim localC As Long
        Dim Index As Integer

        For Index = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = Index
            'Get interlock data and write it into the associated array
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            localValue = localValue + mod_Functions_GenerateBitValue(Index, Not (InterlocklistControl.pbInterlockDigitalFilterIsEnabled))
        Next

        ' Combo index 0 gives a delay code of 0, and any index k above 0 gives 10^(k-1). For
        ' example, index 1 gives 1, index 2 gives 10 and index 4 gives 1000.
        Select Case cbo_DigFilterDelay.SelectedIndex
            Case 0
                localC = 0
            Case Else
                localC = 10 ^ (cbo_DigFilterDelay.SelectedIndex - 1)
        End Select

        ' The payload is the filter mask converted with width 10 followed by the delay code
        ' converted with width 4.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_InputFilterDelay_USI_Slave_1", mod_Convert_LongToHexString(localValue, 10) & mod_Convert_LongToHexString(localC, 4))
    End Sub

    ''' <summary>
    ''' Builds three 64-bit sums, one per bit, and queues them under FSP011. The variable named
    ''' optical holds the inverse of capture-pending, the one named pending holds the inverse of
    ''' capture-memorized, and the one named memorized holds the conditionally-enabled flag.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim lOpticalInterlockMaskValue As Int64 = 0
        Dim lPendingInterlockMaskValue As Int64 = 0
        Dim lMemorizedInterlockMaskValue As Int64 = 0
        Dim Index As Integer

        For Index = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = Index
            'Get interlock data and write it into the associated array
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' Bits 32 to 39 with the extension unchecked pass True into all three sums whatever
            ' their list data says. Bits 0 to 31, or any bit while the extension is checked, use
            ' the stored flags.
            If chk_X28ExtensionModuleConnected.Checked = False And Index > 31 Then
                'Unused fast optical bits
                lOpticalInterlockMaskValue = lOpticalInterlockMaskValue + mod_Functions_GenerateBitValue(Index, True)
                lPendingInterlockMaskValue = lPendingInterlockMaskValue + mod_Functions_GenerateBitValue(Index, True)
                lMemorizedInterlockMaskValue = lMemorizedInterlockMaskValue + mod_Functions_GenerateBitValue(Index, True)
            Else
                ' For example, a comparator that captures both pending and memorized state passes
                ' False to the first two sums. An unused bit with both captures off passes True.
                lOpticalInterlockMaskValue = lOpticalInterlockMaskValue + mod_Functions_GenerateBitValue(Index, Not (InterlocklistControl.pbCapturePendingInterlock))
                lPendingInterlockMaskValue = lPendingInterlockMaskValue + mod_Functions_GenerateBitValue(Index, Not (InterlocklistControl.pbCaptureMemorizedInterlock))
                lMemorizedInterlockMaskValue = lMemorizedInterlockMaskValue + mod_Functions_GenerateBitValue(Index, InterlocklistControl.pbInterlockConditionallyEnabled)
            End If
        Next

        'Write into the modules RAM
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            ' With the new model, three fields of width 10 are sent in the order conditional
            ' enable, inverse capture-memorized, inverse capture-pending. With the old model, the
            ' conditional-enable field is left out and only the last two are sent.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lMemorizedInterlockMaskValue, 10) & mod_Convert_LongToHexString(lPendingInterlockMaskValue, 10) & mod_Convert_LongToHexString(lOpticalInterlockMaskValue, 10))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lPendingInterlockMaskValue, 10) & mod_Convert_LongToHexString(lOpticalInterlockMaskValue, 10))
        End If
    End Sub

    ''' <summary>
    ''' For each of bits 32 to 39 the same three steps run in order: read the stored entry into the
    ''' control, change only pbInterlockBitIsInUse, then update the special function lists and copy
    ''' the entry back. Reading first keeps the entry's other fields unchanged when it is copied
    ''' back. The four "Unused Bit" entries 36 to 39 are switched along with 32 to 35.
    ''' </summary>
    Private Sub chk_X28ExtensionModuleConnected_CheckedChanged(sender As Object, e As EventArgs) Handles chk_X28ExtensionModuleConnected.CheckedChanged
        Dim Index As Integer
        ' The sender and event arguments are never read, which is why InitInterlockListControl can
        ' call this handler directly with Nothing.
        If chk_X28ExtensionModuleConnected.Checked Then
            For Index = 32 To 39
                'Enable all interlocks
                InterlocklistControl.piInterlockBitIndex = Index
                'Get interlock data and write it into the associated array
                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                ' Setting the flag before AddOrRemoveFromSpecialFunctionLists lets that call add
                ' the entry according to its new in-use state.
                InterlocklistControl.pbInterlockBitIsInUse = True
                InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
                'Copy the interlock to the interlocklist
                InterlocklistControl.CopyInterlockIntoInterlockList()
            Next
        Else
            For Index = 32 To 39
                'Disable all interlocks
                InterlocklistControl.piInterlockBitIndex = Index
                'Get interlock data and write it into the associated array
                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                ' Cleared before the list update, so the same call removes the entry from the
                ' special function lists.
                InterlocklistControl.pbInterlockBitIsInUse = False
                'delete the interlock from the special function lists
                InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
                'Copy the interlock to the interlocklist
                InterlocklistControl.CopyInterlockIntoInterlockList()
            Next
        End If
        'Draw Control
        InterlocklistControl.DrawInterlockListNew()
    End Sub

    ''' <summary>
    ''' Runs when the control raises UpdateInterlockList and copies the displayed names of the even
    ''' comparator bits 0, 2, 4, 6, 8, 10 and 12 into channel labels 1 to 7, bit 2n-2 going to
    ''' channel n. On return, piInterlockBitIndex is 12 and the control's properties hold bit 12's
    ''' data.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        InterlocklistControl.piInterlockBitIndex = 0
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel1.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel2.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel3.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel4.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel5.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 10
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel6.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 12
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel7.Text = InterlocklistControl.psInterlockTFTDisplayedName
    End Sub

    ''' <summary>
    ''' Copies the serial numbers read from the comparator modules 1 to 7 into the expected module
    ''' ID boxes, as the labels show them; the decoder colours each label by comparing the two.
    ''' </summary>
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        ' Each pass copies between controls that share a suffix, so lbl_ComparatorModuleSN3 goes
        ' into tbo_ComparatorSetModuleID3.
        Dim iLoopVar32 As Int32
        For iLoopVar32 = 0 To 6
            ' Both controls are found by name directly in TabEnvironmentData.Controls; a name it
            ' does not find returns Nothing, so all fourteen controls must sit directly on that
            ' tab.
            CType((TabEnvironmentData.Controls.Item("tbo_ComparatorSetModuleID" + (iLoopVar32 + 1).ToString("0"))), TextBox).Text = CType((TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSN" + (iLoopVar32 + 1).ToString("0"))), System.Windows.Forms.Label).Text
        Next
    End Sub

End Class
End Namespace
