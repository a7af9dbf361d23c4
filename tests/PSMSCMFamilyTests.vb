Imports System.Globalization
Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' The PSM II, SCM II and SCM III module forms, opened the way the program opens them: the module type is
' set for a USI/module slot and mod_Functions_OpenSlaveModuleForm creates the form. Requests are taken
' where the forms hand them on (mod_Events' event to frm_Main's USB send buffer); replies go in through
' the program's own decoder entry, mod_USIDecoder.DecodeUSIString, which hands them to the family's
' decoders (mod_USIDecoder_PSMII_*, _SCMII, _SCMIII_*) by module type.
' The program formats and parses numbers with a comma as decimal mark, so the tests run under de-DE.
<Collection("PSM II, SCM II and SCM III forms")>
Public Class PSMSCMFamilyTests
    Implements IDisposable

    Private ReadOnly lstRequests As New List(Of ACU_Controls.USICommunication)
    Private ReadOnly lstOpenedForms As New List(Of Form)
    Private ReadOnly ciPrevious As CultureInfo
    ' The value checks show a message box; it is closed as the user would.
    Private ReadOnly tmCloseMessages As New System.Windows.Forms.Timer With {.Interval = 200}

    Public Sub New()
        ciPrevious = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        mod_Variables.ProjectWideVariables.bFT_DeviceOpen = True
        mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False
        ' frm_Main is not open here; the unsaved-changes asterisk that an edit sets needs its title.
        mod_Variables.ProjectWideVariables.bDoNotSetAsterisk = True
        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
        AddHandler tmCloseMessages.Tick, Sub() CloseModalForms()
        tmCloseMessages.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmCloseMessages.Dispose()
        RemoveHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
        For Each frm As Form In lstOpenedForms
            mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
            frm.Close()
            frm.Dispose()
        Next
        mod_Variables.ProjectWideVariables.bFT_DeviceOpen = False
        mod_Variables.ProjectWideVariables.bDoNotSetAsterisk = False
        Thread.CurrentThread.CurrentCulture = ciPrevious
    End Sub

    Private Sub RecordRequest(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)
        lstRequests.Add(e)
    End Sub

    ''' <summary> Opens the form of the given module type (its mod_Constants name) at USI iUSINr, module iModuleNr as frm_Setup's slot does. </summary>
    Private Function OpenModuleForm(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Form
        Dim eType As enum_PCAModuleTypeNumber = CType(System.Enum.Parse(GetType(enum_PCAModuleTypeNumber), sType), enum_PCAModuleTypeNumber)
        Dim iTypes As Integer = System.Enum.GetValues(GetType(enum_PCAModuleTypeNumber)).Cast(Of Integer)().Max() + 1
        If mod_Variables.FriendGlobal_strctAvailableModulesDefinition Is Nothing OrElse mod_Variables.FriendGlobal_strctAvailableModulesDefinition.Length < iTypes Then
            ReDim Preserve mod_Variables.FriendGlobal_strctAvailableModulesDefinition(iTypes - 1)
        End If
        mod_Variables.FriendGlobal_strctAvailableModulesDefinition(eType).sPCADescriptionLong = eType.ToString()
        mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber = eType
        ' A module that answered the scan (attribute bit 0) with its descriptor's release fields.
        mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = 1
        mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease = "01"
        mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease = "0000"
        mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease = "07"
        mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease = "0000"

        Assert.True(mod_Functions.mod_Functions_OpenSlaveModuleForm(iUSINr, iModuleNr, True))
        Dim frm As Form = mod_Functions.mod_Functions_FormSelect(iUSINr, iModuleNr)
        Assert.NotNull(frm)
        lstOpenedForms.Add(frm)
        Application.DoEvents()          ' lets Shown run, after which the forms check their entries
        lstRequests.Clear()
        Return frm
    End Function

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal sName As String) As T
        Dim ctl As Control() = frm.Controls.Find(sName, True)
        Assert.True(ctl.Length = 1, sName & " not found on " & frm.GetType().Name)
        Return DirectCast(ctl(0), T)
    End Function

    ''' <summary> Brings the control's tab page to the front, as the user does before using it. </summary>
    Private Shared Sub ShowTabOf(ByVal ctlOnTab As Control)
        Dim ctl As Control = ctlOnTab
        While ctl IsNot Nothing
            If TypeOf ctl Is TabPage Then DirectCast(ctl.Parent, TabControl).SelectedTab = DirectCast(ctl, TabPage)
            ctl = ctl.Parent
        End While
    End Sub

    Private Shared Sub Press(ByVal frm As Form, ByVal sButton As String)
        Dim btn As Button = Find(Of Button)(frm, sButton)
        ShowTabOf(btn)
        btn.PerformClick()
    End Sub

    Private Function Request(ByVal sRDWR As String, ByVal sFSP As String) As ACU_Controls.USICommunication
        Dim lst = lstRequests.Where(Function(r) r.sRDWR = sRDWR And r.sFSPNr = sFSP).ToList()
        Assert.True(lst.Count > 0, sRDWR & " " & sFSP & " was not put into the send buffer; got: " & String.Join(", ", lstRequests.Select(Function(r) r.sRDWR & " " & r.sFSPNr)))
        Return lst.Last()
    End Function

    ''' <summary> Hands one module reply to the program's decoder: "#", USI and module as hex digits, FSP as two hex digits, data, 3 trailing characters. </summary>
    Private Shared Sub HandReply(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSP As Integer, ByVal sData As String)
        mod_USIDecoder.DecodeUSIString("#" & iUSINr.ToString("X1") & iModuleNr.ToString("X1") & iFSP.ToString("X2") & sData & "###")
    End Sub

    ''' <summary> The environment temperature the form's decoder kept (each form class declares its own field). </summary>
    Private Shared Function EnvironmentTemperature(ByVal frm As Form) As Double
        Return CDbl(frm.GetType().GetField("FriendClass_dEnvironmentTemperatureValue", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm))
    End Function

    Private Shared Sub CloseModalForms()
        Dim lstOpenForms As New List(Of Form)
        For Each frmOpen As Form In Application.OpenForms
            lstOpenForms.Add(frmOpen)
        Next
        For Each frmOpen As Form In lstOpenForms
            If frmOpen.Modal Then frmOpen.Close()
        Next
    End Sub

    ''' <summary> Pumps the message loop (the forms' live view timer runs through it) until the condition holds, 5 s at most. </summary>
    Private Shared Sub WaitUntil(ByVal fnCondition As Func(Of Boolean))
        Dim swWaited As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        While Not fnCondition() And swWaited.ElapsedMilliseconds < 5000
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

#Region "One write job a form"
    ' Set value A of 1 V: the set value is sent as FSP030 with 6 hex digits of 11 V / 2^31 steps.
    <Theory>
    <InlineData("cPCAModuleType_PSMIIPortA_7_0", 1, 1, "btn_SendSetValueA")>
    <InlineData("cPCAModuleType_SCMIIPortA", 1, 4, "btn_SendSetValueA")>
    <InlineData("cPCAModuleType_SCMIIIPortA_7_2", 1, 7, "btn_ControllerConfiguration_SendSetValueA")>
    Public Sub SendSetValueAPutsFSP030IntoTheSendBuffer(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal sButton As String)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        Find(Of TextBox)(frm, "tbo_SetValueA").Text = "1,00"
        Press(frm, sButton)

        Dim r = Request("WR", "FSP030_SetValue_A")
        Assert.Equal(iUSINr, r.iUSINr)
        Assert.Equal(iModuleNr, r.iModuleNr)
        Assert.Equal("0BA2E8", r.sOptFSPData)
    End Sub
#End Region

#Region "Decoders"
    ' FSP053 carries the environment temperature as 2 hex digits after a 2 digit prefix; the decoder keeps it for the live view.
    <Theory>
    <InlineData("cPCAModuleType_PSMIIPortA_7_0", 3, 1)>
    Public Sub TemperatureReplyEndsInTheFormsField(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)

        HandReply(iUSINr, iModuleNr, 53, "001E2832")

        Assert.Equal(30.0, EnvironmentTemperature(frm))
    End Sub

    ' The live view timer of the SCM II and PSM II forms shows what the decoder kept.
    <Theory>
    <InlineData("cPCAModuleType_SCMIIPortA", 4, 2)>
    Public Sub TemperatureReplyIsShownByTheLiveView(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        ' The live view reads only for a module whose descriptor enables it (attribute bit 16).
        mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = 1 Or &H10000
        Dim lbl As Label = Find(Of Label)(frm, "lbl_EnvironmentTemperatureValue")
        ShowTabOf(lbl)
        Find(Of CheckBox)(frm, "chk_EnvironmentLiveView").Checked = True

        HandReply(iUSINr, iModuleNr, 53, "001E2832")
        WaitUntil(Function() lbl.Text = "30°C")

        Assert.Equal("30°C", lbl.Text)
    End Sub

    ' A reply for another module position leaves the form's field alone.
    <Fact>
    Public Sub ReplyForAnotherModuleIsNotKept()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_SCMIIIPortA_7_1", 4, 4)

        HandReply(4, 5, 53, "001E2832")

        Assert.Equal(0.0, EnvironmentTemperature(frm))
    End Sub
#End Region

#Region "Rules and error paths"
    ' PSM II: the interlock masks go out as FSP011 (conditional enable, memorize, capture; 32 bits each), then
    ' the trip-line selection FSP064. The unused bits 14, 15 and 29 to 31 are neither captured nor memorized.
    <Fact>
    Public Sub WriteInterlockMasksSendsFSP011ThenFSP064()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_PSMIIPortA_7_0", 5, 3)
        Press(frm, "btn_WriteInterlockMasksConfigurationIntoModuleRAM")

        Dim r011 = Request("WR", "FSP011_ModuleInterlocksMask_n")
        Dim r064 = Request("WR", "FSP064_InterlockSelectMUX")
        Assert.Equal("00000000E000C000E000C000", r011.sOptFSPData)
        Assert.Equal(6, r064.sOptFSPData.Length)
        Assert.True(lstRequests.IndexOf(r011) < lstRequests.IndexOf(r064))
    End Sub

    ' SCM III 7.2 has 40 interlocks: each FSP011 mask is 10 hex digits.
    <Fact>
    Public Sub SCMIII72InterlockMasksHold40Bits()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_SCMIIIPortA_7_2", 5, 4)
        Press(frm, "btn_WriteInterlockMasksConfigurationIntoModuleRAM")

        Assert.Equal(30, Request("WR", "FSP011_ModuleInterlocksMask_n").sOptFSPData.Length)
    End Sub

    ' The high speed write button of SCM III 7.2 sends the four high speed multiplexer words.
    <Fact>
    Public Sub WriteHighSpeedParametersSendsFSP113To116()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_SCMIIIPortA_7_2", 5, 5)
        Press(frm, "btn_WrHS_Param")

        Request("WR", "FSP113_Backchannel_SourceSelectionMultiplexer")
        Request("WR", "FSP114_Highspeed_SourceSelectionMultiplexer")
        Request("WR", "FSP115_ModuleToModule_SlaveToMasterSourceSelectionMultiplexer")
        Request("WR", "FSP116_ModuleToModule_MasterToSlaveSourceSelectionMultiplexer")
    End Sub

    ' The interlock names start with the module name and the module's position (USI 10, module 3: "A3").
    <Fact>
    Public Sub SCMIIInterlockNamePrefixFollowsTheModuleName()
        Dim frm As frm_SCMIIPortA = DirectCast(OpenModuleForm("cPCAModuleType_SCMIIPortA", 10, 3), frm_SCMIIPortA)
        frm.tbo_ModuleName.Text = "Septum"
        Assert.Equal("Septum A3", frm.InterlocklistControl.psInterlockNamePreFix)
    End Sub

    ' SendModuleParameters writes the form's configuration, ending with the DAC settings.
    <Fact>
    Public Sub SendModuleParametersWritesTheConfiguration()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_SCMIIPortA", 6, 4)
        DirectCast(frm, ISendModuleConfiguration).SendModuleParameters(False)

        Request("WR", "FSP030_SetValue_A")
        Request("WR", "FSP011_ModuleInterlocksMask_n")
        Assert.Equal("FSP111_DACGain_Offset", lstRequests.Last().sFSPNr)
    End Sub
#End Region

End Class

' The same family through frm_Main's USB path and the FTDI D2XX stand-in of stubs/: a reply frame handed to the
' device ends in the module form's field, as MainWindowTests does for the ADC II form. The two classes share one
' collection, so xunit runs them one after the other.
<Collection("PSM II, SCM II and SCM III forms")>
Public Class PSMSCMDeviceTests
    Implements IDisposable

    Private ReadOnly sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "PCA_PSMSCMDeviceTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly sWrittenFile As String = IO.Path.Combine(sFolder, "written.bin")
    Private ReadOnly sReadFile As String = IO.Path.Combine(sFolder, "read.bin")
    Private ReadOnly encOneBytePerChar As Text.Encoding = Text.Encoding.GetEncoding(28591)
    Private ReadOnly ciPrevious As CultureInfo

    Public Sub New()
        ciPrevious = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        IO.Directory.CreateDirectory(sFolder)
        IO.File.WriteAllBytes(sReadFile, New Byte() {})
        Environment.SetEnvironmentVariable("FTD2XX_WRITTEN_FILE", sWrittenFile)
        Environment.SetEnvironmentVariable("FTD2XX_READ_FILE", sReadFile)
        TestProgram.OpenMainWindowOnce()
        ' Load connects to the one device the stand-in lists (USB>AutoConnect is ticked).
        WaitUntil(Function() mod_Variables.ProjectWideVariables.bFT_DeviceOpen)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TestProgram.CloseMainWindow()
        Environment.SetEnvironmentVariable("FTD2XX_WRITTEN_FILE", Nothing)
        Environment.SetEnvironmentVariable("FTD2XX_READ_FILE", Nothing)
        Thread.CurrentThread.CurrentCulture = ciPrevious
        Try
            IO.Directory.Delete(sFolder, True)
        Catch ex As IO.IOException
        End Try
    End Sub

    ' FSP053 (module temperatures) of USI 11, module 8 (a slot no other test uses): the environment temperature 0x1E
    ' reaches the SCM II form.
    <Fact>
    Public Sub TemperatureFrameFromTheDeviceReachesTheSCMIIForm()
        Dim eType As enum_PCAModuleTypeNumber = enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIPortA
        Dim iTypes As Integer = System.Enum.GetValues(GetType(enum_PCAModuleTypeNumber)).Cast(Of Integer)().Max() + 1
        If mod_Variables.FriendGlobal_strctAvailableModulesDefinition Is Nothing OrElse mod_Variables.FriendGlobal_strctAvailableModulesDefinition.Length < iTypes Then
            ReDim Preserve mod_Variables.FriendGlobal_strctAvailableModulesDefinition(iTypes - 1)
        End If
        mod_Variables.FriendGlobal_strctAvailableModulesDefinition(eType).sPCADescriptionLong = eType.ToString()
        mod_Variables.FriendGlobal_strctModuleInfo(11, 8).MinRequirementsForPCA.iPCAModuleTypeNumber = eType
        mod_Variables.FriendGlobal_strctModuleInfo(11, 8).iAttributes = 1
        mod_Variables.FriendGlobal_strctModuleInfo(11, 8).MDS.s_wHWMajorRelease = "01"
        mod_Variables.FriendGlobal_strctModuleInfo(11, 8).MDS.s_wHWMinorRelease = "0000"
        mod_Variables.FriendGlobal_strctModuleInfo(11, 8).MDS.s_wFWMajorRelease = "07"
        mod_Variables.FriendGlobal_strctModuleInfo(11, 8).MDS.s_wFWMinorRelease = "0000"
        Assert.True(mod_Functions.mod_Functions_OpenSlaveModuleForm(11, 8, True))
        Dim frm As frm_SCMIIPortA = DirectCast(mod_Functions.mod_Functions_FormSelect(11, 8), frm_SCMIIPortA)
        Application.DoEvents()

        HandToTheDevice(ChrW(2) & "B" & "8" & "35" & "001E2832" & mod_General.mod_General_GenerateChecksum("001E2832") & ChrW(3))

        WaitUntil(Function() frm.FriendClass_dEnvironmentTemperatureValue = 30)
        Assert.Equal(30.0, frm.FriendClass_dEnvironmentTemperatureValue)
        mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
        frm.Close()
    End Sub

    Private Sub HandToTheDevice(ByVal sFrame As String)
        Using fsRead As New IO.FileStream(sReadFile, IO.FileMode.Append, IO.FileAccess.Write, IO.FileShare.ReadWrite)
            Dim abFrame() As Byte = encOneBytePerChar.GetBytes(sFrame)
            fsRead.Write(abFrame, 0, abFrame.Length)
        End Using
    End Sub

    ''' <summary> Pumps the message loop (the USB loop's frames reach the forms through it) until the condition holds, 10 s at most. </summary>
    Private Shared Sub WaitUntil(ByVal fnCondition As Func(Of Boolean))
        Dim swWaited As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        While Not fnCondition() And swWaited.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

End Class
