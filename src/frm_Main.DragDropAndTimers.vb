Imports System.IO

Namespace Power_Config_Advanced
Partial Friend Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    ''' <summary>
    ''' Only files are accepted; what is dropped is loaded in frm_Main_DragDrop.
    ''' </summary>
    Private Sub frm_Main_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' A dropped configuration or report file is loaded like the file PCA was started with. Only the first
    ''' dropped file is taken.
    ''' </summary>
    Private Sub frm_Main_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim sDroppedFiles() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())

        If sDroppedFiles IsNot Nothing AndAlso sDroppedFiles.Length > 0 Then
            If EventuallyDisplayTheSaveDialogBeforeOpenNewFile() = True Then
                FriendGlobal_DragAndDrop = True
                FileLoad_DoWork(sDroppedFiles(0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every 100 ms: the opened file names, the auto save of the configuration file, the state of the USB
    ''' connection and its sending buffer, and the progress bar of the parameter sending.
    ''' </summary>
    Private Sub Timer100ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick
        Dim iEntriesInUSBSendingBuffer As Integer

        '---- Opened files
        If ProjectWideVariables.sXPC7File_PathAndName = String.Empty Then
            lbl_OpenedConfigFileName.Text = "(XPC7): None"
        Else
            lbl_OpenedConfigFileName.Text = "(XPC7): " & ProjectWideVariables.sXPC7File_PathAndName
        End If
        lbl_OpenedReportFileName.Visible = ProjectWideVariables.sXREPFile_PathAndName <> String.Empty
        lbl_OpenedReportFileName.Text = "(XREP): " & ProjectWideVariables.sXREPFile_PathAndName
        lbl_OpenedXTSTFileName.Visible = ProjectWideVariables.sXTSTFile_PathAndName <> String.Empty
        lbl_OpenedXTSTFileName.Text = "(XTST): " & ProjectWideVariables.sXTSTFile_PathAndName

        '---- Auto save of the configuration file (time set in the settings)
        If FriendGlobal_bAutoSaveConfigurationFile Then
            lbl_AutoSaveStatus.Text = "AutoSave = On"
            iAutoFileSaveCounter += 1
            If iAutoFileSaveCounter >= FriendGlobal_iAutoSaveTimeInSeconds * 10 Then
                iAutoFileSaveCounter = 0
                If ProjectWideVariables.iUnsavedChanges <> 0 And Path.GetExtension(ProjectWideVariables.sXPC7File_PathAndName).ToLower = ".xpc7" Then
                    mod_XMLFileHandling.mod_XMLHandling_SaveXPC7File(ProjectWideVariables.sXPC7File_PathAndName)
                End If
            End If
        Else
            lbl_AutoSaveStatus.Text = "AutoSave = Off"
            iAutoFileSaveCounter = 0
        End If

        '---- USB connection and sending buffer
        iEntriesInUSBSendingBuffer = (FriendGlobal_iUSBSendingBufferWriteInIndex - FriendGlobal_iUSBSendingBufferReadOutIndex + ciUSBSendingBufferMaxEntries) Mod ciUSBSendingBufferMaxEntries
        If Not ProjectWideVariables.bFT_DeviceOpen Then
            lbl_PCA_MFU_USBCommunicationStatus.Text = "USB: not connected"
            lbl_PCA_MFU_USBCommunicationStatus.BackColor = SystemColors.Control
            iUSBSendingBufferTimeOutCounter = 0
        ElseIf iEntriesInUSBSendingBuffer = 0 Then
            lbl_PCA_MFU_USBCommunicationStatus.Text = "USB: connected, sending buffer empty"
            lbl_PCA_MFU_USBCommunicationStatus.BackColor = SystemColors.Control
            iUSBSendingBufferTimeOutCounter = 0
        Else
            ' The USB background worker sets the counter back to 0 with every entry it sends, so it only grows
            ' while the buffer does not move.
            iUSBSendingBufferTimeOutCounter += 1
            lbl_PCA_MFU_USBCommunicationStatus.Text = "USB: connected, sending buffer " & FriendGlobal_iUSBSendingBufferFilledInPercent.ToString & "% (" & iEntriesInUSBSendingBuffer.ToString & " entries)"
            If iUSBSendingBufferTimeOutCounter >= ciSendingDataTimeoutCounterInSecondsMax * 10 Then
                iUSBSendingBufferTimeOutCounter = 0
                If Not bDontShowFurtherRetryMessages Then
                    ' Asked only once a session: No keeps the data and stops asking. The timer waits while the
                    ' message is open, so no second message comes on top of it.
                    Timer100ms.Enabled = False
                    If ShowMessage.ShowMessage.ShowMsg("The USB sending buffer could not be sent for " & ciSendingDataTimeoutCounterInSecondsMax.ToString & " seconds.",
                                                       "Click YES to clear the USB sending buffer." & vbNewLine & "Click NO to keep on trying (this message will not be shown again).",
                                                       ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YES_NO, ShowMessage.ShowMsgDefaultButton.Button1,
                                                       "USB sending time-out") = Windows.Forms.DialogResult.Yes Then
                        mnuUSB_ClearUSBSendingBuffer_Click(Me, EventArgs.Empty)
                    Else
                        bDontShowFurtherRetryMessages = True
                    End If
                    Timer100ms.Enabled = True
                End If
            ElseIf iUSBSendingBufferTimeOutCounter >= ciSendingDataTimeoutCounterInSecondsShowWarning * 10 Then
                lbl_PCA_MFU_USBCommunicationStatus.BackColor = Color.LightSalmon
            End If
        End If

        '---- SendParameters is done once everything has left the sending buffer: its progress bar closes
        If Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer AndAlso iEntriesInUSBSendingBuffer = 0 Then
            FriendGlobal_bMFUFlashProgrammingActive = False
            If frm_MainProgressBar_evts IsNot Nothing Then
                Dim frmProgressBar As frm_ProgressBar = frm_MainProgressBar_evts
                frm_MainProgressBar_evts = Nothing
                frmProgressBar.Dispose()     ' not Close(): that is a user's close, which asks "Do you really want to abort?"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts ticks only; SendParameters compares the count with its limit while it waits for an answer.
    ''' </summary>
    Private Sub tm_DeadManTimeOutTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm_DeadManTimeOutTimer.Tick
        iDeadManCounter += 1
    End Sub

    ''' <summary>
    ''' The user closed the progress bar of the parameter sending: the parameters not sent yet are dropped.
    ''' </summary>
    Private Sub frm_MainProgressBar_evts_evt_frm_ProgressBar_Closed(ByVal sender As Object, ByVal e As ProgressBarEventArgs) Handles frm_MainProgressBar_evts.evt_frm_ProgressBar_Closed
        bProgressBarClosedManually = e.bShowWarningBeforeClose
        ' Clearing the WithEvents field also detaches this handler from the closed bar.
        frm_MainProgressBar_evts = Nothing
        If bProgressBarClosedManually Then
            mnuUSB_ClearUSBSendingBuffer_Click(Me, EventArgs.Empty)
        End If
    End Sub

#End Region

End Class
End Namespace
