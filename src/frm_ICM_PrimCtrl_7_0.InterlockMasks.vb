Imports ShowMsg
Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
                    IInterlockNotPending, _
                    IInterlockNotMemorized, _
                    Iplst_AllInterlockTexts, _
                    IpsModuleName, _
                    Ichk_AddConfigurationToParameters, _
                    ISendModuleConfiguration

#Region "Water Flow Interlock"
    Private Sub cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        ' A change of time unit reruns the delay value's Leave handler, so the value is processed
        ' again with the new unit.
        tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(Me, EventArgs.Empty)
    End Sub

#End Region

#Region "Electrical Interlock"
    Private Sub cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        ' A change of time unit reruns the delay value's Leave handler, so the value is processed
        ' again with the new unit.
        tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(Me, EventArgs.Empty)
    End Sub

#End Region

#Region "Transition/Turn Off Interlock"

#End Region

#Region "User Interlock"

#End Region

#Region "Extension Module Interlock"

#End Region

#Region "ProgramInterlockSpecificdataToModule Interlock List 2"
#End Region

#Region "Read Interlock Data from interlock list"
#End Region

#Region "Write interlock Data from interlock list to Module"

    ''' <summary>
    ''' Define the masks to set the signal out of the busmodul (shift OR and XOR-Masks)
    ''' Set the enables for the Watchdog signals in an Interlock
    '''   - PotentialFreeContactOR 
    '''   - USIInterlockOR
    '''   - HVInterlockOR
    '''   - PowerFailInterlockOR
    '''   - TailMissInterlock
    '''   - HardwareInterlockOR (not visible yet)
    ''' The Interlock State Machine exists of four commands. 
    ''' </summary>
    ''' <remarks></remarks>
    ''' 
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim plModuleInterlockPendingMask As Int64
        Dim plModuleInterlockMemorizeMask As Int64
        Dim plInterlockState As Int64
        Dim piInterlockBitIndex As Int32

        plModuleInterlockPendingMask = 0
        plModuleInterlockMemorizeMask = 0
        plInterlockState = 0

        ' There are 40 interlock bits, so the masks are Int64; bits 32 to 39 would not fit in
        ' Int32. Adding acts like OR here because each index is visited only once.
        For piInterlockBitIndex = 0 To 39    ' 39
            InterlocklistControl.piInterlockBitIndex = piInterlockBitIndex
            ' The control holds one bit's data at a time. piInterlockBitIndex must be set before
            ' this read, or the flags below belong to the previous bit.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            'If the optional module is not present then inhibit interlock

            If chk_OptoExtensionModuleConnected.Checked = False And (piInterlockBitIndex > 31 And piInterlockBitIndex < 36) Then
                ' Without the extension module, bits 32 to 35 are set in all three masks, whatever
                ' the interlock list holds for them. Keep this range in step with the loop in
                ' chk_OptoExtensionModuleConnected_CheckedChanged.
                plModuleInterlockPendingMask = plModuleInterlockPendingMask + mod_Functions_GenerateBitValue(piInterlockBitIndex, True)
                plModuleInterlockMemorizeMask = plModuleInterlockMemorizeMask + mod_Functions_GenerateBitValue(piInterlockBitIndex, True)
                plInterlockState = plInterlockState + mod_Functions_GenerateBitValue(piInterlockBitIndex, True)
            Else
                ' The pending and memorize masks carry the negated capture flags, while the state
                ' mask carries the conditional-enable flag as it is.
                plModuleInterlockPendingMask = plModuleInterlockPendingMask + mod_Functions_GenerateBitValue(piInterlockBitIndex, Not (InterlocklistControl.pbCapturePendingInterlock))
                plModuleInterlockMemorizeMask = plModuleInterlockMemorizeMask + mod_Functions_GenerateBitValue(piInterlockBitIndex, Not (InterlocklistControl.pbCaptureMemorizedInterlock))
                plInterlockState = plInterlockState + mod_Functions_GenerateBitValue(piInterlockBitIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
            End If
        Next piInterlockBitIndex

        ' Each mask is sent as 10 hex digits, which is 40 bits. The new interlock model sends
        ' state, memorize, pending (30 digits). The old model leaves out the state mask (20
        ' digits).
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(plInterlockState, 10) & mod_Convert_LongToHexString(plModuleInterlockMemorizeMask, 10) & mod_Convert_LongToHexString(plModuleInterlockPendingMask, 10))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(plModuleInterlockMemorizeMask, 10) & mod_Convert_LongToHexString(plModuleInterlockPendingMask, 10))
        End If
    End Sub

    ''' <summary>
    ''' Programm the interlock Select MUX
    ''' WR08 FSP064_InterlockSelectMUX
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteFSP064_InterlockSelectMUX()
        ' Three 2-digit hex fields, in this order: main contactor, PSS, external controller lock.
        ' Each field holds at most 255.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

#End Region

#Region "Interlock List Alarm Events"


#End Region

#Region "Write config to USIPROG.dll"
#End Region

#Region "Interlock Module Reset"


#End Region

    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged
    '@ OptoExtensionModule connected = False
        '- TFT: "not available" is displayed
        '- in Interlock list:inhibit is displayed. 
        '   + i) cannot be edited independent if OptoExtensionModule connected is checked or not
        '   + i) can be edited if OptoExtensionModule connected is checked or not
        '   + i) cannot be edited independent if OptoExtensionModule connected is checked or not
    '@ and the content of these bits if the optional module is not present shall be....
        '   + i) ....the bit is set to "pending"
        '   + i-ii) ....the bit is set to "pending" and "memorize"
        '   + iii) ....the bit is set to "1"

        Dim piInterlockBitIndex As Int32

        ' These are the same extension bits that WriteFSP011_InterlockMasksConfiguration forces
        ' when the module is absent.
        For piInterlockBitIndex = 32 To 35
            InterlocklistControl.piInterlockBitIndex = piInterlockBitIndex
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            InterlocklistControl.pbInterlockBitIsInUse = chk_OptoExtensionModuleConnected.Checked
            If chk_OptoExtensionModuleConnected.Checked = True Then
                InterlocklistControl.piInterlockType = 3        'inhibit is the default value 0 and it is displayed greyed out, so display inhibit if th interlock bit is not in use because of the checkbox is not checked

            Else
                ' Clearing capture, filter and enable leaves no stale settings on a bit that
                ' cannot be used.
                InterlocklistControl.piInterlockType = 0
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If


            ' Each bit is written back to the list before the index moves on, because the control
            ' keeps only the current bit.
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            InterlocklistControl.CopyInterlockIntoInterlockList()
        Next piInterlockBitIndex
        ' The list is redrawn once, after all four bits are updated.
        InterlocklistControl.DrawInterlockListNew()
        ' 35 is the last bit changed by the loop.
        InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(35)

    End Sub

    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        'First line comparator CH1
        InterlocklistControl.piInterlockBitIndex = 0
        ' The comparator labels take their names from the even bits 0, 2, 4, 6 and 8, one bit per
        ' channel.
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH1.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'First line comparator CH2
        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH2.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'First line comparator CH3
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH3.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'First line comparator CH4
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH4.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'First line comparator CH5
        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorNameCH5.Text = InterlocklistControl.psInterlockTFTDisplayedName
    End Sub

End Class
End Namespace
