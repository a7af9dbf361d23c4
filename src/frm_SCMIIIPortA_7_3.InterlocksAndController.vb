' Builds the fixed list of module interlocks in the form's interlock list control, and sends
' interlock and controller settings to the module through the USB send buffer.
' InterlocklistControl works as a staging area. The code sets its properties for one entry, then
' an AddNewInterlock... call takes the staged values, and any property not set again keeps its
' earlier value for the next entry. The write button sends the mask, digital-filter and select
' settings in a fixed order, and the digital-filter writer reads back by bit index the 40 entries
' built at init time. Each set-value button reformats its textbox through the shared Leave handler
' before converting and queueing the value.
Imports System.Math
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_MDIMainMenu

Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Adds the entries in the bit order given by the section comments below: 14 comparators (bits
    ''' 0 to 13), 2 unused bits, 8 optical, quench, 4 electrical, 2 USI highspeed, watchdog, signals
    ''' comparator, main contactor and 6 unused bits, so 40 in all. That count matches the 0 to 39
    ''' loop in WriteFSP094_DigitalFilterSettings. Moving or removing a block shifts every later
    ''' bit, so the order is part of the contract with the module.
    ''' </summary>
    Private Sub InitInterlockListControl()
        ' ReDim without Preserve discards any earlier contents. It gives the array an upper bound
        ' of FriendClass_ciNumberOfModuleInterlocks, so it has one more element than that value.
        ReDim FriendClass_strctInterlockData(FriendClass_ciNumberOfModuleInterlocks)

        ' Comparators come in pos/neg pairs that share one number. This counter advances only
        ' after the negative half of a pair.
        Dim iCOMPPosIndex As Integer = 1

        ' These module-wide settings are set once before any entry is staged. The new interlock
        ' model is forced on, and its checkbox is hidden so it cannot be changed from this form.
        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        InterlocklistControl.piMaxNumberOfTripLines = 4

        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        'Add Comparator pos/neg 1 - 14 Bit 0 to Bit 13
        For i = 0 To 13
            InterlocklistControl.piInterlockType = 1
            ' Even bits are positive comparators and odd bits are negative ones. For example, i=0
            ' gives "Comparator pos. 01", i=1 gives "Comparator neg. 01", and i=13 gives
            ' "Comparator neg. 07".
            If i Mod 2 = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                InterlocklistControl.psInterlockName = "Comparator pos. " & Format(iCOMPPosIndex, "00")
                ' The threshold is set in both branches, so each comparator gets +10 or -10 and
                ' never keeps a value left from an earlier entry.
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                InterlocklistControl.psInterlockName = "Comparator neg. " & Format(iCOMPPosIndex, "00")
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10
                ' The increment after the negative half makes the next even bit start a new pair
                ' number.
                iCOMPPosIndex = iCOMPPosIndex + 1
            End If

            ' Every entry uses its internal name as its displayed name.
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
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

            ' Comparators support conditional enable, but they start with it switched off. All
            ' used bits below follow the same pattern.
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True

            ' This commits the staged values as one entry. All properties above must be set before
            ' this call, because anything left unset would carry over from the previous entry.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Unused Bit 14 - 15
        For i = 14 To 15
            ' Unused bits are type 0, are marked as not in use and are cut off from all four
            ' triplines. They still start as not pending and not memorized, so they never show a
            ' state.
            InterlocklistControl.piInterlockType = 0
            ' Unused bits are named by their real bit number, for example "Unused Bit 14".
            InterlocklistControl.psInterlockName = "Unused Bit " & Format(i, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            ' The comparator threshold is reset to 0 here. Otherwise the -10 from bit 13 would
            ' still be staged for these entries.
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

        'Add Optical Interlocks Bit 16 to Bit 23
        For i = 16 To 23
            ' Optical interlocks are type 3 and have a hardware disable jumper, which is set and
            ' reported as armed.
            InterlocklistControl.piInterlockType = 3
            ' Names are offset from the bit number, so bits 16 to 23 become "Optical Interlock 08"
            ' to "Optical Interlock 15".
            InterlocklistControl.psInterlockName = "Optical Interlock " & Format(i - 8, "00")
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

        'Add Quench Detection Bit 24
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
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True

        InterlocklistControl.AddNewInterlockToAllLists()

        'Add Electrical Interlocks Bit 25 to Bit 28
        For i = 25 To 28
            ' Electrical interlocks are type 2 with a hardware jumper.
            InterlocklistControl.piInterlockType = 2
            ' Bits 25 to 28 map to numbers 08 to 11 through i - 17.
            InterlocklistControl.psInterlockName = "Electrical Interlock " & Format(i - 17, "00")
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
            ' Electrical interlocks can be connected only to triplines 1 and 2. Triplines 3 and 4
            ' are neither connectable nor connected.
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

        'Bit 29 - 30 USI highspeed interlocks
        For i = 29 To 30
            InterlocklistControl.piInterlockType = 2
            ' There is no separator before the number, so the names are "USI_Highspeed01" and
            ' "USI_Highspeed02".
            InterlocklistControl.psInterlockName = "USI_Highspeed" & Format(i - 28, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' From here through bit 33 the entries have no hardware jumper. They can be connected
            ' to all four triplines but start connected to none.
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
            ' Unlike the blocks above, these entries start with the not-pending and not-memorized
            ' flags cleared and with capture off.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Bit 31 SR_Watchdog_OK
        InterlocklistControl.piInterlockType = 2
        ' Bit 31 is staged with the same flags as the USI highspeed bits.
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
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True

        InterlocklistControl.AddNewInterlockToAllLists()

        'Bit 32 SignalsComparator_OK
        InterlocklistControl.piInterlockType = 2
        ' Bit 32 uses the same flags as bit 31. Only the name differs.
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
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True

        InterlocklistControl.AddNewInterlockToAllLists()

        'Bit 33 MainContactor_Failure
        InterlocklistControl.piInterlockType = 2
        ' Bit 33 is the last used bit. Its flags match bits 29 to 32.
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
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True

        InterlocklistControl.AddNewInterlockToAllLists()

        'Unused Bit 34 - 39
        For i = 34 To 39
            ' Bits 34 to 39 repeat the unused-bit settings of bits 14 and 15. They fill the list
            ' up to the 40 entries that the filter writer reads.
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Unused Bit " & Format(i, "00")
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
        Next

        'Add Trip-Line 4 as external-Interlock
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "USI Tripline 4"


        ' Tripline entries go only into the external controller lock list, in the order 4, 3, 2,
        ' 1, and not into the bit lists.
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.psInterlockName = "USI Tripline 3"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.psInterlockName = "USI Tripline 2"

        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.psInterlockName = "USI Tripline 1"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' "Always failed" and "Always OK" are each added to the external controller lock, main
        ' contactor interlock and PSS lists. Each is staged once and then committed three times.
        InterlocklistControl.psInterlockName = "Always failed"


        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()

        InterlocklistControl.psInterlockName = "Always OK"

        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()

    End Sub

    ''' <summary>
    ''' Sends the interlock masks, then the digital-filter settings, then the interlock select
    ''' settings. Each writer queues its data in the USB send buffer in this sequence.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP094_DigitalFilterSettings()
        WriteFSP064_InterlockSelectMUX()
    End Sub

    ''' <summary>
    ''' Builds one payload of two parts: a bit field with one bit per interlock that has its digital
    ''' filter disabled, and a delay value chosen from cbo_DigFilterDelay. It queues the payload
    ''' under the key "FSP107_InputFilterDelay".
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        Dim lDigFilterConfig As Long = 0
        Dim lDigFilterDelay As Long = 0

        ' The loop covers bits 0 to 39, which are the 40 entries added by
        ' InitInterlockListControl.
        For i = 0 To 39
            ' The bit index is set before each read, so the filter flag read next belongs to bit
            ' i.
            InterlocklistControl.piInterlockBitIndex = i
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' The enabled flag is inverted before it is passed in, so the bit field marks the
            ' interlocks whose filter is off.
            lDigFilterConfig = lDigFilterConfig + mod_Functions_GenerateBitValue(i, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
        Next

        ' The combo index selects a power of ten. Index 0 means no delay.
        Select Case cbo_DigFilterDelay.SelectedIndex
            Case 0
                lDigFilterDelay = 0
            Case Else
                ' For example, index 1 gives 10^0 = 1, index 2 gives 10, and index 3 gives 100.
                ' With no selection (index -1) the result is 10^-2 = 0.01, which CLng rounds to 0.
                lDigFilterDelay = CLng(10 ^ (cbo_DigFilterDelay.SelectedIndex - 1))
        End Select

        ' The bit field is converted with the width argument 10 and the delay with 4. The two
        ' strings are joined into a single write to this module's USI and module number.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_InputFilterDelay", mod_Convert_LongToHexString(lDigFilterConfig, 10) & mod_Convert_LongToHexString(lDigFilterDelay, 4))

    End Sub

    ''' <summary>
    ''' Reformats the textbox first, so the text that is converted matches what the Leave check
    ''' allows. The value is then turned into a hex string and queued as a write for set value A.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueA_Click() Handles btn_ControllerConfiguration_SendSetValueA.Click
        ' The textbox is passed as the sender, so the cast in Set_Value_X_Leave succeeds. If the
        ' form has not finished loading, no formatting happens and the raw text is sent.
        Set_Value_X_Leave(tbo_SetValueA, Nothing)
        ' The limits 11 and -11 match those used by the Leave check. The remaining arguments set
        ' the hex encoding passed to mod_Convert_DoubleToHexString.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 0.0000000051222741615777541441973298387546321701075627780296753652))

    End Sub

    ''' <summary>
    ''' Works the same as set value A, but with tbo_SetValueB and the FSP031 key.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueB_Click() Handles btn_ControllerConfiguration_SendSetValueB.Click
        Set_Value_X_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 0.0000000051222741615777541441973298387546321701075627780296753652))
    End Sub

    ''' <summary>
    ''' Works the same as set value A, but with tbo_SetValueC and the FSP032 key.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueC_Click() Handles btn_ControllerConfiguration_SendSetValueC.Click
        Set_Value_X_Leave(tbo_SetValueC, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11, -11, 32, 0.0000000051222741615777541441973298387546321701075627780296753652))
    End Sub

    ''' <summary>
    ''' Works the same as set value A, but with tbo_SetValueD and the FSP033 key.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueD_Click() Handles btn_ControllerConfiguration_SendSetValueD.Click
        Set_Value_X_Leave(tbo_SetValueD, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11, -11, 32, 0.0000000051222741615777541441973298387546321701075627780296753652))
    End Sub

    ''' <summary>
    ''' This handler is shared by the four set-value textboxes and is also called directly by the
    ''' send buttons. It writes back the text from mod_Strings_CheckAndFormatValue, limited to
    ''' -11..11, with the unit "V" and the format "0.00".
    ''' </summary>
    Private Sub Set_Value_X_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       tbo_SetValueA.Leave, _
       tbo_SetValueB.Leave, _
       tbo_SetValueC.Leave, _
       tbo_SetValueD.Leave
        Dim MyTextbox As TextBox
        ' This guard skips formatting while the form is still loading, for example when focus
        ' leaves a textbox during setup.
        If bFormCompletelyLoaded = False Then Exit Sub
        ' The sender must be a TextBox. Both the Leave events and the send buttons pass one.
        MyTextbox = CType(sender, TextBox)
        ' The textbox's own name is passed along with the message prefix for the check.
        MyTextbox.Text = mod_Strings_CheckAndFormatValue(MyTextbox.Text, 11, -11, "The set value must not", "V", "0.00", MyTextbox.Name, False)
    End Sub
End Class
End Namespace
