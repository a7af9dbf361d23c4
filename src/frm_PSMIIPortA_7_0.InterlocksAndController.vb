' Builds the default interlock table for this module form, turns that table into register writes
' queued on the USB send buffer, sends the four controller set values, and switches live view on
' the controller diagram controls. The interlock list control works as a staging area: a caller
' sets its "current interlock" properties and then calls one of its Add methods, which commits
' whatever those properties hold. InitInterlockListControl fills the table in bit order, and the
' reset button clears the lists before calling it again. The write button reads bits 0 to 31 back
' through the same properties to build the FSP011 masks, then sends the FSP064 multiplexer
' selections. The text box Leave handlers validate input only after bFormCompletelyLoaded is set,
' and the send buttons call them directly so that the value is checked before it is converted.
Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Form-variables"
#End Region

#Region "Form-Methods"

#Region "Save configuration"

    ''' <summary>
    ''' Adds one entry per interlock bit, in bit order, so the order of Add calls sets each bit
    ''' number: 0 to 13 comparators, 14 and 15 unused, 16 to 23 optical, 24 quench detection, 25 to
    ''' 28 electrical, 29 and 30 high speed, 31 disabled, then 32 to 37 only in the selection lists.
    ''' When OverrideValues is False, some names and values are not assigned, and the entry takes
    ''' whatever the control's properties hold at that moment.
    ''' </summary>
    Private Sub InitInterlockListControl(Optional ByVal OverrideValues As Boolean = True)
        ' Replaces the form's interlock data array with a new one whose upper bound is
        ' FriendClass_ciNumberOfModuleInterlocks, so it has that many elements plus one. Nothing
        ' in this method fills it.
        FriendClass_strctInterlockData = New mod_Structs.strct_Interlock(FriendClass_ciNumberOfModuleInterlocks) {}

        ' Pair counter for comparator names. It only advances after an odd index, so each positive
        ' and negative pair shares a number: i=0 gives "Comp Pos01", i=1 "Comp Neg01", i=2 "Comp
        ' Pos02", and so on up to i=13 "Comp Neg07".
        Dim iQpsiInterlockNamenCounter As Integer = 1

        ' Makes the four selection combos visible before any entries are added, and limits the
        ' table to four trip lines. The new interlock model is switched on but its checkbox stays
        ' hidden, so the user cannot turn it off here.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.piMaxNumberOfTripLines = 4
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Bits 0 to 13 are comparator interlocks (type 1) that alternate between positive and
        ' negative thresholds, with even bits positive.
        For i As Integer = 0 To 13
            If (i And 1) = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                If OverrideValues = True Then
                    InterlocklistControl.psInterlockName = "Comp Pos" & Format(iQpsiInterlockNamenCounter, "00")
                    InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                End If
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                If OverrideValues = True Then
                    InterlocklistControl.psInterlockName = "Comp Neg" & Format(iQpsiInterlockNamenCounter, "00")
                    InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                End If
                iQpsiInterlockNamenCounter = iQpsiInterlockNamenCounter + 1
            End If
            ' Type, in-use and jumper flags are set on every pass whether or not names are
            ' overridden. Only the name, filter, threshold and filter module settings depend on
            ' OverrideValues.
            InterlocklistControl.piInterlockType = 1
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            ' Filter R and C, threshold and filter module ID are zeroed only on override. Without
            ' it, the comparator keeps the values currently staged in the control.
            If OverrideValues = True Then
                InterlocklistControl.pdInterlockFilterRValue = 0
                InterlocklistControl.pdInterlockFilterCValue = 0
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
                InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            End If

            ' Comparators may be connected to all four trip lines and start connected to each of
            ' them. The connection stays editable.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' Both capture flags are True for comparators. WriteFSP011_InterlockMasksConfiguration
            ' inverts them into the local enable and memorize masks, so a True here means False is
            ' passed for that bit.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' Commits all the properties staged above as one entry. Every setter must run before
            ' this call, because the call reads the staged state.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bits 14 and 15 are unused (type 0). They are always renamed, "Unused 01" and "Unused
        ' 02", and always zeroed, even when OverrideValues is False. They cannot be connected to
        ' any trip line, and their capture flags are False.
        For i As Integer = 14 To 15
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Unused " & Format(i - 13, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bits 16 to 23 are optical interlocks (type 3), named "Optical Interlock01" to "Optical
        ' Interlock08" when overriding. They offer a hardware disable jumper and start armed by
        ' it.
        For i As Integer = 16 To 23
            InterlocklistControl.piInterlockType = 3
            If OverrideValues = True Then
                InterlocklistControl.psInterlockName = "Optical Interlock" & Format(i - 15, "00")
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            End If
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True

            ' Unlike the comparators, optical entries always get zero filter, threshold and filter
            ' module values, whether or not OverrideValues is set.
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
            ' NotPending and NotMemorized start True here, while comparators start with them
            ' False. Capture pending and capture memorized are still True.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bit 24 is a single quench detection entry with the same type, jumper, trip line and
        ' capture settings as the optical block.
        InterlocklistControl.piInterlockType = 3
        If OverrideValues = True Then
            InterlocklistControl.psInterlockName = "Quench Detection"
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        End If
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

        ' Bits 25 to 28 are electrical interlocks (type 2), named "Electrical Interlock01" to
        ' "Electrical Interlock04" when overriding. Their settings match the optical and quench
        ' entries apart from the type.
        For i As Integer = 25 To 28
            InterlocklistControl.piInterlockType = 2
            If OverrideValues = True Then
                InterlocklistControl.psInterlockName = "Electrical Interlock" & Format(i - 24, "00")
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            End If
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
        Next

        ' Bits 29 and 30 are always renamed "USI_Highspeed01" and "USI_Highspeed02". They have no
        ' jumper and both capture flags are False, so in the FSP011 masks they are passed True for
        ' local enable and memorize.
        For i As Integer = 29 To 30
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "USI_Highspeed" & Format(i - 28, "00")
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
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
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
        Next

        ' Bit 31 closes the 32-entry table as an unused type 0 entry named "Disable31". Format(31,
        ' "00") simply yields "31".
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "Disable" & Format(31, "00")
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
        InterlocklistControl.pbInterlockNotPending = False
        InterlocklistControl.pbInterlockNotMemorized = False
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.AddNewInterlockToAllLists()

        'Add always failed and always OK to the external controller interlock list 
        'interlock bit 32
        InterlocklistControl.piInterlockType = 0
        ' Entries from bit 32 onward go only into the selection lists, never through
        ' AddNewInterlockToAllLists, so the 0 to 31 loop in
        ' WriteFSP011_InterlockMasksConfiguration never reads them. Only the name changes between
        ' these Add calls, so the other properties keep the values staged for bit 31.
        InterlocklistControl.psInterlockName = "USI Tripline 4"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToModulelControllerLockList()

        'interlock bit 33
        InterlocklistControl.psInterlockName = "USI Tripline 3"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToModulelControllerLockList()

        'interlock bit 34
        InterlocklistControl.psInterlockName = "USI Tripline 2"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToModulelControllerLockList()

        'interlock bit 35
        InterlocklistControl.psInterlockName = "USI Tripline 1"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToModulelControllerLockList()

        'interlock bit 36
        InterlocklistControl.psInterlockName = "Always failed"
        ' "Always failed" and "Always OK" also go into the main contactor and PSS lists. The four
        ' trip line entries above are offered only as external and module controller lock sources.
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToModulelControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()

        'interlock bit 37
        InterlocklistControl.psInterlockName = "Always OK"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToModulelControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()
    End Sub

    ''' <summary>
    ''' Queues one FSP064 write whose value joins three 2-digit hex fields, in this order: main
    ''' contactor, PSS, then external controller lock. Each selected bit number goes through
    ''' mod_Functions_CheckSmallerZero before conversion. The module controller lock selection is
    ''' not part of this write.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()

        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", _
                                             mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                             mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                             mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))

    End Sub

    ''' <summary>
    ''' Builds three 32-bit masks from interlock bits 0 to 31 and queues them as one FSP011 write of
    ''' three 8-digit hex fields, in this order: conditionally enabled, memorize, then local enable.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim llQPulseLocalEnableMaskByte As Long = 0
        Dim llQPulseMemorizeMaskByte As Long = 0
        Dim llConditionallyEnabledMaskByte As Long = 0

        ' Setting piInterlockBitIndex before ReadInterlockDataFromInterlockList loads that bit's
        ' stored entry into the same properties that InitInterlockListControl stages. The flags
        ' read below therefore belong to bit liInterlockCounter.
        For liInterlockCounter As Integer = 0 To 31
            InterlocklistControl.piInterlockBitIndex = liInterlockCounter
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            'Prepare interlock bytes for capture, memorize & conditional enable
            llQPulseLocalEnableMaskByte = llQPulseLocalEnableMaskByte + mod_Functions.mod_Functions_GenerateBitValue(liInterlockCounter, Not InterlocklistControl.pbCapturePendingInterlock)
            ' The memorize mask uses the inverted capture-memorized flag, like the local enable
            ' mask above. With the default table, the comparator, optical, quench and electrical
            ' bits are passed False, and bits 14, 15 and 29 to 31 are passed True.
            llQPulseMemorizeMaskByte = llQPulseMemorizeMaskByte + mod_Functions.mod_Functions_GenerateBitValue(liInterlockCounter, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ' Conditional enable is not inverted. In the default table every entry has
            ' pbInterlockConditionallyEnabled False, so every bit is passed False until the user
            ' changes it.
            llConditionallyEnabledMaskByte = llConditionallyEnabledMaskByte + mod_Functions.mod_Functions_GenerateBitValue(liInterlockCounter, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next liInterlockCounter

        ' The FSP011_ModuleInterlocksMask bits have different meanings on MPS and LPS modules
        'only MPS modules use all bits. LPS use bit 32 as PSM_EnableTransition bit (second value from right)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                                         mod_Convert.mod_Convert_LongToHexString(llConditionallyEnabledMaskByte, 8) & _
                                         mod_Convert.mod_Convert_LongToHexString(llQPulseMemorizeMaskByte, 8) & _
                                         mod_Convert.mod_Convert_LongToHexString(llQPulseLocalEnableMaskByte, 8))
    End Sub

    ''' <summary>
    ''' Asks whether default names and values should replace the current ones. Yes means override
    ''' and No means keep. Any other dialog result leaves the lists untouched.
    ''' </summary>
    Private Sub btn_InterlockReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_InterlockReset.Click
        Dim bOverrideValues As Boolean
        Dim dlgResult As System.Windows.Forms.DialogResult

        dlgResult = ShowMessage.ShowMessage.ShowMsg("Override values", "", ShowMessage.ShowMsgImage.mbQuestion, ShowMessage.ShowMsgButtons.mbYesNo, ShowMessage.ShowMsgDefaultButton.mbDefaultButton1, "Overide Interlockvalues", "Microsoft Sans Serif", 8)
        If dlgResult = Windows.Forms.DialogResult.Yes Then
            bOverrideValues = True
        ElseIf dlgResult = Windows.Forms.DialogResult.No Then
            bOverrideValues = False
        Else
            Exit Sub
        End If

        ' The lists are cleared first because InitInterlockListControl only appends. Without the
        ' clear, every entry would be added a second time and would no longer match its bit
        ' number.
        InterlocklistControl.ClearAllLists()
        mod_Functions.mod_Functions_DelayInMilliSeconds(50)

        ' With No, the renameable comparator, optical, quench and electrical entries take whatever
        ' names and, for comparators, filter and threshold values are staged in the control. Fixed
        ' entries such as "Unused", "USI_Highspeed" and "Disable31" are rebuilt regardless.
        InitInterlockListControl(bOverrideValues)

    End Sub

    ''' <summary>
    ''' Queues the FSP011 mask write before the FSP064 multiplexer selection write. Both read the
    ''' interlock list control as it is at the time of the click.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()
    End Sub

#End Region

#Region "Controller"

    ''' <summary>
    ''' Runs the Leave validation directly so that the text is checked and formatted before it is
    ''' converted and queued as FSP030. The -11 to 11 passed to the converter matches the range that
    ''' tbo_SetValueX_Leave enforces.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same path as set value A: validate, convert with the same arguments, and queue as FSP031.
    ''' </summary>
    Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same path as set value A, queued as FSP032.
    ''' </summary>
    Private Sub btn_SendSetValueC_Click() Handles btn_SendSetValueC.Click
        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same path as set value A, queued as FSP033.
    ''' </summary>
    Private Sub btn_SendSetValueD_Click() Handles btn_SendSetValueD.Click
        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Shared Leave handler for the four set value boxes, also called directly by the send buttons
    ''' with the text box as sender. Cutting the first four characters turns "tbo_SetValueA" into
    ''' "SetValueA" for the message. Checking waits for bFormCompletelyLoaded, so during loading the
    ''' text passes through unchanged, including to a send button. Values are held to -11 to 11 V
    ''' with "0.00" formatting.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave, tbo_SetValueC.Leave, tbo_SetValueD.Leave
        Dim textbox_Current As System.Windows.Forms.TextBox
        textbox_Current = sender
        Dim s_CurrentName As String = Microsoft.VisualBasic.Right(textbox_Current.Name, Len(textbox_Current.Name) - 4)
        If bFormCompletelyLoaded = True Then
            textbox_Current.Text = mod_Strings.mod_Strings_CheckAndFormatValue(textbox_Current.Text, 11, -11, "The """ & s_CurrentName & """" & " must not", "V", "0.00", s_CurrentName, False)
        End If
    End Sub

#End Region

#Region "Diagnostics + Service"

#End Region

#Region "LiveView a,b,c,d and e"

    ''' <summary>
    ''' Sends the full module configuration through this form's SendModuleParameters(False), rather
    ''' than only the interlock masks.
    ''' </summary>
    Friend Sub btn_WriteConfigurationIntoModuleRAM_Click() Handles btn_WriteConfigurationIntoModuleRAM.Click
        Me.SendModuleParameters(False)
    End Sub

    ''' <summary>
    ''' Sets the same live view flag on every controller diagram control, updates the checkbox
    ''' colour and text, and then calls each control's chk_ExpandControl_DoWork. A control added to
    ''' the diagram must appear in the on list, the off list and the DoWork list.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
            MuxControlSetValue1.pbLiveViewEnabled = True
            MuxControlActualValue1.pbLiveViewEnabled = True

            MuxControlPilotControllerSetValue.pbLiveViewEnabled = True
            MuxControlPilotControllerA.pbLiveViewEnabled = True
            MuxControlPilotControllerB.pbLiveViewEnabled = True
            MuxControlPilotControllerC.pbLiveViewEnabled = True
            MuxControlPilotControllerD.pbLiveViewEnabled = True

            MuxControlPESetValue1.pbLiveViewEnabled = True
            MuxControlPEActualValue2.pbLiveViewEnabled = True
            DifferenceMultiplierControl1.pbLiveViewEnabled = True
            DifferenceMultiplierControl3.pbLiveViewEnabled = True
            PiControllerControl1.pbLiveViewEnabled = True
            PiControllerControl3.pbLiveViewEnabled = True

            MuxControlAdder1.pbLiveViewEnabled = True
            MuxControlAdder2.pbLiveViewEnabled = True
            AdderControl1.pbLiveViewEnabled = True
            MuxControlAdder3.pbLiveViewEnabled = True
            MuxControlAdder4.pbLiveViewEnabled = True
            AdderControl2.pbLiveViewEnabled = True

            PilotControllerControl1.pbLiveViewEnabled = True

            MuxControlLimitController1.pbLiveViewEnabled = True
            LimitControllerControl1.pbLiveViewEnabled = True

            MuxControlController5SetValue.pbLiveViewEnabled = True
            MuxControlController5ActualValue.pbLiveViewEnabled = True
            DifferenceMultiplierController5.pbLiveViewEnabled = True
            PiControllerControl5.pbLiveViewEnabled = True
            MuxControlController5Adder1Mux1.pbLiveViewEnabled = True
            MuxControlController5Adder1Mux2.pbLiveViewEnabled = True
            MuxControlController5Adder2Mux1.pbLiveViewEnabled = True
            MuxControlController5Adder2Mux2.pbLiveViewEnabled = True
            Adder1Controller5Control.pbLiveViewEnabled = True
            Adder2Controller5Control.pbLiveViewEnabled = True
        Else
            ' In the off branch the caption is set after the flags, but both branches finish with
            ' the same DoWork calls below.
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            MuxControlSetValue1.pbLiveViewEnabled = False
            MuxControlActualValue1.pbLiveViewEnabled = False

            MuxControlPilotControllerSetValue.pbLiveViewEnabled = False
            MuxControlPilotControllerA.pbLiveViewEnabled = False
            MuxControlPilotControllerB.pbLiveViewEnabled = False
            MuxControlPilotControllerC.pbLiveViewEnabled = False
            MuxControlPilotControllerD.pbLiveViewEnabled = False

            MuxControlPESetValue1.pbLiveViewEnabled = False
            MuxControlPEActualValue2.pbLiveViewEnabled = False
            DifferenceMultiplierControl1.pbLiveViewEnabled = False
            DifferenceMultiplierControl3.pbLiveViewEnabled = False
            PiControllerControl1.pbLiveViewEnabled = False
            PiControllerControl3.pbLiveViewEnabled = False

            MuxControlAdder1.pbLiveViewEnabled = False
            MuxControlAdder2.pbLiveViewEnabled = False
            AdderControl1.pbLiveViewEnabled = False
            MuxControlAdder3.pbLiveViewEnabled = False
            MuxControlAdder4.pbLiveViewEnabled = False
            AdderControl2.pbLiveViewEnabled = False

            PilotControllerControl1.pbLiveViewEnabled = False

            MuxControlLimitController1.pbLiveViewEnabled = False
            LimitControllerControl1.pbLiveViewEnabled = False

            MuxControlController5SetValue.pbLiveViewEnabled = False
            MuxControlController5ActualValue.pbLiveViewEnabled = False
            DifferenceMultiplierController5.pbLiveViewEnabled = False
            PiControllerControl5.pbLiveViewEnabled = False
            MuxControlController5Adder1Mux1.pbLiveViewEnabled = False
            MuxControlController5Adder1Mux2.pbLiveViewEnabled = False
            MuxControlController5Adder2Mux1.pbLiveViewEnabled = False
            MuxControlController5Adder2Mux2.pbLiveViewEnabled = False
            Adder1Controller5Control.pbLiveViewEnabled = False
            Adder2Controller5Control.pbLiveViewEnabled = False

            chk_ControllerLiveView.Text = "Live View Disabled"
        End If

        ' These calls come after both branches, so each control runs chk_ExpandControl_DoWork with
        ' the live view flag it has just been given.
        MuxControlSetValue1.chk_ExpandControl_DoWork()
        MuxControlActualValue1.chk_ExpandControl_DoWork()

        MuxControlPilotControllerSetValue.chk_ExpandControl_DoWork()
        MuxControlPilotControllerA.chk_ExpandControl_DoWork()
        MuxControlPilotControllerB.chk_ExpandControl_DoWork()
        MuxControlPilotControllerC.chk_ExpandControl_DoWork()
        MuxControlPilotControllerD.chk_ExpandControl_DoWork()

        MuxControlPESetValue1.chk_ExpandControl_DoWork()
        MuxControlPEActualValue2.chk_ExpandControl_DoWork()
        DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
        DifferenceMultiplierControl3.chk_ExpandControl_DoWork()
        PiControllerControl1.chk_ExpandControl_DoWork()
        PiControllerControl3.chk_ExpandControl_DoWork()

        MuxControlAdder1.chk_ExpandControl_DoWork()
        MuxControlAdder2.chk_ExpandControl_DoWork()
        AdderControl1.chk_ExpandControl_DoWork()
        MuxControlAdder3.chk_ExpandControl_DoWork()
        MuxControlAdder4.chk_ExpandControl_DoWork()
        AdderControl2.chk_ExpandControl_DoWork()

        PilotControllerControl1.chk_ExpandControl_DoWork()
        MuxControlLimitController1.chk_ExpandControl_DoWork()
        LimitControllerControl1.chk_ExpandControl_DoWork()

        MuxControlController5SetValue.chk_ExpandControl_DoWork()
        MuxControlController5ActualValue.chk_ExpandControl_DoWork()
        DifferenceMultiplierController5.chk_ExpandControl_DoWork()
        PiControllerControl5.chk_ExpandControl_DoWork()
        MuxControlController5Adder1Mux1.chk_ExpandControl_DoWork()
        MuxControlController5Adder1Mux2.chk_ExpandControl_DoWork()
        MuxControlController5Adder2Mux1.chk_ExpandControl_DoWork()
        MuxControlController5Adder2Mux2.chk_ExpandControl_DoWork()
        Adder1Controller5Control.chk_ExpandControl_DoWork()
        Adder2Controller5Control.chk_ExpandControl_DoWork()
    End Sub

#End Region

    ''' <summary>
    ''' Shared Leave handler for the four time fields, with the same name trimming and loading guard
    ''' as tbo_SetValueX_Leave. Values are held to 0 to 15 sec with "0" formatting, which gives
    ''' whole seconds. For example, "tbo_WaitTime2Value" is reported as "WaitTime2Value".
    ''' </summary>
    Private Sub tbo_TimeValues_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_BlockingTimeForReclosing.Leave, tbo_BlockingTimeBeforeControllerEnables.Leave, tbo_ChargingTimeForTheCapacitorBank.Leave, tbo_WaitTime2Value.Leave
        Dim Textbox_Current As System.Windows.Forms.TextBox
        Textbox_Current = sender
        Dim s_CurrentName As String = Microsoft.VisualBasic.Right(Textbox_Current.Name, Len(Textbox_Current.Name) - 4)
        If bFormCompletelyLoaded = True Then
            Textbox_Current.Text = mod_Strings.mod_Strings_CheckAndFormatValue(Textbox_Current.Text, 15, 0, "The """ & s_CurrentName & """" & " must not", "sec", "0", s_CurrentName, False)
        End If
    End Sub

#End Region

End Class
End Namespace
