Imports System.Globalization
Imports System.Linq
Imports System.Threading
Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' The ICM III module forms (frm_ICMIII_7_0 to 7_6), opened the way the program opens them: the module type
' is set for a USI/module slot and mod_Functions_OpenSlaveModuleForm creates the form. Requests are taken
' where the forms hand them on (mod_Events' event to frm_Main's USB send buffer); replies go in through
' the program's own decoder entry, mod_USIDecoder.DecodeUSIString.
' The program formats and parses numbers with a comma as decimal mark, so the tests run under de-DE.
Public Class ICMIIIFamilyTests
    Implements IDisposable

    Private ReadOnly lstRequests As New List(Of ACU_Controls.USICommunication)
    Private ReadOnly lstOpenedForms As New List(Of Form)
    Private ReadOnly ciPrevious As CultureInfo

    Public Sub New()
        ciPrevious = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        mod_Variables.ProjectWideVariables.bFT_DeviceOpen = True
        mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False
        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
        ' The module forms mark unsaved changes in frm_Main's title too, so the main window is open as in the program.
        If mod_Functions.mod_Functions_FormSelect("frm_Main") Is Nothing Then
            Dim frmMain As New frm_Main()
            frmMain.Name = "frm_Main"
            frmMain.WindowState = FormWindowState.Minimized
            frmMain.Show()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
        For Each frm As Form In lstOpenedForms
            mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
            frm.Close()
            frm.Dispose()
        Next
        mod_Variables.ProjectWideVariables.bFT_DeviceOpen = False
        Thread.CurrentThread.CurrentCulture = ciPrevious
    End Sub

    Private Sub RecordRequest(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)
        lstRequests.Add(e)
    End Sub

    ''' <summary> Opens the form of the given module type (its mod_Constants name) at USI iUSINr, module iModuleNr as frm_Setup's slot does. </summary>
    Private Function OpenModuleForm(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Form
        Dim eType As enum_PCAModuleTypeNumber = CType(System.Enum.Parse(GetType(enum_PCAModuleTypeNumber), sType), enum_PCAModuleTypeNumber)
        ' The program's table of module types, as the start fills it.
        If mod_Variables.FriendGlobal_strctAvailableModulesDefinition Is Nothing Then mod_Constants.mod_Constants_SetModulDefinition()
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

    ''' <summary> Brings the control's tab page to the front, as the user does before pressing it, and clicks it. </summary>
    Private Shared Sub Press(ByVal frm As Form, ByVal sButton As String)
        Dim btn As Button = Find(Of Button)(frm, sButton)
        Dim ctl As Control = btn
        While ctl IsNot Nothing
            If TypeOf ctl Is TabPage Then DirectCast(ctl.Parent, TabControl).SelectedTab = DirectCast(ctl, TabPage)
            ctl = ctl.Parent
        End While
        btn.PerformClick()
    End Sub

    ''' <summary> Answers the message boxes the program shows while sAction runs, as a user would; returns how many there were. </summary>
    Private Shared Function AnswerMessages(ByVal sAction As Action) As Integer
        Dim iAnswered As Integer = 0
        Dim tmrAnswer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler tmrAnswer.Tick, Sub()
                                       For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If frmOpen.Modal Then
                                               frmOpen.Close()
                                               iAnswered += 1
                                           End If
                                       Next
                                   End Sub
        tmrAnswer.Start()
        Try
            sAction()
        Finally
            tmrAnswer.Stop()
            tmrAnswer.Dispose()
        End Try
        Return iAnswered
    End Function

    Private Function Request(ByVal sRDWR As String, ByVal sFSP As String) As ACU_Controls.USICommunication
        Dim lst = lstRequests.Where(Function(r) r.sRDWR = sRDWR And r.sFSPNr = sFSP).ToList()
        Assert.True(lst.Count > 0, sRDWR & " " & sFSP & " was not put into the send buffer; got: " & String.Join(", ", lstRequests.Select(Function(r) r.sRDWR & " " & r.sFSPNr)))
        Return lst.Last()
    End Function

    ''' <summary> Hands one module reply to the program's decoder: "#", USI and module as hex digits, FSP as two hex digits, data, 3 trailing characters. </summary>
    Private Shared Sub HandReply(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSP As Integer, ByVal sData As String)
        mod_USIDecoder.DecodeUSIString("#" & iUSINr.ToString("X1") & iModuleNr.ToString("X1") & iFSP.ToString("X2") & sData & "###")
    End Sub

#Region "One write job a form"
    ' Set value A of 1 V: the set value is sent as FSP030 with 6 hex digits of 11 V / 2^31 steps.
    <Theory>
    <InlineData("cPCAModuleType_ICMIII_7_0", 1, 1, "btn_WriteSetValueA")>
    <InlineData("cPCAModuleType_ICMIII_7_1", 1, 2, "btn_WriteSetValueA")>
    <InlineData("cPCAModuleType_ICMIII_7_2", 1, 3, "btn_WriteSetValueA")>
    <InlineData("cPCAModuleType_ICMIII_7_3", 1, 4, "btn_WriteSetValueA")>
    <InlineData("cPCAModuleType_ICMIII_7_4", 1, 5, "btn_SendSetValueA")>
    <InlineData("cPCAModuleType_ICMIII_7_5", 1, 6, "btn_SendSetValueA")>
    <InlineData("cPCAModuleType_ICMIII_7_6", 1, 7, "btn_SendSetValueA")>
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
    ' FSP053 carries the environment, FPGA and regulator temperatures as 2 hex digits each after a 2 digit prefix.
    <Theory>
    <InlineData("cPCAModuleType_ICMIII_7_0", 2, 1)>
    <InlineData("cPCAModuleType_ICMIII_7_1", 2, 2)>
    <InlineData("cPCAModuleType_ICMIII_7_4", 2, 5)>
    Public Sub TemperatureReplyEndsInTheEnvironmentTab(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        Find(Of CheckBox)(frm, "chk_EnvironmentLiveView").Checked = True

        HandReply(iUSINr, iModuleNr, 53, "001E2832")

        Assert.Equal("30°C", Find(Of Label)(frm, "lbl_EnvironmentTemperatureValue").Text)
        Assert.Equal("40°C", Find(Of Label)(frm, "lbl_FPGATemperatureValue").Text)
    End Sub

    ' With live view on, the form's timer asks the module for the environment values while that tab is in front.
    <Theory>
    <InlineData("cPCAModuleType_ICMIII_7_2", 2, 3)>
    <InlineData("cPCAModuleType_ICMIII_7_4", 2, 4)>
    Public Sub EnvironmentLiveViewReadsTheTemperatures(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        ' Live view runs for a module that matches its definition (attribute bit 16), in a window that is not minimized.
        mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = 1 Or &H10000
        mod_Variables.FriendGlobal_iUSBSendingBufferFilledInPercent = 0
        frm.WindowState = FormWindowState.Normal
        Find(Of CheckBox)(frm, "chk_EnvironmentLiveView").Checked = True
        Dim tab As TabPage = DirectCast(Find(Of CheckBox)(frm, "chk_EnvironmentLiveView").Parent, TabPage)
        DirectCast(tab.Parent, TabControl).SelectedTab = tab
        lstRequests.Clear()

        Dim dtEnd As Date = Date.Now.AddSeconds(3)
        While Date.Now < dtEnd And Not lstRequests.Any(Function(r) r.sFSPNr = "FSP053_ModuleTemperatures")
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = 1

        Dim r053 = Request("RD", "FSP053_ModuleTemperatures")
        Assert.Equal(iModuleNr, r053.iModuleNr)
    End Sub

    ' A reply for another module position leaves the form's fields alone.
    <Fact>
    Public Sub ReplyForAnotherModuleIsNotShown()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_1", 3, 2)
        Find(Of CheckBox)(frm, "chk_EnvironmentLiveView").Checked = True
        Dim sBefore As String = Find(Of Label)(frm, "lbl_EnvironmentTemperatureValue").Text

        HandReply(3, 3, 53, "001E2832")

        Assert.Equal(sBefore, Find(Of Label)(frm, "lbl_EnvironmentTemperatureValue").Text)
    End Sub
#End Region

#Region "Rules and error paths"
    ' The set value is limited to +-11 V: 20 V is refused with a message and the limit is sent instead.
    <Fact>
    Public Sub SetValueAboveTheLimitIsClampedTo11V()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_3", 4, 1)
        Dim tbo As TextBox = Find(Of TextBox)(frm, "tbo_SetValueA")
        tbo.Text = "20"
        Assert.Equal(1, AnswerMessages(Sub() Press(frm, "btn_WriteSetValueA")))

        Assert.Equal("11,00", tbo.Text)
        Assert.Equal("7FFFFF", Request("WR", "FSP030_SetValue_A").sOptFSPData)
    End Sub

    ' The interlock masks go out as FSP011 (three 40 bit masks) followed by the trip-line selection FSP064.
    <Fact>
    Public Sub WriteInterlockMasksSendsFSP011ThenFSP064()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_0", 4, 2)
        Press(frm, "btn_WriteInterlockMasksConfigurationIntoModuleRAM")

        Dim r011 = Request("WR", "FSP011_ModuleInterlocksMask_n")
        Dim r064 = Request("WR", "FSP064_InterlockSelectMUX")
        Assert.Equal(30, r011.sOptFSPData.Length)
        Assert.Equal(6, r064.sOptFSPData.Length)
        Assert.True(lstRequests.IndexOf(r011) < lstRequests.IndexOf(r064))
        ' Without the optical extension module, bits 32-39 are set in all three masks.
        Assert.All({0, 10, 20}, Sub(i) Assert.Equal("FF", r011.sOptFSPData.Substring(i, 2)))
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

    ' "Add configuration to parameters" is what the parameter writer asks the form through Ichk_AddConfigurationToParameters.
    <Fact>
    Public Sub AddConfigurationToParametersFollowsTheCheckBox()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_4", 4, 4)
        Dim chk As CheckBox = Find(Of CheckBox)(frm, "chk_AddConfigurationToParameters")
        chk.Checked = False
        Assert.False(DirectCast(frm, Ichk_AddConfigurationToParameters).pbchk_AddConfigurationToParameters)
        Assert.Equal("Do not add ICMIII configuration to parameters", chk.Text)
        chk.Checked = True
        Assert.True(DirectCast(frm, Ichk_AddConfigurationToParameters).pbchk_AddConfigurationToParameters)
    End Sub

    ' SendModuleParameters writes the form's configuration, the SPI extension registers included.
    <Fact>
    Public Sub SendModuleParametersWritesTheConfiguration()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_4", 4, 5)
        DirectCast(frm, ISendModuleConfiguration).SendModuleParameters(False)

        Request("WR", "FSP011_ModuleInterlocksMask_n")
        Request("WR", "FSP064_InterlockSelectMUX")
        Request("WR", "FSP086_SPI_Ext_Cfg")
        Request("WR", "FSP094_InputFilterDelay")
        Request("WR", "FSP097_ExtSPI_IO_Outputs")
    End Sub

    ' Choosing "SPI IO Extension" on an SPI hub channel puts its user control on that channel's tab.
    <Fact>
    Public Sub SelectingAnSPIModulePutsItsControlOnTheChannelTab()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ICMIII_7_5", 5, 1)
        Find(Of ComboBox)(frm, "cbo_SelectConnectedModule_SPI_CH2").SelectedIndex = 1

        Dim tab As TabPage = Find(Of TabPage)(frm, "tabpg_SPIHubCH2")
        Assert.Single(tab.Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)())
        Request("WR", "FSP086_SPI_Ext_Cfg")
    End Sub
#End Region

End Class
