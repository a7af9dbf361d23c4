' Gzip helpers and the two transfers of a compressed configuration file between this program and
' the device's flash over the FT USB handle. ReadCfgFromMFUFlash stops the shared
' BackGroundWorker, sends a read command and waits. It then takes the whole reply from the receive
' queue, checks its framing, status bytes and XOR checksum, and writes the data field as a .gz
' file that Decompress unpacks for loading. WriteXPC7FileIntoMFUFlash saves the current
' configuration and gzips it with Compress. It then sends a write command carrying the compressed
' length, followed by the raw bytes. Every read path ends in restartBackGroundWorker.
Imports System.IO
Imports System.IO.Compression
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Module mod_De_CompressFile

    Friend Sub Compress(ByVal fileToCompress As FileInfo)
        Using originalFileStream As FileStream = fileToCompress.OpenRead()
            ' Hidden files and files already ending in .gz are skipped, and then no output file is
            ' created.
            If ((File.GetAttributes(fileToCompress.FullName) And FileAttributes.Hidden) <> FileAttributes.Hidden) And (fileToCompress.Extension <> ".gz") Then
                ' The output name appends ".gz", so "a.xpc7" becomes "a.xpc7.gz", which is the
                ' naming Decompress reverses. File.Create overwrites an existing archive.
                Using compressedFileStream As FileStream = File.Create(fileToCompress.FullName & ".gz")
                    ' The GZipStream is disposed before the file stream it wraps, so its final
                    ' compressed block is written out before the file closes.
                    Using compressionStream As GZipStream = New GZipStream(compressedFileStream, CompressionMode.Compress)
                        originalFileStream.CopyTo(compressionStream)
                    End Using
                End Using
            End If
        End Using
    End Sub

    Friend Sub Decompress(ByVal fileToDecompress As FileInfo)
        Using originalFileStream As FileStream = fileToDecompress.OpenRead()
            Dim currentFileName As String = fileToDecompress.FullName
            ' Strips the last extension, so "C:\x\RbCfgFromFlash.xpc7.gz" with Extension ".gz"
            ' becomes "C:\x\RbCfgFromFlash.xpc7". An existing file of that name is overwritten.
            Dim newFileName As String = currentFileName.Remove(currentFileName.Length - fileToDecompress.Extension.Length)
            Using decompressedFileStream As FileStream = File.Create(newFileName)
                Using decompressionStream As GZipStream = New GZipStream(originalFileStream, CompressionMode.Decompress)
                    decompressionStream.CopyTo(decompressedFileStream)
                End Using
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Returns True only when a checksummed reply was saved and decompressed.
    ''' bFileOpendSuccessfully is assigned only when the file is also loaded.
    ''' </summary>
    Friend Function ReadCfgFromMFUFlash(ByVal bDontOpenCfgJustDownloadIt As Boolean, ByRef bFileOpendSuccessfully As Boolean) As Boolean
        Dim iIndex As Int32 = 0
        Dim iNumBytesRead As Integer = 0
        Dim FT_Request_Array(10) As Byte
        Dim FT_Request_Array_Data_Field(10) As Byte
        Dim FT_Request_Array_CheckSum_Field As Byte
        Dim sFT_Request_Array_CheckSum_Field As String
        Dim strTmp As String
        Dim sPathAndName As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

        sPathAndName += "\PowerConfigAdvanced"
        ReadCfgFromMFUFlash = False

        ' The worker is cancelled and events are pumped until it has stopped, so it is idle while
        ' this function writes to and reads from the device.
        frm_Main.BackGroundWorker.WorkerSupportsCancellation = True
        If (frm_Main.BackGroundWorker.IsBusy) Then
            frm_Main.BackGroundWorker.CancelAsync()
            While (frm_Main.BackGroundWorker.IsBusy)
                Application.DoEvents()
            End While
        End If

        'stop cycling...
        strTmp = Convert.ToChar(&H2) & "RD" & mod_Convert.mod_Convert_LongToHexString(0, 1) & mod_Convert.mod_Convert_LongToHexString(0, 1) & mod_Convert.mod_Convert_LongToHexString(251, 2) & Convert.ToChar(&H3)
        ' iIndex receives the count written. Every failure branch below restarts the worker and
        ' jumps to EndOfFunction with the result still False.
        FT_Status = FT_Write_String(FT_Handle, strTmp, strTmp.Length, iIndex)
        If (FT_Status <> FT_OK) Then
            ShowMsg("Reading compressed CFG file from MFU flash failed!" + vbCrLf + _
                    "Reason: Writing the read command via USB was unsuccessful." + vbCrLf + _
                    "FT error code: " & FT_Status.ToString("00"), ShowMsgImage.EX, "CFG file read action failed")
            restartBackGroundWorker()
            GoTo EndOfFunction
        End If

        ' The reply is not polled for. After this fixed 2000 ms wait, whatever is in the receive
        ' queue is treated as the complete answer.
        System.Threading.Thread.Sleep(2000)
        FT_Status = FT_GetQueueStatus(FT_Handle, FT_RxQ_Bytes)
        If (FT_Status <> FT_OK) Then
            ShowMsg("Reading compressed CFG file from MFU flash failed!" + vbCrLf + _
                    "Reason: It was not possible to determine the expected number of _bytes in the MFU response." + vbCrLf + _
                    "The MFU did not send any information in this regard within the permitted period of time after sending the request." + vbCrLf + _
                    "FT error code: " & FT_Status.ToString("00"), ShowMsgImage.EX, "CFG file read action failed")
            restartBackGroundWorker()
            GoTo EndOfFunction
        End If

        If (FT_RxQ_Bytes > 0) Then
            ' ReDim with the queue count as upper bound yields FT_RxQ_Bytes + 1 elements, one more
            ' than is read.
            ReDim FT_Request_Array(FT_RxQ_Bytes)
            FT_Status = FT_Read_Bytes(FT_Handle, FT_Request_Array(0), FT_RxQ_Bytes, iNumBytesRead)
            If (FT_Status <> FT_OK) Then
                ShowMsg("Reading compressed CFG file from MFU flash failed!" + vbCrLf + _
                        "Reason: Although the USB receive buffer is NOT empty, it was not possible to read the data it contained." + vbCrLf + _
                        "FT error code: " & FT_Status.ToString("00"), ShowMsgImage.EX, "CFG file read action failed")
                restartBackGroundWorker()
                GoTo EndOfFunction
            End If
        Else
            ShowMsg("Reading compressed CFG file from MFU flash failed!" + vbCrLf + _
                    "Reason: The USB receive buffer is EMPTY." + vbCrLf + _
                    "FT error code: " & FT_Status.ToString("00"), ShowMsgImage.EX, "CFG file read action failed")
            restartBackGroundWorker()
            GoTo EndOfFunction
        End If

        ' A valid frame starts with STX (&H2) and ends with ETX (&H3) at the last byte actually
        ' read.
        If (FT_Request_Array(0) = &H2 And FT_Request_Array(iNumBytesRead - 1) = &H3) Then
            ' Bytes 1 and 2 must both be the ASCII digit "0" (&H30).
            If (FT_Request_Array(1) <> &H30) Then
                ShowMsg("Reading compressed CFG file from MFU flash failed!" + vbCrLf + _
                        "Reason: Received USI number different from 0." + vbCrLf + _
                        "Received USI number: " & FT_Request_Array(1).ToString, ShowMsgImage.EX, _
                        "CFG file read action failed")
                restartBackGroundWorker()
                GoTo EndOfFunction
            End If

            If (FT_Request_Array(2) <> &H30) Then
                ShowMsg("Reading compressed CFG file from MFU flash failed!" + vbCrLf + _
                        "Reason: Received module number different from 0." + vbCrLf + _
                        "Received module number: " & FT_Request_Array(2).ToString, ShowMsgImage.EX, _
                        "CFG file read action failed")
                restartBackGroundWorker()
                GoTo EndOfFunction
            End If

            ' Byte 3 equal to ASCII NAK (&H15) means a refusal. The two following ASCII digits
            ' "39" are reported as an empty flash sector; any other pair is shown as an error
            ' code.
            If (FT_Request_Array(3) = &H15) Then
                If (FT_Request_Array(4) = &H33 And FT_Request_Array(5) = &H39) Then
                    ShowMsg("Reading compressed CFG file from MFU flash failed!" + vbCrLf + _
                            "Reason: None configuration file in the flash. Flash sector is empty.", ShowMsgImage.Information, "CFG file read action failed")
                Else
                    ShowMsg("Reading compressed CFG file from MFU flash failed!" + vbCrLf + _
                            "Reason: NACK Received." + vbCrLf + _
                            "Error code: " + FT_Request_Array(4).ToString + _
                            FT_Request_Array(5).ToString, ShowMsgImage.Information, "CFG file read action failed")
                End If
                restartBackGroundWorker()
                GoTo EndOfFunction
            End If

            ' The data field is the reply minus 8 framing bytes, copied from index 5. For a
            ' 108-byte reply that is 100 bytes, indices 5 to 104. The checksum is the XOR of the
            ' same bytes, starting from the Byte default of 0.
            ReDim FT_Request_Array_Data_Field(FT_RxQ_Bytes - 8 - 1)
            For Index = 0 To FT_RxQ_Bytes - 8 - 1
                FT_Request_Array_Data_Field(Index) = FT_Request_Array(Index + 5)
                FT_Request_Array_CheckSum_Field = CByte(FT_Request_Array_CheckSum_Field Xor FT_Request_Array(Index + 5))
            Next

            ' The checksum is rendered as two uppercase hex characters, so 0x0A becomes "0A".
            sFT_Request_Array_CheckSum_Field = Convert.ToString(FT_Request_Array_CheckSum_Field, 16).ToUpper
            If (sFT_Request_Array_CheckSum_Field.Length < 2) Then
                sFT_Request_Array_CheckSum_Field = "0" + sFT_Request_Array_CheckSum_Field
            End If

            ' The two hex characters are compared, as ASCII codes, to the bytes just before ETX.
            ' High digit at length-3, low at length-2, so "0A" must match &H30 then &H41.
            If ((AscW(sFT_Request_Array_CheckSum_Field(1)) = FT_Request_Array(iNumBytesRead - 2)) And _
                (AscW(sFT_Request_Array_CheckSum_Field(0)) = FT_Request_Array(iNumBytesRead - 3))) Then
                If Not System.IO.Directory.Exists(sPathAndName + "\ReadBackCfg") Then
                    My.Computer.FileSystem.CreateDirectory(sPathAndName + "\ReadBackCfg")
                End If
                ' Only the data field is stored, replacing any earlier read-back file.
                My.Computer.FileSystem.WriteAllBytes(sPathAndName + "\ReadBackCfg\RbCfgFromFlash.xpc7.gz", FT_Request_Array_Data_Field, False)
            Else
                ShowMsg("Reading compressed CFG file from MFU flash failed!" + vbCrLf + _
                        "Reason: CheckSum received is different from the expected one." + vbCrLf & _
                        1, "CFG file read action failed", _
                        ShowMsgImage.Information)
                restartBackGroundWorker()
                GoTo EndOfFunction
            End If
        Else
            ShowMsg("Reading compressed CFG file from MFU flash failed!" + vbCrLf + _
                    "Reason: No STX/ETX found" + vbCrLf & _
                    1, "CFG file read action failed", ShowMsgImage.Information)
            restartBackGroundWorker()
            GoTo EndOfFunction
        End If

        ' The device exchange is over, so the worker is restarted before the file work.
        restartBackGroundWorker()

        Dim info As New FileInfo(sPathAndName + "\ReadBackCfg\RbCfgFromFlash.xpc7.gz")
        If (info.Length > 0) Then
            mod_De_CompressFile.Decompress(info)

            ' In download-only mode the function returns True here without loading. The jump also
            ' skips the path reset below.
            If (bDontOpenCfgJustDownloadIt = False) Then
                bFileOpendSuccessfully = mod_XMLFileHandling.mod_XMLHandling_LoadXPC7File(sPathAndName + "\ReadBackCfg\RbCfgFromFlash.xpc7")
                ReadCfgFromMFUFlash = True
            Else
                ReadCfgFromMFUFlash = True
                GoTo EndOfFunction
            End If
        Else
            ShowMsg("None configuration file is stored inside the power converter. The connected modules forms will be displayed.", _
                    "", ShowMsgImage.Information)
        End If


        ' Clearing both path globals after a successful load makes WriteXPC7FileIntoMFUFlash go
        ' through the Save As branch rather than overwrite an earlier file.
        If bFileOpendSuccessfully Then
            ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit = String.Empty
            ProjectWideVariables.sXPC7File_PathAndName = String.Empty
        End If

EndOfFunction:
    End Function

    ''' <summary>
    ''' If the worker is busy, events are pumped until it finishes, and it is then started again.
    ''' The sub returns only once ProjectWideVariables.bFT_DeviceOpen is True.
    ''' </summary>
    Friend Sub restartBackGroundWorker()
        If (frm_Main.BackGroundWorker.IsBusy) Then
            While (frm_Main.BackGroundWorker.IsBusy)
                Application.DoEvents()
            End While
            frm_Main.BackGroundWorker.RunWorkerAsync()
        Else
            frm_Main.BackGroundWorker.RunWorkerAsync()
        End If

        While (ProjectWideVariables.bFT_DeviceOpen = False)
            Application.DoEvents()
        End While
    End Sub

    Friend Function WriteXPC7FileIntoMFUFlash() As Boolean
        Dim sTmp As String = String.Empty

        WriteXPC7FileIntoMFUFlash = False

        ' Both path globals must be set to save in place. Otherwise mnuFileSaveAsFkt is tried, and
        ' if it returns False the configuration goes to UnassignedConfiguration.xpc7.
        If (ProjectWideVariables.sXPC7File_PathAndName <> String.Empty And _
            ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit <> String.Empty) Then
            mod_XMLHandling_SaveXPC7File(ProjectWideVariables.sXPC7File_PathAndName)
        Else
            If (frm_Main.mnuFileSaveAsFkt() = False) Then
                sTmp = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\PowerConfigAdvanced\UnassignedConfiguration.xpc7"
                ' The auto-save flag is forced True for this one save and then restored to its
                ' previous value.
                Dim bTmp As Boolean = FriendGlobal_bAutoSaveConfigurationFile
                FriendGlobal_bAutoSaveConfigurationFile = True
                mod_XMLHandling_SaveXPC7File(sTmp)
                FriendGlobal_bAutoSaveConfigurationFile = bTmp
            End If
        End If

        ' The form stays disabled from here until the transfer has finished.
        mod_Functions.mod_Functions_Form_EnableTrue_DisableFalse(False)

        Dim fiInfo As FileInfo = New FileInfo(ProjectWideVariables.sXPC7File_PathAndName)
        Dim lOriginalFileLength As Int32 = fiInfo.Length
        Compress(fiInfo)

        Dim fiInfo_gz As FileInfo = New FileInfo(ProjectWideVariables.sXPC7File_PathAndName + ".gz")
        Dim lZippedFileLegth As Int64 = fiInfo_gz.Length

        ' The write command carries the compressed length, formatted by
        ' mod_Convert_LongToHexString with 8 as its second argument, so the device knows how many
        ' bytes follow.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP251_WriteCfgIntoFlash", mod_Convert_LongToHexString(lZippedFileLegth, 8))

        ' This pause separates the command from the payload, mirroring the 2000 ms wait in the
        ' read path.
        System.Threading.Thread.Sleep(2000)

        Dim DataStream As FileStream = File.Open(ProjectWideVariables.sXPC7File_PathAndName + ".gz", FileMode.Open)
        ' The upper bound is length - 1, so the buffer holds exactly the archive's bytes.
        Dim biBinary(lZippedFileLegth - 1) As Byte
        Dim iByteWritten As Int32 = 0
        Dim bWriteError As Boolean = False

        ' The archive is read in one call and sent in one FT_Write_Bytes call starting at element
        ' 0.
        DataStream.Read(biBinary, 0, lZippedFileLegth)
        FT_Status = FT_Write_Bytes(FT_Handle, biBinary(0), lZippedFileLegth, iByteWritten)

        If (FT_Status <> FT_OK) Then
            bWriteError = True
        End If

        If (bWriteError) Then
            ShowMsg("CFG file write action to the flash failed!", ShowMsgImage.Error, "Error!.")
        Else
            WriteXPC7FileIntoMFUFlash = True
        End If

        DataStream.Close()

        ' sTmp is non-empty only in the fallback branch. Clearing the path globals then keeps the
        ' unassigned file from being treated as the current configuration's location.
        If sTmp <> String.Empty Then
            ProjectWideVariables.sXPC7File_PathAndName = String.Empty
            ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit = String.Empty
        End If

        mod_Functions.mod_Functions_Form_EnableTrue_DisableFalse(True)
    End Function

End Module
End Namespace
