' Part of frm_ICMIII_7_4 (interlock list and its writes), after the previous version frm_ICMIII_7_3.
Imports ShowMsg
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Builds the module's 40 interlock entries in a fixed order, then fills the selection lists
    ''' for PSS, main contactor and external controller lock. Each entry is built by staging its
    ''' properties on InterlocklistControl and then calling AddNewInterlockToAllLists. Position
    ''' matters, because the write methods below walk indices 0 to 39 and use each index as the
    ''' entry's place in the register masks. Inserting, removing or reordering a block therefore
    ''' shifts every later position. The method ends by applying the extension-module checkbox state
    ''' to entries 32 to 39.
    ''' </summary>
    Private Sub InitInterlockListControl()

        '################### Initialize Interlocklist ##########################
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        ' The PSS, external controller lock and main contactor selectors are shown and the module
        ' controller lock selector is hidden. These three visible selectors match the three lists
        ' filled at the end of this method and the three fields written by
        ' WriteFSP064_InterlockSelectMUX.
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True

        ' This flag applies to the whole module. Each entry's own digital filter support is set
        ' separately through pbInterlockSupportsDigitalFilter, which below is True only for the
        ' type 2 electrical interlocks.
        InterlocklistControl.pbThisModuleHasDigitalFilters = True

        ' Four trip lines, matching the Tripline1 to Tripline4 flags set for each entry and the
        ' four Tripline choices added to the selection lists at the end.
        InterlocklistControl.piMaxNumberOfTripLines = 4

        ' The model checkbox is hidden and forced to checked. As a result,
        ' WriteFSP011_InterlockMasksConfiguration takes its three-mask branch unless something
        ' else changes this flag.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        'Define interlocks
        For i = 0 To 8
            ' Entries 0 to 8 are nine comparator interlocks. The name number is i + 1 with two
            ' digits, so i = 0 gives Comparator 01 and i = 8 gives Comparator 09.
            InterlocklistControl.piInterlockType = 1
            InterlocklistControl.psInterlockName = "Comparator " & (i + 1).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            ' Comparators are the only entries here given nonzero filter R and C values (10.0 and
            ' 1.0); every later block stages 0 for both.
            InterlocklistControl.pdInterlockFilterRValue = 10.0
            InterlocklistControl.pdInterlockFilterCValue = 1.0
            ' Polarity alternates by index. Even i (Comparator 01, 03, 05, 07, 09) gets a positive
            ' threshold of 10.0, and odd i (Comparator 02, 04, 06, 08) gets -10.0, giving five
            ' positive and four negative comparators.
            If i Mod 2 = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10.0
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10.0
            End If

            ' Every block in this method stages 0 for the comparator filter module ID.
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' Comparator entries may be connected to any of the four trip lines, and they start
            ' connected to all four.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True

            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True

            ' Each entry starts neither pending nor memorized. The capture flags below decide
            ' whether these states are recorded, and WriteFSP011_InterlockMasksConfiguration
            ' writes those capture flags inverted.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            ' Conditional enable is supported here but starts off.
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.pbInterlockSupportsDigitalFilter = False

            ' Commits the staged values as a new entry. The next block stages its own values
            ' before its own call.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Entries 9 to 16 are eight optical interlocks; i - 8 gives the numbers 01 to 08.
        For i = 9 To 16
            InterlocklistControl.piInterlockType = 3
            InterlocklistControl.psInterlockName = "Optical Interlock " & (i - 8).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Optical, quench detection and electrical entries have a hardware disable jumper,
            ' with both its set and actual values starting armed. Comparators, water flow,
            ' USI_Highspeed and the unused bits have no jumper.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            ' Optical entries stage zero R and C and a zero threshold; only the comparators use
            ' nonzero values for these.
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0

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

            InterlocklistControl.pbInterlockSupportsDigitalFilter = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        ' Entry 17 is a single type 3 entry, staged with the same settings as the optical
        ' interlocks before it.
        InterlocklistControl.piInterlockType = 3
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0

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

        InterlocklistControl.pbInterlockSupportsDigitalFilter = False

        InterlocklistControl.AddNewInterlockToAllLists()

        InterlocklistControl.piInterlockType = 2
        InterlocklistControl.psInterlockName = "Electrical Interlock 01"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0.0
        InterlocklistControl.pdInterlockFilterCValue = 0.0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0

        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False

        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False

        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True

        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True

        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = True

        ' Type 2 entries are the only ones given digital filter support.
        ' WriteFSP094_DigitalFilterSettings counts exactly these type 2 entries when it packs its
        ' filter mask.
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True

        InterlocklistControl.AddNewInterlockToAllLists()

        ' Entries 19 to 22: i - 17 gives Electrical Interlock 02 to 05, so numbering continues
        ' after entry 18.
        For i = 19 To 22
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (i - 17).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0.0
            InterlocklistControl.pdInterlockFilterCValue = 0.0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0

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

        ' Entries 23 to 27 use the same i - 17 offset, giving Electrical Interlock 06 to 10.
        ' Unlike 02 to 05, these may connect to all four trip lines and start connected to all
        ' four.
        For i = 23 To 27
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (i - 17).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0.0
            InterlocklistControl.pdInterlockFilterCValue = 0.0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0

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

            ' Together with entries 18 to 22, this gives ten type 2 entries at indices 18 to 27.
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Entries 28 and 29 are named WaterFlow 01 and 02 (i - 27).
        For i = 28 To 29
            InterlocklistControl.piInterlockType = 4
            InterlocklistControl.psInterlockName = "WaterFlow " & (i - 27).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0.0
            InterlocklistControl.pdInterlockFilterCValue = 0.0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0

            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' These entries cannot be connected to any trip line, and the connection cannot be
            ' edited.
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

            ' With both capture flags False, the inverted values that
            ' WriteFSP011_InterlockMasksConfiguration writes for these positions come out True.
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.pbInterlockSupportsDigitalFilter = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Entry 30 is a single type 7 entry, staged with the same no-trip-line, no-capture
        ' settings as the water flow entries.
        InterlocklistControl.piInterlockType = 7
        InterlocklistControl.psInterlockName = "USI_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0.0
        InterlocklistControl.pdInterlockFilterCValue = 0.0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0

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

        InterlocklistControl.pbInterlockSupportsDigitalFilter = False

        InterlocklistControl.AddNewInterlockToAllLists()

        ' Entry 31 is a type 0 placeholder that is not in use. It keeps the positions continuous
        ' so the extension block starts at 32.
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0.0
        InterlocklistControl.pdInterlockFilterCValue = 0.0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0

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

        ' Unlike every entry in use, the placeholders do not support conditional enable.
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.pbInterlockSupportsDigitalFilter = False

        InterlocklistControl.AddNewInterlockToAllLists()

        'Define Extension Module Optical Interlock
        For i = 32 To 35
            ' Entries 32 to 35 are Extension Optical Interlock 01 to 04 (i - 31), with the same
            ' settings as the base optical interlocks. Their in-use flag is overridden at the end
            ' of this method by chk_OptoExtensionModuleConnected_CheckedChanged.
            InterlocklistControl.piInterlockType = 3
            InterlocklistControl.psInterlockName = "Extension Optical Interlock " & (i - 31).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0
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

            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Define unused Bits
        For i = 36 To 39
            InterlocklistControl.piInterlockType = 0
            ' The name comes from i itself, so i = 36 gives Unused Bit 36 (with a space, unlike
            ' Unused Bit31 at entry 31).
            InterlocklistControl.psInterlockName = "Unused Bit " & i.ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            ' These start not in use, but the extension-module checkbox handler marks all of 32 to
            ' 39, these included, as in use when it is checked.
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0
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

        'Add triplines to PSS interlock list and to Main contactor interlock list and to external controller lock interlock list
        For i = 1 To 4
            ' Only the name is staged here. Each add call copies it into one selection list, so
            ' the PSS, main contactor and external controller lock lists all receive the same six
            ' choices in the same order: Tripline 1 to 4, then the two constant-bit choices.
            InterlocklistControl.psInterlockName = "Tripline " & i.ToString("0")
            InterlocklistControl.AddNewInterlockToPSSList()
            InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
            InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        Next

        ' Doubled quotes put literal quote marks around the 0 in the displayed text.
        InterlocklistControl.psInterlockName = "Bit set to ""0"" all time (always enabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.psInterlockName = "Bit set to ""1"" all time (always disabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' Called directly with Nothing for sender and e, which the handler does not use. This
        ' makes entries 32 to 39 take their in-use state from the checkbox as it stands once the
        ' list is built.
        chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)

        '###########################################################################
    End Sub


    ''' <summary>
    ''' Queues three writes into the USB send buffer in a fixed order: interlock masks, interlock
    ''' selections, then digital filter settings. Each method reads the list control at click time,
    ''' so it picks up whatever the user has changed since initialization.
    ''' </summary>
    Private Sub btn_WriteInterlockSettingsIntoRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockConfigurationsIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()
        WriteFSP094_DigitalFilterSettings()
    End Sub

    ''' <summary>
    ''' Packs one flag per type 2 entry into a mask, adds a delay value derived from the delay combo
    ''' box, and queues both as one FSP094_InputFilterDelay write of two 4-digit hex fields, mask
    ''' first.
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()

        ' This is the running position within the filter mask. It advances only on type 2 entries,
        ' so the electrical interlocks at list indices 18 to 27 occupy positions 0 to 9, whatever
        ' their list index.
        Dim liDigitalFilterValue As Integer = 0
        Dim lValue As Long = 0
        Dim lExpoTimeValue As Long = 0

        ' Walks all 40 entries, but only type 2 entries change lValue.
        For i = 0 To 39

            'read interlock list item...
            InterlocklistControl.piInterlockBitIndex = i
            ' Setting piInterlockBitIndex and then reading loads that entry into the staged
            ' properties tested below.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            If InterlocklistControl.piInterlockType = 2 Then
                ' The flag passed is the inverse of the filter-enabled state: an electrical
                ' interlock with its filter enabled contributes with False, and one with its
                ' filter disabled contributes with True.
                lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(liDigitalFilterValue, Not (InterlocklistControl.pbInterlockDigitalFilterIsEnabled))
                liDigitalFilterValue = liDigitalFilterValue + 1
            End If
        Next

        ' Index 0 maps to 0, and any other index n gives 10 raised to n - 1: for example 1 gives
        ' 1, 2 gives 10 and 4 gives 1000. With no selection (-1), Case Else computes 10 ^ -2 =
        ' 0.01, which CLng turns into 0.
        Select Case cbo_ElectricalInterlockDigitalFilterDelayValue.SelectedIndex
            Case 0
                lExpoTimeValue = 0
            Case Else
                lExpoTimeValue = CLng(10 ^ (cbo_ElectricalInterlockDigitalFilterDelayValue.SelectedIndex - 1))
        End Select

        'prepare data and write to register...
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", _
                                                     strctModulePosition.iUSINr, _
                                                     strctModulePosition.iModuleNr, _
                                                     "FSP094_InputFilterDelay", _
                                                     mod_Convert.mod_Convert_LongToHexString(lValue, 4) & _
                                                     mod_Convert.mod_Convert_LongToHexString(lExpoTimeValue, 4))


    End Sub

    ''' <summary>
    ''' Builds three masks over all 40 list positions (pending capture, memorized capture and
    ''' conditional enable) and queues them as one FSP011_ModuleInterlocksMask_n write of 10-digit
    ''' hex fields.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()

        Dim lCaptureValue As Long = 0
        Dim lCaptureMemValue As Long = 0
        Dim lConditionalValue As Long = 0

        ' The loop index i serves both as the list index and as the position passed to
        ' mod_Functions_GenerateBitValue.
        For i = 0 To 39

            'read interlock list item...
            InterlocklistControl.piInterlockBitIndex = i
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' When the extension module is unchecked, positions 32 to 39 get True in all three
            ' masks regardless of the list contents. The entry's data is read but not used in that
            ' case.
            If (chk_OptoExtensionModuleConnected.Checked = False) And (i > 31) Then
                'Set default settings for OptoExtensionModule
                lCaptureValue = lCaptureValue + mod_Functions.mod_Functions_GenerateBitValue(i, True)
                lCaptureMemValue = lCaptureMemValue + mod_Functions.mod_Functions_GenerateBitValue(i, True)
                lConditionalValue = lConditionalValue + mod_Functions.mod_Functions_GenerateBitValue(i, True)
            Else
                ' The capture flags are passed inverted, so a capturing entry contributes with
                ' False, while the conditional enable flag is passed as is.
                lCaptureValue = lCaptureValue + mod_Functions.mod_Functions_GenerateBitValue(i, Not (InterlocklistControl.pbCapturePendingInterlock))
                lCaptureMemValue = lCaptureMemValue + mod_Functions.mod_Functions_GenerateBitValue(i, Not (InterlocklistControl.pbCaptureMemorizedInterlock))
                lConditionalValue = lConditionalValue + mod_Functions.mod_Functions_GenerateBitValue(i, InterlocklistControl.pbInterlockConditionallyEnabled)
            End If


        Next

        ' With the new model, the field order is conditional, memorized, pending. Without it, the
        ' conditional mask is left out and only memorized and then pending are sent.
        ' InitInterlockListControl sets this flag True.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            'prepare data and write to register...
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", _
                                                         strctModulePosition.iUSINr, _
                                                         strctModulePosition.iModuleNr, _
                                                         "FSP011_ModuleInterlocksMask_n", _
                                                         mod_Convert.mod_Convert_LongToHexString(lConditionalValue, 10) & _
                                            mod_Convert.mod_Convert_LongToHexString(lCaptureMemValue, 10) & _
                                            mod_Convert.mod_Convert_LongToHexString(lCaptureValue, 10))
        Else
            'prepare data and write to register...
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", _
                                                         strctModulePosition.iUSINr, _
                                                         strctModulePosition.iModuleNr, _
                                                         "FSP011_ModuleInterlocksMask_n", _
                                                         mod_Convert.mod_Convert_LongToHexString(lCaptureMemValue, 10) & _
                                            mod_Convert.mod_Convert_LongToHexString(lCaptureValue, 10))
        End If

    End Sub

    ''' <summary>
    ''' Queues one write of three 2-digit hex fields, in this order: the selections for main
    ''' contactor, PSS and external controller lock. Each selection is first passed through
    ''' mod_Functions_CheckSmallerZero.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()

        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", _
                                                     strctModulePosition.iUSINr, _
                                                     strctModulePosition.iModuleNr, _
                                                     "FSP064_InterlockSelectMUX", _
                                                     mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                                     mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                                     mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

    ''' <summary>
    ''' Marks entries 32 to 39 in use when the extension-module checkbox is checked and not in use
    ''' when it is cleared. This covers the four extension optical interlocks and also the
    ''' placeholders 36 to 39.
    ''' </summary>
    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged
        Dim i As Integer

        If chk_OptoExtensionModuleConnected.Checked Then
            For i = 32 To 39
                ' This is a read-modify-write of one entry: load it by index, change only the
                ' in-use flag, update the special function lists for the new state, then copy the
                ' staged values back into the list.
                InterlocklistControl.piInterlockBitIndex = i
                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

                InterlocklistControl.pbInterlockBitIsInUse = True
                InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
                ' Without this copy, the changed in-use flag would stay in the staged properties
                ' only and the list entry would keep its old value.
                InterlocklistControl.CopyInterlockIntoInterlockList()

            Next
        Else
            For i = 32 To 39
                InterlocklistControl.piInterlockBitIndex = i
                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

                ' Same sequence as the checked branch, with the in-use flag cleared instead of
                ' set.
                InterlocklistControl.pbInterlockBitIsInUse = False
                InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
                InterlocklistControl.CopyInterlockIntoInterlockList()
            Next
        End If

        ' Redraws the list once, after all eight entries have been updated.
        InterlocklistControl.DrawInterlockListNew()
    End Sub

End Class
End Namespace
