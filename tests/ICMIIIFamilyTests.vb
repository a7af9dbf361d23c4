Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' The ICM III module forms (frm_ICMIII_7_0 to 7_6), opened the way the program opens them: the main window runs
' against the FTDI D2XX stand-in of stubs/ (the frames it is handed and the frames it records, one pair of files a
' test), the module type is set for a USI/module slot and mod_Functions_OpenSlaveModuleForm creates the form.
' Requests are checked as frames at the device; module replies are handed to the device as frames.
' Numbers are entered as the program reads them (mod_Strings, mod_Convert): with a comma as decimal mark.
Public Class ICMIIIFamilyTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "PCA_ICMIIIFamilyTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly sWrittenFile As String = Path.Combine(sFolder, "written.bin")
    Private ReadOnly sReadFile As String = Path.Combine(sFolder, "read.bin")
    Private ReadOnly encOneBytePerChar As Encoding = Encoding.GetEncoding(28591)
    Private ReadOnly ciPrevious As CultureInfo

    Public Sub New()
        ciPrevious = Thread.CurrentThread.CurrentCulture

        Directory.CreateDirectory(sFolder)
        File.WriteAllBytes(sReadFile, New Byte() {})
        Environment.SetEnvironmentVariable("FTD2XX_WRITTEN_FILE", sWrittenFile)
        Environment.SetEnvironmentVariable("FTD2XX_READ_FILE", sReadFile)
        ' Messages that PCA shows on the way (e.g. for an entry it refuses) are closed, as a user would.
        TestProgram.OpenMainWindowOnce()
        ' Load connects to the one device the stand-in lists (USB>AutoConnect is ticked).
        WaitUntil(Function() ProjectWideVariables.bFT_DeviceOpen)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TestProgram.CloseMainWindow()
        Environment.SetEnvironmentVariable("FTD2XX_WRITTEN_FILE", Nothing)
        Environment.SetEnvironmentVariable("FTD2XX_READ_FILE", Nothing)
        Try
            Directory.Delete(sFolder, True)
        Catch ex As IOException
        End Try
        ' frm_Main's Load sets the culture of the thread for the program.
        Thread.CurrentThread.CurrentCulture = ciPrevious
    End Sub

#Region "One write job a form"
    ' Set value A of 1 V leaves as FSP030 with 6 hex digits of 11 V / 2^31 steps.
    <Theory>
    <InlineData("cPCAModuleType_ICMIII_7_0", 1, 1, "btn_WriteSetValueA")>
    <InlineData("cPCAModuleType_ICMIII_7_4", 1, 5, "btn_SendSetValueA")>
    Public Sub SendSetValueALeavesAsFSP030AtTheDevice(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal sButton As String)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        Find(Of TextBox)(frm, "tbo_SetValueA").Text = "1,00"
        Press(frm, sButton)

        Dim sFrame As String = Frame("WR", iUSINr, iModuleNr, 30, "0BA2E8")
        WaitUntil(Function() Written().Contains(sFrame))
        Assert.Contains(sFrame, Written())
    End Sub
#End Region

#Region "Decoders"
    ' FSP053 carries the environment, FPGA and regulator temperatures, 2 hex digits each after a 2 digit prefix.
    <Theory>
    <InlineData("cPCAModuleType_ICMIII_7_4", 2, 5)>
    Public Sub TemperatureFrameEndsInTheEnvironmentTab(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        Find(Of CheckBox)(frm, "chk_EnvironmentLiveView").Checked = True

        HandToTheDevice(iUSINr, iModuleNr, 53, "001E2832")

        Dim lblEnvironment As Label = Find(Of Label)(frm, "lbl_EnvironmentTemperatureValue")
        WaitUntil(Function() lblEnvironment.Text = "30°C")
        Assert.Equal("30°C", lblEnvironment.Text)
        Assert.Equal("40°C", Find(Of Label)(frm, "lbl_FPGATemperatureValue").Text)
    End Sub

    ' With live view on, the form's timer asks the module for the environment values while that tab is in front.
    <Theory>
    <InlineData("cPCAModuleType_ICMIII_7_4", 2, 4)>
    Public Sub EnvironmentLiveViewReadsTheTemperatures(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        ' Live view runs for a module that matches its definition (attribute bit 16), in a window that is not minimized.
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = 1 Or &H10000
        frm.WindowState = FormWindowState.Normal
        Dim chkLiveView As CheckBox = Find(Of CheckBox)(frm, "chk_EnvironmentLiveView")
        chkLiveView.Checked = True
        DirectCast(chkLiveView.Parent.Parent, TabControl).SelectedTab = DirectCast(chkLiveView.Parent, TabPage)

        Dim sFrame As String = Frame("RD", iUSINr, iModuleNr, 53, "")
        WaitUntil(Function() Written().Contains(sFrame))
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = 1
        Assert.Contains(sFrame, Written())
    End Sub

    ' A frame for another module position leaves the form's fields alone.
    <Fact>
    Public Sub FrameForAnotherModuleIsNotShown()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_1", 3, 2)
        Find(Of CheckBox)(frm, "chk_EnvironmentLiveView").Checked = True
        Dim lblEnvironment As Label = Find(Of Label)(frm, "lbl_EnvironmentTemperatureValue")
        Dim sBefore As String = lblEnvironment.Text

        HandToTheDevice(3, 3, 53, "001E2832")
        HandToTheDevice(3, 2, 53, "00142832")

        WaitUntil(Function() lblEnvironment.Text = "20°C")
        Assert.Equal("20°C", lblEnvironment.Text)
        Assert.NotEqual("30°C", sBefore)
    End Sub

    ' The SPI hub's module controls decode their own replies: the IO extension of version 01 on CH1 checks the
    ' module ID and version (FSP096, one 12 digit record a port, port 4 first), the ADC module on CH3 shows its
    ' own offset and gain (FSP115: offset in 16 bit counts of 20 V, gain with 4000 hex = 1).
    <Fact>
    Public Sub SPIModuleControlsDecodeTheirReplies()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_5", 5, 2)
        Find(Of ComboBox)(frm, "cbo_SelectConnectedModule_SPI_CH1").SelectedIndex = 1
        Find(Of ComboBox)(frm, "cbo_ModuleVersion_SPI_CH1").SelectedIndex = 1
        Find(Of ComboBox)(frm, "cbo_SelectConnectedModule_SPI_CH3").SelectedIndex = 4
        Assert.Single(Find(Of TabPage)(frm, "tabpg_SPIHubCH1").Controls.OfType(Of uc_SPI_IO_Extension_Module_00_01)())
        Dim ucADC As uc_SPI_ADC_Module_03_00 = Find(Of TabPage)(frm, "tabpg_SPIHubCH3").Controls.OfType(Of uc_SPI_ADC_Module_03_00)().Single()

        HandToTheDevice(5, 2, 96, "000000000000" & "030012345678" & "000000000000" & "000187654321")
        HandToTheDevice(5, 2, 115, "00054000")

        Dim lblStatusCH1 As Label = Find(Of Label)(frm, "lbl_ConnectionStatus_SPI_CH1")
        Dim lblOffset As Label = DirectCast(ucADC.Controls.Find("lbl_ADCsOffset", True)(0), Label)
        WaitUntil(Function() lblOffset.Text = "0,0015")
        Assert.Equal("The module defined by PCA corresponds to the connected one.", lblStatusCH1.Text)
        Assert.Equal("The module defined by PCA corresponds to the connected one.", Find(Of Label)(frm, "lbl_ConnectionStatus_SPI_CH3").Text)
        Assert.Equal("0,0015", lblOffset.Text)
        Assert.Equal("1,0000", DirectCast(ucADC.Controls.Find("lbl_ADCsGain", True)(0), Label).Text)
    End Sub
#End Region

#Region "Rules and error paths"
    ' The interlock masks leave as FSP011 (three 40 bit masks) followed by the trip-line selection FSP064.
    <Fact>
    Public Sub WriteInterlockMasksSendsFSP011ThenFSP064()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_0", 4, 2)
        Press(frm, "btn_WriteInterlockMasksConfigurationIntoModuleRAM")

        WaitUntil(Function() FrameData("WR", 4, 2, 64).Count > 0)
        Dim sMasks As String = FrameData("WR", 4, 2, 11).Single()
        Assert.Single(FrameData("WR", 4, 2, 64))
        Assert.True(Written().IndexOf(Frame("WR", 4, 2, 11, sMasks)) < Written().IndexOf(ChrW(2) & "WR4240"))
        ' Without the optical extension module, bits 32-39 are set in all three masks.
        Assert.Equal(30, sMasks.Length)
        Assert.All({0, 10, 20}, Sub(i) Assert.Equal("FF", sMasks.Substring(i, 2)))
    End Sub

    ' Writing the user gain 3,9 (the most the gain box takes) into the ADC module's EEPROM, on a module whose own gain is
    ' 1,25 (FSP115 gain 5000 hex), needs a gain word above FFFF: the write stops with a message before FSP095 is touched.
    <Fact>
    Public Sub UserGainBeyondSixteenBitsStopsTheEEPROMWrite()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_5", 5, 3)
        Find(Of ComboBox)(frm, "cbo_SelectConnectedModule_SPI_CH3").SelectedIndex = 4
        Dim ucADC As uc_SPI_ADC_Module_03_00 = Find(Of TabPage)(frm, "tabpg_SPIHubCH3").Controls.OfType(Of uc_SPI_ADC_Module_03_00)().Single()
        FriendGlobal_strctModuleInfo(5, 3).iAttributes = 1 Or &H10000
        frm.WindowState = FormWindowState.Normal
        Dim tbo As TextBox = DirectCast(ucADC.Controls.Find("tbo_UserGainCH1", True)(0), TextBox)
        tbo.Text = "3,9"
        MFUFamilyTests.LeaveBox(tbo)
        Dim pbr As Control = ucADC.Controls.Find("MyOwnProgressBar", True)(0)

        Dim lstCaptions As List(Of String) = MFUFamilyTests.Answering(DialogResult.OK,
            Sub()
                Press(frm, "btn_WriteUserOffsetUserGainIntoModuleEEPROM")
                WaitUntil(Function() FrameData("RD", 5, 3, 115).Count > 0)
                HandToTheDevice(5, 3, 115, "00005000")
                WaitUntil(Function() pbr.Text = "Idle" Or FrameData("RD", 5, 3, 95).Count > 0)
            End Sub)

        FriendGlobal_strctModuleInfo(5, 3).iAttributes = 1
        Assert.Equal("3,9000", tbo.Text)
        Assert.Equal({"Programming process is aborted"}, lstCaptions)
        Assert.Empty(FrameData("RD", 5, 3, 95))
        Assert.Empty(FrameData("WR", 5, 3, 95))
    End Sub

    ' "Migrate read module SN into expected SN" copies the read serial numbers into the expected ones.
    <Fact>
    Public Sub MigrateCopiesReadSerialNumbersIntoExpected()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_4", 4, 3)
        Find(Of Label)(frm, "lbl_ComparatorModuleReadSN3").Text = "12345678"
        Find(Of Label)(frm, "lbl_ICMReadSN").Text = "87654321"
        Press(frm, "btn_MigrateReadModuleSNIntoExpectedModuleSN")

        Assert.Equal("12345678", Find(Of TextBox)(frm, "tbo_ExpectedComparatorModuleSN3").Text)
        Assert.Equal("87654321", Find(Of TextBox)(frm, "tbo_ExpectedICM_SN").Text)
    End Sub

    ' SendModuleParameters writes the form's configuration, the SPI extension registers included.
    <Fact>
    Public Sub SendModuleParametersWritesTheConfiguration()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_4", 4, 5)
        DirectCast(frm, ISendModuleConfiguration).SendModuleParameters(False)

        WaitUntil(Function() FrameData("WR", 4, 5, 97).Count > 0)
        For Each iFSP As Integer In {11, 64, 86, 94, 97}
            Assert.NotEmpty(FrameData("WR", 4, 5, iFSP))
        Next
    End Sub

    ' Choosing "SPI IO Extension" on an SPI hub channel puts its user control on that channel's tab and sets FSP086.
    <Fact>
    Public Sub SelectingAnSPIModulePutsItsControlOnTheChannelTab()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_5", 5, 1)
        Find(Of ComboBox)(frm, "cbo_SelectConnectedModule_SPI_CH2").SelectedIndex = 1

        Dim tab As TabPage = Find(Of TabPage)(frm, "tabpg_SPIHubCH2")
        Assert.Single(tab.Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)())
        WaitUntil(Function() FrameData("WR", 5, 1, 86).Count > 0)
        Assert.NotEmpty(FrameData("WR", 5, 1, 86))
    End Sub

    ' The interlock list starts the comparators at +10 V (even bits) and -10 V (odd bits); with live view on, an
    ' FSP051 reply shows these set values.
    <Theory>
    <InlineData("cPCAModuleType_ICMIII_7_0", 1, "lbl_ComparatorModuleSet")>
    <InlineData("cPCAModuleType_ICMIII_7_1", 2, "lbl_ComparatorModuleSet")>
    <InlineData("cPCAModuleType_ICMIII_7_2", 3, "lbl_ComparatorModuleSet")>
    <InlineData("cPCAModuleType_ICMIII_7_3", 4, "lbl_ComparatorModuleSet")>
    <InlineData("cPCAModuleType_ICMIII_7_4", 5, "lbl_ComparatorModuleAdj")>
    Public Sub ComparatorSetThresholdsStartAtTenVolts(ByVal sType As String, ByVal iModuleNr As Integer, ByVal sLabel As String)
        Dim frm As Form = OpenModuleForm(sType, 6, iModuleNr)
        Find(Of CheckBox)(frm, "chk_EnvironmentLiveView").Checked = True

        HandToTheDevice(6, iModuleNr, 51, New String("0"c, 40))

        Dim lblPos As Label = Find(Of Label)(frm, sLabel & "PosThresholdValue1")
        WaitUntil(Function() lblPos.Text.EndsWith("V"))
        Assert.Equal("10,00V", lblPos.Text)
        Assert.Equal("-10,00V", Find(Of Label)(frm, sLabel & "NegThresholdValue1").Text)
    End Sub

    ' Leaving an emptied delay box reads as 0, as the range check takes an empty entry.
    <Theory>
    <InlineData("cPCAModuleType_ICMIII_7_5", 1, "tbo_ElectricalInterlockDigitalFilterDelayValue")>
    <InlineData("cPCAModuleType_ICMIII_7_6", 2, "tbo_WaterFlowInterlockDigitalFilterDelayValue")>
    <InlineData("cPCAModuleType_ICMIII_7_6", 3, "tbo_CtrlEnDelay")>
    Public Sub LeavingAnEmptiedDelayBoxGivesZero(ByVal sType As String, ByVal iModuleNr As Integer, ByVal sBox As String)
        Dim frm As Form = OpenModuleForm(sType, 7, iModuleNr)
        Dim tbo As TextBox = Find(Of TextBox)(frm, sBox)
        tbo.Text = ""
        MFUFamilyTests.LeaveBox(tbo)

        Assert.Equal("0", tbo.Text)
    End Sub

    ' A data logger channel set to "Adder2SumOut" records the second adder's output (FSP089, 1 V), not the first's.
    <Fact>
    Public Sub DataLoggerRecordsTheSecondAdderSum()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_6", 8, 1)
        Find(Of ACU_Controls.MuxControl)(frm, "mxctrl_DataLogger01").psMuxSelectedItem = "Adder2SumOut"

        HandToTheDevice(8, 1, 79, New String("0"c, 54))
        HandToTheDevice(8, 1, 89, "0BA2E8" & New String("0"c, 48))

        WaitUntil(Function() FriendGlobal_strctDataLogger(1).dDLCurrentChannelValue > 0.5)
        Assert.Equal("1,00", FriendGlobal_strctDataLogger(1).dDLCurrentChannelValue.ToString("0.00"))
    End Sub
#End Region

#Region "Helpers"
    ''' <summary> Opens the form of the given module type (its mod_Constants name) at USI iUSINr, module iModuleNr as frm_Setup's slot does. </summary>
    Private Function OpenModuleForm(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Form
        Dim eType As enum_PCAModuleTypeNumber = CType(System.Enum.Parse(GetType(enum_PCAModuleTypeNumber), sType), enum_PCAModuleTypeNumber)
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber = eType
        ' A module that answered the scan (attribute bit 0) with its descriptor's release fields.
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = 1
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease = "01"
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease = "0000"
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease = "07"
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease = "0000"

        Assert.True(mod_Functions.mod_Functions_OpenSlaveModuleForm(iUSINr, iModuleNr, True))
        Dim frm As Form = mod_Functions.mod_Functions_FormSelect(iUSINr, iModuleNr)
        Assert.NotNull(frm)
        Application.DoEvents()          ' lets Shown run, after which the forms check their entries
        Return frm
    End Function

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal sName As String) As T
        Dim ctl As Control() = frm.Controls.Find(sName, True)
        Assert.True(ctl.Length = 1, sName & " not found on " & frm.GetType().Name)
        Return DirectCast(ctl(0), T)
    End Function

    ''' <summary> Brings the button's tab page to the front, as the user does before pressing it, and clicks it. </summary>
    Private Shared Sub Press(ByVal frm As Form, ByVal sButton As String)
        Dim btn As Button = Find(Of Button)(frm, sButton)
        Dim ctl As Control = btn
        While ctl IsNot Nothing
            If TypeOf ctl Is TabPage Then DirectCast(ctl.Parent, TabControl).SelectedTab = DirectCast(ctl, TabPage)
            ctl = ctl.Parent
        End While
        btn.PerformClick()
    End Sub

    ''' <summary> A frame at the device: STX, RD/WR, USI and module (one hex digit each), FSP (two), data and its checksum, ETX. </summary>
    Private Shared Function Frame(ByVal sRDWR As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSP As Integer, ByVal sData As String) As String
        Return ChrW(2) & sRDWR & iUSINr.ToString("X1") & iModuleNr.ToString("X1") & iFSP.ToString("X2") & sData &
               If(sData = "", "", mod_General.mod_General_GenerateChecksum(sData)) & ChrW(3)
    End Function

    ''' <summary> The data of each frame of this kind the device got, checksum taken off. </summary>
    Private Function FrameData(ByVal sRDWR As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSP As Integer) As List(Of String)
        Dim sHead As String = sRDWR & iUSINr.ToString("X1") & iModuleNr.ToString("X1") & iFSP.ToString("X2")
        Return (From m As Match In Regex.Matches(Written(), ChrW(2) & sHead & "([^" & ChrW(3) & "]*)" & ChrW(3))
                Select m.Groups(1).Value.Substring(0, Math.Max(0, m.Groups(1).Value.Length - 2))).ToList()
    End Function

    ''' <summary> Hands one module reply to the device: STX, USI and module, FSP, data, checksum, ETX. </summary>
    Private Sub HandToTheDevice(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSP As Integer, ByVal sData As String)
        Dim sFrame As String = ChrW(2) & iUSINr.ToString("X1") & iModuleNr.ToString("X1") & iFSP.ToString("X2") & sData & mod_General.mod_General_GenerateChecksum(sData) & ChrW(3)
        Using fsRead As New FileStream(sReadFile, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            Dim abFrame() As Byte = encOneBytePerChar.GetBytes(sFrame)
            fsRead.Write(abFrame, 0, abFrame.Length)
        End Using
    End Sub

    Private Function Written() As String
        If Not File.Exists(sWrittenFile) Then Return String.Empty
        Using fsWritten As New FileStream(sWrittenFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Using srWritten As New StreamReader(fsWritten, encOneBytePerChar)
                Return srWritten.ReadToEnd()
            End Using
        End Using
    End Function

    ''' <summary>Pumps the message loop (the USB loop's frames reach the forms through it) until the condition holds, 10 s at most.</summary>
    Private Shared Sub WaitUntil(ByVal fnCondition As Func(Of Boolean))
        Dim swWaited As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        While Not fnCondition() And swWaited.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub
#End Region

End Class
