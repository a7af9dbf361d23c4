' Configures the environment-data tab and the interlock list of a TS1MU1 module form, and sets up
' its controller sub-controls. InitInterlockListControl fills the interlock list control with 32
' entries in bit order. Each later use reads an entry back by setting piInterlockBitIndex and
' calling ReadInterlockDataFromInterlockList, so the control's properties hold one entry at a
' time, both before adding and after reading. WriteFSP011_InterlockMasksConfiguration folds those
' entries into bit masks and hands them, addressed by strctModulePosition, to the USB send buffer.
' InterlocklistUpdate copies the even comparator names onto seven channel labels whenever the list
' raises its update event. The remaining handlers format input, recolor toggles, build a
' serial-number report for the clipboard and copy read serial numbers into the expected ones.
Imports NationalInstruments.NI4882
Imports System.Math
Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the interlock name prefix of the list control in step with the module name box, so the
    ''' prefix is rebuilt on every edit of that text.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbo_ModuleName.TextChanged

        ' The prefix is the text, a space, then the USI and module numbers in uppercase hex with
        ' no padding. For name "PS1", iUSINr 2 and iModuleNr 11 the prefix becomes "PS1 2B".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString() + " " + strctModulePosition.iUSINr.ToString("X0") + strctModulePosition.iModuleNr.ToString("X0")

    End Sub

    ''' <summary>
    ''' Shows the live-view state on the sending check box itself: green with the "enabled" text
    ''' when checked, coral with the "disabled" text otherwise. It works through sender rather than
    ''' the field, so the same handler would serve any check box it is attached to.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged

        Dim ChkBoxTemp As CheckBox

        ' DirectCast requires sender to be a CheckBox; any other sender raises an
        ' InvalidCastException.
        ChkBoxTemp = DirectCast(sender, CheckBox)
        If ChkBoxTemp.Checked = True Then
            ChkBoxTemp.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            ChkBoxTemp.Text = "Live View Enabled"
        Else
            ChkBoxTemp.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            ChkBoxTemp.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' Builds a plain-text report of serial numbers and the module's MDS information and puts it on
    ''' the clipboard. The parameterless signature is accepted by the Handles clause through VB's
    ''' relaxed delegate conversion.
    ''' </summary>
    Private Sub SendDataToCipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click

        Dim strTemp As String = ""


        strTemp = "TS1MU1 Module S/N: " & lbl_TS1MU1_SN.Text & ControlChars.NewLine

        ' Loop counters 0 to 6 map to label suffixes 1 to 7. Each lbl_ComparatorModuleSNn must be
        ' a direct child of TabEnvironmentData, because Controls(key) does not search nested
        ' containers. A missing key returns Nothing, and the .Text access then throws.
        For iModuleCounter As Integer = 0 To 6

            ' Format(iModuleCounter + 1, "0") turns counter 0 into "1", so the first line reads
            ' "Comparator module 1 S/N: " followed by the label text and a newline.
            strTemp = strTemp & "Comparator module " & Format(iModuleCounter + 1, "0") & " S/N: " & DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format(iModuleCounter + 1, "0")), Label).Text & ControlChars.NewLine

        Next

        ' The MDS text is appended last, directly after the newline that ends the seventh
        ' comparator line; the False argument is passed through to the helper as is.
        strTemp = strTemp & mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)


        ' strTemp always holds at least the first serial number line, so SetText never receives
        ' the empty string it rejects; the call replaces any previous clipboard content.
        My.Computer.Clipboard.SetText(strTemp)

    End Sub

    ''' <summary>
    ''' When focus leaves the tolerance box, its text goes to mod_Strings_CheckAndFormatValue with
    ''' 1000 and 0 as bounds, a message start, unit "mV", format "00" and a caption. The return
    ''' value replaces the box content, so the check runs on leaving the box, not on each keystroke.
    ''' </summary>
    Private Sub FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave

        tbo_FieldToleranceBand.Text = mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The tolerance value must not", "mV", "00", "Value check failed", False)

    End Sub

    ''' <summary>
    ''' Shows whether the TS1MU1 configuration is added to the parameters: green with the "add" text
    ''' when checked, yellow with the "do not add" text otherwise.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged


        If chk_AddConfigurationToParameters.Checked = True Then

            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add TS1MU1 configuration to parameters"

        Else

            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add TS1MU1 configuration to parameters"

        End If


        ' The main form receives the module position and the new checked state so it can recolor
        ' this module's direct-access tool strip item. The call comes after the local recolor, so
        ' both show the same state.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub


    ''' <summary>
    ''' Populates the interlock list control with this module's 32 interlock definitions and sets
    ''' the list options. Blocks run in ascending bit order: comparators 0–13, unused 14–15, optical
    ''' 16–23, quench detection 24, electrical 25–28, two high-speed USI entries at 29 and 30, and
    ''' unused 31. The mask writer and InterlocklistUpdate read entries back by index, so reordering
    ''' or removing a block shifts every later entry.
    ''' </summary>
    Private Sub InitInterlockListControl()


        Dim iBitIndex As Integer


        ' ReDim with upper bound 32 gives 33 elements, indices 0 to 32, enough for the 32 bit
        ' positions filled below; any previous contents are discarded.
        ReDim FriendClass_strctInterlockData(32)

        ' The PSS, external controller lock, module controller lock and main contactor bit
        ' selectors are hidden, and this code assigns none of those bits.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False

        ' Four trip lines match the four connectable/connected flag pairs set for each entry
        ' below.
        InterlocklistControl.piMaxNumberOfTripLines = 4

        ' The interlock model selector is hidden but checked, so
        ' WriteFSP011_InterlockMasksConfiguration takes its three-mask branch unless something
        ' else clears this flag.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Bits 0 to 13 are the fourteen comparator interlocks. Each starts connected to all four
        ' trip lines, captures pending and memorized states, and supports conditional enable
        ' without being conditionally enabled.
        For iBitIndex = 0 To 13

            InterlocklistControl.piInterlockType = 1                              ' 1 = comparator interlock type
            ' Names are numbered from 1: bit 0 gives "Comparator 01" and bit 13 gives "Comparator
            ' 14". The TFT name starts as a copy of the name.
            InterlocklistControl.psInterlockName = "Comparator " & Format(iBitIndex + 1, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
            InterlocklistControl.pbHWDisableJumperAvailable = False                   ' By default no hardware disable is available
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            ' Even bits get a positive comparator value and odd bits a negative one, so bits 0/1,
            ' 2/3 … 12/13 form seven positive/negative pairs. For example, bit 5 is "Comparator
            ' 06" with a negative value. InterlocklistUpdate reads only the even bit of each pair,
            ' and no later block assigns this property.
            If iBitIndex Mod 2 = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True   ' Beim FSP011 ist der 1. Wert positiv der 2. negativ usw...
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
            End If
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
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
            InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
            InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' AddNewInterlockToAllLists adds an entry built from the property values just set; the
            ' next iteration overwrites those values for the next bit.
            InterlocklistControl.AddNewInterlockToAllLists()

        Next iBitIndex

        ' Bits 14 and 15 are placeholders: not in use, not editable, connected to no trip line and
        ' capturing nothing. Their negated capture flags are therefore True in the mask writer.
        For iBitIndex = 14 To 15

            InterlocklistControl.piInterlockType = 0                              ' 0 = unused interlock type
            ' The bit number is used here without a space, so bit 14 gives "Unused Bit14".
            InterlocklistControl.psInterlockName = "Unused Bit" & Format(iBitIndex, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False                       ' other interlocks are unused
            InterlocklistControl.pbHWDisableJumperAvailable = False                   ' By default no hardware disable is available
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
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
            InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
            InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToAllLists()

        Next iBitIndex

        ' Bits 16 to 23 are the eight optical interlocks. Unlike the comparators, they have a
        ' hardware disable jumper, and both the set and the actual jumper values start as armed.
        For iBitIndex = 16 To 23

            InterlocklistControl.piInterlockType = 3                              ' 3 = optical interlock type
            ' Subtracting 15 numbers them from 1: bit 16 gives "Optical Interlock 01" and bit 23
            ' gives "Optical Interlock 08".
            InterlocklistControl.psInterlockName = "Optical Interlock " & Format(iBitIndex - 15, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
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
            InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
            InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        '===========================================================================================================================================================

        InterlocklistControl.piInterlockType = 3                              ' 3 = optical interlock type
        ' Bit 24 is quench detection. It uses the optical type 3 and the same jumper, tripline and
        ' capture settings as the optical loop, and differs only in its name.
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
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
        InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
        InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.AddNewInterlockToAllLists()

        '===========================================================================================================================================================

        For iBitIndex = 25 To 28

            InterlocklistControl.piInterlockType = 2                              ' 2 = electrical interlock type
            ' Subtracting 24 numbers them from 1: bit 25 gives "Electrical Interlock 01" and bit
            ' 28 gives "Electrical Interlock 04".
            InterlocklistControl.psInterlockName = "Electrical Interlock " & Format(iBitIndex - 24, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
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
            InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
            InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToAllLists()

        Next iBitIndex

        '==============================================================================
        InterlocklistControl.piInterlockType = 7                              ' 7 = FGC3 Setting Active interlock type.
        ' Bit 29 is a type 7 entry with no hardware jumper and a tripline connection that is
        ' neither editable nor set. It captures neither pending nor memorized state but supports
        ' conditional enable, which is its one difference from the unused bits.
        InterlocklistControl.psInterlockName = "USI_Slave3_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
        InterlocklistControl.pbHWDisableJumperAvailable = False                   ' By default no hardware disable is available
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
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
        InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
        InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.AddNewInterlockToAllLists()

        '==============================================================================

        InterlocklistControl.piInterlockType = 7                              ' 7 = FGC3 Setting Active interlock type.
        ' Bit 30 repeats the settings of bit 29 under its own name.
        InterlocklistControl.psInterlockName = "USI_Slave1_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True                       ' Other interlocks are unused
        InterlocklistControl.pbHWDisableJumperAvailable = False                   ' By default no hardware disable is available
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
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
        InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
        InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.AddNewInterlockToAllLists()

        '==============================================================================

        InterlocklistControl.piInterlockType = 0                              ' 0 = unused interlock type
        ' Bit 31 closes the list as an unused placeholder with the same settings as bits 14 and
        ' 15, bringing the total to 32 entries.
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False                      ' other interlocks are unused
        InterlocklistControl.pbHWDisableJumperAvailable = False                   ' By default no hardware disable is available
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0#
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
        InterlocklistControl.pbInterlockNotPending = True               ' There are currently no pending interlocks
        InterlocklistControl.pbInterlockNotMemorized = True             ' There are currently no pending interlocks

        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.AddNewInterlockToAllLists()

    End Sub

    ''' <summary>
    ''' The button only delegates to WriteFSP011_InterlockMasksConfiguration, so the masks sent
    ''' reflect the list's entries at the moment of the click.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click


        WriteFSP011_InterlockMasksConfiguration()

    End Sub

    ''' <summary>
    ''' Reads each interlock entry back from the list control and folds three of its flags into
    ''' three masks, one bit index per entry. It then hands the masks to the USB send buffer as a
    ''' single write of FSP011_ModuleInterlocksMask_n for this module's USI and module numbers.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()

        Dim lbitMaskCapturePendingInterlock As Long
        Dim lbitMaskCaptureMemorizedInterlock As Long
        Dim lbitMaskInterlockSupportsConditionalEnable As Long

        Dim iInterlockBitIndex As Integer

        ' The masks start at zero because each entry's bit value is added to them rather than
        ' combined bitwise; each index is visited once, so no bit is added twice.
        lbitMaskCapturePendingInterlock = 0
        lbitMaskCaptureMemorizedInterlock = 0
        lbitMaskInterlockSupportsConditionalEnable = 0

        ' Entries are read at indices 0 up to FriendClass_ciNumberOfModuleInterlocks minus one,
        ' and InitInterlockListControl fills indices up to 31.
        For iInterlockBitIndex = 0 To FriendClass_ciNumberOfModuleInterlocks - 1

            ' Setting piInterlockBitIndex before ReadInterlockDataFromInterlockList selects which
            ' entry the read loads into the control's properties, which the next three lines then
            ' use.
            InterlocklistControl.piInterlockBitIndex = iInterlockBitIndex
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' Both capture masks use the negated flags, so they mark the entries where capturing
            ' is switched off. With the defaults from InitInterlockListControl, that is true at
            ' bits 14, 15, 29, 30 and 31 for both masks.
            lbitMaskCapturePendingInterlock = lbitMaskCapturePendingInterlock + mod_Functions_GenerateBitValue(iInterlockBitIndex, Not InterlocklistControl.pbCapturePendingInterlock)
            lbitMaskCaptureMemorizedInterlock = lbitMaskCaptureMemorizedInterlock + mod_Functions_GenerateBitValue(iInterlockBitIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ' The third mask is built from pbInterlockConditionallyEnabled, which
            ' InitInterlockListControl sets to False on every entry, so with the defaults every
            ' entry passes False here.
            lbitMaskInterlockSupportsConditionalEnable = lbitMaskInterlockSupportsConditionalEnable + mod_Functions_GenerateBitValue(iInterlockBitIndex, InterlocklistControl.pbInterlockConditionallyEnabled)

        Next iInterlockBitIndex

        ' With the new interlock model the payload is three hex fields, each converted with width
        ' 8: the conditional-enable mask, then memorized, then pending. The old model sends only
        ' memorized then pending, so its value is one field shorter.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lbitMaskInterlockSupportsConditionalEnable, 8) & mod_Convert_LongToHexString(lbitMaskCaptureMemorizedInterlock, 8) & mod_Convert_LongToHexString(lbitMaskCapturePendingInterlock, 8))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lbitMaskCaptureMemorizedInterlock, 8) & mod_Convert_LongToHexString(lbitMaskCapturePendingInterlock, 8))
        End If


    End Sub

    ''' <summary>
    ''' Runs when the list control raises UpdateInterlockList and copies the TFT display names of
    ''' even comparator bits 0, 2 … 12 onto channel labels 1 to 7, one label per positive/negative
    ''' pair. Each read overwrites the control's current properties, so afterwards they hold the
    ''' data of bit 12.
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
    ''' Sets names, tooltips and the collapsed state of the multiplexer, set-value generator, slope
    ''' limiter, PI controller and PWM sub-controls, then forces a controller live-view change
    ''' event.
    ''' </summary>
    Private Sub InitAllControls()
        '===========================================================================================================================

        ' Die Controls der MC Page wie Multiplexer usw
        MuxControlADC_SetVal_C1.pbExpandControlButtonVisible = True
        MuxControlADC_SetVal_C1.pbchk_ExpandControl = False
        MuxControlADC_SetVal_C1.pbInvertedOutputCheckBoxVisible = False ' In the case of ADC multiplexers, inverted outputs are not possible
        MuxControlADC_SetVal_C1.psControlName = "ADC SetValue Contr.1"
        ' The same tooltip text is set both on the control's psToolTip and through ToolTip_TS1MU1,
        ' so an edit has to change both strings; the same pattern repeats for each multiplexer
        ' below.
        MuxControlADC_SetVal_C1.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer"
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_SetVal_C1, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer")

        MuxControlADC_SetVal_C2.pbExpandControlButtonVisible = True
        MuxControlADC_SetVal_C2.pbchk_ExpandControl = False
        MuxControlADC_SetVal_C2.pbInvertedOutputCheckBoxVisible = False                                    ' In the case of ADC multiplexers, inverted outputs are not possible
        MuxControlADC_SetVal_C2.psControlName = "ADC SetValue Contr.2"
        MuxControlADC_SetVal_C2.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C2 multiplexer"
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_SetVal_C2, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C2 multiplexer")

        MuxControlADC_ActVal_C1.pbExpandControlButtonVisible = True
        MuxControlADC_ActVal_C1.pbchk_ExpandControl = False
        MuxControlADC_ActVal_C1.pbInvertedOutputCheckBoxVisible = False                                    ' In the case of ADC multiplexers, inverted outputs are not possible
        MuxControlADC_ActVal_C1.psControlName = "ADC ActValue Contr.1"
        MuxControlADC_ActVal_C1.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C1 multiplexer"
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_ActVal_C1, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C1 multiplexer")

        MuxControlADC_ActVal_C2.pbExpandControlButtonVisible = True
        MuxControlADC_ActVal_C2.pbchk_ExpandControl = False
        MuxControlADC_ActVal_C2.pbInvertedOutputCheckBoxVisible = False                                    ' In the case of ADC multiplexers, inverted outputs are not possible
        MuxControlADC_ActVal_C2.psControlName = "ADC ActValue Contr.2"
        MuxControlADC_ActVal_C2.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C2 multiplexer"
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_ActVal_C2, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C2 multiplexer")

        ' Unlike the ADC multiplexers, the signal multiplexers show the inverted-output check box.
        MuxControl_SetVal_C1.pbExpandControlButtonVisible = True
        MuxControl_SetVal_C1.pbchk_ExpandControl = False
        MuxControl_SetVal_C1.pbInvertedOutputCheckBoxVisible = True
        MuxControl_SetVal_C1.psControlName = "SetValue Contr.1"
        MuxControl_SetVal_C1.psToolTip = "This multiplexer selects one input as SetValue C1"
        ToolTip_TS1MU1.SetToolTip(MuxControl_SetVal_C1, "This multiplexer selects one input as SetValue C1")

        TS1MU1SetValGenControl.pbchk_ExpandControl = False
        TS1MU1SetValGenControl.pbExpandControlPossible = True                                                                   ' This property needs to be True for the main control
        TS1MU1SetValGenControl.pbDeltaIComparatorActiveVisible = False
        TS1MU1SetValGenControl.pbActVal_IComparatorActiveVisible = False
        TS1MU1SetValGenControl.pi_mco_FSPSetValueSel_SelectedIndex = 0
        TS1MU1SetValGenControl.psDeltaIOffThrLabelText = "Samp.Thr"

        MuxControl_SetVal_C2.pbExpandControlButtonVisible = True
        MuxControl_SetVal_C2.pbchk_ExpandControl = False
        MuxControl_SetVal_C2.pbInvertedOutputCheckBoxVisible = True
        MuxControl_SetVal_C2.psControlName = "SetValue Contr.2"
        MuxControl_SetVal_C2.psToolTip = "This multiplexer selects one input as SetValue C2"
        ToolTip_TS1MU1.SetToolTip(MuxControl_SetVal_C2, "This multiplexer selects one input as SetValue C2")

        MuxControl_ActVal_C1.pbExpandControlButtonVisible = True
        MuxControl_ActVal_C1.pbchk_ExpandControl = False
        MuxControl_ActVal_C1.pbInvertedOutputCheckBoxVisible = True
        MuxControl_ActVal_C1.psControlName = "ActValue Contr.1"
        MuxControl_ActVal_C1.psToolTip = "This multiplexer selects one input as ActValue C1"
        ToolTip_TS1MU1.SetToolTip(MuxControl_ActVal_C1, "This multiplexer selects one input as ActValue C1")

        MuxControl_ActVal_C2.pbExpandControlButtonVisible = True
        MuxControl_ActVal_C2.pbchk_ExpandControl = False
        MuxControl_ActVal_C2.pbInvertedOutputCheckBoxVisible = True
        MuxControl_ActVal_C2.psControlName = "ActValue Contr.2"
        MuxControl_ActVal_C2.psToolTip = "This multiplexer selects one input as ActValue C2"
        ToolTip_TS1MU1.SetToolTip(MuxControl_ActVal_C2, "This multiplexer selects one input as ActValue C2")


        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        SlopeLimiterControl_C1.psControlName = "Slope limiter Contr.1"
        ' For each slope limiter, the collapse flag is set first and chk_ExpandControl_DoWork is
        ' called afterwards, so the control acts on the flag just set; ps_ExpertModeCheck follows.
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.ps_ExpertModeCheck()


        SlopeLimiterControl_C2.pbchk_ExpandControl = False
        SlopeLimiterControl_C2.psControlName = "Slope limiter Contr.2"
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C2.ps_ExpertModeCheck()
        '--------------------------------------------------------------------------------------------

        PiController1Control.pbchk_ExpandControl = False
        PiController1Control.pbExpandControlPossible = True                                                                         ' This property needs to be True for the main control
        PiController1Control.psControlName = "PI Controller 1"
        ' Both PI controllers start with the static output comparator disabled and the expert mode
        ' check box hidden.
        PiController1Control.pbStaticValueOutComparatorEnable = False
        PiController1Control.pbchk_ExpertMode_Visible = False

        PiController2Control.pbchk_ExpandControl = False
        PiController2Control.pbExpandControlPossible = True                                                                         ' This property needs to be True for the main control
        PiController2Control.psControlName = "PI Controller 2"
        PiController2Control.pbStaticValueOutComparatorEnable = False
        PiController2Control.pbchk_ExpertMode_Visible = False
        '--------------------------------------------------------------------------------------------

        MuxControlSetPWM_Value.pbExpandControlButtonVisible = True
        MuxControlSetPWM_Value.pbchk_ExpandControl = False
        MuxControlSetPWM_Value.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetPWM_Value.psControlName = "PWM Controller Input"
        MuxControlSetPWM_Value.psToolTip = "This multiplexer selects the PWM Controller Input signal"
        ToolTip_TS1MU1.SetToolTip(MuxControlSetPWM_Value, "This multiplexer selects the PWM Controller Input signal")

        PwmControlVariableFrequenz_TS1MU1.pbchk_ExpandControl = False
        PwmControlVariableFrequenz_TS1MU1.psControlName = "PWM Control"

        ' Setting Checked to True and then False always ends unchecked and raises at least one
        ' CheckedChanged event, whatever the starting value, so any handler on this box runs at
        ' least once during initialisation.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False
    End Sub

    ''' <summary>
    ''' Copies the serial numbers read from the comparator modules 1 to 5 and from the extension
    ''' modules at X25 and X28 into the expected serial number boxes, as the labels show them.
    ''' </summary>
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        ' Loop counters 0 to 4 address suffixes 1 to 5 of both the text boxes and the labels. As
        ' in the clipboard report, each must be a direct child of TabEnvironmentData, or the
        ' lookup returns Nothing and the assignment throws.
        Dim iLoopVar32 As Int32
        For iLoopVar32 = 0 To 4
            CType((TabEnvironmentData.Controls.Item("tbo_ExpectedComparatorModuleSN" + (iLoopVar32 + 1).ToString("0"))), TextBox).Text = CType((TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSN" + (iLoopVar32 + 1).ToString("0"))), System.Windows.Forms.Label).Text
        Next
        ' The two extension module boxes are copied directly by field, using the label names as
        ' they are declared.
        tbo_ExpectedExtensionModuleSN_X25.Text = lbl_ExtesnionModuleSN_X25.Text
        tbo_ExpectedExtensionModuleSN_X28.Text = lbl_ExtesnionModuleSN_X28.Text
    End Sub

End Class
End Namespace
