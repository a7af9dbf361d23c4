' Fills the form's interlock list control with a fixed set of 48 interlock entries, then adds
' tripline and constant-bit choices to three selector lists. Each entry is built by assigning the
' control's staging properties (type, names, hardware jumper, RC filter, comparator threshold,
' tripline connectability and connection, capture and enable flags) and then calling
' AddNewInterlockToAllLists. Every assignment for an entry must therefore come after the previous
' add call and before its own. Entries are added in a fixed order. The loop counters run on from 0
' to 47, so each counter equals the number of entries added before it, and "position N" below
' refers to that count. The method ends by running the opto extension checkbox handler once every
' entry exists.
Imports ACU_Controls
Imports NationalInstruments.NI4882
Imports Microsoft.Win32
Imports MessagingToolkit.QRCode.Codec
Imports System.Data.SqlClient

Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' All its effects go through InterlocklistControl and the checkbox handler called at the end.
    ''' The control-wide flags are set first, before any entry is staged or added.
    ''' </summary>
    Private Sub InitInterlockListControl()
        'Fill the list with pair monitors with threshold +-10V
        Dim liSpecialCharCounter As Integer = 1
        ' Three of the four selector combos are shown. These are exactly the three lists that
        ' receive the tripline and constant-bit entries at the end of the method.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        ' The module controller lock selector stays hidden, and this method adds no entries to its
        ' list.
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        ' This is a control-wide flag. Support on each entry is set separately through
        ' pbInterlockSupportsDigitalFilter, which only electrical and WaterFlow entries turn on.
        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        ' Four trip lines, matching the four Tripline1..4 connect flags staged for every entry and
        ' the four tripline entries added near the end.
        InterlocklistControl.piMaxNumberOfTripLines = 4
        ' The new-interlock-model checkbox is forced on and hidden, so the user cannot switch this
        ' module to the other model.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True
        ' Nine comparator entries at positions 0 to 8. Even counters give positive entries and odd
        ' counters give negative ones. liSpecialCharCounter only advances after a negative entry,
        ' so the names run pos. 01, neg. 01, pos. 02 … neg. 04, and the ninth pass (counter 8,
        ' even) gives pos. 05.
        For liCounter As Integer = 0 To 8
            ' Type 1 is used only by these comparator entries.
            InterlocklistControl.piInterlockType = 1
            'Set +-10V for each monitor
            If liCounter Mod 2 = 0 Then
                ' The polarity flag and the threshold sign are set in the same branch, so an
                ' entry's polarity always agrees with its +10 or -10 threshold.
                InterlocklistControl.pbInterlockComparatorValuePositive = True 'Not editable
                ' ToString("00") zero-pads to two digits, e.g. counter value 3 becomes "03"; the
                ' same format is used for every numbered name below except the triplines.
                InterlocklistControl.psInterlockName = "Comparator pos. " & liSpecialCharCounter.ToString("00")
                ' Even passes get +10.
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False 'Not editable
                InterlocklistControl.psInterlockName = "Comparator neg. " & liSpecialCharCounter.ToString("00")
                ' Odd passes get -10.
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10
                ' Advancing here, after the negative entry, is what gives each positive/negative
                ' pair the same number.
                liSpecialCharCounter = liSpecialCharCounter + 1
            End If
            ' Reads back the name just assigned, so the TFT name always equals the list name;
            ' every entry below repeats this pattern.
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            ' Every comparator entry is marked in use.
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Comparators have no hardware disable jumper, so both armed-by-jumper values are
            ' False as well.
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            ' Comparators are the only entries with a nonzero RC filter (R 10, C 1); every other
            ' entry stages 0 for both.
            InterlocklistControl.pdInterlockFilterRValue = 10
            InterlocklistControl.pdInterlockFilterCValue = 1
            ' Every entry in this method stages a filter module ID of 0.
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'No Filter Yet
            ' Comparators may be linked to all four triplines and are editable in that respect.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            ' They also start connected to all four triplines.
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' Both not-pending and not-memorized are True for every entry added in this method.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            ' Capture flags are True for comparator, optical, quench detection, electrical and
            ' extension optical entries, and False for all the others.
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            ' Every entry supports conditional enable except "Unused Bit31".
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            ' Commits the values staged above as one new entry; the next pass reassigns the
            ' properties before its own call.
            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        'Fill the list with optical interlocks
        For liCounter As Integer = 9 To 16
            ' Type 3 is shared by the eight optical interlocks and quench detection.
            InterlocklistControl.piInterlockType = 3
            ' Counters 9 to 16 minus 8 give names 01 to 08.
            InterlocklistControl.psInterlockName = "Optical Interlock " & (liCounter - 8).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Optical, quench detection, electrical and extension optical entries are the ones
            ' with a hardware disable jumper, and each starts with both jumper set and actual
            ' values True.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            ' Optical entries use neither the RC filter nor a comparator threshold, so all three
            ' values are 0.
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            ' Like the comparators, optical entries start connected to every tripline.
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
            ' After this loop, 17 entries exist (positions 0 to 16).
            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        ' Quench detection is added alone at position 17, with the same settings as the optical
        ' entries.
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
        InterlocklistControl.AddNewInterlockToAllLists()
        'Fill the list with Interlock Register with DI
        InterlocklistControl.piInterlockType = 2
        ' Electrical Interlock 01 (position 18) is built outside the loop because it differs from
        ' 02 to 05. It starts connected to no tripline, and it is the only entry added with
        ' pbInterlockConditionallyEnabled True.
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
        ' Electrical Interlocks 01 to 05 can only be linked to triplines 1 and 2.
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        ' All four connected flags are False, so this entry starts detached even from triplines 1
        ' and 2, which it is allowed to join.
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        ' This is the only entry in the method added with conditional enable already on.
        InterlocklistControl.pbInterlockConditionallyEnabled = True
        ' Digital filter support is True for all electrical and WaterFlow entries and False for
        ' every other entry.
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()
        ' Positions 19 to 22; subtracting 17 continues the numbering after 01, giving Electrical
        ' Interlock 02 to 05.
        For liCounter As Integer = 19 To 22
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (liCounter - 17).ToString("00")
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
            ' Unlike 01, these start connected to triplines 1 and 2.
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
        'Fill the list with Interlock Register with DI
        For liCounter = 23 To 27
            ' Positions 23 to 27 with the same offset of 17 give names 06 to 10. They differ from
            ' 01 to 05 in being linkable to, and connected to, all four triplines.
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (liCounter - 17).ToString("00")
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
            ' Triplines 3 and 4 are allowed here, unlike for positions 18 to 22.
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
        'Add waterflow interlock only for development purposes
        For liCounter = 28 To 29
            ' Type 4 appears only on these two entries at positions 28 and 29 (WaterFlow 01 and
            ' 02).
            InterlocklistControl.piInterlockType = 4
            InterlocklistControl.psInterlockName = "WaterFlow " & (liCounter - 27).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            ' Every entry in this method that has tripline editing off also has all connectable,
            ' connected and capture flags False.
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
            ' Capture of pending and memorized state is off for WaterFlow entries, while the
            ' not-pending and not-memorized flags stay True.
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        ' USI_High Speed (Type = 7)
        InterlocklistControl.piInterlockType = 7
        ' A single entry at position 30. Type 7 is also used by Missing L, SR Watchdog and the
        ' Unused entries at 44 to 47.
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
        ' No tripline link is possible: editing is off and every connectable and connected flag is
        ' False.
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
        'Add Not Assigned interlock
        InterlocklistControl.piInterlockType = 0
        ' Position 31, matching the 31 in the name; type 0 and not in use.
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        ' Entries added with bit-in-use False are this one, the WaterFlow entries at positions 36
        ' to 39, and the four "Unused " entries at 44 to 47.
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
        ' This is the only entry with conditional-enable support switched off.
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        InterlocklistControl.AddNewInterlockToAllLists()
        ' Positions 32 to 35 give Extension Optical Interlock 01 to 04. They share type 0 with
        ' unused entries but are staged like the optical interlocks at 9 to 16: jumper-armed,
        ' connected to all four triplines and with capture on.
        For liCounter = 32 To 35
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Extension Optical Interlock " & (liCounter - 31).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            ' Marked in use despite type 0.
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
            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        'Add waterflow interlock only for development purposes
        For liCounter = 36 To 39
            ' Positions 36 to 39 minus 35 give WaterFlow 01 to 04, so 01 and 02 repeat the names
            ' at positions 28 and 29. These ones are type 0, not type 4.
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "WaterFlow " & (liCounter - 35).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            ' Not in use, unlike the WaterFlow entries at positions 28 and 29.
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
        ' Positions 40 to 42 give Missing L 01 to 03, type 7 like USI_Highspeed, with no jumper,
        ' no tripline link and no capture.
        For liCounter = 40 To 42
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "Missing L " & (liCounter - 39).ToString("00")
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
        InterlocklistControl.piInterlockType = 7
        ' Position 43; the name is stored with its trailing space.
        InterlocklistControl.psInterlockName = "SR Watchdog "
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        ' In use, but like Missing L it has no tripline link and no capture.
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
        ' Positions 44 to 47 all get the same name "Unused " (with trailing space), so only their
        ' position tells them apart. This is the last group, bringing the total to 48 entries.
        For liCounter = 44 To 47
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "Unused "
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            ' None of these four is in use.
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
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Tripline entries go only to the PSS, main contactor and external controller lock lists,
        ' not to the full interlock list. ToString("0") gives Tripline 1 to 4 without padding.
        For liCounter As Integer = 1 To 4
            ' Only the name is staged for these entries; the three list-specific add calls follow
            ' with no other property reassigned.
            InterlocklistControl.psInterlockName = "Tripline " & liCounter.ToString("0")
            InterlocklistControl.AddNewInterlockToPSSList()
            InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
            InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        Next
        'Finally a disabled bit and a masked bit

        InterlocklistControl.psInterlockName = "Bit set to ""0"" all time (always enabled)"
        ' Two fixed choices follow the triplines in each of the three lists. The doubled quotes in
        ' the name literal produce a single quote character in the text.
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' Added after the always-"0" entry, so the always-"1" entry is the last choice in each of
        ' the three lists.
        InterlocklistControl.psInterlockName = "Bit set to ""1"" all time (always disabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' Runs the checkbox handler directly, with Nothing for sender and e, after every entry
        ' exists, so whatever it applies reaches the complete list. The handler must therefore not
        ' depend on its arguments.
        Me.chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)

    End Sub

End Class
End Namespace
