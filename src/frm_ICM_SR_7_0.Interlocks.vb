' Fills the form's interlock list control with this module's fixed interlock table when the form
' is set up. InitInterlockListControl first chooses which bit-selector combos the control shows
' and how many trip lines it offers. For each interlock it then loads the control's per-entry
' properties (type, names, jumper, RC filter, threshold, trip-line, pending/memorized and capture
' flags) and commits them with AddNewInterlockToAllLists, so entries are added in call order. It
' then fills the PSS, main-contactor and external-controller-lock selectors with four trip lines
' and two constant-bit choices, and finally reruns the opto-extension checkbox handler against the
' new list. Every block sets the full property set again rather than relying on values left from
' the entry before.
Imports System.IO.Ports


#If CONFIG <> "PC104" Then
Imports Microsoft.Win32
Imports System.Windows.Forms.DataVisualization.Charting

#End If

Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


#Region "InterlocklistControl"
    ''' <summary>
    ''' Builds the interlock table in one pass. The loop counters run on from block to block, 0
    ''' through 47 over the whole method, so each block's range marks where its entries fall in the
    ''' add order. "Unused Bit31", for example, is committed 32nd, after 31 earlier entries.
    ''' Reordering, inserting or removing a block shifts every later entry, so the counter ranges
    ''' and the name offsets derived from them must be adjusted together.
    ''' </summary>
    Private Sub InitInterlockListControl()
        ' Reused by every loop. Each loop derives a display number from it by subtracting the
        ' counter value just before its range, e.g. 9 - 8 = 1 for the first optical entry.
        Dim iBitCounter As Integer
        ' Starts at 0 as the VB default and is advanced only in the comparator loop, where it
        ' numbers positive/negative pairs.
        Dim iBitPerChannel As Integer

        ' The PSS, external-controller-lock and main-contactor selectors are shown and later
        ' filled by the trip-line block. The module-controller-lock selector stays hidden and gets
        ' no entries from this method.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        ' Declares filter support at module level; individual entries still choose per entry
        ' through pbInterlockSupportsDigitalFilter.
        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        ' Four trip lines, matching the four Tripline1..4 flag groups set per entry and the four
        ' "Tripline n" choices added at the end.
        InterlocklistControl.piMaxNumberOfTripLines = 4
        ' The new-interlock-model option is hidden and forced on by the next statement, so the
        ' user cannot switch models on this form.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False

        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Nine comparator entries that alternate positive and negative. Trace: counter 0 gives
        ' "Comparator pos. 01", counter 1 gives "Comparator neg. 01" and advances the pair number
        ' to 1, counter 2 gives "pos. 02", and so on up to counter 8, which gives "Comparator pos.
        ' 05" as the last entry of this loop.
        For iBitCounter = 0 To 8
            ' Every comparator entry uses type 1; no other block uses it.
            InterlocklistControl.piInterlockType = 1
            ' Even counters take the positive side, odd counters the negative side.
            If (iBitCounter Mod 2 = 0) Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                ' The pair number is read before any increment, so both halves of a pair show the
                ' same number. ToString("00") pads it to two digits, e.g. 1 becomes "01".
                InterlocklistControl.psInterlockName = "Comparator pos. " & (iBitPerChannel + 1).ToString("00")
                ' Positive comparators get +10 and negative ones -10, so each pair is symmetric
                ' around zero.
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                InterlocklistControl.psInterlockName = "Comparator neg. " & (iBitPerChannel + 1).ToString("00")
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10
                ' Incremented only after the negative half, so the next even counter starts a new
                ' pair number.
                iBitPerChannel += 1
            End If

            ' The TFT display name always copies the list name here; an entry with a different TFT
            ' text would need its own assignment.
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Comparators have no hardware disable jumper, so both the set and actual jumper
            ' states are forced False.
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            ' Comparators carry RC filter values R = 10 and C = 1. All later blocks set both to 0.
            InterlocklistControl.pdInterlockFilterRValue = 10
            InterlocklistControl.pdInterlockFilterCValue = 1
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' Comparator entries may be wired to any of the four trip lines and start connected to
            ' all of them.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' Every entry starts neither pending nor memorized; live status later comes through
            ' the interfaces the form implements.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            ' Pending and memorized states are captured for comparators. Blocks that set these to
            ' False are excluded from capture.
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            ' Conditional enable is supported but off by default. Comparators do not use the
            ' digital filter and rely on the RC values above.
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False

            ' Commits the current property values as the next entry in all of the control's lists;
            ' it must come after every property for that entry has been set.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Eight optical entries for counters 9..16, named "Optical Interlock 01" (9 - 8) through
        ' "08" (16 - 8), all type 3.
        For iBitCounter = 9 To 16
            InterlocklistControl.piInterlockType = 3
            InterlocklistControl.psInterlockName = "Optical Interlock " & (iBitCounter - 8).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Optical inputs have a hardware disable jumper, and both the requested and reported
            ' jumper states start armed.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            ' The filter values and threshold are reset to 0 because the last comparator entry
            ' wrote R = 10, C = 1 and threshold 10.
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' Optical entries may use all four trip lines and start connected to every one, with
            ' capture enabled.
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

        ' Single "Quench Detection" entry at position 17. It is set up exactly like an optical
        ' entry: type 3, jumper armed, all four trip lines connected.
        InterlocklistControl.piInterlockType = 3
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
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False

        ' Commits the quench entry before the electrical block starts at position 18.
        InterlocklistControl.AddNewInterlockToAllLists()

        InterlocklistControl.piInterlockType = 2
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
        ' Unlike electrical entries 02..05, this one starts with no trip-line connection at all.
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        ' True only for this entry; every other block commits False here.
        InterlocklistControl.pbInterlockConditionallyEnabled = True
        ' Electrical inputs support the digital filter, while comparator and optical inputs do
        ' not.
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True

        InterlocklistControl.AddNewInterlockToAllLists()

        For iBitCounter = 19 To 22
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (iBitCounter - 17).ToString("00")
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

            ' Commits each of 02..05. The numbering continues without a gap from the standalone 01
            ' entry above.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Counters 23..27 become "Electrical Interlock 06" (23 - 17) through "10" (27 - 17). They
        ' use the same offset as the loop before but are wired to all four trip lines.
        For iBitCounter = 23 To 27
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (iBitCounter - 17).ToString("00")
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
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Counters 28..29 become "WaterFlow 01" and "02" (counter - 27) with type 4. They have no
        ' jumper and no trip-line wiring the user can edit, and their pending and memorized states
        ' are not captured.
        For iBitCounter = 28 To 29
            InterlocklistControl.piInterlockType = 4
            InterlocklistControl.psInterlockName = "WaterFlow " & (iBitCounter - 27).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' The trip-line connection is locked and every line is neither offered nor connected,
            ' so these entries reach no trip line from this table.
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
            ' Capture is off for this group and for the type 7 and unused entries that follow.
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' Digital filtering is still offered, as for the electrical inputs.
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Single "USI_Highspeed" entry of type 7 at position 30. It has no jumper, no trip-line
        ' wiring and no capture.
        InterlocklistControl.piInterlockType = 7
        InterlocklistControl.psInterlockName = "USI_Highspeed"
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
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False

        InterlocklistControl.AddNewInterlockToAllLists()

        ' Position 31 is filled with an entry marked not in use, so the following extension
        ' entries start at 32.
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        ' Marked unused; this entry also drops conditional-enable support, unlike the other
        ' entries in this method.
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
        ' False only here; the other unused entries further down still report support.
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False

        InterlocklistControl.AddNewInterlockToAllLists()

        ' Counters 32..35 become "Extension Optical Interlock 01" (32 - 31) through "04" (35 -
        ' 31). They are type 0 but are otherwise set up like the main optical entries: in use,
        ' jumper armed, all four trip lines connected, capture on.
        For iBitCounter = 32 To 35
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Extension Optical Interlock " & (iBitCounter - 31).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Jumper available and armed, matching the optical entries at positions 9..16.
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
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False

            ' These entries are added unconditionally. Their handling with respect to the
            ' opto-extension checkbox happens in the handler called at the end.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Counters 36..39 produce a second set of names "WaterFlow 01" through "04" (counter -
        ' 35). These entries are marked not in use and have no trip-line wiring.
        For iBitCounter = 36 To 39
            InterlocklistControl.piInterlockType = 0
            ' Two of these names repeat the in-use entries at positions 28 and 29, so a name alone
            ' does not identify one position.
            InterlocklistControl.psInterlockName = "WaterFlow " & (iBitCounter - 35).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            ' Not in use, yet conditional enable and the digital filter are still flagged as
            ' supported.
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
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Counters 40..42 become "Missing L 01" through "03" (counter - 39). They are type 7
        ' entries, in use, with no jumper, no trip lines and no capture.
        For iBitCounter = 40 To 42
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "Missing L " & (iBitCounter - 39).ToString("00")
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
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Single type 7 entry at position 43. The trailing space in the name is kept as written,
        ' and the TFT name copies it.
        InterlocklistControl.piInterlockType = 7
        InterlocklistControl.psInterlockName = "SR Watchdog "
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
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False

        InterlocklistControl.AddNewInterlockToAllLists()

        ' Counters 44..47 fill the last four positions with identical "Unused " entries marked not
        ' in use, so the table ends at 48 entries.
        For iBitCounter = 44 To 47
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "Unused "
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
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False

            ' Each pass commits the same name again. Only position distinguishes these four
            ' entries.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Adds "Tripline 1" through "Tripline 4" as choices to the three visible selector lists
        ' only. The "0" format prints one digit. Only the name is set before these calls, so the
        ' per-entry flags above play no part here.
        For iBitCounter = 1 To 4
            InterlocklistControl.psInterlockName = "Tripline " & iBitCounter.ToString("0")
            ' The same name goes into the PSS, main-contactor and external-controller-lock lists
            ' in the same order, so all three lists keep matching positions.
            InterlocklistControl.AddNewInterlockToPSSList()
            InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
            InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        Next

        ' The doubled quotes give a literal "0" in the text. This choice and the next follow the
        ' four trip lines in each of the three lists.
        InterlocklistControl.psInterlockName = "Bit set to ""0"" all time (always enabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' The constant-one choice is added last, after the constant-zero one, in every list.
        InterlocklistControl.psInterlockName = "Bit set to ""1"" all time (always disabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' Runs the opto-extension checkbox handler directly with no sender or event arguments. It
        ' must stay after the final Add call so that the handler acts on the complete list, and
        ' the handler must tolerate Nothing for both arguments.
        chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)

    End Sub
#End Region

End Class
End Namespace
