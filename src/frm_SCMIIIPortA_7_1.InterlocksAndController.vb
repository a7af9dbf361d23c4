' Builds the interlock list definitions for this module's configuration form and sends interlock
' masks and controller set values to the module. InitInterlockListControl uses the properties of
' InterlocklistControl as a staging area: each block sets every per-interlock property and then
' calls an Add method, which takes the staged values as one new entry. The Add calls run in bit
' order from 0 to 39, so reordering blocks shifts every later entry. The button handlers queue
' "WR" commands into the USB send buffer, addressed by strctModulePosition's USI number and module
' number.
Imports ACU_Controls.InterlocklistControlVII

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Per-interlock data shared with other parts of this partial class. InitInterlockListControl
    ''' reallocates it to 41 elements (indices 0 to 40), and because ReDim has no Preserve, any
    ''' earlier contents are lost on each call.
    ''' </summary>
    Friend FriendClass_strctInterlockData() As strct_Interlock

    ''' <summary>
    ''' Fills the interlock list control with 40 bit entries, comparators, unused bits, optical,
    ''' electrical and special signals, and then adds the entries used only by the external
    ''' controller, main contactor and PSS lists. OverrideValues is not read in the body, so both
    ''' callers' choices give the same result.
    ''' </summary>
    Private Sub InitInterlockListControl(Optional ByVal OverrideValues As Boolean = True)
        ' Runs before any entry is added, so the array always starts empty and sized to 41
        ' elements, whatever a previous initialisation left in it.
        ReDim FriendClass_strctInterlockData(40)
        Dim intInterlockCount As Integer = 1
        InterlocklistControl.piMaxNumberOfTripLines = 4
        ' The new interlock model option is forced on and hidden, so the user cannot switch this
        ' form back to the other model.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True
        ' ------------------   COMPARATORS ------------------------------------------------------------------
        For count = 0 To 13 ' All available comparators
            ' Bits 0 to 13. Every property is set again on each pass because
            ' AddNewInterlockToAllLists reads whatever is currently staged on the control; a
            ' property left out would carry over from the previous entry.
            InterlocklistControl.piInterlockType = 1
            ' Names are numbered from 1, so count 0 gives "Comparator 01" and count 13 gives
            ' "Comparator 14".
            InterlocklistControl.psInterlockName = "Comparator " & Format(count + 1, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0 'New value
            InterlocklistControl.pdInterlockFilterCValue = 0 'New value
            ' Polarity alternates by bit. For example, count 0 ("Comparator 01") is positive,
            ' count 1 ("Comparator 02") is negative, and count 13 ends the loop with negative. No
            ' later block sets this property again.
            If ((count Mod 2) = 0) Then ' Every even comparator
                InterlocklistControl.pbInterlockComparatorValuePositive = True
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
            End If
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0 'New value
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'New value
            ' Comparators start connected to all four trip lines, and the user can change these
            ' connections.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' Comparators start neither pending nor memorized, and both pending and memorized
            ' states are captured.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            ' Conditional enable is supported, but each entry starts with it switched off.
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False 'New value
            ' Commits the staged values as the next entry in all lists, so the entry's position
            ' comes from the order of these calls, not from count.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        ' ------------------   UNUSED BITS ------------------------------------------------------------------
        For count = 14 To 15 ' Unused bits
            ' Bits 14 and 15 are placeholders of type 0. They are marked not in use, cannot be
            ' connected or edited, and capture nothing.
            InterlocklistControl.piInterlockType = 0
            ' Unlike the comparators, the name uses the bit number itself, giving "Unused Bit 14"
            ' and "Unused Bit 15".
            InterlocklistControl.psInterlockName = "Unused Bit " & Format(count, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0 'New value
            InterlocklistControl.pdInterlockFilterCValue = 0 'New value
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0 'New value
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'New value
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
            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        ' ------------------   OPTICAL INTERLOCKS ------------------------------------------------------------------
        For count = 16 To 23 ' All available Optical Interlocks
            ' Bits 16 to 23. Subtracting 8 names them from "Optical Interlock 08" (count 16) to
            ' "Optical Interlock 15" (count 23).
            InterlocklistControl.piInterlockType = 3
            InterlocklistControl.psInterlockName = "Optical Interlock " & Format(count - 8, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Optical interlocks have a hardware disable jumper, and both its set value and its
            ' actual value start as armed.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0 'New value
            InterlocklistControl.pdInterlockFilterCValue = 0 'New value
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0 'New value
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'New value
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
        Next
        ' Counting the Add calls, this single type 3 entry is the 25th, bit 24. It fills the gap
        ' between the optical loop, which ends at 23, and the electrical loop, which starts at 25,
        ' so it must stay between them.
        InterlocklistControl.piInterlockType = 3
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        ' Quench Detection uses the same jumper and trip line profile as the optical interlocks.
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0 'New value
        InterlocklistControl.pdInterlockFilterCValue = 0 'New value
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0 'New value
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'New value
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
        ' ------------------   ELECTRICAL INTERLOCKS ------------------------------------------------------------------
        For count = 25 To 28 ' All available Electrical Interlocks
            ' Bits 25 to 28. Subtracting 17 names them from "Electrical Interlock 08" (count 25)
            ' to "Electrical Interlock 11" (count 28).
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & Format(count - 17, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Like the optical interlocks, these entries have a hardware disable jumper that
            ' starts armed.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0 'New value
            InterlocklistControl.pdInterlockFilterCValue = 0 'New value
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0 'New value
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'New value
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
            InterlocklistControl.pbInterlockConditionallyEnabled = False 'New value
            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        ' -------------------------------------------------------------------------------------------------------------
        For count = 29 To 30 ' All available USI_Highspeed
            ' Bits 29 and 30. The name has no separator before the number, giving
            ' "USI_Highspeed01" and "USI_Highspeed02".
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "USI_Highspeed" & Format(count - 28, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' These entries have no hardware disable jumper, so both armed values are False.
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0 'New value
            InterlocklistControl.pdInterlockFilterCValue = 0 'New value
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0 'New value
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'New value
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            ' These entries can be connected to all four trip lines but start unconnected, which
            ' differs from the blocks above.
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            ' Not-pending and not-memorized start False here, and neither state is captured. The
            ' next three single entries repeat this profile exactly.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False 'New value
            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        ' SR_Watchdog_OK
        InterlocklistControl.piInterlockType = 2
        ' Bit 31, with the same settings as the USI_Highspeed entries.
        InterlocklistControl.psInterlockName = "SR_Watchdog_OK"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0 'New value
        InterlocklistControl.pdInterlockFilterCValue = 0 'New value
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0 'New value
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'New value
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = False
        InterlocklistControl.pbInterlockNotMemorized = False
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False 'New value
        InterlocklistControl.AddNewInterlockToAllLists()

        ' SignalsCoparator
        InterlocklistControl.piInterlockType = 2
        ' Bit 32. The name is used exactly as written, because it is also the name shown on the
        ' display.
        InterlocklistControl.psInterlockName = "SignalsCoparator"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0 'New value
        InterlocklistControl.pdInterlockFilterCValue = 0 'New value
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0 'New value
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'New value
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = False
        InterlocklistControl.pbInterlockNotMemorized = False
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False 'New value
        InterlocklistControl.AddNewInterlockToAllLists()

        ' MainContactor_Failure
        InterlocklistControl.piInterlockType = 2
        ' Bit 33, the last named signal before the trailing unused bits, with the same profile as
        ' bits 31 and 32.
        InterlocklistControl.psInterlockName = "MainContactor_Failure"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0 'New value
        InterlocklistControl.pdInterlockFilterCValue = 0 'New value
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0 'New value
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'New value
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = False
        InterlocklistControl.pbInterlockNotMemorized = False
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False 'New value
        InterlocklistControl.AddNewInterlockToAllLists()

        ' Bits 34 to 39 close the list as unused placeholders, named "Unused Bit 34" to "Unused
        ' Bit 39". After this loop, 40 entries have gone through AddNewInterlockToAllLists.
        For count = 34 To 39
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Unused Bit " & Format(count, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0 'New value
            InterlocklistControl.pdInterlockFilterCValue = 0 'New value
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0 'New value
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0 'New value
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
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Only the type and name are set for the entries below, so every other staged property
        ' keeps the value left by the last unused-bit entry. The trip line entries are added from
        ' 4 down to 1, and that order is kept in the external controller lock list.
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "USI Tripline 4"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.psInterlockName = "USI Tripline 3"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.psInterlockName = "USI Tripline 2"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.psInterlockName = "USI Tripline 1"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' "Always failed" is added to the external controller, main contactor and PSS lists while
        ' the same staged name is in place, so all three lists get a matching fixed entry.
        InterlocklistControl.psInterlockName = "Always failed"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()
        ' "Always OK" is added to the same three lists, after "Always failed" in each.
        InterlocklistControl.psInterlockName = "Always OK"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()

    End Sub

    ''' <summary>
    ''' Write Interlock Mask configuration
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        ' Queues the interlock mask configuration first and the interlock select multiplexer
        ' second, so they reach the send buffer in that order.
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()
    End Sub
    ''' <summary>
    ''' The four set value buttons differ only in their text box and target parameter name, FSP030
    ''' to FSP033. Each one reuses the Leave handler so that the value sent is the checked and
    ''' formatted text.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueA_Click() Handles btn_ControllerConfiguration_SendSetValueA.Click
        ' Calling the Leave handler directly normalizes the text before sending. Nothing is passed
        ' for the event arguments because the handler does not read them. Before the form has
        ' finished loading, that handler changes nothing, so the raw text is converted.
        Set_Value_X_Leave(tbo_SetValueA, Nothing)
        ' Converts the text to a double and encodes it as a hex string using the fixed conversion
        ' arguments. The same 11 and -11 pair also appears in the Leave handler's check. The
        ' result is queued as a write to FSP030_SetValue_A at this module's position.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub
    Private Sub btn_ControllerConfiguration_SendSetValueB_Click() Handles btn_ControllerConfiguration_SendSetValueB.Click
        Set_Value_X_Leave(tbo_SetValueB, Nothing)
        ' Same sequence as set value A, but for tbo_SetValueB and FSP031_SetValue_B.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub
    Private Sub btn_ControllerConfiguration_SendSetValueC_Click() Handles btn_ControllerConfiguration_SendSetValueC.Click
        Set_Value_X_Leave(tbo_SetValueC, Nothing)
        ' Same sequence as set value A, but for tbo_SetValueC and FSP032_SetValue_C.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub
    Private Sub btn_ControllerConfiguration_SendSetValueD_Click() Handles btn_ControllerConfiguration_SendSetValueD.Click
        Set_Value_X_Leave(tbo_SetValueD, Nothing)
        ' Same sequence as set value A, but for tbo_SetValueD and FSP033_SetValue_D.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub
    ''' <summary>
    ''' Shared by the four set value text boxes when they lose focus, and also called by the send
    ''' buttons. It does nothing until bFormCompletelyLoaded is set, so text assigned during loading
    ''' is not reformatted.
    ''' </summary>
    Private Sub Set_Value_X_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValueD.Leave, tbo_SetValueC.Leave, tbo_SetValueA.Leave, tbo_SetValueB.Leave
        If bFormCompletelyLoaded Then
            ' The cast assumes the sender is one of the four text boxes. All handled events and
            ' every direct call pass one of them.
            Dim tempsender As TextBox = sender
            ' Replaces the text with the checked and formatted value, using the 11 and -11 pair,
            ' the "V" unit, the "0.00" format and the box's own name.
            tempsender.Text = mod_Strings_CheckAndFormatValue(tempsender.Text, 11, -11, "The set value must not", "V", "0.00", tempsender.Name, False)
        End If
    End Sub

End Class
End Namespace
