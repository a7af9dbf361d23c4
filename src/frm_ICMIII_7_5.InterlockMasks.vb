' Builds the interlock configuration strings for a module and queues them in the USB send buffer,
' and keeps the four opto-extension interlock bits (32 to 35) and the comparator name labels in
' step with the interlock list control. All of these methods share one cursor on
' InterlocklistControl: they set piInterlockBitIndex and call
' ReadInterlockDataFromInterlockList(-1) before reading that bit's properties. Changes are saved
' back with CopyInterlockIntoInterlockList. The mask writer reads every bit this way and packs the
' flags into Long masks. The opto checkbox handler edits bits 32 to 35 and then redraws the list.
Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_5
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

#Region "Form Base - User Changing Health Values"

    Private Sub cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        ' Reuses the value box's Leave handler, so the delay value is processed again under the
        ' newly chosen time unit without the user leaving the text box.
        tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(Me, System.EventArgs.Empty)
    End Sub

#End Region

#Region "Form Base - Sending Configuration"

    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' The masks are local Longs, which start at 0 and are 64 bits wide, so bits above 31, such
        ' as the opto bits 32 to 35, fit.
        Dim plPendingInterlockMask As Long
        Dim plMemorizedInterlockMask As Long
        Dim plDigitalFilterStateEnabledMask As Long
        Dim piInterlockBit As Integer

        ' Each pass moves the shared cursor to one bit and loads its data before its flags are
        ' read, so the masks always reflect the list's stored data.
        For piInterlockBit = 0 To ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = piInterlockBit
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            'here the type of the bit is ignored
            'in the interlock page, the pending and memorized bit are disabled and can't be changed. 
            ' This is to hide this feature from the user.
            If (Not chk_OptoExtensionModuleConnected.Checked) And piInterlockBit > 31 And ((Not chk_OptoExtensionModuleConnected.Checked) And piInterlockBit < 36) Then
                ' This branch is taken only for bits 32 to 35 while no opto extension module is
                ' connected. These bits get the same fixed value in all three masks, whatever is
                ' stored for them.
                plPendingInterlockMask = plPendingInterlockMask + mod_Functions_GenerateBitValue(piInterlockBit, True)
                plMemorizedInterlockMask = plMemorizedInterlockMask + mod_Functions_GenerateBitValue(piInterlockBit, True)
                plDigitalFilterStateEnabledMask = plDigitalFilterStateEnabledMask + mod_Functions_GenerateBitValue(piInterlockBit, True)
            Else
                ' Pending and memorized bits are built from the negated capture flags, so a
                ' captured interlock leaves its bit at the value for False. The filter mask is
                ' built from pbInterlockConditionallyEnabled.
                plPendingInterlockMask = plPendingInterlockMask + mod_Functions_GenerateBitValue(piInterlockBit, Not InterlocklistControl.pbCapturePendingInterlock)
                plMemorizedInterlockMask = plMemorizedInterlockMask + mod_Functions_GenerateBitValue(piInterlockBit, Not InterlocklistControl.pbCaptureMemorizedInterlock)
                plDigitalFilterStateEnabledMask = plDigitalFilterStateEnabledMask + mod_Functions_GenerateBitValue(piInterlockBit, InterlocklistControl.pbInterlockConditionallyEnabled)
            End If

        Next piInterlockBit

        'send pending and inverted. 
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            ' With the new interlock model, three fields are sent in the order filter mask,
            ' memorized mask, pending mask, each converted with width argument 10.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(plDigitalFilterStateEnabledMask, 10) & _
                                              mod_Convert_LongToHexString(plMemorizedInterlockMask, 10) & _
                                              mod_Convert_LongToHexString(plPendingInterlockMask, 10))
        Else
            ' The older model sends only the memorized and pending fields, in that order, with no
            ' filter field.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(plMemorizedInterlockMask, 10) & _
                                              mod_Convert_LongToHexString(plPendingInterlockMask, 10))
        End If

    End Sub

    Private Sub WriteFSP064_InterlockSelectMUX()
        ' Sends three width-2 fields for the main contactor, PSS and external controller lock bit
        ' numbers, in that order, each passed through mod_Functions_CheckSmallerZero first.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

#End Region

#Region "Form Base - Loading Configuration from Module"

    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged
        Dim piInterlock As Integer

        ' Bits 32 to 35 are the same range that the mask writer treats specially when no extension
        ' module is connected.
        For piInterlock = 32 To 35

            InterlocklistControl.piInterlockBitIndex = piInterlock
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' A bit is marked in use exactly when the extension module is connected.
            InterlocklistControl.pbInterlockBitIsInUse = chk_OptoExtensionModuleConnected.Checked

            If chk_OptoExtensionModuleConnected.Checked = True Then
                ' A connected extension sets type 3. The other branch sets type 0 and clears all
                ' four checkbox flags, so no stale settings remain on an unused bit.
                InterlocklistControl.piInterlockType = 3
            Else
                'bit = Off (Type gets default Off)
                InterlocklistControl.piInterlockType = 0
                'reset all checkbox settings
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False

            End If

            ' The special function lists are updated before the bit is copied back, and both calls
            ' use the bit selected by the cursor.
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            InterlocklistControl.CopyInterlockIntoInterlockList()

        Next piInterlock


        'Reload all changes into fields 
        InterlocklistControl.DrawInterlockListNew()

        ' The list is redrawn once after the loop, and 35, the last bit changed, is passed on for
        ' the user boxes.
        InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(35)


    End Sub


    ''' <summary>
    ''' Comparator channel n takes its name from interlock bit 2(n−1): CH1 from bit 0, CH3 from bit
    ''' 4, CH5 from bit 8. The cursor is left at bit 8 afterwards.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        'reload the comparator channel names

        InterlocklistControl.piInterlockBitIndex = 0
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH1.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH2.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH3.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH4.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH5.Text = InterlocklistControl.psInterlockTFTDisplayedName

    End Sub
#End Region

End Class
End Namespace
