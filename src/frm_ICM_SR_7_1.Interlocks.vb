' Fills the form's interlock list control with this module's fixed interlock table and the
' trip-line sources that feed its interlock selections. InitInterlockListControl first sets
' control-wide options. Then, for each interlock bit, it writes a full set of staging properties
' on InterlocklistControl and calls AddNewInterlockToAllLists, so call order alone decides which
' entry sits at which bit position, 0 through 47. After the 48 interlocks it appends the four trip
' lines and two constant-level choices to three selection lists only. It ends by calling the opto
' extension module checkbox handler directly, passing Nothing for both its sender and event
' arguments.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Builds the whole table in one pass with no reset call between entries, so every block
    ''' assigns the same complete property set before its Add call. A new bit should be added by
    ''' copying a whole block at the right position, since moving a block shifts every later entry
    ''' to a different bit number.
    ''' </summary>
    Private Sub InitInterlockListControl()
        ' Three of the four lock-source selectors are shown; the module controller lock selector
        ' is the hidden one, and the trip lines below are added to the other three lists only.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        ' The module-wide digital filter capability is on, while each entry below still decides
        ' through pbInterlockSupportsDigitalFilter whether it offers the filter.
        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        ' Four trip lines match the four Tripline1..4 flag pairs set on every entry and the 1 To 4
        ' loop that creates the trip-line sources.
        InterlocklistControl.piMaxNumberOfTripLines = 4
        ' The new interlock model checkbox is hidden but forced to checked, so the user cannot
        ' switch this module to the other model.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True
        'Bit0..8: Comparators
        Dim iExternalComparatorIDValue As Integer = 1
        ' Nine comparator entries alternate positive and negative and share a two-digit ID per
        ' pair: bit 0 is "Comparator pos. 01", bit 1 "Comparator neg. 01", bit 2 "Comparator pos.
        ' 02", and bit 8 is "Comparator pos. 05", which has no negative partner because the loop
        ' ends there.
        For i As Integer = 0 To 8
            ' Type 1 is given only to these comparator entries.
            InterlocklistControl.piInterlockType = 1
            ' Even loop indexes make the positive comparator with a +10.0 threshold; odd indexes
            ' make the negative one with -10.0.
            If (i Mod 2 = 0) Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                InterlocklistControl.psInterlockName = "Comparator pos. " & iExternalComparatorIDValue.ToString("00")
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10.0
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                InterlocklistControl.psInterlockName = "Comparator neg. " & iExternalComparatorIDValue.ToString("00")
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10.0
                ' The ID advances only after the negative entry, which is what makes each
                ' positive/negative pair share one number.
                iExternalComparatorIDValue += 1
            End If
            ' The TFT display name is always copied from psInterlockName, in this loop and in
            ' every block below.
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Comparators have no hardware disable jumper, so both jumper-armed flags are kept
            ' False to match.
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            ' Comparators are the only entries with non-zero R and C filter values (10 and 1);
            ' every other block zeroes them along with the threshold.
            InterlocklistControl.pdInterlockFilterRValue = 10
            InterlocklistControl.pdInterlockFilterCValue = 1
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' Each comparator is editable, connectable to all four trip lines and connected to all
            ' four by default.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' Every entry in the table starts as not pending and not memorized.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' The per-interlock digital filter stays off for comparators even though
            ' pbThisModuleHasDigitalFilters is True.
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            ' Commits the staged values as the next entry; this call's position in the sequence is
            ' the bit number.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        '************Optical Interlocks(Bit9..16)
        'Optical Interlock 01..08
        For i As Integer = 9 To 16  'Optical Interlock 1..8
            ' Type 3 is shared by these eight optical entries and Quench Detection.
            InterlocklistControl.piInterlockType = 3
            ' Name numbering is the bit index minus 8: bit 9 gives "Optical Interlock 01", bit 16
            ' gives "Optical Interlock 08".
            InterlocklistControl.psInterlockName = "Optical Interlock " & (i - 8).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Optical interlocks have a hardware disable jumper, with both the set and actual
            ' armed flags starting True.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True

            ' Filter and threshold values are zeroed because these entries are not comparators.
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' Optical entries are editable and connected to all four trip lines by default.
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
            ' Optical entries do not offer the digital filter.
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Quench Detection
        InterlocklistControl.piInterlockType = 3
        ' Follows bits 0..16, so Quench Detection occupies bit 17.
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        ' Quench Detection has a hardware jumper and starts armed, like the optical entries.
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True

        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        ' Quench Detection is connected to all four trip lines by default.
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

        'Electrical Interlock 01
        InterlocklistControl.piInterlockType = 2
        ' Single entry at bit 18, set up apart from the 02..05 loop because several of its flags
        ' differ.
        InterlocklistControl.psInterlockName = "Electrical Interlock 01"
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
        ' Unlike entries 02..05, Electrical Interlock 01 starts with no trip-line connection at
        ' all.
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False

        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        ' Electrical Interlock 01 is the only entry in the table that starts conditionally
        ' enabled.
        InterlocklistControl.pbInterlockConditionallyEnabled = True
        ' Electrical interlocks are the first entries that offer the per-interlock digital filter.
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        'Bit19..22: Electrical Interlock 02..05
        For i As Integer = 19 To 22
            InterlocklistControl.piInterlockType = 2
            ' Names are the bit index minus 17: bit 19 gives "Electrical Interlock 02", bit 22
            ' gives "Electrical Interlock 05".
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (i - 17).ToString("00")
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
            ' Unlike bit 18, these entries start connected to both trip lines they may use.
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

        'Bit23..27: Electrical Interlock 06..10
        For i As Integer = 23 To 27
            InterlocklistControl.piInterlockType = 2
            ' Same minus-17 naming continues: bit 23 gives "Electrical Interlock 06", bit 27 gives
            ' "Electrical Interlock 10".
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (i - 17).ToString("00")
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
            ' Electrical 06..10 differ from 02..05 by being connectable to, and connected to, all
            ' four trip lines.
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
        'Bit28..29 - WaterFlow 1..2
        For i As Integer = 28 To 29  'WaterFlow 1,2
            InterlocklistControl.piInterlockType = 4
            ' Names are the bit index minus 27: bit 28 gives "WaterFlow 01", bit 29 gives
            ' "WaterFlow 02".
            InterlocklistControl.psInterlockName = "WaterFlow " & (i - 27).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False 'no jumper
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' Water flow entries are locked out of the trip-line matrix: not editable, not
            ' connectable, not connected.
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
            ' Water flow entries have pending and memorized capture turned off, although they
            ' still offer the digital filter.
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Bit30: USI_Highspeed
        InterlocklistControl.piInterlockType = 7
        ' Bit 30. Type 7 is also used for Missing L, SR Watchdog and bits 44..47.
        InterlocklistControl.psInterlockName = "USI_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False 'no jumper
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        ' Like water flow, this entry has no trip-line connection and no capture.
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

        'Bit31: unused
        InterlocklistControl.piInterlockType = 0
        ' Bit 31 is the only entry in the table that is not in use and is also the only one whose
        ' conditional-enable support is off.
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False 'no jumper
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
        ' Every other entry sets pbInterlockSupportsConditonalEnable to True.
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        InterlocklistControl.AddNewInterlockToAllLists()

        'Optical Interlock of OptoExtensionModule 1..4 (Bit32..35)
        For i As Integer = 32 To 35
            ' Type 0 is shared with bit 31 and bits 36..39, but these extension entries are in
            ' use, have a jumper and feed all four trip lines.
            InterlocklistControl.piInterlockType = 0
            ' Names are the bit index minus 31: bit 32 gives "Extension Optical Interlock 01", bit
            ' 35 gives "Extension Optical Interlock 04".
            InterlocklistControl.psInterlockName = "Extension Optical Interlock " & (i - 31).ToString("00")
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
            ' Extension optical entries capture pending and memorized state, like the on-board
            ' optical ones.
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        'Bit36..39: WaterFlow 1..4 (unused)
        For i As Integer = 36 To 39
            ' Bits 36..39 are named "WaterFlow 01".."WaterFlow 04" (index minus 35), so the names
            ' WaterFlow 01 and 02 appear twice in the table, at bits 28–29 and at bits 36–37.
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "WaterFlow " & (i - 35).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            ' Not in use and not connectable, but still flagged as supporting the digital filter,
            ' unlike the other unused entries.
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False 'no jumper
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
        Next
        'Missing L 1..3 Bit40..42
        For i As Integer = 40 To 42
            ' Missing L entries take bits 40..42, named by index minus 39: "Missing L 01" to
            ' "Missing L 03".
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "Missing L " & (i - 39).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False 'no jumper
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' No jumper, no trip-line connection and no capture, the same profile as
            ' USI_Highspeed.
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
        Next
        'Bit43: SR Watchdog
        InterlocklistControl.piInterlockType = 7
        ' Bit 43; the stored name and its copied TFT name both keep the trailing space.
        InterlocklistControl.psInterlockName = "SR Watchdog "
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False 'no jumper
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        ' SR Watchdog has the same locked-out trip-line and capture profile as the other type 7
        ' entries.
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

        'Bit44..47: Unused
        For i As Integer = 44 To 47
            ' Bits 44..47 all receive the identical name "Unused ", so only their position tells
            ' them apart.
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "Unused "
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            ' These four entries are not in use, which completes the 48 entries numbered 0..47.
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False 'no jumper
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' All four reserved bits are excluded from every trip line.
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
        Next

        '******************************
        ' Create the triplines
        '******************************
        For i As Integer = 1 To 4
            ' Format "0" gives single-digit names "Tripline 1".."Tripline 4". Only the name is
            ' staged, and the entries go to three lists instead of all lists, so trip lines are
            ' never interlock bits themselves.
            InterlocklistControl.psInterlockName = "Tripline " & i.ToString("0")
            ' The module controller lock list is left out, matching its hidden selector.
            InterlocklistControl.AddNewInterlockToPSSList()                  'the PSScontroller gets the tripline 1..4
            InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
            InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        Next

        '* Constant set to "1" (always disabled) interlocks:
        'For modules that have a constant HighActive 1 input at the MotherboardInterlock HardwareLatchEnable but no user interlock jumper possibility.
        'No arming time based interlocks to avoid additional master enable procedure adaptations.
        'No command based triggered interlocks for IOC first now (may be implemented later).
        InterlocklistControl.psInterlockName = "Bit set to """ & "0" & """ all time (always enabled)"
        ' The doubled quotes yield the name Bit set to "0" all time (always enabled), added to the
        ' same three lists right after the trip lines.
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' Produces Bit set to "1" all time (always disabled) as the last choice in each of the
        ' three lists.
        InterlocklistControl.psInterlockName = "Bit set to """ & "1" & """ all time (always disabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        '  ********** setup all operations, depending on selected moduleconfiguration:
        '************
        chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)
    End Sub

End Class
End Namespace
