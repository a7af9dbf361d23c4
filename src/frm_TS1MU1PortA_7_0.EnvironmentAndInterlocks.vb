' Handles the environment and interlock side of the TS1MU1 port form. It reacts to edits of the
' module name, tolerance band and option checkboxes, collects serial numbers for the clipboard or
' the expected-serial boxes, and sets up the multiplexer, slope limiter, PI and PWM sub-controls.
' The interlocks work as a staging protocol on InterlocklistControl: InitInterlockListControl sets
' that control's p-prefixed properties and commits them with AddNewInterlockToAllLists once per
' bit, so the call order fixes bits 0 to 31. Reading runs the other way: a caller sets
' piInterlockBitIndex, calls ReadInterlockDataFromInterlockList and then reads the same
' properties. WriteFSP011_InterlockMasksConfiguration builds its hex masks this way, and
' InterlocklistUpdate refreshes the channel labels the same way. The module address in
' strctModulePosition (USI number and module number) is shared by the name prefix, the main-form
' notification, the MDS text and the send buffer write.
Option Strict On
Option Explicit On

Imports System.Net.Sockets
Imports System.Drawing.Color
Imports MessagingToolkit.QRCode.Codec
Imports System.Math
Imports Power_Config_Advanced.mod_Constants.TS1MU1RevAConstants

Namespace Power_Config_Advanced
Partial Friend Class frm_TS1MU1PortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' The prefix joins the module name, a space, and the USI and module numbers in unpadded
    ''' hexadecimal. For name "TS1MU1", USI 2 and module 10 it becomes "TS1MU1 2A". With "X0" a
    ''' value of 16 or more takes two digits, so USI 1 with module 18 gives the suffix "112", the
    ''' same as USI 17 with module 2.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        'change interlock list names if module name was changed
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString + " " + strctModulePosition.iUSINr.ToString("X0") + strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        'Change control appearance depending on checked state
        Dim l_chk_EvironmentLiveView As CheckBox
        ' CType raises InvalidCastException if sender is not a CheckBox. The Handles clause wires
        ' this handler only to chk_EnvironmentLiveView, so sender is always that box.
        l_chk_EvironmentLiveView = CType(sender, CheckBox)
        ' Both branches set colour and caption together, so after any change the caption text
        ' matches the checked state.
        If l_chk_EvironmentLiveView.Checked Then
            'LiveView is enabled
            l_chk_EvironmentLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            l_chk_EvironmentLiveView.Text = "Live View Enabled"
        Else
            'LiveView is disabled
            l_chk_EvironmentLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            l_chk_EvironmentLiveView.Text = "Live View Disabled"
        End If
    End Sub

    Private Sub SendDataToCipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim serialNumbersAndModuleMds As String = ""
        ' Every line of the text ends with vbNewLine, so the MDS text appended last starts on a
        ' line of its own.
        serialNumbersAndModuleMds = "TS1MU1 Module S/N: " + Me.lbl_TS1MU1_SN.Text + vbNewLine
        ' The loop covers seven entries: index 0 to 6 maps to labels lbl_ComparatorModuleSN1 to
        ' lbl_ComparatorModuleSN7. Each entry is captioned with the same 1-based number.
        For comparatorIndex As Integer = 0 To 6 'controller1 + controller2 + 5 analog card
            ' Format with "0" yields "1" to "7" without padding, and that string feeds both the
            ' caption and the control key. Controls(key) searches only the direct children of
            ' TabEnvironmentData and returns Nothing for an unknown name, so CType gives Nothing
            ' and reading Text raises NullReferenceException. Renaming such a label, or moving it
            ' into a nested container, therefore breaks this button at run time.
            serialNumbersAndModuleMds += "Comparator module " + Format(comparatorIndex + 1, "0") + " S/N: " + CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format(comparatorIndex + 1, "0")), Label).Text + vbNewLine
        Next
        ' The MDS description for the same USI and module address comes last. What the False
        ' argument changes is decided inside mod_Functions_GenerateStringFromMDSInfo.
        serialNumbersAndModuleMds += mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)
        ' SetText replaces the whole clipboard content. It rejects an empty string, but the text
        ' here is never empty because of the fixed "TS1MU1 Module S/N: " prefix.
        My.Computer.Clipboard.SetText(serialNumbersAndModuleMds)
    End Sub

    ''' <summary>
    ''' Runs on Leave rather than on every keystroke, so the value is checked once the focus moves
    ''' away. The returned string is assigned unconditionally, so whatever
    ''' mod_Strings_CheckAndFormatValue returns becomes the box content, including after a failed
    ''' check.
    ''' </summary>
    Private Sub FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        'limit the entered value check it and add formatted value to textbox
        tbo_FieldToleranceBand.Text = mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The tolerance value must not", "mV", "00", "Value check failed", False)
    End Sub

    ''' <summary>
    ''' Runs on every toggle, including ones set from code. After restyling the box, it passes the
    ''' new checked state with this form's USI and module numbers to frm_Main, so the main form can
    ''' recolour its direct-access tool strip item for this module.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add TS1MU1 configuration to parameters"
        Else
            ' The unchecked state uses light yellow, whereas the live view box uses light coral
            ' for its off state.
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add TS1MU1 configuration to parameters"
        End If
        'create global usage for parameter change evaluation
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

    ''' <summary>
    ''' Builds the interlock entries in bit order: each block stages the entry's properties, and
    ''' AddNewInterlockToAllLists commits them. The nth commit therefore becomes bit n-1, and
    ''' inserting, removing or reordering a block shifts every later bit. The commits are 14
    ''' comparators, 2 unused bits, 8 optical interlocks, quench detection, 4 electrical interlocks,
    ''' two USI high-speed entries and bit 31, which gives 32 in total.
    ''' </summary>
    Private Sub InitInterlockListControl()

        ' ReDim without Preserve drops any earlier contents and creates indices 0 to 32, which is
        ' 33 elements and one more than the number of entries added below.
        ReDim FriendClass_strctInterlockData(32)

        ' The PSS, external controller lock, module controller lock and main contactor bit
        ' selectors are hidden for this module; only their visibility is set here.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False

        ' This limit matches the four tripline flags staged for every entry below.
        InterlocklistControl.piMaxNumberOfTripLines = 4 ' All channels have 4 tripline outputs

        ' The model checkbox is hidden and forced on, so the user cannot switch it. As a result,
        ' WriteFSP011_InterlockMasksConfiguration takes the branch that also sends the
        ' conditional-enable mask, unless other code clears the box.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        Dim lIndex As Integer

        'Bits0-13
        For lIndex = 0 To 13
            ' Staged values belong to the entry committed by the next AddNewInterlockToAllLists
            ' call. Names count from 1, so bit 0 becomes "Comparator 01" and bit 13 becomes
            ' "Comparator 14".
            InterlocklistControl.piInterlockType = 1                              ' 1 = comparator interlock type

            InterlocklistControl.psInterlockName = "Comparator " + Format(lIndex + 1, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName

            InterlocklistControl.pbInterlockBitIsInUse = True

            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            ' Even bits are staged as positive comparators and odd bits as negative, so the
            ' comparators form pairs: bit 0 positive with bit 1 negative, up to bit 12 positive
            ' with bit 13 negative. InterlocklistUpdate reads the even bit of each pair for the
            ' seven channel labels.
            If (lIndex Mod 2) = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
            End If
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            ' Comparator entries start connected to all four triplines.
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True

            'default tripline mapping
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            ' With both capture flags True, the inverted bits that
            ' WriteFSP011_InterlockMasksConfiguration builds are zero for these bits in the
            ' pending and memorized masks.
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            ' Conditional enable is supported but starts off, so these bits stay zero in the
            ' conditional-enable mask until the user enables them in the list.
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Bit 14, 15
        For lIndex = 14 To 15
            InterlocklistControl.piInterlockType = 0                              ' 0 = unused interlock type

            ' The bit index itself is used, not a 1-based count, and no space is inserted, so bit
            ' 14 becomes "Unused Bit14".
            InterlocklistControl.psInterlockName = "Unused Bit" + Format(lIndex, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName

            ' Unused entries are not in use, have no editable or connectable tripline, and do not
            ' support conditional enable.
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

            'unused default tripline mapping
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            ' Capture is off, so the inverted flags give these bits a set value in both the
            ' pending and memorized masks when the masks are written.
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Bits 16-23
        For lIndex = 16 To 23
            InterlocklistControl.piInterlockType = 3                              ' 3 = optical interlock type

            ' Subtracting 15 restarts numbering at 1: bit 16 becomes "Optical Interlock 01" and
            ' bit 23 becomes "Optical Interlock 08".
            InterlocklistControl.psInterlockName = "Optical Interlock " + Format(lIndex - 15, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName

            InterlocklistControl.pbInterlockBitIsInUse = True

            ' Only the optical, quench detection and electrical entries offer the hardware disable
            ' jumper, with set and actual armed values both True. Comparator, unused and USI
            ' entries stage False for all three.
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

            'default tripline mapping
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Bit 24 QuenchDetection
        lIndex = 24
        ' Quench detection is the single entry at bit 24. It uses the optical type with the same
        ' jumper, tripline and capture defaults as bits 16 to 23, but has a fixed name.
        InterlocklistControl.piInterlockType = 3                              ' 3 = optical interlock type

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

        InterlocklistControl.AddNewInterlockToAllLists()

        'Bits 25-28
        For lIndex = 25 To 28
            InterlocklistControl.piInterlockType = 2                              ' 2 = electrical interlock type

            ' Subtracting 24 gives bit 25 the name "Electrical Interlock 01" and bit 28 the name
            ' "Electrical Interlock 04".
            InterlocklistControl.psInterlockName = "Electrical Interlock " + Format(lIndex - 24, "00")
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
            ' Electrical entries can be linked only to triplines 1 and 2; triplines 3 and 4 are
            ' not connectable and start unconnected.
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False

            'default tripline mapping
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' USI_Slave3_Highspeed
        lIndex = 29
        ' The two USI high-speed entries are in use but have no tripline link.
        InterlocklistControl.piInterlockType = 7                              ' 7 = USI high-speed interlock type, as on the 7.1 form

        ' The names are fixed and not in numeric order: bit 29 carries Slave3 and bit 30 carries
        ' Slave1.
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
        ' Capture is off as for unused bits, so these bits are set in the pending and memorized
        ' masks. Unlike unused bits they still support conditional enable, so they can also appear
        ' in the conditional-enable mask.
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False

        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToAllLists()

        ' USI_Slave1_Highspeed
        lIndex = 30
        InterlocklistControl.piInterlockType = 7                              ' 7 = USI high-speed interlock type, as on the 7.1 form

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

        InterlocklistControl.AddNewInterlockToAllLists()

        'Bit 31
        lIndex = 31

        ' Bit 31 repeats the unused-bit defaults of bits 14 and 15, and Format gives the name
        ' "Unused Bit31".
        InterlocklistControl.piInterlockType = 0                              ' 0 = unused interlock type

        InterlocklistControl.psInterlockName = "Unused Bit" + Format(lIndex, "00")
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

        'unused default tripline mapping
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False

        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        ' This is the last commit; any block appended after it would become bit 32.
        InterlocklistControl.AddNewInterlockToAllLists()

    End Sub

    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        ' The click only triggers the mask build; the data leaves through the USB send buffer
        ' inside the called routine.
        WriteFSP011_InterlockMasksConfiguration()
    End Sub

    ''' <summary>
    ''' Packs three flags of every interlock into bit masks and queues one "WR" of
    ''' FSP011_ModuleInterlocksMask_n for this form's USI and module address. The flags come from
    ''' the list as it currently stands, so user edits made after InitInterlockListControl are
    ''' included.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()


        ' Each mask is a Long, which leaves room for a value at bit 31.
        Dim ll_InterlockConfiguration_Pending As Long = 0
        Dim ll_InterlockConfiguration_Memorized As Long = 0
        Dim ll_InterlockCondEnabledMask As Long = 0
        Dim li_InterlockBitIndex As Integer

        'run through all bits
        For li_InterlockBitIndex = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
            ' The index must be set before the read, because ReadInterlockDataFromInterlockList
            ' loads the selected entry into the same properties used for staging. This overwrites
            ' whatever was last staged or read.
            InterlocklistControl.piInterlockBitIndex = li_InterlockBitIndex
            'read data from control to constants, ignore hardware error
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' The pending and memorized masks store the inverted capture flag, so a bit is set
            ' when that interlock is not captured; the conditional mask stores its flag directly.
            ' Each index is visited once, so summing the per-bit values builds the mask. With the
            ' defaults from InitInterlockListControl, capture is off only for bits 14, 15, 29, 30
            ' and 31. If mod_Functions_GenerateBitValue yields 2^index for True, the pending and
            ' memorized masks are each 0xE000C000 and the conditional mask is 0.
            ll_InterlockConfiguration_Pending += mod_Functions_GenerateBitValue(li_InterlockBitIndex, Not InterlocklistControl.pbCapturePendingInterlock)
            ll_InterlockConfiguration_Memorized += mod_Functions_GenerateBitValue(li_InterlockBitIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ll_InterlockCondEnabledMask += mod_Functions_GenerateBitValue(li_InterlockBitIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next li_InterlockBitIndex

        ' The new model sends three masks in the order conditional-enable, memorized, pending. The
        ' old model sends only memorized then pending. Each mask is converted with width 8 before
        ' concatenation, so the masks sit in fixed-width slots of the payload.
        If (InterlocklistControl.pbchk_NewInterlockModel_Checked = True) Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(ll_InterlockCondEnabledMask, 8) + mod_Convert_LongToHexString(ll_InterlockConfiguration_Memorized, 8) + mod_Convert_LongToHexString(ll_InterlockConfiguration_Pending, 8))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(ll_InterlockConfiguration_Memorized, 8) + mod_Convert_LongToHexString(ll_InterlockConfiguration_Pending, 8))
        End If

    End Sub

    'Update Hdw Labels with names from InterlockList
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        'bit bl_0
        InterlocklistControl.piInterlockBitIndex = 0
        ' The channel labels take the even comparator bits: channel n reads bit 2(n-1), so channel
        ' 1 uses bit 0 and channel 7 uses bit 12, the positive comparator of each pair. Each read
        ' replaces the staged properties, and piInterlockBitIndex is left at 12 when the handler
        ' returns.
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        ' The label shows the TFT displayed name, which InitInterlockListControl initially sets
        ' equal to the interlock name.
        lbl_LabelChannel1.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'bit bl_1
        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel2.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'bit bl_2
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel3.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'bit bl_3
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel4.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'bit bl_4
        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel5.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'bit bl_5
        InterlocklistControl.piInterlockBitIndex = 10
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel6.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'bit bl_6
        InterlocklistControl.piInterlockBitIndex = 12
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel7.Text = InterlocklistControl.psInterlockTFTDisplayedName

    End Sub

    'Initializes all controls for the TS1MU1 module
    Private Sub InitAllControls()
        'ADCs SetValue Contr.1 multiplexer
        'Initialize ADC SetValue MUX control 1 with 4 input signals
        MuxControlADC_SetVal_C1.pbExpandControlButtonVisible = True
        ' Every multiplexer starts collapsed with its expand button visible. Only the four ADC
        ' multiplexers hide the inverted-output checkbox; the SetValue, ActValue and PWM ones show
        ' it.
        MuxControlADC_SetVal_C1.pbchk_ExpandControl = False
        MuxControlADC_SetVal_C1.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_SetVal_C1.psControlName = "ADC SetValue Contr.1"
        MuxControlADC_SetVal_C1.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer"
        ' The same text goes to the control's psToolTip and to the form's ToolTip_TS1MU1 for the
        ' control itself. A wording change must be made in both places to keep them identical, and
        ' the same holds for every multiplexer below.
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_SetVal_C1, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer")

        'ADCs SetValue Contr.2 multiplexer
        'Initialize ADC SetValue MUX control 2 with 4 input signals
        MuxControlADC_SetVal_C2.pbExpandControlButtonVisible = True
        MuxControlADC_SetVal_C2.pbchk_ExpandControl = False
        MuxControlADC_SetVal_C2.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_SetVal_C2.psControlName = "ADC SetValue Contr.2"
        MuxControlADC_SetVal_C2.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C2 multiplexer"
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_SetVal_C2, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C2 multiplexer")

        'ADCs ActValue Contr.1 multiplexer
        'Initialize ADC ActValue MUX control 1 with 4 input signals
        MuxControlADC_ActVal_C1.pbExpandControlButtonVisible = True
        MuxControlADC_ActVal_C1.pbchk_ExpandControl = False
        MuxControlADC_ActVal_C1.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_ActVal_C1.psControlName = "ADC ActValue Contr.1"
        MuxControlADC_ActVal_C1.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C1 multiplexer"
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_ActVal_C1, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C1 multiplexer")

        'ADCs ActValue Contr.2 multiplexer
        'Initialize ADC ActValue MUX control 2 with 4 input signals
        MuxControlADC_ActVal_C2.pbExpandControlButtonVisible = True
        MuxControlADC_ActVal_C2.pbchk_ExpandControl = False
        MuxControlADC_ActVal_C2.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_ActVal_C2.psControlName = "ADC ActValue Contr.2"
        MuxControlADC_ActVal_C2.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C2 multiplexer"
        ToolTip_TS1MU1.SetToolTip(MuxControlADC_ActVal_C2, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C2 multiplexer")

        'SetValue Contr.1 multiplexer
        'initialize SetValue C1 MUX control
        MuxControl_SetVal_C1.pbExpandControlButtonVisible = True
        MuxControl_SetVal_C1.pbchk_ExpandControl = False
        MuxControl_SetVal_C1.pbInvertedOutputCheckBoxVisible = True
        MuxControl_SetVal_C1.psControlName = "SetValue Contr.1"
        MuxControl_SetVal_C1.psToolTip = "This multiplexer selects one input as SetValue C1"
        ToolTip_TS1MU1.SetToolTip(MuxControl_SetVal_C1, "This multiplexer selects one input as SetValue C1")
        'initialize SetValue Generator with 8 input signals
        TS1MU1SetValGenControl.pbchk_ExpandControl = False
        TS1MU1SetValGenControl.pbExpandControlPossible = True
        TS1MU1SetValGenControl.pbDeltaIComparatorActiveVisible = False
        TS1MU1SetValGenControl.pbActVal_IComparatorActiveVisible = False
        TS1MU1SetValGenControl.pi_mco_FSPSetValueSel_SelectedIndex = 0
        TS1MU1SetValGenControl.psDeltaIOffThrLabelText = "Samp.Thr"

        'SetValue Contr.2 multiplexer
        'initialize SetValue C2 MUX control
        MuxControl_SetVal_C2.pbExpandControlButtonVisible = True
        MuxControl_SetVal_C2.pbchk_ExpandControl = False
        MuxControl_SetVal_C2.pbInvertedOutputCheckBoxVisible = True
        MuxControl_SetVal_C2.psControlName = "SetValue Contr.2"
        MuxControl_SetVal_C2.psToolTip = "This multiplexer selects one input as SetValue C2"
        ToolTip_TS1MU1.SetToolTip(MuxControl_SetVal_C2, "This multiplexer selects one input as SetValue C2")

        'ActValue Contr.1 multiplexer
        'initialize ActValue C1 MUX control
        MuxControl_ActVal_C1.pbExpandControlButtonVisible = True
        MuxControl_ActVal_C1.pbchk_ExpandControl = False
        MuxControl_ActVal_C1.pbInvertedOutputCheckBoxVisible = True
        MuxControl_ActVal_C1.psControlName = "ActValue Contr.1"
        MuxControl_ActVal_C1.psToolTip = "This multiplexer selects one input as ActValue C1"
        ToolTip_TS1MU1.SetToolTip(MuxControl_ActVal_C1, "This multiplexer selects one input as ActValue C1")

        'ActValue Contr.2 multiplexer
        'initialize ActValue C2 MUX control
        MuxControl_ActVal_C2.pbExpandControlButtonVisible = True
        MuxControl_ActVal_C2.pbchk_ExpandControl = False
        MuxControl_ActVal_C2.pbInvertedOutputCheckBoxVisible = True
        MuxControl_ActVal_C2.psControlName = "ActValue Contr.2"
        MuxControl_ActVal_C2.psToolTip = "This multiplexer selects one input as ActValue C2"
        ToolTip_TS1MU1.SetToolTip(MuxControl_ActVal_C2, "This multiplexer selects one input as ActValue C2")

        ' The slope limiters get their collapsed flag and name first and only then call
        ' chk_ExpandControl_DoWork and ps_ExpertModeCheck, so those methods see the values just
        ' set. The other sub-controls here only receive property values.
        SlopeLimiterControl_C1.pbchk_ExpandControl = False
        SlopeLimiterControl_C1.psControlName = "Slope limiter Contr.1"
        SlopeLimiterControl_C1.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C1.ps_ExpertModeCheck()

        SlopeLimiterControl_C2.pbchk_ExpandControl = False
        SlopeLimiterControl_C2.psControlName = "Slope limiter Contr.2"
        SlopeLimiterControl_C2.chk_ExpandControl_DoWork()
        SlopeLimiterControl_C2.ps_ExpertModeCheck()


        'initialize PiControl1
        PiController1Control.pbchk_ExpandControl = False
        PiController1Control.pbExpandControlPossible = True
        PiController1Control.psControlName = "PI Controller 1"
        ' Both PI controllers start collapsed but expandable, with the static value comparator
        ' disabled and the expert mode checkbox hidden.
        PiController1Control.pbStaticValueOutComparatorEnable = False
        PiController1Control.pbchk_ExpertMode_Visible = False

        'Initialize piControl2
        PiController2Control.pbchk_ExpandControl = False
        PiController2Control.pbExpandControlPossible = True
        PiController2Control.psControlName = "PI Controller 2"
        PiController2Control.pbStaticValueOutComparatorEnable = False
        PiController2Control.pbchk_ExpertMode_Visible = False

        'PWM Control select multiplexer
        'initialize PWM Control selection MUX control
        MuxControlSetPWM_Value.pbExpandControlButtonVisible = True
        MuxControlSetPWM_Value.pbchk_ExpandControl = False
        MuxControlSetPWM_Value.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetPWM_Value.psControlName = "PWM Controller Input"
        MuxControlSetPWM_Value.psToolTip = "This multiplexer selects the PWM Controller Input signal"
        ToolTip_TS1MU1.SetToolTip(MuxControlSetPWM_Value, "This multiplexer selects the PWM Controller Input signal")
        'initialize PWM Controller with 2 input signals
        PwmControlVariableFrequenz_TS1MU1.pbchk_ExpandControl = False
        PwmControlVariableFrequenz_TS1MU1.psControlName = "PWM Control"

        'By default leave the live view checkboxes on, but initialize them on false so that they will be switched on again with the checkchanged event

        chk_ControllerLiveView.Checked = True
        ' Setting True then False makes CheckedChanged fire at least once, whatever state the
        ' designer left. Starting from False, both assignments raise the event; starting from
        ' True, only the second does. The box always ends unchecked.
        chk_ControllerLiveView.Checked = False

    End Sub

    ''' <summary>
    ''' Copies the serial numbers read from the comparator modules 1 to 5 and from the extension
    ''' modules at X25 and X28 into the expected serial number boxes, as the labels show them.
    ''' </summary>
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        Dim iLoopVar32 As Int32
        ' Index 0 to 4 maps to suffixes 1 to 5, so five comparator labels are copied here, while
        ' the clipboard button reads seven.
        For iLoopVar32 = 0 To 4
            ' Both keys use the same suffix, so for example tbo_ExpectedComparatorModuleSN3
            ' receives the text of lbl_ComparatorModuleSN3. Controls.Item searches only direct
            ' children of TabEnvironmentData and returns Nothing for an unknown name, which makes
            ' the Text access raise NullReferenceException.
            CType((TabEnvironmentData.Controls.Item("tbo_ExpectedComparatorModuleSN" + (iLoopVar32 + 1).ToString("0"))), TextBox).Text = CType((TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSN" + (iLoopVar32 + 1).ToString("0"))), System.Windows.Forms.Label).Text
        Next
        ' The two extension module fields are copied through direct control references rather than
        ' name lookups, so renaming these controls shows up at compile time.
        tbo_ExpectedExtensionModuleSN_X25.Text = lbl_ExtesnionModuleSN_X25.Text
        tbo_ExpectedExtensionModuleSN_X28.Text = lbl_ExtesnionModuleSN_X28.Text
    End Sub

End Class
End Namespace
