' The reply decoder of uc_SPI_ADC_Module_03_00, which its AddHandlers joins to mod_Events' reply event and
' no file held. Written after the decoder of uc_SPI_MainsSync_Module_02_00 beside it (module ID and hub
' status) and from this control's own users of the replies: the EEPROM write sequence waits for the FSP095,
' FSP106 and ADC offset/gain replies, and "Read user offset/gain" reads the ADC offset/gain first, then
' the user offsets and gains, which hold the ADC's own offset and gain as the EEPROM write puts them there.
' The four channel values of a reply are laid out as in the ICM's own on-board ADC replies (FSP123 to
' FSP125): 4 hex digits a channel, channel 4 first.
Option Explicit On

Namespace Power_Config_Advanced
Partial Class uc_SPI_ADC_Module_03_00
    Inherits System.Windows.Forms.UserControl
    Implements IMyTabPageWasSelected

#Region "Incoming FSP data"
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        If Me.Parent Is Nothing Or Me.ParentForm Is Nothing Then Exit Sub
        If e.iUSINr <> iParentUSINr Or e.iModuleNr <> iParentModuleNr Then Exit Sub

        Select Case e.iFSP
            Case 95
                ' Only the EEPROM write sequence reads this register; it waits for the field to be filled.
                sFSP095_ExtSPIEEPROMCfg_Data = e.sData

            Case 96
                ' While bit 64 of iStatusFlags_ReadingMDS is set, responses are ignored.
                If (mod_Variables.ProjectWideVariables.iStatusFlags_ReadingMDS And 64) = 0 Then
                    ' A set bit (port + 7) means no module on this port.
                    If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulFSP106_ExtSPI_Status, (iMySPIHubPortNumber + 7)) = False Then
                        ' One 12 character record a port, port 4 first: ID (2), version (2), serial number (8).
                        Dim sModuleData As String = e.sData.Substring((3 - (iMySPIHubPortNumber - 1)) * 12, 12)
                        Dim iSeverity As Integer
                        Dim sMessage As String
                        If sModuleData.Substring(0, 2) = iMyModuleID And sModuleData.Substring(2, 2) = iMyModuleVersion Then
                            iSeverity = 0
                            sMessage = "The module defined by PCA corresponds to the connected one."
                        ElseIf sModuleData.Substring(2, 2) = iMyModuleVersion Then
                            iSeverity = 1
                            sMessage = "Warning: The module ID determined by PCA (" & iMyModuleID & ") does not match the connected module (" & sModuleData.Substring(0, 2) & ")."
                        ElseIf sModuleData.Substring(0, 2) = iMyModuleID Then
                            iSeverity = 1
                            sMessage = "Warning: The module version determined by PCA (" & iMyModuleVersion & ") does not match the connected module (" & sModuleData.Substring(2, 2) & ")."
                        Else
                            iSeverity = 2
                            sMessage = "Error: Neither the module ID nor the module version specified by PCA (" & iMyModuleID & "/" & iMyModuleVersion & ") match those of the connected module (" & sModuleData.Substring(0, 2) & "/" & sModuleData.Substring(2, 2) & ")."
                        End If
                        If iSeverity = 0 Then
                            chk_LiveView.Enabled = True
                        Else
                            chk_LiveView.Checked = False
                            chk_LiveView.Enabled = False
                        End If
                        RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, iSeverity, sMessage, Nothing)))
                        If chk_LiveView.Checked = True Then
                            lbl_SPIModuleID.Text = sModuleData.Substring(0, 2)
                            lbl_SPIModuleVersion.Text = sModuleData.Substring(2, 2)
                            lbl_SPIModuleSerialNumber.Text = sModuleData.Substring(4, 8)
                        End If
                    End If
                End If

            Case 106
                ' Outside Idle the raw status is only stored for the EEPROM write sequence.
                If iProgramEEPROMState = enum_ProgEEPROMState.Idle Then
                    If (mod_Variables.ProjectWideVariables.iStatusFlags_ReadingMDS And 64) = 0 Then
                        ulFSP106_ExtSPI_Status = Convert.ToUInt64(e.sData, 16)
                        ' Connected only when bit 16 (no hub) and this port's bit are both clear; then the ID is read.
                        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulFSP106_ExtSPI_Status, 16) = False AndAlso mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulFSP106_ExtSPI_Status, (iMySPIHubPortNumber + 7)) = False Then
                            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP096_ExtSPI_ID", ""), Nothing))
                        Else
                            chk_LiveView.Checked = False
                            chk_LiveView.Enabled = False
                            RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 2, "No connection status available - Please check whether a module is connected.", Nothing)))
                        End If
                    End If
                Else
                    sFSP106_ExtSPIStatus_Data = e.sData
                End If

            Case iFSPxxx_ExtSPI_x_ADC_OffsetGain
                ' The ADC's own offset (signed counts) and gain (16384 = 1.0), as the EEPROM write sequence reads them.
                sFSPxxx_ExtSPI_x_ADC_OffsetGain_Data = e.sData
                lOffset = Convert.ToInt16(e.sData.Substring(0, 4), 16)
                dGain = Convert.ToInt64(e.sData.Substring(4, 4), 16) / 16384
                dOffset = lOffset * cdADS8584SLSB_16Bits20V
                lbl_ADCsOffset.Text = dOffset.ToString("0.0000")
                lbl_ADCsGain.Text = dGain.ToString("0.0000")

            Case iFSPxxx_ExtSPI_x_ADCandUser_OFFSET_CHx
                ' Each channel holds the ADC offset plus the user offset in counts; the user offset is the difference.
                lstADCOffsets.Clear()
                For iChannel As Integer = 1 To 4
                    lstADCOffsets.Add(Convert.ToInt16(e.sData.Substring(12 - ((iChannel - 1) * 4), 4), 16))
                    CType(Me.Controls("tbo_UserOffsetCH" & iChannel.ToString("0")), TextBox).Text = ((lstADCOffsets(iChannel - 1) - lOffset) * cdADS8584SLSB_16Bits20V).ToString("0.0000")
                Next

            Case iFSPxxx_ExtSPI_x_ADCandUser_GAIN_CHx
                ' Each channel holds ADC gain x 10/11 x user gain x 16384; the user gain is taken back out.
                lstADCGains.Clear()
                For iChannel As Integer = 1 To 4
                    lstADCGains.Add(Convert.ToInt64(e.sData.Substring(12 - ((iChannel - 1) * 4), 4), 16))
                    lGain = lstADCGains(iChannel - 1)
                    If dGain <> 0 Then
                        CType(Me.Controls("tbo_UserGainCH" & iChannel.ToString("0")), TextBox).Text = (lGain / 16384 / dGain * 11 / 10).ToString("0.0000")
                    End If
                Next

            Case iFSPxxx_ExtSPI_x_ADC_OffsetGain + 2
                ' FSP117 (port 3) or FSP121 (port 4): the ADC signals, signed counts.
                If chk_LiveView.Checked = True Then
                    For iChannel As Integer = 1 To 4
                        CType(Me.Controls("lbl_ADCActInCH" & iChannel.ToString("0")), Label).Text = (Convert.ToInt16(e.sData.Substring(12 - ((iChannel - 1) * 4), 4), 16) * cdADS8584SLSB_16Bits20V).ToString("0.000")
                    Next
                End If

            Case iFSPxxx_ExtSPI_x_ADC_OffsetGain + 3
                ' FSP118 (port 3) or FSP122 (port 4): the signals after offset, gain and averaging.
                If chk_LiveView.Checked = True Then
                    For iChannel As Integer = 1 To 4
                        CType(Me.Controls("lbl_ScaledValueCH" & iChannel.ToString("0")), Label).Text = (Convert.ToInt16(e.sData.Substring(12 - ((iChannel - 1) * 4), 4), 16) * cdADS8584SLSB_16Bits20V).ToString("0.000")
                    Next
                End If
        End Select
    End Sub
#End Region

End Class
End Namespace
