' Builds a 16-character relay-contact string with four characters per SPI hub channel, taken from
' the extension module control on each channel tab, in channel order 4, 3, 2, 1.
Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
               IInterlockNotPending, _
               IInterlockNotMemorized, _
               Iplst_AllInterlockTexts, _
               IpsModuleName, _
               Ichk_AddConfigurationToParameters, _
               ISendModuleConfiguration

#Region "Module FSP097 (SPI Interface HUB)"

    Private Function GenFSP097DataString() As String
        ' Generate First Data Byte (Protecitve Strcuture Relay Contacts) FSP097
        Dim FSP097RelCntctsCh(4 - 1) As String

        ' -----
        ' Initialize FSP097 strings
        FSP097RelCntctsCh(0) = "1111"
        FSP097RelCntctsCh(1) = "1111"
        FSP097RelCntctsCh(2) = "1111"
        FSP097RelCntctsCh(3) = "1111"


        Dim i_currentIndex As Integer
        Dim strCH_CH_NO As String
        Dim i_iCH_NO As Integer
        For i_CH_NO As Integer = 1 To 4

            strCH_CH_NO = "tabpg_SPIHubCH" & i_CH_NO.ToString

            i_iCH_NO = i_CH_NO

            ' Tabs are found by key, so the channel tabs must be named tabpg_SPIHubCH1 to
            ' tabpg_SPIHubCH4.
            i_currentIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey(strCH_CH_NO)

            ' If a tab holds several such controls, the last one overwrites that channel's entry.
            For Each currentUC As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(i_currentIndex).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()


                ' FSP097RelCntctsCh() generation
                If TypeOf (currentUC) Is uc_SPI_IO_Extension_Module_00_00 Then
                    FSP097RelCntctsCh(i_iCH_NO - 1) = currentUC.fsGenerateFSP097Content()
                End If
            Next
        Next


        ' Channel 1 comes last; for example, channel 1 returning "0000" with the other channels at
        ' default gives "1111111111110000".
        Return (FSP097RelCntctsCh(4 - 1) & FSP097RelCntctsCh(3 - 1) & FSP097RelCntctsCh(2 - 1) & FSP097RelCntctsCh(1 - 1))
    End Function

#End Region

End Class
End Namespace
