' Builds the 40-entry interlock table of a power module configuration form and sends the resulting
' masks and selector bits to the module. InitInterlockListControl fills InterlocklistControl one
' entry at a time: it sets the control's staging properties, then calls AddNewInterlockToAllLists.
' The same staging properties are reused to read an entry back, by setting piInterlockBitIndex and
' calling ReadInterlockDataFromInterlockList(-1); the code reads the properties right after each
' such call, so every method here shares that one staging area and a read replaces whatever was
' staged before it. The opto extension checkbox flips entries 32 to 39 in and out of use. The
' write button turns the table into FSP011 and FSP064 messages queued for the module at
' strctModulePosition.
Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Variables"

    'Current module position variable
#End Region

#Region "Subs and Functions"

    ''' <summary>
    ''' Fills the interlock control with its default table. Each block assigns every staging
    ''' property before calling an Add method, so no entry relies on values left over from the
    ''' previous one. The loop counters equal the number of entries already added: 9 comparators
    ''' come before Optical Interlock 01 at counter 9. Because the later methods read entries back
    ''' by index 0 to 39, the order of these blocks fixes which name and settings each index gets.
    ''' Reordering or inserting a block shifts every index after it.
    ''' </summary>
    Private Sub InitInterlockListControl()
        'Init parameters of interlock list control
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        ' The PSS, external controller lock and main contactor selectors are shown, and the module
        ' controller lock selector is hidden. WriteFSP064_InterlockSelectMUX sends only the three
        ' visible selections.
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        ' Four trip lines, matching the four Tripline flags set on every entry and the Tripline 1
        ' to 4 entries added at the end.
        InterlocklistControl.piMaxNumberOfTripLines = 4
        ' The new-model checkbox is hidden and checked, so WriteFSP011_InterlockMasksConfiguration
        ' takes its three-mask branch unless something else clears it.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        'Add comparator interlocks
        Dim iCnt As Integer
        ' Indices 0 to 8 are the nine comparator interlocks of type 1.
        For iCnt = 0 To 8

            InterlocklistControl.piInterlockType = 1
            ' The display number is the counter plus one with two digits, so iCnt 0 gives
            ' "Comparator 01" and iCnt 8 gives "Comparator 09".
            InterlocklistControl.psInterlockName = "Comparator " & (iCnt + 1).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            ' Only comparators get non-zero filter values (R 10, C 1); every other block stages 0
            ' for both.
            InterlocklistControl.pdInterlockFilterRValue = 10D
            InterlocklistControl.pdInterlockFilterCValue = 1D
            ' Even counters get a positive comparator with threshold +10, and odd counters a
            ' negative one with -10. For example, iCnt 0 (Comparator 01) is positive and iCnt 1
            ' (Comparator 02) is negative. The positive ones are indices 0, 2, 4, 6 and 8, the
            ' same indices InterlocklistUpdate shows on the channel labels.
            If (iCnt Mod 2 = 0) Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10D
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10D
            End If
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            ' Comparators may connect to all four trip lines and start connected to all of them.
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' The capture flags set here are inverted into the not-pending and not-memorized masks
            ' in WriteFSP011_InterlockMasksConfiguration. A True flag therefore leaves that
            ' index's mask bit unset.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' Called only after every staging property is assigned, because the call takes the
            ' entry from those properties.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next iCnt


        'Add optical interlocks
        For iCnt = 9 To 16

            ' Indices 9 to 16 are optical interlocks of type 3. The name number is the counter
            ' minus 8, so 9 gives "Optical Interlock 01" and 16 gives "Optical Interlock 08".
            InterlocklistControl.piInterlockType = 3
            InterlocklistControl.psInterlockName = "Optical Interlock " & (iCnt - 8).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Optical entries have a hardware disable jumper, and both its set and actual values
            ' start armed. Comparators, water flows, the USI entry and unused bits have no jumper.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0D
            InterlocklistControl.pdInterlockFilterCValue = 0D
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0D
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
        Next iCnt


        ' Quench Detection lands at index 17, after 9 comparators and 8 optical entries. It uses
        ' type 3 and the same settings as the optical interlocks.
        InterlocklistControl.piInterlockType = 3
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0D
        InterlocklistControl.pdInterlockFilterCValue = 0D
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0D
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

        'Add electrical interlocks 01
        InterlocklistControl.piInterlockType = 2
        InterlocklistControl.psInterlockName = "Electrical Interlock 01"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0D
        InterlocklistControl.pdInterlockFilterCValue = 0D
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0D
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
        ' This is the only index whose conditional-enable flag is True in the default table, so by
        ' default it is the only True flag passed for FSP011's conditional-enable mask.
        InterlocklistControl.pbInterlockConditionallyEnabled = True
        InterlocklistControl.AddNewInterlockToAllLists()


        'Add electrical interlocks 02-05
        For iCnt = 19 To 22

            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (iCnt - 17).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0D
            InterlocklistControl.pdInterlockFilterCValue = 0D
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0D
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
        Next iCnt

        'Add electrical interlocks 06-10
        For iCnt = 23 To 27

            InterlocklistControl.piInterlockType = 2
            ' Indices 23 to 27 continue the same numbering as Electrical Interlock 06 to 10 (23
            ' minus 17 gives 06). Unlike 01 to 05, these may connect to, and start connected to,
            ' all four trip lines.
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (iCnt - 17).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0D
            InterlocklistControl.pdInterlockFilterCValue = 0D
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0D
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
        Next iCnt

        'Add water flows
        For iCnt = 28 To 29

            ' Indices 28 and 29 are WaterFlow 01 and 02, type 4 (counter minus 27). They have no
            ' trip line connection, and editing that connection is disabled. Both capture flags
            ' are False, so when the masks are written their not-pending and not-memorized flags
            ' are True.
            InterlocklistControl.piInterlockType = 4
            InterlocklistControl.psInterlockName = "WaterFlow " & (iCnt - 27).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0D
            InterlocklistControl.pdInterlockFilterCValue = 0D
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0D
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

        Next iCnt

        'Add USI HS interlock
        InterlocklistControl.piInterlockType = 7
        ' The USI high speed interlock sits at index 30 with type 7. It has no trip lines and no
        ' capture, so it is treated like the water flows in the masks.
        InterlocklistControl.psInterlockName = "USI_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0D
        InterlocklistControl.pdInterlockFilterCValue = 0D
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0D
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

        'Add 'unused interlock bit 31'
        InterlocklistControl.piInterlockType = 0
        ' Index 31 is staged with type 0 and is not in use. It is also the only entry before index
        ' 36 without conditional-enable support. Its name has no space before the number, unlike
        ' the unused entries 36 to 39.
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0D
        InterlocklistControl.pdInterlockFilterCValue = 0D
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0D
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


        'Add extension optical interlocks 01-04
        For iCnt = 32 To 35

            InterlocklistControl.piInterlockType = 3
            ' Indices 32 to 35 are Extension Optical Interlock 01 to 04 (counter minus 31), with
            ' the same settings as the base optical interlocks. Whether they count as in use is
            ' overridden afterwards by chk_OptoExtensionModuleConnected_CheckedChanged.
            InterlocklistControl.psInterlockName = "Extension Optical Interlock " & (iCnt - 31).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0D
            InterlocklistControl.pdInterlockFilterCValue = 0D
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0D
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

        Next iCnt

        For iCnt = 36 To 39

            InterlocklistControl.piInterlockType = 0
            ' Indices 36 to 39 are named from the counter itself, for example "Unused Bit 36".
            ' Their in-use flag is also rewritten by the extension checkbox handler, which covers
            ' the whole range 32 to 39.
            InterlocklistControl.psInterlockName = "Unused Bit " & iCnt.ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0D
            InterlocklistControl.pdInterlockFilterCValue = 0D
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0D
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

        'Triplines
        For iCnt = 1 To 4
            ' Trip lines are not interlock bits. They get only a name and are added to the PSS,
            ' main contactor and external controller lock lists, not to all lists, so they take no
            ' index in the 0 to 39 table.
            InterlocklistControl.psInterlockName = "Tripline " & iCnt.ToString("0")
            InterlocklistControl.AddNewInterlockToPSSList()
            InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
            InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        Next
        'Bit "set to 0"
        InterlocklistControl.psInterlockName = "Bit set to ""0"" all time (always enabled)"
        ' These two fixed choices follow Tripline 1 to 4 in each of the three selector lists,
        ' always in the same order: set to 0, then set to 1.
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        'Bit "set to 1"
        InterlocklistControl.psInterlockName = "Bit set to ""1"" all time (always disabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        ' Runs the checkbox handler directly, with no sender or event args, so entries 32 to 39
        ' match the checkbox's current state and the list is redrawn once the table is complete.
        chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)


    End Sub

    ''' <summary>
    ''' Queues the mask parameter first and the selector parameter second. Both are built from the
    ''' control's current state at the time of the click.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()
    End Sub

    ''' <summary>
    ''' Builds the three 40-bit masks by reading back every index 0 to 39 and adding one bit value
    ''' per index. Each index contributes exactly once per mask. The mask variables are Long because
    ''' indices above 31 do not fit in a 32-bit Integer.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        'Read all interlock bits from interlock list and calculate masks
        Dim piMaskNotPendingConfiguration As Long = 0
        ' All three masks start at zero and are built only by the additions in the loop below.
        Dim piMaskNotMemorizedConfiguration As Long = 0
        Dim piMaskConditionallyEnabledConfiguration As Long = 0

        ' The range must cover exactly the entries added in InitInterlockListControl; an index
        ' with no entry would be read here too.
        For iCnt As Integer = 0 To 39

            'Read information of current parameter from interlock list
            InterlocklistControl.piInterlockBitIndex = iCnt
            ' Loads the entry at piInterlockBitIndex into the staging properties that the branches
            ' below read.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' When the extension module is off, indices 32 to 39 ignore their list settings and
            ' pass True for all three masks. Indices 0 to 31 always use their list settings.
            If chk_OptoExtensionModuleConnected.Checked = False And iCnt > 31 Then
                'If Extension Switch Module is not active set default mask configuration
                piMaskNotPendingConfiguration += mod_Functions_GenerateBitValue(iCnt, True)
                piMaskNotMemorizedConfiguration += mod_Functions_GenerateBitValue(iCnt, True)
                piMaskConditionallyEnabledConfiguration += mod_Functions_GenerateBitValue(iCnt, True)
            Else
                'Add bit to masks if defined
                piMaskNotPendingConfiguration += mod_Functions_GenerateBitValue(iCnt, Not InterlocklistControl.pbCapturePendingInterlock)
                ' The not-pending and not-memorized flags are the inverse of the capture flags.
                ' For example, WaterFlow 01 at index 28 has capture False, so it passes True to
                ' both masks, while a comparator with capture True passes False.
                piMaskNotMemorizedConfiguration += mod_Functions_GenerateBitValue(iCnt, Not InterlocklistControl.pbCaptureMemorizedInterlock)
                ' The conditional-enable mask takes the flag as is, not inverted, unlike the two
                ' masks above.
                piMaskConditionallyEnabledConfiguration += mod_Functions_GenerateBitValue(iCnt, InterlocklistControl.pbInterlockConditionallyEnabled)
            End If
        Next iCnt

        'Send mask configuration parameter FSP011 to Module
        If (InterlocklistControl.pbchk_NewInterlockModel_Checked) Then
            ' With the new model, the message carries three masks: conditional-enable first, then
            ' not-memorized, then not-pending. Each mask is converted with a width argument of 10,
            ' and the parts are concatenated in that order.
            mod_Events_WriteIntoUSBSendBuffer("WR", _
                                       strctModulePosition.iUSINr, _
                                       strctModulePosition.iModuleNr, _
                                       "FSP011_ModuleInterlocksMask_n", _
                                       mod_Convert_LongToHexString(piMaskConditionallyEnabledConfiguration, 10) & mod_Convert_LongToHexString(piMaskNotMemorizedConfiguration, 10) & mod_Convert_LongToHexString(piMaskNotPendingConfiguration, 10))
        Else
            ' Without the new model, the conditional-enable mask is built but not sent. Only
            ' not-memorized followed by not-pending go out.
            mod_Events_WriteIntoUSBSendBuffer("WR", _
                                       strctModulePosition.iUSINr, _
                                       strctModulePosition.iModuleNr, _
                                       "FSP011_ModuleInterlocksMask_n", _
                                       mod_Convert_LongToHexString(piMaskNotMemorizedConfiguration, 10) & mod_Convert_LongToHexString(piMaskNotPendingConfiguration, 10))
        End If
    End Sub

    Private Sub WriteFSP064_InterlockSelectMUX()
        ' Sends the bit numbers chosen for main contactor, PSS and external controller lock, in
        ' that order. Each is passed through mod_Functions_CheckSmallerZero and converted with a
        ' width argument of 2. The module controller lock selection, hidden in
        ' InitInterlockListControl, is not part of this message.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP064_InterlockSelectMUX", _
                                            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub


    ''' <summary>
    ''' Marks every entry from 32 to 39 as in use when the extension module is checked and as unused
    ''' when it is not. This covers the four extension optical entries and the four unused bits
    ''' alike. It is also called directly at the end of InitInterlockListControl with no sender or
    ''' event args.
    ''' </summary>
    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged

        If (chk_OptoExtensionModuleConnected.Checked) Then
            'Add Extension Optical interlocks to InterlockList
            For inCnt As Integer = 32 To 39
                ' Each entry is read first so that only the in-use flag changes. All other staged
                ' fields are written back as they were read.
                InterlocklistControl.piInterlockBitIndex = inCnt
                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                InterlocklistControl.pbInterlockBitIsInUse = True
                ' Updates the special function lists for the new in-use state before the entry is
                ' stored back.
                InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
                ' Writes the staged entry back to the index it was read from.
                InterlocklistControl.CopyInterlockIntoInterlockList()
            Next inCnt
        Else
            'Remove Extension Optical interlocks from interlock list
            For inCnt As Integer = 32 To 39
                ' Same read, change and write-back sequence as the checked branch, with the in-use
                ' flag cleared.
                InterlocklistControl.piInterlockBitIndex = inCnt
                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
                InterlocklistControl.pbInterlockBitIsInUse = False
                InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
                InterlocklistControl.CopyInterlockIntoInterlockList()
            Next inCnt
        End If
        ' Redraws the list once after all eight entries are updated, not once per entry.
        InterlocklistControl.DrawInterlockListNew()
    End Sub

    ''' <summary>
    ''' Runs on the control's UpdateInterlockList event and copies the TFT display names of indices
    ''' 0, 2, 4, 6 and 8 into LabelChannel1 to LabelChannel5. With the default table these are
    ''' Comparator 01, 03, 05, 07 and 09, the positive-threshold comparators. Each read replaces the
    ''' staging properties, so this handler must not run between staging an entry and storing or
    ''' adding it.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        InterlocklistControl.piInterlockBitIndex = 0
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel1.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel2.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel3.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel4.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel5.Text = InterlocklistControl.psInterlockTFTDisplayedName
    End Sub

#End Region


End Class
End Namespace
