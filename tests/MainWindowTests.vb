Imports System.IO
Imports System.Reflection
Imports System.Text
Imports Power_Config_Advanced

' frm_Main's USB path against the FTDI D2XX stand-in of stubs/ (the frames it is handed and the frames it records,
' one pair of files a test): requests leave as frames, frames from the device reach a module form, the USB
' diagnostic log, the sending buffer and the ACU_PARA text file. Each test opens the main window as the program does.
Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "PCA_MainWindowTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly sWrittenFile As String = Path.Combine(sFolder, "written.bin")
    Private ReadOnly sReadFile As String = Path.Combine(sFolder, "read.bin")
    Private ReadOnly encOneBytePerChar As Encoding = Encoding.GetEncoding(28591)
    Private ReadOnly frmMain As frm_Main

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        File.WriteAllBytes(sReadFile, New Byte() {})
        Environment.SetEnvironmentVariable("FTD2XX_WRITTEN_FILE", sWrittenFile)
        Environment.SetEnvironmentVariable("FTD2XX_READ_FILE", sReadFile)

        ' Messages that PCA shows on the way (e.g. the USB diagnostic log's "saved") are closed.
        frmMain = TestProgram.OpenMainWindowOnce()
        ' Load connects to the one device the stand-in lists (USB>AutoConnect is ticked).
        WaitUntil(Function() ProjectWideVariables.bFT_DeviceOpen)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ProjectWideVariables.bGeneratingPARATextFile = False
        TestProgram.CloseMainWindow()
        Environment.SetEnvironmentVariable("FTD2XX_WRITTEN_FILE", Nothing)
        Environment.SetEnvironmentVariable("FTD2XX_READ_FILE", Nothing)
        Try
            Directory.Delete(sFolder, True)
        Catch ex As IOException
        End Try
    End Sub

    <Fact>
    Public Sub RequestLeavesAsFrameAtTheDevice()
        Dim sFrame As String = ChrW(2) & "WR" & "1" & "2" & "1E" & "00FF" & mod_General.mod_General_GenerateChecksum("00FF") & ChrW(3)

        Assert.True(mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 1, 2, "FSP030_SetValue_A", "00FF"))

        WaitUntil(Function() Written().Contains(sFrame))
        Assert.Contains(sFrame, Written())
    End Sub

    <Fact>
    Public Sub FrameFromTheDeviceReachesTheModuleForm()
        Dim frmADC As frm_ADCII_7_0 = CType(OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_0, 1, 2), frm_ADCII_7_0)
        frmADC.chk_EnvironmentLiveView.Checked = True

        ' FSP001 (module status) of USI 1, module 2: bit 8 set means the USI runs in high speed.
        HandToTheDevice(ChrW(2) & "1" & "2" & "01" & "00013F" & mod_General.mod_General_GenerateChecksum("00013F") & ChrW(3))

        WaitUntil(Function() frmADC.lbl_USIInHighspeed.Text = "USI in Highspeed mode")
        Assert.Equal("USI in Highspeed mode", frmADC.lbl_USIInHighspeed.Text)
    End Sub

    <Fact>
    Public Sub DiagnosticLogFileHoldsWhatWasSent()
        Dim sLogFile As String = Path.Combine(sFolder, "USBDiagnosticLogFile.txt")
        Dim sFrame As String = ChrW(2) & "WR341F" & "ABCD" & mod_General.mod_General_GenerateChecksum("ABCD") & ChrW(3)

        ' What USB>Enable/disable USB diagnostic log file sets once its save dialog returns the file.
        ProjectWideVariables.sUSBDiagnosticLogFile_PathAndName = sLogFile
        SetField("iWriteDataIntoUSBDiagnosticLogFileDataStructCounter", 0)
        SetField("iWritingDataIntoUSBDiagnosticLogFileStatus", 1)
        frmMain.mnuUSB_EnableDisableUSBDiagnosticLogFile.Checked = True

        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 3, 4, "FSP031_SetValue_B", "ABCD")
        WaitUntil(Function() Written().Contains(sFrame))

        ' Unticking writes the log file.
        frmMain.mnuUSB_EnableDisableUSBDiagnosticLogFile.PerformClick()

        Assert.Contains("SendingDataString         :" & sFrame, File.ReadAllText(sLogFile))
    End Sub

    <Fact>
    Public Sub ClearingTheSendingBufferEmptiesIt()
        ' The USB loop is stopped, as ReadCfgFromMFUFlash does, so the requests stay in the buffer.
        frmMain.BackGroundWorker.CancelAsync()
        WaitUntil(Function() Not frmMain.BackGroundWorker.IsBusy)
        ProjectWideVariables.bFT_DeviceOpen = True
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 1, 2, "FSP030_SetValue_A", "0001")
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 1, 2, "FSP030_SetValue_A", "0002")
        Assert.NotEqual(FriendGlobal_iUSBSendingBufferReadOutIndex, FriendGlobal_iUSBSendingBufferWriteInIndex)

        frmMain.mnuUSB_ClearUSBSendingBuffer.PerformClick()

        Assert.Equal(FriendGlobal_iUSBSendingBufferWriteInIndex, FriendGlobal_iUSBSendingBufferReadOutIndex)
        Assert.Equal(0, FriendGlobal_iUSBSendingBufferFilledInPercent)
        ProjectWideVariables.bFT_DeviceOpen = False
    End Sub

    <Fact>
    Public Sub ACU_PARATextFileHoldsTheParametersOfAnOpenModuleForm()
        Dim sParaFile As String = Path.Combine(sFolder, "ACU_PARA.TXT")
        OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_0, 1, 2)

        ' What Tools>ACU_PARA.TXT File Generator does once its save dialog returns the file.
        ProjectWideVariables.bGeneratingPARATextFile = True
        frmMain.FriendClass_fsGlobal_PARA = File.Create(sParaFile)
        GetType(frm_Main).GetMethod("SendParameters", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmMain, New Object() {False})
        frmMain.FriendClass_fsGlobal_PARA.Close()
        ProjectWideVariables.bGeneratingPARATextFile = False

        ' FSP011 (interlock masks) of USI 1, module 2 is one of the ADC II parameters.
        Assert.Contains("WR120B", File.ReadAllText(sParaFile))
    End Sub

    ' frm_Setup's automatic configuration (what its question's Yes starts) after the device's frames: no module on the
    ' USIs (FSP234) and the MFU's descriptor (FSP000: class 00, sub class 00, HW 1.0, FW 7.1). A left click on the slot
    ' then describes the definition PCA took for it, not "PCA doesn't support the module".
    <Fact>
    Public Sub LeftClickOnAnAutoConfiguredSlotDescribesItsDefinition()
        Dim frmSetup As frm_Setup = DirectCast(mod_Functions.mod_Functions_FormSelect("frm_Setup"), frm_Setup)
        Dim sDescriptor As String = "00" & "0000" & "0001" & "01" & "0001" & "01" & "0000" & "150326" & "07" & "0100" & "150326" & "00" & "1" & "00" & "0000" & "MFU       "
        frmSetup.CreateAnAutomaticConfigurationUsingMDS()
        WaitUntil(Function() Written().Contains(ChrW(2) & "RD00EA"))
        HandToTheDevice(ChrW(2) & "00EA" & New String("0"c, 24) & mod_General.mod_General_GenerateChecksum(New String("0"c, 24)) & ChrW(3))
        WaitUntil(Function() Written().Contains(ChrW(2) & "RD0000"))
        HandToTheDevice(ChrW(2) & "0000" & sDescriptor & mod_General.mod_General_GenerateChecksum(sDescriptor) & ChrW(3))
        WaitUntil(Function() mod_Functions.mod_Functions_FormSelect(0, 0) IsNot Nothing And ProjectWideVariables.iStatusFlags_ReadingMDS = 0)

        Dim btnSlot As Control = frmSetup.Controls.Find("USI_00_00", True)(0)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(btnSlot, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})

        Assert.Contains("PCA defined module               : MFU 7.1", frmSetup.rtf_ModuleInfoAndMDSContent.Text)
        Assert.Contains("The connected and defined modules have the same class and sub-class.", frmSetup.rtf_ModuleInfoAndMDSContent.Text)
    End Sub

    <Fact>
    Public Sub LoadingAFileClosesTheModuleFormsOfTheOpenConfiguration()
        Dim sXPC7File As String = Path.Combine(sFolder, "NoModules.xpc7")
        mod_XMLFileHandling.mod_XMLHandling_SaveXPC7File(sXPC7File)
        Dim frmBeforeLoading As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_0, 1, 2)

        ' What File>Load does once its dialog returns the file.
        frmMain.FileLoad_DoWork(sXPC7File)

        Assert.True(frmBeforeLoading.IsDisposed)
    End Sub

    <Fact>
    Public Sub SetupCompareReadsTheConnectedModulesAndColoursTheSlots()
        Dim frmSetup As frm_Setup = CType(mod_Functions.mod_Functions_FormSelect("frm_Setup"), frm_Setup)
        OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_0, 1, 2)
        frmSetup.tc_TabControl.SelectedTab = frmSetup.tp_USIConnections

        frmSetup.btn_CompareExpectedUSIModuleConnection.PerformClick()

        ' The MFU answers that no module answered its USI scan (FSP234), and its own descriptor (FSP000).
        WaitUntil(Function() Written().Contains(ChrW(2) & "RD00EA" & ChrW(3)))
        HandToTheDevice(ChrW(2) & "00EA" & New String("0"c, 24) & "00" & ChrW(3))
        WaitUntil(Function() Written().Contains(ChrW(2) & "RD0000" & ChrW(3)))
        Dim sMFUDescriptor As String = "00" & "00" & "00" & "0001" & "00" & "0000" & "00" & "0000" & "010120" & "07" & "0100" & "010120" & "00" & "0" & "00" & "0000" & "MFU       "
        HandToTheDevice(ChrW(2) & "00" & "00" & sMFUDescriptor & mod_General.mod_General_GenerateChecksum(sMFUDescriptor) & ChrW(3))
        ' The setup has gone through all its steps once the flag of the descriptor reading is clear again.
        WaitUntil(Function() ProjectWideVariables.iStatusFlags_ReadingMDS = 0)

        ' Defined at USI 1, module 2 but not connected.
        Assert.Equal(mod_Constants.ProjectWideConstants.cColorLightCoral, frmSetup.USI_01_02.BackColor)
    End Sub

    <Fact>
    Public Sub SetupRescanAndCompareFollowTheUSBConnection()
        Dim frmSetup As frm_Setup = CType(mod_Functions.mod_Functions_FormSelect("frm_Setup"), frm_Setup)
        ' Without AutoConnect the disconnect leaves the device closed.
        frmMain.mnuUSB_AutoConnect.PerformClick()

        frmMain.mnuUSB_ConnectUSBDevice.PerformClick()
        Assert.False(frmSetup.btn_StartUSIRescan.Enabled)
        Assert.False(frmSetup.btn_CompareExpectedUSIModuleConnection.Enabled)
        frmMain.mnuUSB_ConnectUSBDevice.PerformClick()
        Assert.True(frmSetup.btn_CompareExpectedUSIModuleConnection.Enabled)

        ' The USB loop the connect started ends again: xunit waits for it after the test (the next test's main window
        ' connects in its Load).
        frmMain.mnuUSB_ConnectUSBDevice.PerformClick()
    End Sub

    <Fact>
    Public Sub WindowsMenuNormalizesAndMinimizesTheModuleForms()
        Dim frmModule As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_0, 1, 2)

        frmMain.mnuWindows_NormalizeAll.PerformClick()
        Assert.Equal(FormWindowState.Normal, frmModule.WindowState)
        frmMain.mnuWindows_MinimizeAll.PerformClick()

        Assert.Equal(FormWindowState.Minimized, frmModule.WindowState)
    End Sub

    <Fact>
    Public Sub WriteToRAMClosesItsProgressBarWithoutAskingToAbort()
        ' The MFU form enables the write buttons; File>Settings lets the parameters go without asking for the CPU status.
        OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_1, 0, 0)
        SetField("bEnableParameterSendingEvenThoughDeviceIsSwitchedOn", True)

        frmMain.btn_WriteToRAM.PerformClick()

        ' A "Do you really want to abort?" question is closed unanswered here, which would keep the progress bar open.
        WaitUntil(Function() Not Application.OpenForms.OfType(Of frm_ProgressBar)().Any())
        Assert.Empty(Application.OpenForms.OfType(Of frm_ProgressBar)())
    End Sub

    <Fact>
    Public Sub SCMIIIFormOpensNextToAnotherModuleForm()
        OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_0, 1, 2)

        ' Its Load reads the direct access tool strip, whose buttons the other form's opening put there.
        Dim frmSCM As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_0, 1, 3)

        Assert.False(frmSCM.IsDisposed)
    End Sub

    ''' <summary>Puts the module type into the USI slot and opens its form as frm_Setup does.</summary>
    Private Function OpenModuleForm(ByVal eType As enum_PCAModuleTypeNumber, ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Form
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber = eType
        Assert.True(mod_Functions.mod_Functions_OpenSlaveModuleForm(iUSINr, iModuleNr, False))
        Application.DoEvents()
        Return mod_Functions.mod_Functions_FormSelect(iUSINr, iModuleNr)
    End Function

    Private Function Written() As String
        If Not File.Exists(sWrittenFile) Then Return String.Empty
        Using fsWritten As New FileStream(sWrittenFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Using srWritten As New StreamReader(fsWritten, encOneBytePerChar)
                Return srWritten.ReadToEnd()
            End Using
        End Using
    End Function

    Private Sub HandToTheDevice(ByVal sFrame As String)
        Using fsRead As New FileStream(sReadFile, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            Dim abFrame() As Byte = encOneBytePerChar.GetBytes(sFrame)
            fsRead.Write(abFrame, 0, abFrame.Length)
        End Using
    End Sub

    Private Sub SetField(ByVal sName As String, ByVal oValue As Object)
        GetType(frm_Main).GetField(sName, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frmMain, oValue)
    End Sub

    ''' <summary>Pumps the message loop (the USB loop's frames reach the forms through it) until the condition holds, 10 s at most.</summary>
    Private Shared Sub WaitUntil(ByVal fnCondition As Func(Of Boolean))
        Dim swWaited As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        While Not fnCondition() And swWaited.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

End Class
