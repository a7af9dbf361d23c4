Namespace Power_Config_Advanced
Partial Friend Class frm_FPGA_QuD_7_0
    Inherits System.Windows.Forms.Form

#Region "Refresh check boxes and live view"

    ''' <summary>
    ''' Shared by the refresh check boxes of the gaugeable values: green while the values are read
    ''' on every timer tick, coral while they are not.
    ''' </summary>
    Private Sub chk_RefreshGaugeableValues_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ADC128S022_RefreshGaugeableValues.CheckedChanged, chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues.CheckedChanged, chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues.CheckedChanged, chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        If chk.Checked Then
            chk.BackColor = Color.LightGreen
            chk.Text = "Refresh enabled"
        Else
            chk.BackColor = Color.LightCoral
            chk.Text = "Refresh disabled"
        End If
    End Sub

    ''' <summary>
    ''' Reads the gaugeable values whose refresh check box is set, while the USB device is open and
    ''' no parameters are being written; the decoder (mod_USIDecoder_FPGAQuD_7_0) shows the replies.
    ''' </summary>
    Private Sub Timer100ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick
        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0
            Else
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                Exit Sub
            End If
            If Me.WindowState <> FormWindowState.Minimized Then
                If chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues.Checked Then
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_OnBoard_ADC7606_CH1_CH4", "")
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_OnBoard_ADC7606_CH5_CH8", "")
                End If
                If chk_ADC128S022_RefreshGaugeableValues.Checked Then
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_ADC128S022_CH0_CH3", "")
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_ADC128S022_CH4_CH7", "")
                End If
                If chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues.Checked Then
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_QuA_2_QuD_Pins", "")
                End If
                If chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues.Checked Then
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_OnExternalBoard_DAC_Switches", "")
                End If
            End If

            ' EEPROM programming (btn_WriteEEPROM), as uc_ADCCalibration programs the module flash: each FSP043
            ' step waits until FSP044 reports bit 0 (image ready), which the decoder hands to the form.
            Select Case iWriteEEPROMState
                Case enum_WriteEEPROMState.Idle
                    ' Do not do anything
                Case enum_WriteEEPROMState.Read_FSP044_FSP_Image_Status
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP044_FSP_Image_Status", "")
                    iWriteEEPROMState = enum_WriteEEPROMState.Is_FSP044_FSP_Image_Status_Bit0_FSPImgReady_Set
                Case enum_WriteEEPROMState.Is_FSP044_FSP_Image_Status_Bit0_FSPImgReady_Set
                    iWriteEEPROMState = If(FriendClass_bFSP044_FSPImgReady, iWriteEEPROMNextState, enum_WriteEEPROMState.Read_FSP044_FSP_Image_Status)
                Case enum_WriteEEPROMState.InitFSPImgGen
                    WriteFSP043_FSP_Image_Generator("000000", enum_WriteEEPROMState.BulkErase)
                Case enum_WriteEEPROMState.BulkErase
                    WriteFSP043_FSP_Image_Generator("000004", enum_WriteEEPROMState.InitWriteProcess)
                Case enum_WriteEEPROMState.InitWriteProcess
                    WriteFSP043_FSP_Image_Generator("00" & mod_Convert_LongToHexString(iWriteEEPROMFSPNr, 2) & "00", enum_WriteEEPROMState.WriteProcess_Set_FSPImgMakeImage_Bit)
                Case enum_WriteEEPROMState.WriteProcess_Set_FSPImgMakeImage_Bit
                    WriteFSP043_FSP_Image_Generator("00" & mod_Convert_LongToHexString(iWriteEEPROMFSPNr, 2) & "02", enum_WriteEEPROMState.WriteProcess_Clr_FSPImgMakeImage_Bit)
                Case enum_WriteEEPROMState.WriteProcess_Clr_FSPImgMakeImage_Bit
                    ' FSP070 to FSP073 one after the other, then the image is loaded into the EEPROM.
                    WriteFSP043_FSP_Image_Generator("00" & mod_Convert_LongToHexString(iWriteEEPROMFSPNr, 2) & "00", If(iWriteEEPROMFSPNr < 73, enum_WriteEEPROMState.InitWriteProcess, enum_WriteEEPROMState.LoadFlashData))
                    iWriteEEPROMFSPNr = iWriteEEPROMFSPNr + 1
                Case enum_WriteEEPROMState.LoadFlashData
                    WriteFSP043_FSP_Image_Generator("000001", enum_WriteEEPROMState.Done)
                Case enum_WriteEEPROMState.Done
                    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP043_FSP_Image_Generator", "000000")
                    iWriteEEPROMState = enum_WriteEEPROMState.Idle
                    ' The timer is off while the message box is open, so that no tick comes in meanwhile.
                    Timer100ms.Enabled = False
                    ShowMessage.ShowMessage.ShowMsg("The FSP070 to FSP073 image was successfully saved inside the module EEPROM.", ShowMessage.ShowMsgImage.Info, "Write EEPROM")
                    Timer100ms.Enabled = True
            End Select
        End If
    End Sub

#End Region

#Region "FSP084 QuD to QuA pins, FSP088 external board DAC outputs"

    Private Sub btn_FSP084_Read_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_FSP084_Read.Click
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_QuD_2_QuA_Pins", "")
    End Sub

    ''' <summary>
    ''' Sets or clears the pin's bit (the last digit of the check box name) in FSP084. While the form
    ''' still takes the read-back values (FriendClass_bImStillInitializing), nothing is written.
    ''' </summary>
    Private Sub chk_FSP084_QuD_2_QuA_PinX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_FSP084_QuD_2_QuA_Pin0.CheckedChanged, chk_FSP084_QuD_2_QuA_Pin1.CheckedChanged, chk_FSP084_QuD_2_QuA_Pin2.CheckedChanged, chk_FSP084_QuD_2_QuA_Pin3.CheckedChanged, chk_FSP084_QuD_2_QuA_Pin4.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        If FriendClass_bImStillInitializing Then Exit Sub
        chk.BackColor = If(chk.Checked, Color.LightGreen, Color.LightCoral)
        mod_General_GenericFSP_BitManipulation(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_QuD_2_QuA_Pins", CInt(mod_Functions_StringRight(chk.Name, 1)), chk.Checked)
    End Sub

    Private Sub btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP.Click
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_OnExternalBoard_DAC_Outputs", "")
    End Sub

    ''' <summary>
    ''' Channel n (the last digit of the check box name) is bit n-1 of FSP088, as the decoder reads it.
    ''' </summary>
    Private Sub chk_FSP088_OnExternalBoard_DAC_Outputs_CHx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.CheckedChanged, chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.CheckedChanged, chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.CheckedChanged, chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.CheckedChanged, chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.CheckedChanged, chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.CheckedChanged, chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.CheckedChanged, chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        If FriendClass_bImStillInitializing Then Exit Sub
        chk.BackColor = If(chk.Checked, Color.LightGreen, Color.LightCoral)
        mod_General_GenericFSP_BitManipulation(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_OnExternalBoard_DAC_Outputs", CInt(mod_Functions_StringRight(chk.Name, 1)) - 1, chk.Checked)
    End Sub

#End Region

#Region "Read buttons"

    ''' <summary>
    ''' Writes the data source of the four external board DACs in the layout the decoder reads back:
    ''' two zero digits, then one hex digit each for DAC4, DAC3, DAC2 and DAC1.
    ''' </summary>
    Private Sub btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_Dt2DAC_OnExternalBoard_Sel", "00" & _
                                          muxCtrl_OnExternalBoard_DAC4.f_sMuxSelectedIndexAsHexValue() & _
                                          muxCtrl_OnExternalBoard_DAC3.f_sMuxSelectedIndexAsHexValue() & _
                                          muxCtrl_OnExternalBoard_DAC2.f_sMuxSelectedIndexAsHexValue() & _
                                          muxCtrl_OnExternalBoard_DAC1.f_sMuxSelectedIndexAsHexValue())
    End Sub

    Private Sub btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel.Click
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_Dt2DAC_OnExternalBoard_Sel", "")
    End Sub

    Private Sub btn_Read_FSP067_DataAcquisition_Status_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Read_FSP067_DataAcquisition_Status.Click
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_DataAcquisition_Status", "")
    End Sub

    Private Sub btn_Read_FSP068_RingBufferData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Read_FSP068_RingBufferData.Click
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP068_RingBufferData", "")
    End Sub

    Private Sub btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs.Click
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_OnCarrierBoard_DAC1ThrsVal", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_OnCarrierBoard_DAC2ThrsVal", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_OnCarrierBoard_DAC3ThrsVal", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_OnCarrierBoard_DAC4ThrsVal", "")
    End Sub

#End Region

#Region "On carrier board DAC thresholds"

    ''' <summary>
    ''' Writes the four on carrier board DAC thresholds (FSP070 to FSP073) in the form the decoder reads them
    ''' back: five hex digits of 5 V / (2^20 - 1); the boxes may carry the "V" the read-back shows.
    ''' </summary>
    Private Sub btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs.Click
        Dim atbo_Threshold() As TextBox = {tbo_FSP070_OnCarriereBoard_DAC1ThrsVal, tbo_FSP071__OnCarriereBoard_DAC2ThrsVal, tbo_FSP072__OnCarriereBoard_DAC3ThrsVal, tbo_FSP073__OnCarriereBoard_DAC4ThrsVal}
        Dim asFSP() As String = {"FSP070_OnCarrierBoard_DAC1ThrsVal", "FSP071_OnCarrierBoard_DAC2ThrsVal", "FSP072_OnCarrierBoard_DAC3ThrsVal", "FSP073_OnCarrierBoard_DAC4ThrsVal"}
        For iDAC As Integer = 0 To 3
            Dim dThreshold As Double = mod_Convert_StringToDouble(atbo_Threshold(iDAC).Text.Replace("V", ""))
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, asFSP(iDAC), _
                                              mod_Convert_LongToHexString(CLng(dThreshold * (2 ^ 20 - 1) / 5), 5))
        Next
    End Sub

    ''' <summary>
    ''' Sets or clears bit 0 of FSP083 (on carrier board DAC threshold configuration), as the FSP066 check boxes do
    ''' with their bits.
    ''' </summary>
    Private Sub chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.CheckedChanged
        mod_General_GenericFSP_BitManipulation(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Bit0_OnBoardDACThrsConfig", 0, chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.Checked)
        chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.BackColor = If(chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig.Checked, Color.LightGreen, Color.LightCoral)
    End Sub

#End Region

#Region "EEPROM"

    ''' <summary>
    ''' The steps of the EEPROM programming in Timer100ms_Tick, in the order of uc_ADCCalibration's flash
    ''' programming: InitFSPImgGen (000000), BulkErase (000004), for each of FSP070 to FSP073 "00" + its number
    ''' in two hex digits + 00, 02, 00, LoadFlashData (000001), then Done (000000).
    ''' </summary>
    Private Enum enum_WriteEEPROMState
        Idle
        Read_FSP044_FSP_Image_Status
        Is_FSP044_FSP_Image_Status_Bit0_FSPImgReady_Set
        InitFSPImgGen
        BulkErase
        InitWriteProcess
        WriteProcess_Set_FSPImgMakeImage_Bit
        WriteProcess_Clr_FSPImgMakeImage_Bit
        LoadFlashData
        Done
    End Enum

    Private iWriteEEPROMState As Integer = 0
    Private iWriteEEPROMNextState As Integer = 0
    Private iWriteEEPROMFSPNr As Integer = 0

    Private Sub btn_WriteEEPROM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteEEPROM.Click
        iWriteEEPROMFSPNr = 70
        iWriteEEPROMState = enum_WriteEEPROMState.InitFSPImgGen
    End Sub

    ''' <summary>
    ''' Writes one step into FSP043 and waits for the image ready bit (cleared here, once a step, as uc_ADCCalibration
    ''' does) before going on with iNextState.
    ''' </summary>
    Private Sub WriteFSP043_FSP_Image_Generator(ByVal sData As String, ByVal iNextState As Integer)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP043_FSP_Image_Generator", sData)
        FriendClass_bFSP044_FSPImgReady = False
        iWriteEEPROMState = enum_WriteEEPROMState.Read_FSP044_FSP_Image_Status
        iWriteEEPROMNextState = iNextState
    End Sub

#End Region

#Region "FSP066 and FSP069 data acquisition"

    ''' <summary>
    ''' Writes the data acquisition configuration: FSP069 takes the RAM locations per channel (six hex
    ''' digits); FSP066 takes the storage source (bit 44) and tripline emulator (bit 43) flags above
    ''' the pre-trigger location (bits 16 to 39) and the number of skippable values (bits 0 to 15).
    ''' </summary>
    Private Sub btn_Write_FSP066_and_FSP069_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Write_FSP066_and_FSP069.Click
        Dim lFlags As Long = 0
        If chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.Checked Then lFlags = lFlags + 16
        If chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.Checked Then lFlags = lFlags + 8

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_RAM_LocProCh", _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_FSP069_RAM_LocProCh.Text), 6))
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DataAcquisition_Cfg", _
                                          mod_Convert_LongToHexString(lFlags, 2) & _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_FSP066_lbl_FSP066_preTrigLocNr.Text), 6) & _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_FSP066_nrSkippableValues.Text), 4))
    End Sub

#End Region

End Class
End Namespace
