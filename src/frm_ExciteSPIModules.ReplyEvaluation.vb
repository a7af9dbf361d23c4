' Handles each reply to a module read request and uses the FSP number to decide what to do with
' it. A reply is accepted if it comes from the USI and module selected in the combo boxes. A reply
' from USI 0 and module 0 is also accepted, but only for FSP 1, 225, 242 or 250. Some FSPs only
' store the raw hex string in shared fields for other code of the form to read. Others decode the
' hex against the selected SPI port and update the status radios, the module-ID labels or the ADC
' labels.
Namespace Power_Config_Advanced
Partial Public Class frm_ExciteSPIModules
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Volts per count for a ±10 V range, about 0.000305. Hex "8000" becomes Int16 -32768, which
    ''' shows as -10.000000, and "7FFF" shows as 9.999695.
    ''' </summary>
    Private Const cdADS8584SLSB_16Bits20V As Double = 20 / 65536
    ''' <summary>
    ''' Volts per count for a 22 V span. A value of 0x4000 (16384) gives 5.500000.
    ''' </summary>
    Private Const cdADS8584SLSB_16Bits22V As Double = 22 / 65536

    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)
        ' VB And/Or do not short-circuit, so every comparison is evaluated, including the combo
        ' box conversions.
        If ((e.iUSINr = Convert.ToInt32(cbo_USINr.SelectedItem) And e.iModuleNr = Convert.ToInt32(cbo_ModuleNr.SelectedItem)) Or (e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 1) Or (e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 225) Or (e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 242) Or (e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 250)) Then
            Select Case e.iFSP
                Case 1
                    sMFU_FSP001_ModuleStatus_Data = e.sData
                Case 17
                    sFSP017_DataStorageStatus_Data = e.sData
                Case 18
                    sFSP018_DataStorageCfg_Data = e.sData
                Case 86                             'FSP 086
                    Dim sFSP086_ADCControlStatus_Data As UInt64 = Convert.ToUInt64(e.sData, 16)
                    ' The bit index is SelectedIndex + 16, so the first SPI port reads bit 16 and
                    ' the fourth reads bit 19.
                    chk_16xAverage_ADC.Checked = mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt64(sFSP086_ADCControlStatus_Data), cbo_SPIPort.SelectedIndex + 16)
                Case 95
                    sFSP095_ExtSPIEEPROMCfg_Data = e.sData
                Case 96
                    Dim iSPIPort As Integer = Convert.ToInt32(cbo_SPIPort.SelectedItem) - 1
                    ' The reply holds four 12-character blocks with port 4 first. Port 1 gives
                    ' iSPIPort 0 and offset 36, and port 4 gives offset 0, so the reply must be at
                    ' least 48 characters long.
                    Dim sSensorSPISingleCard_Data As String = e.sData.Substring((3 - iSPIPort) * 12, 12)
                    If (rdo_SlaveConnected.Checked = True) Then
                        lbl_CurrentModuleID.Text = sSensorSPISingleCard_Data.Substring(0, 2)
                        ' The two-character ID is parsed as hex, and one is added before it is
                        ' passed on.
                        Set_lbl_x_ConnectedModule(lbl_CurrentlyConnectedModule, Convert.ToInt32(lbl_CurrentModuleID.Text, 16) + 1)
                        Dim iSPIPortToTest As Integer = cbo_SPIPort.SelectedIndex + 1
                        ' Calibration controls and the Write button are only reset while no
                        ' calibration is running, so a running calibration is left undisturbed.
                        If (iADCCalibrationState = 0) Then
                            ' 3.ToString("00") gives "03". Calibration is enabled only for module
                            ' ID "03" on port 3 or 4.
                            If ((lbl_CurrentModuleID.Text = 3.ToString("00")) And ((iSPIPortToTest = 3) Or (iSPIPortToTest = 4))) Then
                                Init_CalibrationControls(True)
                            Else
                                Init_CalibrationControls(False)
                            End If
                            btn_Write.Enabled = True
                        End If
                        lbl_CurrentModuleVersion.Text = sSensorSPISingleCard_Data.Substring(2, 2)
                        lbl_SerialNumber.Text = sSensorSPISingleCard_Data.Substring(4, 8)
                    Else
                        lbl_CurrentModuleID.Text = "None"
                        lbl_CurrentModuleVersion.Text = "None"
                        lbl_SerialNumber.Text = "Not available"
                        lbl_CurrentlyConnectedModule.Text = "Not available"
                        btn_Write.Enabled = False
                        Init_CalibrationControls(False)
                    End If
                    ' The flag is set in both branches, which marks the ID read as answered even
                    ' when no slave is connected.
                    bFSP096_ExtSPI_ID_Read = True
                Case 106
                    Dim uFSP106_ExtSPIStatus_Value As UInt64 = Convert.ToUInt64(e.sData, 16)
                    Dim bWriteCommand As Boolean = False
                    ' If bit 16 is set, the per-port bits are ignored and all four indicators are
                    ' cleared.
                    If (mod_Functions_CheckIfSpecificBitIsSet(uFSP106_ExtSPIStatus_Value, 16) = False) Then
                        ' For selected port p (1 to 4), the bits are p+7 for not connected
                        ' (inverted), p+11 for trip line, p+3 for busy and p-1 for EEPROM write.
                        ' Port 1 therefore reads bits 8, 12, 4 and 0, and port 4 reads bits 11,
                        ' 15, 7 and 3.
                        If (mod_Functions_CheckIfSpecificBitIsSet(uFSP106_ExtSPIStatus_Value, Convert.ToInt32(cbo_SPIPort.SelectedItem) + 7)) Then
                            rdo_SlaveConnected.Checked = False
                        Else
                            rdo_SlaveConnected.Checked = True
                        End If
                        If (mod_Functions_CheckIfSpecificBitIsSet(uFSP106_ExtSPIStatus_Value, Convert.ToInt32(cbo_SPIPort.SelectedItem) + 11)) Then
                            rdo_IncommingTripLineFromSPI.Checked = True
                        Else
                            rdo_IncommingTripLineFromSPI.Checked = False
                        End If
                        If (mod_Functions_CheckIfSpecificBitIsSet(uFSP106_ExtSPIStatus_Value, Convert.ToInt32(cbo_SPIPort.SelectedItem) + 3)) Then
                            rdo_SPIPortBusy.Checked = True
                        Else
                            rdo_SPIPortBusy.Checked = False
                        End If
                        If (mod_Functions_CheckIfSpecificBitIsSet(uFSP106_ExtSPIStatus_Value, Convert.ToInt32(cbo_SPIPort.SelectedItem) - 1)) Then
                            rdo_EEPROMWriteInProgress.Checked = True
                        Else
                            rdo_EEPROMWriteInProgress.Checked = False
                        End If
                    Else
                        rdo_SlaveConnected.Checked = False
                        rdo_EEPROMWriteInProgress.Checked = False
                        rdo_SPIPortBusy.Checked = False
                        rdo_IncommingTripLineFromSPI.Checked = False
                    End If
                    ' The raw string is stored whatever state was decoded above.
                    sFSP106_ExtSPIStatus_Data = e.sData
                Case 115, 119
                    ' Convert.ToInt16 with base 16 reads the four hex digits as two's complement,
                    ' so offsets can be negative.
                    lbl_Offset_ADCs_Programmed.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * cdADS8584SLSB_16Bits20V).ToString("00.000000")
                    ' Gain is read unsigned through Int64 and divided by 16384, so 0x4000 gives
                    ' 1.000000 and 0xFFFF gives 3.999939.
                    lbl_Gain_ADCs_Programmed.Text = Convert.ToDouble(Convert.ToInt64(e.sData.Substring(4, 4), 16) / 16384.0).ToString("00.000000")
                ' These replies are accepted but not used.
                Case 116, 120       'Do nothing
                Case 117, 121
                    If (chk_LiveView_ADCx.Checked = True) Then
                        ' The first four hex digits belong to ADC4 and the last four to ADC1, so
                        ' the labels are filled in reverse order.
                        lbl_LiveView_RawADC4.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * cdADS8584SLSB_16Bits20V).ToString("00.000000")
                        lbl_LiveView_RawADC3.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * cdADS8584SLSB_16Bits20V).ToString("00.000000")
                        lbl_LiveView_RawADC2.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * cdADS8584SLSB_16Bits20V).ToString("00.000000")
                        lbl_LiveView_RawADC1.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * cdADS8584SLSB_16Bits20V).ToString("00.000000")
                    End If
                Case 118, 122
                    If (chk_LiveView_ADCx.Checked = True) Then
                        ' Corrected values use the 22 V scale, while raw values use the 20 V
                        ' scale.
                        lbl_LiveView_CorrectedADC4.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * cdADS8584SLSB_16Bits22V).ToString("00.000000")
                        lbl_LiveView_CorrectedADC3.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * cdADS8584SLSB_16Bits22V).ToString("00.000000")
                        lbl_LiveView_CorrectedADC2.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * cdADS8584SLSB_16Bits22V).ToString("00.000000")
                        lbl_LiveView_CorrectedADC1.Text = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * cdADS8584SLSB_16Bits22V).ToString("00.000000")
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP225_SW_HighSpeedStream_Synchronized")
                    sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = e.sData
                Case mod_Convert_FSPStringIntoInteger("FSP242_SW_CPU_Status")
                    sMFU_FSP242_CPUStatus_Data = e.sData
                Case mod_Convert_FSPStringIntoInteger("FSP250_NIOS_SW_Version")
                    ' Only digits and dots are kept, so "V1.23" becomes "1.23".
                    Dim sTemp As String = System.Text.RegularExpressions.Regex.Replace(e.sData, "[^\d.]+", String.Empty)
                    ' If parsing fails, TryParse sets dNiosSWVersion to 0.
                    Double.TryParse(sTemp, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dNiosSWVersion)
            End Select
        End If
    End Sub
End Class
End Namespace
