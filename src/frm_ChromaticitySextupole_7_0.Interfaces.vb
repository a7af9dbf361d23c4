' Builds a text entry for each interlock of this module that is pending or memorized. A read
' request is queued first, then each channel is loaded into the interlock list control and its
' flags checked.
Namespace Power_Config_Advanced
Partial Friend Class frm_ChromaticitySextupole_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks

    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lstResult As New List(Of String)
            ' Queues a read of this module's interlock data, addressed by its USI and module
            ' numbers, before the channels are scanned.
            mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", ""))
            ' Channels 0 to 127 are scanned, so there are at most 128 entries.
            For iChannel As Integer = 0 To 127
                InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(iChannel)
                ' A channel is kept when either "not" flag is False, meaning it is pending or
                ' memorized.
                If Not InterlocklistControlVII_7_1.pbInterlockNotPending Or Not InterlocklistControlVII_7_1.pbInterlockNotMemorized Then
                    ' The Pending and Memorized digits copy the "not" flags, so 1 means not
                    ' pending; channel 5 on USI 3, module 12 starts "Interlock005USI03Module12".
                    lstResult.Add("Interlock" & iChannel.ToString("000") & _
                                  "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                  "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                  "Type" & InterlocklistControlVII_7_1.piInterlockType.ToString("000") & _
                                  "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControlVII_7_1.pbInterlockNotPending)).ToString("0") & _
                                  "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControlVII_7_1.pbInterlockNotMemorized)).ToString("0") & _
                                  "Name" & InterlocklistControlVII_7_1.psInterlockTFTDisplayedName)
                End If
            Next
            Return lstResult
        End Get
    End Property

End Class
End Namespace
