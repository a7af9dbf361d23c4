' A module-level event hub: forms and controls call the Friend methods here, and these raise
' module events that other forms subscribe to, so sender and receiver never hold references to
' each other. Most methods pass sender and e through unchanged. The two send-buffer functions
' first check shared flags in ProjectWideVariables and return whether the request was raised.
' mod_Events_ForwardReadFSPData parses a received string into numbers before raising. The
' short-named wrappers at the end delegate to the prefixed methods, so both names reach the same
' handlers.
Namespace Power_Config_Advanced
Module mod_Events

    Friend Event evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)
    ''' <summary>
    ''' The event is raised when the device is open and no file is loading, or whenever a PARA text
    ''' file is being generated, which overrides the other two flags. For example, with the device
    ''' open and a file loading, the result is False and nothing is raised, so the caller can tell
    ''' the request was dropped.
    ''' </summary>
    Friend Function mod_Events_WriteIntoUSBSendBuffer(ByVal sRDWR As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal sFSPNr As String, Optional ByVal sFSPData As String = "") As Boolean
        If (ProjectWideVariables.bFT_DeviceOpen = True And ProjectWideVariables.bCurrentlyLoadingFile = False) Or _
                ProjectWideVariables.bGeneratingPARATextFile = True Then
            RaiseEvent evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer(Nothing, New ACU_Controls.USICommunication(sRDWR, iUSINr, iModuleNr, sFSPNr, sFSPData))
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Applies the same gate as the overload above, but forwards an already built USICommunication
    ''' and the caller's own sender.
    ''' </summary>
    Friend Function mod_Events_WriteIntoUSBSendBuffer(ByVal sender As System.Object, ByVal e As ACU_Controls.USICommunication) As Boolean
        If (ProjectWideVariables.bFT_DeviceOpen = True And ProjectWideVariables.bCurrentlyLoadingFile = False) Or _
            ProjectWideVariables.bGeneratingPARATextFile = True Then
            RaiseEvent evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer(sender, e)
            Return True
        Else
            Return False
        End If
    End Function

    '' Events from frm_MFU -----------------------------------------------------------------
    Friend Event evt_modEvents_To_frmTFT_Send_DAC_OffsetAndGain(ByVal sender As System.Object, _
                        ByVal e As MyFrmMFUtoFrmTFTEventArgs)
    Friend Sub mod_Events_Send_DAC_OffsetAndGain_To_frm_TFT(ByVal sender As System.Object, _
                                        ByVal e As MyFrmMFUtoFrmTFTEventArgs)
        RaiseEvent evt_modEvents_To_frmTFT_Send_DAC_OffsetAndGain(sender, e)
    End Sub

    '' Events from frm_Setup -----------------------------------------------------------------
    Friend Event evt_modEvents_To_ucMFUPSUData_SendDCCT_CorrFactors(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Raised with no sender and empty arguments, so handlers receive only the signal and must read
    ''' any values they need themselves.
    ''' </summary>
    Friend Sub mod_Events_Send_DCCT_CorrFactors_To_ucMFUPSUData()
        RaiseEvent evt_modEvents_To_ucMFUPSUData_SendDCCT_CorrFactors(Nothing, EventArgs.Empty)
    End Sub

    '' Events from ucDataLoggerMuxControl to frm_DataLogger -----------------------------------------------------------------
    Friend Event evt_modEvents_To_frmDataLogger_ucDataLoggerMuxControlSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Friend Sub mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent evt_modEvents_To_frmDataLogger_ucDataLoggerMuxControlSelectionChanged(sender, e)
    End Sub

    '' Events from frm_DataLogger to "all" (main task is to invoke any active window that it is time to fetch data) -----------------------------------------------------------------
    Friend Event evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' One RaiseEvent reaches every attached handler in turn, which lets several open windows be
    ''' prompted by a single call; with no handlers attached it does nothing.
    ''' </summary>
    Friend Sub mod_Event_Induce_frm_xxx_ToFetchDataFor_frmDataLogger(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger(sender, e)
    End Sub

    '' Events from frm_Setup to frm_MFU -----------------------------------------------------------------
    Friend Event evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Friend Sub mod_Events_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes(sender, e)
    End Sub

    Friend Event evt_modEvents_ForwardReadFSPData(ByVal sender As System.Object, ByVal e As MyUSIDataEventArgs)
    ''' <summary>
    ''' Fields are read at fixed positions as hex: character 0 is skipped, character 1 is the USI
    ''' number, character 2 the module number, and characters 3 to 4 the FSP number. For "R12A3"
    ''' followed by data, this gives USI 1, module 2 and FSP 163.
    ''' </summary>
    Friend Sub mod_Events_ForwardReadFSPData(ByVal sDataToBeDecoded As String)
        Dim USINrRcvd As Integer = Convert.ToInt32(sDataToBeDecoded.Substring(1, 1), 16)
        Dim ModuleNrRcvd As Integer = Convert.ToInt32(sDataToBeDecoded.Substring(2, 1), 16)
        Dim FSPNrRcvd As Integer = Convert.ToInt32(sDataToBeDecoded.Substring(3, 2), 16)
        ' The data runs from index 5 and leaves off the last three characters, so a 12-character
        ' string yields characters 5 to 8. A string of 8 characters gives empty data, shorter
        ' strings throw, and non-hex characters in positions 1 to 4 throw a FormatException.
        Dim FSPDataRcvd As String = sDataToBeDecoded.Substring(5, sDataToBeDecoded.Length - 8)
        RaiseEvent evt_modEvents_ForwardReadFSPData(Nothing, New MyUSIDataEventArgs(USINrRcvd, ModuleNrRcvd, FSPNrRcvd, FSPDataRcvd))
    End Sub

    Friend Event evt_modEvents_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(ByVal sender As System.Object, ByVal e As MyGenericEventArgs)
    Friend Sub mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(ByVal sfrmName As String)
        ' Only the form name varies between calls; the other constructor arguments are always the
        ' same fixed values.
        RaiseEvent evt_modEvents_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Nothing, New MyGenericEventArgs(False, -1, sfrmName, Nothing))
    End Sub

    ''' <summary>
    ''' This request and the completion event below are separate: nothing here ties one to the
    ''' other, so the receivers must pair them.
    ''' </summary>
    Friend Event evt_modEvents_frmFirmwareUpdate_StartUSIsRescan_On_frmSetup(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Friend Sub mod_Events_frmFirmwareUpdate_StartUSIsRescan_On_frmSetup(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent evt_modEvents_frmFirmwareUpdate_StartUSIsRescan_On_frmSetup(sender, e)
    End Sub

    Friend Event evt_modEvents_frmSetup_To_frmFirmwareUpdate_USIScanDone(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Friend Sub mod_Events_frmSetup_To_frmFirmwareUpdate_USIScanDone(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent evt_modEvents_frmSetup_To_frmFirmwareUpdate_USIScanDone(sender, e)
    End Sub
    '' Short names, as the decoders and forms of the older module versions call these ----------------------
    Friend Function WriteIntoUSBSendBuffer(ByVal sRDWR As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal sFSPNr As String, Optional ByVal sFSPData As String = "") As Boolean
        Return mod_Events_WriteIntoUSBSendBuffer(sRDWR, iUSINr, iModuleNr, sFSPNr, sFSPData)
    End Function
    Friend Sub ForwardReadFSPData(ByVal sDataToBeDecoded As String)
        mod_Events_ForwardReadFSPData(sDataToBeDecoded)
    End Sub
    Friend Sub Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(sender, e)
    End Sub
    Friend Sub ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(ByVal sfrmName As String)
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(sfrmName)
    End Sub
End Module
End Namespace
