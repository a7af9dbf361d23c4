' Builds the interlock table for this module and sends controller set values and interlock
' configuration to the module through the USB send buffer. InitInterlockListControl fills
' InterlocklistControl by setting the control's staging properties and then calling an add method.
' The order of those calls therefore decides where each entry lands in the lists. The write button
' queues the interlock masks and then the interlock MUX selection. Each of the four set-value
' buttons first passes its text box through Set_Value_X_Leave for range checking and formatting,
' then converts the text to a hex string and queues a "WR" command addressed by
' strctModulePosition's USI and module numbers.
Imports ACU_Controls.frm_Interlock
Imports ACU_Controls.frm_ACU_Status
Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_2 : Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Class Variables, Properties and Methods"

    ''' <summary>
    ''' Defines every interlock entry this module offers, in a fixed order: 14 comparators, 2 unused
    ''' bits, 8 optical interlocks, Quench Detection, 4 electrical interlocks, 2 USI high-speed
    ''' inputs, SR_Watchdog_OK, SignalsCoparator, MainContactor_Failure and 6 unused bits. It then
    ''' adds the special entries for the external controller, main contactor and PSS lists. The loop
    ''' counters run without gaps from 0 to 39 across the blocks, so each block picks up where the
    ''' previous one stopped.
    ''' </summary>
    Private Sub InitInterlockListControl(Optional OverrideValues As Boolean = True)
        ' ReDim without Preserve discards any earlier contents. Because VB arrays use an upper
        ' bound, the new array holds FriendClass_ciNumberOfModuleInterlocks + 1 elements, indexed
        ' from 0.
        ReDim FriendClass_strctInterlockData(FriendClass_ciNumberOfModuleInterlocks)
        Dim iCounter As Integer = 1

        ' Four trip lines, which matches the four Tripline1..Tripline4 connectable and connected
        ' flags that every entry below sets.
        InterlocklistControl.piMaxNumberOfTripLines = 4
        ' The new-interlock-model option is hidden from the user but forced on, so this module
        ' always uses that model.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Comparator entries take counter values 0 to 13. The display number is the counter plus
        ' one, so the names run from "Comparator 01" to "Comparator 14".
        For iCounter2 As Integer = 0 To 13
            InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.Comparator
            InterlocklistControl.psInterlockName = "Comparator " & Format(iCounter2 + 1, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            ' Polarity alternates with the counter: counter 0 (Comparator 01) is positive, counter
            ' 1 (Comparator 02) is negative, and so on up to counter 13 (Comparator 14), which is
            ' negative.
            If iCounter2 Mod 2 = 0 Then 'Even Interlocks
                InterlocklistControl.pbInterlockComparatorValuePositive = True
            Else 'Uneven interlocks
                InterlocklistControl.pbInterlockComparatorValuePositive = False
            End If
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

            ' The control's properties act as a staging record that the add call reads. Values
            ' stay on the control between calls, which is why each block sets every property again
            ' before adding. Comparator polarity is the exception: only this loop sets it, so
            ' every later entry is added with the value left by counter 13, which is False.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Counter values 14 and 15 are reserved, unused positions between the comparators and the
        ' optical interlocks.
        For iCounter2 As Integer = 14 To 15
            InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.DefaultUnused
            ' Unlike the comparators, unused bits are named with the counter itself, with no
            ' offset, giving "Unused Bit 14" and "Unused Bit 15".
            InterlocklistControl.psInterlockName = "Unused Bit " & Format(iCounter2, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            ' Unused entries are marked not in use and cannot be connected to any trip line, and
            ' the user cannot edit that. Pending and memorized capture are also switched off for
            ' them.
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

        ' Optical interlocks use counter values 16 to 23. The name subtracts 8, so for example
        ' counter 16 gives "Optical Interlock 08" and counter 23 gives "Optical Interlock 15".
        For iCounter2 As Integer = 16 To 23
            InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.NotClearableSwitch
            InterlocklistControl.psInterlockName = "Optical Interlock " & Format(iCounter2 - 8, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Optical interlocks have a hardware disable jumper, and both the set value and the
            ' actual value start as armed. The comparator and high-speed entries have no such
            ' jumper.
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
        Next

        ' Quench Detection is a single entry at counter position 24. It is not in a loop, but it
        ' uses the same not-clearable template as the optical interlocks, including the jumper and
        ' connections to all four trip lines.
        InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.NotClearableSwitch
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

        ' Electrical interlocks use counter values 25 to 28. Subtracting 17 gives the names
        ' "Electrical Interlock 08" to "Electrical Interlock 11". These are the first
        ' clearable-switch entries.
        For iCounter2 As Integer = 25 To 28
            InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.ClearableSwitch
            InterlocklistControl.psInterlockName = "Electrical Interlock " & Format(iCounter2 - 17, "00")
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

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Counter values 29 and 30 produce "USI_Highspeed01" and "USI_Highspeed02". The format
        ' string adds no space between the text and the number.
        For iCounter2 As Integer = 29 To 30
            InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.ClearableSwitch
            InterlocklistControl.psInterlockName = "USI_Highspeed" & Format(iCounter2 - 28, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            ' These inputs can be connected to all four trip lines, but they start with none
            ' connected, so the user has to choose their connections.
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            ' The not-pending and not-memorized flags start False here, unlike every earlier
            ' in-use entry, and pending or memorized capture is switched off.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' SR_Watchdog_OK (counter position 31) uses exactly the same template as the USI
        ' high-speed inputs: clearable, no jumper, connectable to all trip lines but connected to
        ' none, and capture off.
        InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.ClearableSwitch
        InterlocklistControl.psInterlockName = "SR_Watchdog_OK"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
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
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToAllLists()


        ' SignalsCoparator takes counter position 32. Its template is identical to the entry just
        ' before it.
        InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.ClearableSwitch
        InterlocklistControl.psInterlockName = "SignalsCoparator"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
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
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToAllLists()


        ' MainContactor_Failure takes counter position 33 and is the last in-use entry. Its
        ' template is again identical to the USI high-speed inputs.
        InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.ClearableSwitch
        InterlocklistControl.psInterlockName = "MainContactor_Failure"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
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
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToAllLists()


        ' Counter values 34 to 39 fill the remaining positions with unused bits named after the
        ' counter, so the full list ends at "Unused Bit 39", 40 entries in all.
        For iCounter2 As Integer = 34 To 39
            InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.DefaultUnused
            InterlocklistControl.psInterlockName = "Unused Bit " & Format(iCounter2, "00")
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

            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        ' From here on, only the type and the name are staged. The add calls below therefore also
        ' pick up every other property still on the control from the last unused-bit entry. These
        ' entries go only to the named lists, not through AddNewInterlockToAllLists.
        InterlocklistControl.piInterlockType = VII_5_AllowableInterlockTypeclass.DefaultUnused
        ' The USI trip-line entries are added in descending order, 4 down to 1, so that order is
        ' the order in which they appear in the external controller list.
        InterlocklistControl.psInterlockName = "USI Tripline 4"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.psInterlockName = "USI Tripline 3"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.psInterlockName = "USI Tripline 2"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.psInterlockName = "USI Tripline 1"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        ' "Always failed" is added to three lists: external controller, main contactor and PSS.
        ' The name stays staged across all three calls, so each list receives the same name.
        InterlocklistControl.psInterlockName = "Always failed"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()
        ' "Always OK" is added last to the same three lists, so in each of them it comes after
        ' "Always failed".
        InterlocklistControl.psInterlockName = "Always OK"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()
    End Sub

#End Region


    ''' <summary>
    ''' Queues the interlock configuration for the module in two writes. It sends no values taken
    ''' from this handler's own arguments.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        ' The mask configuration is queued before the MUX selection, so the two commands enter the
        ' send buffer in that order.
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()
    End Sub
    ''' <summary>
    ''' Sends the text of set value A. This handler has no parameters, which the Handles clause
    ''' accepts because the event arguments are not used.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueA_Click() Handles btn_ControllerConfiguration_SendSetValueA.Click
        ' Runs the same range check and formatting as leaving the text box, with a Nothing event
        ' argument. This makes the text that is sent match the checked value even if the focus
        ' never left the box.
        Set_Value_X_Leave(tbo_SetValueA, Nothing)
        ' The text is parsed to a double and then encoded as a hex string. The 11 and -11 passed
        ' here are the same limits that Set_Value_X_Leave checks, so a value that passed the check
        ' is also inside the encoder's range. The remaining arguments are passed unchanged to the
        ' encoder, and A, B, C and D differ only in the text box and the register name.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                                          strctModulePosition.iUSINr,
                                                          strctModulePosition.iModuleNr,
                                                          "FSP030_SetValue_A",
                                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub
    ''' <summary>
    ''' Send the Current Setvalue B to the controller.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_ControllerConfiguration_SendSetValueB_Click() Handles btn_ControllerConfiguration_SendSetValueB.Click
        ' Validates and formats the text box first, then queues the same encoding as set value A,
        ' but to register FSP031_SetValue_B.
        Set_Value_X_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                                          strctModulePosition.iUSINr,
                                                          strctModulePosition.iModuleNr,
                                                          "FSP031_SetValue_B",
                                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Send the Current Setvalue C to the controller.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_ControllerConfiguration_SendSetValueC_Click() Handles btn_ControllerConfiguration_SendSetValueC.Click
        ' Same sequence as set value A, with tbo_SetValueC as the source and FSP032_SetValue_C as
        ' the target register.
        Set_Value_X_Leave(tbo_SetValueC, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                                                  strctModulePosition.iUSINr,
                                                                  strctModulePosition.iModuleNr,
                                                                  "FSP032_SetValue_C",
                                                                  mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Send the Current Setvalue D to the controller.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_ControllerConfiguration_SendSetValueD_Click() Handles btn_ControllerConfiguration_SendSetValueD.Click
        ' Same sequence as set value A, with tbo_SetValueD as the source and FSP033_SetValue_D as
        ' the target register.
        Set_Value_X_Leave(tbo_SetValueD, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                                          strctModulePosition.iUSINr,
                                                          strctModulePosition.iModuleNr,
                                                          "FSP033_SetValue_D",
                                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub
    ''' <summary>
    ''' Format and accept the set value or change the value back
    ''' if it is out of the configured range of the module.
    ''' </summary>
    ''' <param name="sender">Textbox Set Value</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Set_Value_X_Leave(sender As Object, e As EventArgs) Handles tbo_SetValueD.Leave, tbo_SetValueC.Leave, tbo_SetValueA.Leave, tbo_SetValueB.Leave

        ' Does nothing until the form has finished loading, so Leave events raised while the form
        ' is being built do not reformat the boxes. Before that point the send buttons also pass
        ' the raw text to the encoder.
        If bFormCompletelyLoaded Then
            ' Both the Leave events and the send handlers pass a TextBox, and CType throws
            ' InvalidCastException for any other sender type.
            Dim tb As TextBox = CType(sender, TextBox)
            ' The checked range is -11 to 11. The result is formatted as "0.00" with unit "V", and
            ' the text box name and the message prefix identify which value failed. Whatever the
            ' helper returns replaces the box's text, including a restored value when the input is
            ' rejected.
            tb.Text = (mod_Strings_CheckAndFormatValue(tb.Text, 11, -11, "The set value must not", "V", "0.00", tb.Name, False))
        End If
    End Sub
End Class
End Namespace
