Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' Tools>Firmware Update (frm_FirmwareUpdate) opened from the main window as in the program. The requests are taken where
' the program hands them to the USB send buffer; the MFU (USI 0, module 0) and the module at USI 1, module 1 answer them
' as the devices would, through the program's decoder. The program's own timers run the update.
Public Class FirmwareUpdateTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "PCA_FirmwareUpdateTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly lstRequests As New List(Of ACU_Controls.USICommunication)
    Private WithEvents tmDevice As New System.Windows.Forms.Timer With {.Interval = 100}
    Private iRequestsAnswered As Integer
    ' The module's remote update status (FSP040) and the states its flash goes through after an FSP041 command.
    Private sRemoteUpdateStatus As String = "00"
    Private ReadOnly queRemoteUpdateStatus As New Queue(Of String)
    Private ReadOnly swUpdate As New Stopwatch
    Private bGaveUp As Boolean

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        TestProgram.OpenMainWindowOnce()
        mod_Functions.mod_Functions_ClearAllModuleInfosForALLModules()
        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
        tmDevice.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmDevice.Dispose()
        RemoveHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
        Dim frmUpdate As Form = mod_Functions.mod_Functions_FormSelect("frm_FirmwareUpdate")
        ' "Save changes in .xudt file before closing?": Exit without saving.
        If frmUpdate IsNot Nothing Then MFUFamilyTests.Answering(DialogResult.No, Sub() frmUpdate.Close())
        TestProgram.CloseMainWindow()
        mod_Functions.mod_Functions_ClearAllModuleInfosForALLModules()
        Directory.Delete(sFolder, True)
    End Sub

    Private Sub RecordRequest(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)
        lstRequests.Add(e)
    End Sub

    Private Sub tmDevice_Tick(sender As Object, e As EventArgs) Handles tmDevice.Tick
        ' A stuck update is ended by an error inside its own wait loop, which the update reports as failed.
        If swUpdate.ElapsedMilliseconds > 60000 And Not bGaveUp Then
            bGaveUp = True
            Throw New TimeoutException("The firmware update did not end within 60 s.")
        End If
        While iRequestsAnswered < lstRequests.Count
            Dim r As ACU_Controls.USICommunication = lstRequests(iRequestsAnswered)
            iRequestsAnswered += 1
            Select Case r.sRDWR & r.sFSPNr.Substring(0, 6)
                Case "RDFSP242" : MFUFamilyTests.HandReplyOf(0, 0, &HF2, "00000000")                  ' the power converter is off
                Case "RDFSP234" : MFUFamilyTests.HandReplyOf(0, 0, &HEA, New String("0"c, 24))      ' no modules after the rescan
                Case "RDFSP000" : MFUFamilyTests.HandReplyOf(0, 0, 0, "0000004711010001000000010124070000010124001000000MFU       ")
                Case "RDFSP045" : MFUFamilyTests.HandReplyOf(1, 1, &H2D, "101000000000")              ' flash start address 101000
                Case "RDFSP046" : MFUFamilyTests.HandReplyOf(1, 1, &H2E, New String("0"c, 19) & "300") ' the application image runs
                Case "WRFSP041"
                    ' Erase: busy, then done; programming: ready to receive; the NOP after the data: done.
                    If r.sOptFSPData = "02" Then queRemoteUpdateStatus.Enqueue("04") : queRemoteUpdateStatus.Enqueue("00")
                    If r.sOptFSPData = "04" Then queRemoteUpdateStatus.Enqueue("01")
                    If r.sOptFSPData = "00" And sRemoteUpdateStatus = "01" Then queRemoteUpdateStatus.Enqueue("00")
                Case "RDFSP040"
                    If queRemoteUpdateStatus.Count > 0 Then sRemoteUpdateStatus = queRemoteUpdateStatus.Dequeue()
                    MFUFamilyTests.HandReplyOf(1, 1, &H28, sRemoteUpdateStatus & "000000")
            End Select
        End While
    End Sub

    <Fact>
    Public Sub ModuleUpdateWithAnRbfFileSendsTheFileAndCompletes()
        ' 600 bytes: three FSP042 blocks of 256 bytes, the last one filled up with FF.
        Dim sRbfFile As String = Path.Combine(sFolder, "icm3.rbf")
        Dim abFile(599) As Byte
        Call New Random(27).NextBytes(abFile)
        File.WriteAllBytes(sRbfFile, abFile)
        FriendGlobal_strctModuleInfo(1, 1).Connected.iPCAModuleTypeNumber = enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_0
        FriendGlobal_strctModuleInfo(1, 1).Connected.sPCADescriptionLong = "ICM III 7.0"

        DirectCast(mod_Functions.mod_Functions_FormSelect("frm_Main"), frm_Main).mnuTools_FWUpdate.PerformClick()
        Dim frmUpdate As frm_FirmwareUpdate = DirectCast(mod_Functions.mod_Functions_FormSelect("frm_FirmwareUpdate"), frm_FirmwareUpdate)
        ' A double click on the module picks its file.
        Dim tnModule As TreeNode = frmUpdate.tv_ConectedModules.Nodes.Find("1-1", True).Single()
        frmUpdate.tv_ConectedModules.SelectedNode = tnModule
        MFUFamilyTests.Answering(DialogResult.OK, Sub() GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frmUpdate.tv_ConectedModules, New Object() {New TreeNodeMouseClickEventArgs(tnModule, MouseButtons.Left, 2, 0, 0)}), sRbfFile)

        ' Update, and Yes to the list of files. The update runs inside this loop's message pumping: the loop goes on once
        ' the update has ended (its last request reads the image type, FSP046), or after 65 s.
        Dim lstCaptions As List(Of String) = MFUFamilyTests.Answering(DialogResult.Yes, Sub()
                                                                                            frmUpdate.btn_Update.PerformClick()
                                                                                            swUpdate.Start()
                                                                                            While Not lstRequests.Any(Function(r) r.sFSPNr.StartsWith("FSP046")) And swUpdate.ElapsedMilliseconds < 65000
                                                                                                Application.DoEvents()
                                                                                                Threading.Thread.Sleep(10)
                                                                                            End While
                                                                                        End Sub)

        Assert.Contains("FW Update Completed", lstCaptions)
        Dim sFileAndFill As String = BitConverter.ToString(abFile).Replace("-", "") & New String("F"c, 2 * 168)
        Assert.Equal({sFileAndFill.Substring(0, 512), sFileAndFill.Substring(512, 512), sFileAndFill.Substring(1024, 512)},
                     lstRequests.Where(Function(r) r.sFSPNr.StartsWith("FSP042")).Select(Function(r) r.sOptFSPData).ToArray())
    End Sub

    ' An .s19 file is for the Nios software only: picked (via All files) for a module, it is refused.
    <Fact>
    Public Sub S19FilePickedForAModuleIsRefused()
        Dim sS19File As String = Path.Combine(sFolder, "nios.s19")
        File.WriteAllText(sS19File, "S00600004844521B")
        FriendGlobal_strctModuleInfo(1, 1).Connected.iPCAModuleTypeNumber = enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_0
        FriendGlobal_strctModuleInfo(1, 1).Connected.sPCADescriptionLong = "ICM III 7.0"

        DirectCast(mod_Functions.mod_Functions_FormSelect("frm_Main"), frm_Main).mnuTools_FWUpdate.PerformClick()
        Dim frmUpdate As frm_FirmwareUpdate = DirectCast(mod_Functions.mod_Functions_FormSelect("frm_FirmwareUpdate"), frm_FirmwareUpdate)
        Dim tnModule As TreeNode = frmUpdate.tv_ConectedModules.Nodes.Find("1-1", True).Single()
        frmUpdate.tv_ConectedModules.SelectedNode = tnModule
        MFUFamilyTests.Answering(DialogResult.OK, Sub() GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frmUpdate.tv_ConectedModules, New Object() {New TreeNodeMouseClickEventArgs(tnModule, MouseButtons.Left, 2, 0, 0)}), sS19File)

        Assert.Empty(tnModule.Nodes)
    End Sub

End Class
