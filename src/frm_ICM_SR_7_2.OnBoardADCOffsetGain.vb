' Queues read requests for the on-board ADC user offset and gain of the selected module, and
' checks and reformats each channel's gain or offset entry when its text box loses focus. All four
' gain boxes share one Leave handler, and all four offset boxes share another.
Imports System.IO.Ports

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form


#Region "On Board ADC User Offset sub routines:"
    Private Sub btn_ReadOnBoardADCUserOffsetGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadOnBoardADCUserOffsetGain.Click
        ' Offset is queued before gain, both addressed by USI and module number from
        ' strctModulePosition, with an empty value field.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain", "")
    End Sub
    Private Sub tbo_OnBoardADC_UserGainCHx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_OnBoardADC_UserGainCH4.Leave, tbo_OnBoardADC_UserGainCH3.Leave, tbo_OnBoardADC_UserGainCH2.Leave, tbo_OnBoardADC_UserGainCH1.Leave
        Dim Sender_TextBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        ' The control name, shortened by four characters through mod_Functions_StringRight, labels
        ' the validation message.
        Dim strTextBoxName As String = mod_Functions_StringRight(Sender_TextBox.Name, Sender_TextBox.Name.Length - 4)

        ' Gain entries are checked against the bounds 3.9 and 0, then written back with the
        ' "0.0000" format.
        Sender_TextBox.Text = mod_Strings_CheckAndFormatValue(Sender_TextBox.Text, +3.9, 0, "The """ & strTextBoxName & """ must not", "", "0.0000", strTextBoxName, False)
    End Sub
    Private Sub tbo_OnBoardADC_UserOffsetCHx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_OnBoardADC_UserOffsetCH4.Leave, tbo_OnBoardADC_UserOffsetCH3.Leave, tbo_OnBoardADC_UserOffsetCH2.Leave, tbo_OnBoardADC_UserOffsetCH1.Leave
        Dim Sender_TextBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim strTextBoxName As String = mod_Functions_StringRight(Sender_TextBox.Name, Sender_TextBox.Name.Length - 4)

        ' Offsets use a symmetric range from -5.5 to +5.5 with the same format.
        Sender_TextBox.Text = mod_Strings_CheckAndFormatValue(Sender_TextBox.Text, +5.5, -5.5, "The """ & strTextBoxName & """ must not", "", "0.0000", strTextBoxName, False)
    End Sub

#End Region

End Class 'frm_ICM_SR_7_2
End Namespace
