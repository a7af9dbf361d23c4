' Builds the interlock configuration of one module from the shared InterlocklistControl and queues
' it as write commands into the USB send buffer. It also keeps interlock bits 32 to 35 in step
' with the opto extension checkbox and refreshes the comparator channel labels. Every access to
' the list follows the same order: set piInterlockBitIndex, call
' ReadInterlockDataFromInterlockList(-1) to load that bit's flags into the control's properties,
' then use or change them. Changes take effect only after CopyInterlockIntoInterlockList is
' called.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region "Main Variables"
#End Region

#Region "ComboBox"

    Private Sub cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        ' Changing the time unit runs the delay text box's Leave handler again, so the delay value
        ' is processed under the newly selected unit.
        tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(Me, EventArgs.Empty)
    End Sub

#End Region

#Region "Write CAN Bus Commands"

    ''' <summary>
    ''' Builds three masks by adding one bit value per interlock for each of
    ''' ciNumberOfModuleInterlocks bits. The IM value comes from the inverted pending capture flag,
    ''' the PSS value from the inverted memorized capture flag, and the EC value from the
    ''' conditionally enabled flag.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim i%, liStoredIM&, liStoredPSS&, liStoredEC&
        Dim lihexModuleInterlocksMask_n As String

        liStoredIM = 0
        liStoredPSS = 0
        liStoredEC = 0

        For i = 0 To ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = i

            ' read interlock data from interlock list 
            ' unsi part is not important therefore set to -1
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' When the opto extension module is not connected, bits 32 to 35 are passed True for
            ' all three masks, whatever the list holds. For example, bit 33 goes into IM, PSS and
            ' EC alike.
            If Not chk_OptoExtensionModuleConnected.Checked And i > 31 And Not chk_OptoExtensionModuleConnected.Checked And i < 36 Then
                liStoredIM += mod_Functions_GenerateBitValue(i, True)
                liStoredPSS += mod_Functions_GenerateBitValue(i, True)
                liStoredEC += mod_Functions_GenerateBitValue(i, True)
            Else
                'Interlock Mask (FIM (BM11.7), UME (BM11.6), Water (BM11.5), PS1 (BM11.4))
                liStoredIM += mod_Functions_GenerateBitValue(i, Not InterlocklistControl.pbCapturePendingInterlock)
                liStoredPSS += mod_Functions_GenerateBitValue(i, Not InterlocklistControl.pbCaptureMemorizedInterlock)
                liStoredEC += mod_Functions_GenerateBitValue(i, InterlocklistControl.pbInterlockConditionallyEnabled)
            End If
        Next i

        ' The new interlock model sends three width-10 hex fields in the order EC, PSS, IM. The
        ' older branch sends only PSS and IM. Both use the same command name, so only the payload
        ' layout differs.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then

            lihexModuleInterlocksMask_n = mod_Convert_LongToHexString(liStoredEC, 10) & _
                                          mod_Convert_LongToHexString(liStoredPSS, 10) & _
                                          mod_Convert_LongToHexString(liStoredIM, 10)

            'New commands after 20.10.2011, Firmware  "U = 209RCCP8.BIN"
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", lihexModuleInterlocksMask_n)

        Else

            'Commands up to 20.10.2011, Firmware "U = 109RCCP8.BIN"
            lihexModuleInterlocksMask_n = mod_Convert_LongToHexString(liStoredPSS, 10) & _
                                          mod_Convert_LongToHexString(liStoredIM, 10)

            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", lihexModuleInterlocksMask_n)

        End If
    End Sub

    Private Sub WriteFSP064_InterlockSelectMUX()
        Dim lihexInterlockSelectMux As String

        ' Three bit numbers for main contactor, PSS and external controller lock are each passed
        ' through mod_Functions_CheckSmallerZero and packed as width-2 hex, in that order.
        lihexInterlockSelectMux = mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                  mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                  mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", lihexInterlockSelectMux)
    End Sub

#End Region

    ''' <summary>
    ''' Applies the checkbox state to bits 32 to 35. Checked marks each bit in use with type 3.
    ''' Unchecked gives type 0 and clears the capture, filter and conditional flags, matching the
    ''' forced bits in WriteFSP011_InterlockMasksConfiguration.
    ''' </summary>
    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged
        Dim i%

        For i = 32 To 35
            InterlocklistControl.piInterlockBitIndex = i
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            InterlocklistControl.pbInterlockBitIsInUse = chk_OptoExtensionModuleConnected.Checked

            If chk_OptoExtensionModuleConnected.Checked Then
                InterlocklistControl.piInterlockType = 3
            Else
                InterlocklistControl.piInterlockType = 0
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If

            ' Special function lists are updated before each bit is copied back into the interlock
            ' list.
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            InterlocklistControl.CopyInterlockIntoInterlockList()
        Next i

        ' The list is redrawn once after all four bits have been written back, not on each pass of
        ' the loop.
        InterlocklistControl.DrawInterlockListNew()
        InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(35)
    End Sub

    ''' <summary>
    ''' Labels for channels 1 to 5 take the TFT displayed names of bits 0, 2, 4, 6 and 8. This
    ''' leaves piInterlockBitIndex at 8 when the method returns.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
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
End Class
End Namespace
