Imports ACU_Controls.InterlocklistControlVII_7_1
Imports MessagingToolkit.QRCode
Imports MessagingToolkit.QRCode.QRCodeEncoder
Imports System.Math
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form

    ' Implement interface for Getting pending or memorized interlocks:
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    ' Implement interface for Getting the Interlock Names:
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ' === Structures ===

    ' #### Configuration #### =================================================
    Private Sub cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        ' Add (write) into the interlock enable and delay arrays on change:
        tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(Me, System.EventArgs.Empty)
    End Sub

    ' Output [FSP011_ModuleInterlocksMask_n]
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' Temp variables:
        Dim llPendingInterlockMask As Long = 0
        Dim llMemorizedInterlockMask As Long = 0
        ' Each mask is sent as 10 hex digits (40 bits). The new model sends conditionally enabled,
        ' memorized, pending (30 characters); the old model sends only memorized, pending (20
        ' characters).
        Dim llConditionallyEnabledMask As Long = 0

        ' All 40 interlock bits (0 to 39) are read in turn, so the masks are kept in Long; bit 39
        ' alone gives &H8000000000, which does not fit in an Integer. Each pass overwrites the
        ' control's current interlock data, leaving bit 39 loaded afterwards.
        For llLoopEnable As Integer = 0 To ciNumberOfModuleInterlocks - 1

            ' Select the interlock bit number:
            InterlocklistControl.piInterlockBitIndex = llLoopEnable
            ' Read the interlock configuration from the enable array:
            Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' PCI card
            If (chk_OptoExtensionModuleConnected.Checked = False And (llLoopEnable > 31) And (chk_OptoExtensionModuleConnected.Checked = False And (llLoopEnable < 36))) Then
                ' Auto setting the PCI card internal interlocks if opto extansion module is not selected
                llPendingInterlockMask = llPendingInterlockMask + mod_Functions_GenerateBitValue(llLoopEnable, True)
                ' With no opto extension module, bits 32 to 35 are forced into all three masks
                ' whatever the interlock list holds for them.
                llMemorizedInterlockMask = llMemorizedInterlockMask + mod_Functions_GenerateBitValue(llLoopEnable, True)
                llConditionallyEnabledMask = llConditionallyEnabledMask + mod_Functions_GenerateBitValue(llLoopEnable, True)
            Else
                ' Calculate the bit-mask parts for the pending, memorized and conditionally enabled bit-masks:
                llPendingInterlockMask = llPendingInterlockMask + mod_Functions_GenerateBitValue(llLoopEnable, Not (InterlocklistControl.pbCapturePendingInterlock))
                ' Pending and memorized bits are inverted: a set bit means the interlock is not
                ' captured. The conditionally enabled bit below is not inverted.
                llMemorizedInterlockMask = llMemorizedInterlockMask + mod_Functions_GenerateBitValue(llLoopEnable, Not (InterlocklistControl.pbCaptureMemorizedInterlock))

                llConditionallyEnabledMask = llConditionallyEnabledMask + mod_Functions_GenerateBitValue(llLoopEnable, InterlocklistControl.pbInterlockConditionallyEnabled)
            End If

        Next

        ' #### New model ####:
        ' Checkbox new interlock model is set to checked,
        ' => add the interlock conditionally enabled bit-mask:
        If ((InterlocklistControl.pbchk_NewInterlockModel_Checked = True)) Then
            ' Write the register [FSP011_ModuleInterlocksMask_n]:
            Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(llConditionallyEnabledMask, 10) & mod_Convert_LongToHexString(llMemorizedInterlockMask, 10) & mod_Convert_LongToHexString(llPendingInterlockMask, 10))
        Else
            ' #### Old model ####:
            ' Write the register [FSP011_ModuleInterlocksMask_n]:
            Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(llMemorizedInterlockMask, 10) & mod_Convert_LongToHexString(llPendingInterlockMask, 10))
        End If

    End Sub

    ' Output [FSP064_InterlockSelectMUX]
    Private Sub WriteFSP064_InterlockSelectMUX()

        ' Three 2-hex-digit fields in fixed order: main contactor, PSS, external controller lock.
        ' Bit number 33 gives "21".
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))

    End Sub

    'Change ACM III interlocks mask
    '==============================
    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged

        ' Store this into the interlocklist array or delete it from there:
        For j As Integer = 32 To 35
            ' Select the interlock bit number:
            InterlocklistControl.piInterlockBitIndex = j
            ' Read the interlock configuration into the module variables:
            Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' Set the interlock to 'in use' if the check box is checked:
            InterlocklistControl.pbInterlockBitIsInUse = chk_OptoExtensionModuleConnected.Checked

            ' Bits 32 to 35 follow the checkbox together. Unchecking clears their capture, filter
            ' and conditional flags, matching the values the mask writer forces for these bits.
            If chk_OptoExtensionModuleConnected.Checked = True Then
                ' Set the interlock type to 'programmed interlock' if the interlock is in use:
                InterlocklistControl.piInterlockType = 3
            Else
                ' Set the interlock type to 'not configured', reset the enabled-flag and
                ' delete the item from the pending and master interlock list:
                InterlocklistControl.piInterlockType = 0
                ' Set the interlock as not pending and memorized:
                InterlocklistControl.pbCapturePendingInterlock = False
                ' Clearing these two flags sets the pending and memorized bits for 32 to 35 once
                ' the opto extension module is connected again, until they are reconfigured.
                InterlocklistControl.pbCaptureMemorizedInterlock = False
                ' Reset the digital filter:
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                ' Set the conditionally enable bit to false if the interlock is removed:
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If

            ' Move the interlock into the special function lists:
            Call InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()

            ' Write the interlock configuration into the interlock enable and delay arrays:
            Call InterlocklistControl.CopyInterlockIntoInterlockList()
        Next

        ' Draw the contens of the lists:
        Call InterlocklistControl.DrawInterlockListNew()

        ' Update all user interface elements and refresh them:
        Call InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(35)

    End Sub


    ''' <summary>
    ''' Comparator channels CH1 to CH5 map to the even bit indices 0, 2, 4, 6 and 8. This handler
    ''' leaves the control loaded with bit 8's data.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        ' Update internal interlock names
        '================================

        ' Read CH1 configuration from interlock arrays:
        InterlocklistControl.piInterlockBitIndex = 0
        ' The index must be set before the read, because the read loads whichever bit is currently
        ' selected.
        Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH1.Text = InterlocklistControl.psInterlockTFTDisplayedName

        ' Read CH2 configuration from interlock arrays:
        InterlocklistControl.piInterlockBitIndex = 2
        Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH2.Text = InterlocklistControl.psInterlockTFTDisplayedName

        ' Read CH3 configuration from interlock arrays:
        InterlocklistControl.piInterlockBitIndex = 4
        Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH3.Text = InterlocklistControl.psInterlockTFTDisplayedName

        ' Read CH4 configuration from interlock arrays:
        InterlocklistControl.piInterlockBitIndex = 6
        Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH4.Text = InterlocklistControl.psInterlockTFTDisplayedName

        ' Read CH5 configuration from interlock arrays:
        InterlocklistControl.piInterlockBitIndex = 8
        Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH5.Text = InterlocklistControl.psInterlockTFTDisplayedName

    End Sub

End Class
End Namespace
