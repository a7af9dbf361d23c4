' Fills the form's interlock list control with the module's 40 interlock entries and the entries
' of its three bit-selector lists, and turns the digital filter part of that configuration into a
' register write. The list control works as a staging area. InitInterlockListControl sets its
' ps/pb/pd/pi properties and then calls an Add method. WriteFSP094_DigitalFilterSettings sets
' piInterlockBitIndex, reads that entry back into the same properties and inspects them. The
' filter delay text boxes are checked on Leave, so that the delay text is numeric and in whole 10
' us steps when the write scales it.
Imports ACU_Controls
Imports Power_Config_Advanced.MTPModify

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0

    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region " -> Visual aspect of form"

    ''' <summary>
    ''' Entries are added in bit order 0 to 39: 9 comparators, 8 optical, Quench Detection, 10
    ''' electrical, 2 water-flow, USI_Highspeed, the unused bit 31, 4 extension optical and 4
    ''' extension water-flow. Each block sets the full property set before its Add call, so no entry
    ''' depends on values left from the previous one. WriteFSP094 later walks bit indices 0 to 39,
    ''' so the order here must stay in step with it.
    ''' </summary>
    Private Sub InitInterlockListControl()

        ' Numbers the comparator pairs. It starts at 1 and is raised only after a negative
        ' comparator, so bits 0/1 become pos. 01/neg. 01 and bits 2/3 become pos. 02/neg. 02. Bit
        ' 8 ends as pos. 05 with no negative partner.
        Dim iModuleSpecificInterlock_connected_count As Integer = 1

        ' Three selector lists are shown: PSS, external controller lock and main contactor. The
        ' module controller lock selector stays hidden, and the trip line count of 4 matches the
        ' four Tripline flags set on every entry.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        InterlocklistControl.piMaxNumberOfTripLines = 4

        ' The new interlock model option is fixed on: it is checked, and its checkbox is hidden so
        ' the user cannot turn it off.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Bits 0 to 8 are the comparator interlocks, all of type 1. Even counters make positive
        ' comparators with threshold 10, and odd counters make negative comparators with threshold
        ' -10.
        For iloop As Integer = 0 To 8
            InterlocklistControl.piInterlockType = 1

            If iloop Mod 2 = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                InterlocklistControl.psInterlockName = "Comparator pos. " & iModuleSpecificInterlock_connected_count.ToString("00")
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                InterlocklistControl.psInterlockName = "Comparator neg. " & iModuleSpecificInterlock_connected_count.ToString("00")
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10
                iModuleSpecificInterlock_connected_count += 1
            End If

            ' The TFT name is copied from psInterlockName, so for each entry it has to be set
            ' after the name.
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            ' Comparators are the only entries given non-zero filter R and C values; every later
            ' block sets both to 0.
            InterlocklistControl.pdInterlockFilterRValue = 10
            InterlocklistControl.pdInterlockFilterCValue = 1
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            ' Comparators start connected to all four trip lines and the connection stays
            ' editable, so the user can remove connections later.
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' Every entry starts neither pending nor memorized. Comparators, optical, quench,
            ' electrical and extension optical entries capture both states; the remaining entries
            ' capture neither.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' Digital filter support is off here; only the electrical and water-flow blocks turn
            ' it on.
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            ' Commits the staged properties as the entry for the current bit, which in this loop
            ' is bit iloop.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bits 9 to 16 are optical interlocks of type 3, named 01 to 08 from iloop - 8. Unlike the
        ' comparators, they have a hardware disable jumper, which is set and read back as armed.
        For iloop As Integer = 9 To 16
            InterlocklistControl.piInterlockType = 3
            InterlocklistControl.psInterlockName = "Optical Interlock " & (iloop - 8).ToString("00")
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
        Next

        ' Bit 17 uses the same type 3 and jumper settings as the optical block, under its own
        ' name.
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
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        For iloop As Integer = 19 To 22
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (iloop - 17).ToString("00")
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

        ' Bits 23 to 27 are electrical interlocks 06 to 10, with the same iloop - 17 naming.
        ' Unlike 01 to 05, they may connect to all four trip lines and start connected to each.
        For iloop As Integer = 23 To 27
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (iloop - 17).ToString("00")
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

        ' Bits 28 and 29 are water-flow interlocks 01 and 02 of type 4, the second type that
        ' WriteFSP094 collects into a filter mask.
        For iloop As Integer = 28 To 29
            InterlocklistControl.piInterlockType = 4
            InterlocklistControl.psInterlockName = "WaterFlow " & (iloop - 27).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True     'for the WaterFlow SW is always used.
            InterlocklistControl.pbHWDisableJumperAvailable = False    'for the WaterFlow jumper is always inactive => not enable
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False     'for the WaterFlow jumper is always inactive = not enabled
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            ' Water-flow entries have no trip line connection at all, and this cannot be edited.
            ' Neither pending nor memorized states are captured for them.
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

        ' Bit 30 has type 7 and, like the water-flow entries, no jumper, no trip line connection
        ' and no capture.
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

        ' Bit 31 is marked not in use, with type 0 and every option off. That includes conditional
        ' enable support, which every other entry supports.
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False     'Bit masks in CRAM are inverted!
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False     'Bit masks in CRAM are inverted!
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

        ' Bits 32 to 35 are extension optical interlocks 01 to 04, named from iloop - 31. They get
        ' type 0 rather than the optical type 3, so type checks such as those in WriteFSP094 pass
        ' over them. Their jumper and trip line settings match the main optical block.
        For iloop As Integer = 32 To 35
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Extension Optical Interlock " & (iloop - 31).ToString("00")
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
        Next

        ' Bits 36 to 39 reuse the names WaterFlow 01 to 04, so WaterFlow 01 and 02 appear twice in
        ' the list and entries are told apart only by bit index. With type 0 and the bit not in
        ' use, they fall outside the type-4 filter mask even though digital filter support is set.
        For iloop As Integer = 36 To 39
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "WaterFlow " & (iloop - 35).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False     'for the inactive WaterFlow in Extension Module always the SW is not used.
            InterlocklistControl.pbHWDisableJumperAvailable = False        'for the inactive WFI in Extension Module the jumper is always inactive => not enabled
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False       'for the inactive WaterFlow in Extension Module the jumper is always inactive = not enabled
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

        ' After the 40 interlock bits, each of the three selector lists receives Tripline 1 to 4
        ' and then the two constant-bit entries. That makes six entries per list, added in the
        ' same order to all three.
        For iloop As Integer = 1 To 4
            InterlocklistControl.psInterlockName = "Tripline " & iloop.ToString("0")
            InterlocklistControl.AddNewInterlockToPSSList()
            InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
            InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        Next

        ' Doubled quotes put literal quote marks around 0 and 1 in the displayed text.
        InterlocklistControl.psInterlockName = "Bit set to ""0"" all time (always enabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.psInterlockName = "Bit set to ""1"" all time (always disabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' Calls the opto extension checkbox handler directly, with Nothing for sender and
        ' arguments, so its effect is applied to the freshly filled lists without a user click.
        ' The handler must therefore not rely on either argument.
        chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)
    End Sub

#End Region

#Region " -> Data handling Send & Receive"

#Region " -> Write"

    ''' <summary>
    ''' Sends the interlock configuration as three separate writes in a fixed order: masks first,
    ''' then the select MUX, then the digital filter settings.
    ''' </summary>
    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click

        Call WriteFSP011_InterlockMasksConfiguration()
        Call WriteFSP064_InterlockSelectMUX()
        Call WriteFSP094_DigitalFilterSettings()

    End Sub

    ''' <summary>
    ''' Shared Leave handler for both delay text boxes. When the unit is microseconds (index 0), it
    ''' rounds the value to a multiple of 10 us and tells the user if the value changed. Values in
    ''' other units are left untouched here.
    ''' </summary>
    Private Sub tbo_xxxDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave, tbo_ElectricalInterlockDigitalFilterDelayValue.Leave

        Dim tb As System.Windows.Forms.TextBox = sender
        ' Strips the 4-character tbo_ prefix. For example,
        ' tbo_WaterFlowInterlockDigitalFilterDelayValue gives
        ' WaterFlowInterlockDigitalFilterDelayValue, from which the matching cbo_...TimeUnit combo
        ' box name is built. Renaming either control breaks this pairing.
        Dim sFieldName As String = mod_Functions.mod_Functions_StringRight(tb.Name, tb.Name.Length - 4)
        ' Finds the tab page by the text box's parent name. The combo box must sit directly on
        ' that same page, because Controls(name) searches only that page's own child controls and
        ' returns Nothing for a missing one.
        Dim iTabIndex As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(CType(sender, System.Windows.Forms.TextBox).Parent.Name)
        Dim ComboboxName As String = "cbo_" & sFieldName & "TimeUnit"
        ' Text that is not a number is left for the field-specific Leave handlers to correct. Unlike
        ' them, this one runs whether or not bFormCompletelyLoaded is set.
        If Not IsNumeric(tb.Text) Then Exit Sub
        ' The IsNumeric check above is what keeps CDbl from throwing here.
        Dim dTextBoxValue As Double = CDbl(tb.Text)
        If CType(tabctl_FunctionalityCollection.TabPages.Item(iTabIndex).Controls(ComboboxName), System.Windows.Forms.ComboBox).SelectedIndex = 0 Then
            Dim sSelectedItem As String = CType(tabctl_FunctionalityCollection.TabPages.Item(iTabIndex).Controls(ComboboxName), System.Windows.Forms.ComboBox).SelectedItem.ToString
            ' Math.Round rounds halves to even. 123 gives 12.3 → 12 → 120, while 25 gives 2.5 → 2
            ' → 20 and 35 gives 3.5 → 4 → 40.
            Dim iNewValue As Double = Math.Round(dTextBoxValue / 10, 0) * 10
            ' The Double remainder is converted to Boolean, so any non-zero remainder shows the
            ' message, for example 3 for an input of 123. Exact multiples such as 120 are
            ' rewritten silently.
            If dTextBoxValue Mod 10 Then
                'Rounding was necessary
                Dim message As String = "Only multiples of 10us are allowed as a selection." & (vbCrLf) & "Therefore the input value " & dTextBoxValue.ToString & sSelectedItem & " is rounded to " & iNewValue.ToString & sSelectedItem
                Call ShowMessage.ShowMessage.ShowMsg(message, ShowMessage.ShowMsgImage.Information, "Value is rounded ", "Microsoft Sans Serif", 8)
            End If
            ' The text is replaced even when no rounding occurred, which normalises input such as
            ' 120.0 to 120.
            tb.Text = iNewValue.ToString
        End If

    End Sub

    ''' <summary>
    ''' Builds the FSP094_InputFilterDelay payload. It holds a filter disable mask and a delay count
    ''' for the electrical interlocks, and the same pair for the water-flow interlocks. Delays are
    ''' expressed in steps of 10 us.
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()

        ' Next free bit position in each mask. Type-2 and type-4 entries are numbered separately,
        ' each starting from 0 in bit index order.
        Dim iElectricalInterlockBit As Integer = 0
        Dim iFilterDisableMask_ElectricalInterlocks As Long = 0
        Dim iDelayValue_ElectricalInterlocks As Long = 0
        Dim iWaterFlowInterlockBit As Integer = 0
        Dim iFilterDisableMask_WaterFlowInterlocks As Long = 0
        Dim iDelayValue_WaterFlowInterlocks As Long = 0
        Dim dDelayValue As Double
        Dim iBitIndex As Integer

        ' Walks the same 40 bit indices, 0 to 39, that InitInterlockListControl filled.
        For iBitIndex = 0 To 39

            InterlocklistControl.piInterlockBitIndex = iBitIndex
            ' Loads the entry at piInterlockBitIndex into the staging properties. The type and
            ' filter-enabled values read below come from this entry.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            If InterlocklistControl.piInterlockType = 2 Then
                ' Each type-2 entry takes the next electrical mask position and passes the inverse
                ' of its filter-enabled flag, so the mask collects disabled filters. With the
                ' entries filled at start-up, bits 18 to 27 map to positions 0 to 9.
                iFilterDisableMask_ElectricalInterlocks += mod_Functions.mod_Functions_GenerateBitValue(iElectricalInterlockBit, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                iElectricalInterlockBit += 1
            End If

            If InterlocklistControl.piInterlockType = 4 Then
                ' Type-4 entries map to water-flow mask positions 0 and 1; as filled at start-up,
                ' these are bits 28 and 29. The type-0 extension water-flow entries are not
                ' counted.
                iFilterDisableMask_WaterFlowInterlocks += mod_Functions.mod_Functions_GenerateBitValue(iWaterFlowInterlockBit, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                iWaterFlowInterlockBit += 1
            End If

        Next

        ' CType of the text to Double throws if the text is not numeric, so this relies on the
        ' field holding a number. Unit index 0 divides microseconds by 10, and index 1 multiplies
        ' milliseconds by 100. For example, 250 us gives 25 steps and 1.50 ms gives 150 steps.
        dDelayValue = CType(tbo_ElectricalInterlockDigitalFilterDelayValue.Text, Double)
        If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dDelayValue = dDelayValue / 10       'scaling for write to RAM in steps of 10us
        ElseIf cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dDelayValue = dDelayValue * 100       'scaling for write to RAM in steps of 10us
        End If
        ' Conversion to Long rounds any leftover fraction to the nearest whole step, with halves
        ' going to even. The two-decimal ms format keeps ms input on whole steps: 655.35 ms gives
        ' 65535, the largest value its Leave check allows.
        iDelayValue_ElectricalInterlocks = CType(dDelayValue, Long)

        ' The water-flow delay also accepts seconds (index 2, times 100000). For example, 0.5 s
        ' gives 50000 steps, and the 2.62143 s maximum gives 262143, the same as 2621430 us
        ' divided by 10.
        dDelayValue = CType(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text, Double)
        If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dDelayValue = dDelayValue / 10         'scaling for write to RAM in steps of 10us
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dDelayValue = dDelayValue * 100         'scaling for write to RAM in steps of 10us
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
            dDelayValue = dDelayValue * 100000      'scaling for write to RAM in steps of 10us
        End If
        iDelayValue_WaterFlowInterlocks = CType(dDelayValue, Long)

        ' Queues a WR request for the module addressed by strctModulePosition's USI and module
        ' numbers. The payload order is water-flow mask, water-flow delay, electrical mask,
        ' electrical delay, converted with widths 3, 5, 4 and 4. The electrical maximum of 65535
        ' steps is the largest value four hex digits hold, and the water-flow maximum of 262143
        ' steps fits within five.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_InputFilterDelay", mod_Convert.mod_Convert_LongToHexString(iFilterDisableMask_WaterFlowInterlocks, 3) & mod_Convert.mod_Convert_LongToHexString(iDelayValue_WaterFlowInterlocks, 5) & mod_Convert.mod_Convert_LongToHexString(iFilterDisableMask_ElectricalInterlocks, 4) & mod_Convert.mod_Convert_LongToHexString(iDelayValue_ElectricalInterlocks, 4))

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Range check for the electrical delay, applied once the form has loaded. The limit is 655350
    ''' us in whole microseconds or 655.35 ms with two decimals, which is at most 65535 steps of 10
    ''' us either way. The result of mod_Strings_CheckAndFormatValue replaces the text.
    ''' </summary>
    Private Sub tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ElectricalInterlockDigitalFilterDelayValue.Leave

        ' While bFormCompletelyLoaded is false, Leave events during form setup leave the text as
        ' it is.
        If bFormCompletelyLoaded Then
            Dim iMaxValue As Double = 655350    'in steps of 10 us
            Dim sMaxValueUnit As String = "us"
            Dim sResolution As String = "0"

            If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                iMaxValue = 655.35
                sMaxValueUnit = "ms"
                sResolution = "0.00"
            End If

            ' The message names the field by the control name without its tbo_ prefix.
            Dim sFieldName As String = mod_Functions_StringRight(tbo_ElectricalInterlockDigitalFilterDelayValue.Name, tbo_ElectricalInterlockDigitalFilterDelayValue.Name.Length - 4)
            tbo_ElectricalInterlockDigitalFilterDelayValue.Text = mod_Strings_CheckAndFormatValue(tbo_ElectricalInterlockDigitalFilterDelayValue.Text, iMaxValue, 0, "The """ & sFieldName & """ must not", sMaxValueUnit, sResolution, sFieldName, False)
        End If

    End Sub    'tbo_ElectricalInterlockDigitalFilterDelayValue_Leave

    ''' <summary>
    ''' Same check for the water-flow delay, whose limit of 262143 steps of 10 us is given per unit.
    ''' That is 2621430 us, 2621.43 ms with two decimals, or 2.62143 s with five. Each resolution
    ''' matches one 10 us step, since 0.01 ms and 0.00001 s both equal 10 us.
    ''' </summary>
    Private Sub tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave

        If bFormCompletelyLoaded Then
            Dim iMaxValue As Double = 2621430   'in steps of 10 us
            Dim sMaxValueUnit As String = "us"
            Dim sResolution As String = "0"

            If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                iMaxValue = 2621.43
                sMaxValueUnit = "ms"
                sResolution = "0.00"
            ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
                iMaxValue = 2.62143
                sMaxValueUnit = "s"
                sResolution = "0.00000"
            End If

            ' As above, the field name used in the message is the control name minus tbo_.
            Dim sFieldName As String = mod_Functions_StringRight(tbo_WaterFlowInterlockDigitalFilterDelayValue.Name, tbo_WaterFlowInterlockDigitalFilterDelayValue.Name.Length - 4)
            tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = mod_Strings_CheckAndFormatValue(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text, iMaxValue, 0, "The """ & sFieldName & """ must not", sMaxValueUnit, sResolution, sFieldName, False)
        End If

    End Sub    'tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave

End Class
End Namespace
