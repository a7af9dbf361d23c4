' Refreshes five channel labels on the form each time the interlock list control raises its
' list-update event. For each label, the handler writes a bit index into the control, asks the
' control to read that entry, then copies the control's displayed-name property. The control's
' index and name properties therefore act as shared state that must be set and read in that order.
Imports ACU_Controls.clsInterLock
Imports System.Math

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_3
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements ISendModuleConfiguration

    Implements Ichk_AddConfigurationToParameters

#Region "Interlocklist"
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        ' ============================================================================================================================================
        ' Subroutine:   InterlocklistUpdate
        '
        ' Description:  This subroutine is called by the Update event of the interlocklist control, it updates the labels below the interlocklist
        '
        ' Parameters:   none
        '
        ' Returns:      none
        ' ============================================================================================================================================

        InterlocklistControl.piInterlockBitIndex = 0
        ' The read uses the index just set. The name is read only after this call, so assigning
        ' the label first would show the previous entry's name.
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        LabelChannel1.Text = InterlocklistControl.psInterlockTFTDisplayedName
        ' Only the even bit indices 0 to 8 are read, one per label, so odd indices never appear
        ' here.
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
