Imports System.Globalization
Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' The MFU module forms (frm_MFU_7_0 to 7_2, frm_MFU_LWL_7_0/7_1, frm_MFU_SE_7_0 to 7_6), opened the way the program
' opens the master unit: its module type is set for USI 0, module 0 and mod_Functions_OpenSlaveModuleForm creates the
' form. Requests are taken where the forms hand them on (mod_Events' event to frm_Main's USB send buffer); replies go
' in through the program's own decoder entry, mod_USIDecoder.DecodeUSIString.
' The program formats and parses numbers with a comma as decimal mark, so the tests run under de-DE.
Partial Public Class MFUFamilyTests
    Implements IDisposable

    Private ReadOnly lstRequests As New List(Of ACU_Controls.USICommunication)
    Private ReadOnly lstOpenedForms As New List(Of Form)
    Private ReadOnly ciPrevious As CultureInfo

    Public Sub New()
        ciPrevious = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        mod_Variables.ProjectWideVariables.bFT_DeviceOpen = True
        mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False
        mod_Functions.mod_Functions_InitDataLoggerArray()       ' as the program does at start
        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
        ' The module forms mark unsaved changes in frm_Main's title too, so the main window is open as in the program.
        TestProgram.OpenMainWindowOnce()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
        For Each frm As Form In lstOpenedForms
            mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
            frm.Close()
            frm.Dispose()
        Next
        TestProgram.CloseMainWindow()
        mod_Variables.ProjectWideVariables.bFT_DeviceOpen = False
        Thread.CurrentThread.CurrentCulture = ciPrevious
    End Sub

    Private Sub RecordRequest(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)
        lstRequests.Add(e)
    End Sub

    ''' <summary> Opens the MFU form of the given module type at USI 0, module 0 as frm_Setup's slot does. </summary>
    Private Function OpenMFUForm(ByVal eType As enum_PCAModuleTypeNumber) As Form
        Return OpenModuleForm(eType, 0, 0)
    End Function

    ''' <summary> Opens the form of the given module type at USI iUSINr, module iModuleNr. </summary>
    Private Function OpenModuleForm(ByVal eType As enum_PCAModuleTypeNumber, ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Form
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
        frm.WindowState = FormWindowState.Normal      ' the user restores the form, which opens minimized
        lstOpenedForms.Add(frm)
        Application.DoEvents()          ' lets Shown run, after which the forms check their entries
        lstRequests.Clear()
        Return frm
    End Function

    ''' <summary> The same, for a module type given by its name (the Theory data). </summary>
    Private Function OpenMFUForm(ByVal sType As String) As Form
        Return OpenMFUForm(DirectCast(System.Enum.Parse(GetType(enum_PCAModuleTypeNumber), sType), enum_PCAModuleTypeNumber))
    End Function

    Private Shared Function Find(Of T As Control)(ByVal frm As Control, ByVal sName As String) As T
        Dim ctl As Control() = frm.Controls.Find(sName, True)
        Assert.True(ctl.Length = 1, sName & " not found on " & frm.GetType().Name)
        Return DirectCast(ctl(0), T)
    End Function

    ''' <summary> Brings the tab pages that hold the control to the front, as the user does before using it. </summary>
    Private Shared Function OnItsTab(Of T As Control)(ByVal ctl As T) As T
        Dim ctlParent As Control = ctl.Parent
        While ctlParent IsNot Nothing
            If TypeOf ctlParent Is TabPage AndAlso TypeOf ctlParent.Parent Is TabControl Then
                DirectCast(ctlParent.Parent, TabControl).SelectedTab = DirectCast(ctlParent, TabPage)
            End If
            ctlParent = ctlParent.Parent
        End While
        Application.DoEvents()
        Return ctl
    End Function

    ''' <summary> The user presses the button on its tab page. </summary>
    Private Shared Sub Press(ByVal frm As Form, ByVal sName As String)
        OnItsTab(Find(Of Button)(frm, sName)).PerformClick()
    End Sub

    ''' <summary> The user leaves the box (its Leave handlers run as on a focus change). </summary>
    Friend Shared Sub LeaveBox(ByVal ctl As Control)
        GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, New Object() {EventArgs.Empty})
    End Sub

    Private Function Request(ByVal sRDWR As String, ByVal sFSP As String) As ACU_Controls.USICommunication
        Dim lst = lstRequests.Where(Function(r) r.sRDWR = sRDWR And r.sFSPNr = sFSP).ToList()
        Assert.True(lst.Count > 0, sRDWR & " " & sFSP & " was not put into the send buffer; got: " & String.Join(", ", lstRequests.Select(Function(r) r.sRDWR & " " & r.sFSPNr)))
        Return lst.Last()
    End Function

    ''' <summary> Hands one MFU reply to the program's decoder (USI 0, module 0). </summary>
    Private Shared Sub HandReply(ByVal iFSP As Integer, ByVal sData As String)
        HandReplyOf(0, 0, iFSP, sData)
    End Sub

    ''' <summary> Hands one reply of module iModuleNr at USI iUSINr to the program's decoder: "#", USI and module as one
    ''' hex digit each, FSP as two, data, 3 trailing characters. </summary>
    Friend Shared Sub HandReplyOf(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSP As Integer, ByVal sData As String)
        mod_USIDecoder.DecodeUSIString("#" & iUSINr.ToString("X") & iModuleNr.ToString("X") & iFSP.ToString("X2") & sData & "###")
    End Sub

    ''' <summary>
    ''' Runs the user's action while the test answers what the program shows: a file dialog gets sFile (where given) typed
    ''' into its name box and its Save/Open button pressed; a message gets the button of eAnswer, and is closed where it
    ''' has none. Returns the captions of the messages. Each is answered once, and the button pressed after the timer's
    ''' tick, so that the timer also answers what the press shows (a dialog's own message) while the press waits for it.
    ''' </summary>
    Friend Shared Function Answering(ByVal eAnswer As DialogResult, ByVal actUser As Action, Optional ByVal sFile As String = Nothing) As List(Of String)
        Dim lstCaptions As New List(Of String)
        Dim lstAnswered As New List(Of Form)
        TestProgram.bTestAnswersMessages = True
        Using tmAnswer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler tmAnswer.Tick, Sub()
                                          For Each frmModal As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal And Not lstAnswered.Contains(f)).ToList()
                                              lstAnswered.Add(frmModal)
                                              Dim btnFile As Button = AllControls(frmModal).OfType(Of Button)().FirstOrDefault(Function(b) {"Save", "Open"}.Contains(b.Text.Replace("&", "")))
                                              If btnFile IsNot Nothing Then
                                                  If sFile IsNot Nothing Then AllControls(frmModal).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sFile
                                                  frmModal.BeginInvoke(New Action(AddressOf btnFile.PerformClick))
                                              Else
                                                  lstCaptions.Add(frmModal.Text)
                                                  Dim btnAnswer As Button = AllControls(frmModal).OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = eAnswer Or b.Text.Replace("&", "") = eAnswer.ToString())
                                                  frmModal.BeginInvoke(If(btnAnswer IsNot Nothing, New Action(AddressOf btnAnswer.PerformClick), New Action(AddressOf frmModal.Close)))
                                              End If
                                          Next
                                      End Sub
            tmAnswer.Start()
            Try
                actUser()
            Finally
                TestProgram.bTestAnswersMessages = False
            End Try
        End Using
        Return lstCaptions
    End Function

    Private Shared Function AllControls(ByVal ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control)().SelectMany(Function(c) (New Control() {c}).Concat(AllControls(c)))
    End Function

    ''' <summary> Lets the program (its timers) run until the condition holds, 10 s at most. </summary>
    Private Shared Sub RunProgramUntil(ByVal bCondition As Func(Of Boolean), ByVal sWhat As String)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Not bCondition() And sw.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Assert.True(bCondition(), sWhat)
    End Sub

#Region "One write job a form"
    ' Set value A of 1 V goes out as FSP030 at USI 0, module 0, 6 hex digits of 11 V / 2^31 steps.
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2")>
    <InlineData("cPCAModuleType_MFU_LWL_7_1")>
    Public Sub SendSetValueAPutsFSP030IntoTheSendBuffer(ByVal sType As String)
        Dim frm As Form = OpenMFUForm(sType)
        Find(Of TextBox)(frm, "tbo_ControllerSetValueA").Text = "1,00"
        Press(frm, "btn_ControllerConfiguration_SendSetValueA")

        Dim r = Request("WR", "FSP030_SetValue_A")
        Assert.Equal(0, r.iUSINr)
        Assert.Equal(0, r.iModuleNr)
        Assert.Equal("0BA2E8", r.sOptFSPData)
    End Sub

    ' "Write DAC configuration into MFU RAM": FSP110 (inversion flags, then the sources DAC4..DAC1) and FSP111 (gain x 2^22
    ' and offset, 6 hex digits each, DAC4 first).
    <Fact>
    Public Sub WriteDACConfigurationSendsFSP110ThenFSP111()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        For i As Integer = 1 To 4
            Find(Of TextBox)(frm, "tbo_DACGain_" & i).Text = "1"
            Find(Of TextBox)(frm, "tbo_DACOffset_" & i).Text = "0"
        Next
        Press(frm, "btn_MFUModuleWriteDACConfiguartionIntoMFURAM")

        Dim r110 = Request("WR", "FSP110_DACxSourceSelectionMultiplexer")
        Dim r111 = Request("WR", "FSP111_DACGain_Offset")
        Assert.True(lstRequests.IndexOf(r110) < lstRequests.IndexOf(r111))
        Assert.Equal(String.Concat(Enumerable.Repeat("400000000000", 4)), r111.sOptFSPData)
    End Sub

    ' "Add configuration to parameters" (SendModuleParameters) writes the PSU data: the current scale of a unipolar 600 A
    ' supply is "00" and 600 as six hex digits, inside the checksummed block FSP013 bit 7 and FSP058 close.
    <Fact>
    Public Sub SendModuleParametersWritesTheCurrentScaleFromThePSUData()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim ucPSU As Control = Find(Of Control)(frm, "UserControl_MFUPSUData")
        Find(Of ComboBox)(ucPSU, "cbo_PSUpolarity").SelectedItem = "Unipolar"
        Find(Of TextBox)(ucPSU, "tbo_ImaxPositive").Text = "600"

        DirectCast(frm, ISendModuleConfiguration).SendModuleParameters(False)

        Assert.Equal("00000258", Request("WR", "FSP014_CurrentScale").sOptFSPData)
        Request("WR", "FSP058_ParameterChecksumValue")
        Request("WR", "FSP243_SW_VerifyHWConfig_ModuleClasses")
    End Sub

    ' Write to RAM (frm_Main's tool bar) sends the parameters of each open module form whose "Add configuration to
    ' parameters" is ticked, once the MFU has reported the power converter off (FSP242); a form where it is unticked sends
    ' none. Two SCM III 7.2 forms, modules 1 and 2 at USI 1.
    <Fact>
    Public Sub WriteToRAMSendsOnlyTheFormsThatAddTheirConfigurationToTheParameters()
        OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_2, 1, 1)
        Find(Of CheckBox)(OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_2, 1, 2), "chk_AddConfigurationToParameters").Checked = False
        Dim frmMain As frm_Main = DirectCast(mod_Functions.mod_Functions_FormSelect("frm_Main"), frm_Main)
        lstRequests.Clear()

        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf AnswerCPUStatusOff
        Try
            frmMain.btn_WriteToRAM.Enabled = True           ' as frm_Setup enables it once modules are defined
            frmMain.btn_WriteToRAM.PerformClick()
        Finally
            RemoveHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf AnswerCPUStatusOff
        End Try

        Assert.Contains(lstRequests, Function(r) r.sRDWR = "WR" And r.iUSINr = 1 And r.iModuleNr = 1)
        Assert.DoesNotContain(lstRequests, Function(r) r.sRDWR = "WR" And r.iUSINr = 1 And r.iModuleNr = 2)
    End Sub

    ''' <summary> The MFU's answer to the CPU status read: power converter off. </summary>
    Private Shared Sub AnswerCPUStatusOff(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)
        If e.sRDWR = "RD" And e.sFSPNr.StartsWith("FSP242") Then HandReply(&HF2, "00000000")
    End Sub

    ' The TFT module takes the MFU's DAC offsets and gains (mod_Events): writing the DAC configuration on the MFU SE 7.6
    ' sends them from the TFT form, at the TFT's own slot, as FSP065 (gain x 2^22 and offset, DAC4 first).
    <Fact>
    Public Sub TFTWritesTheDACSettingsTheMFUHandsOn()
        Dim frmMFU As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_6)
        OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_TFT_7_1, 2, 1)
        For i As Integer = 1 To 4
            Find(Of TextBox)(frmMFU, "tbo_DACGain_" & i).Text = "1"
            Find(Of TextBox)(frmMFU, "tbo_DACOffset_" & i).Text = "0"
        Next
        Press(frmMFU, "btn_MFUModuleWriteDACConfiguartionIntoMFURAM")

        Request("WR", "FSP110_DACxSourceSelectionMultiplexer")
        Dim r = Request("WR", "FSP065_DACGain_Offset")
        Assert.Equal(2, r.iUSINr)
        Assert.Equal(1, r.iModuleNr)
        Assert.Equal(String.Concat(Enumerable.Repeat("400000000000", 4)), r.sOptFSPData)
    End Sub
#End Region

#Region "Decoders"
    ' The MFU decoders put a set value reply (FSP030) into the controller tab's set value box.
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2")>
    Public Sub SetValueReplyEndsInTheSetValueBox(ByVal sType As String)
        Dim frm As Form = OpenMFUForm(sType)

        HandReply(&H1E, "0BA2E8")

        Assert.Equal("1,00", Find(Of TextBox)(frm, "tbo_ControllerSetValueA").Text)
    End Sub

    ' The forms that decode their own replies (mod_Events' ForwardReadFSPData) show the supply rails (FSP050) while the
    ' environment live view is on: "F209" is -3575 counts, x 10/32768 x 11 = -12,00 V.
    <Theory>
    <InlineData("cPCAModuleType_MFU_SE_7_6")>
    Public Sub SupplyReplyEndsInTheEnvironmentTab(ByVal sType As String)
        Dim frm As Form = OpenMFUForm(sType)
        Find(Of CheckBox)(frm, "chk_EnvironmentLiveView").Checked = True

        HandReply(&H32, "F209" & New String("0"c, 28))

        Assert.Equal("-12,00V", Find(Of Label)(frm, "lbl_ModuleAnalogPowerNeg12_0V").Text)
    End Sub

    ' The real-time clock reply (FSP240: day, month, year, hour, minute, second as decimal pairs from character 8).
    <Fact>
    Public Sub RealTimeClockReplyEndsInTheClockLabel()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)

        HandReply(&HF0, "00141226153045")

        Assert.Equal("15:30:45 14.12.2026", Find(Of Label)(frm, "MFULocalTime").Text)
    End Sub

    ' The TFT 7.0 form decodes its own replies: the serial number (FSP009) from the fifth character on.
    <Fact>
    Public Sub TFTSerialNumberReplyEndsInItsLabel()
        Dim frm As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_TFT_7_0, 3, 2)

        mod_USIDecoder.DecodeUSIString("#3209" & "0000CA8E0500" & "###")

        Assert.Equal("CA8E0500", Find(Of Label)(frm, "lbl_ModuleSerialNumber").Text)
    End Sub
#End Region

#Region "Rules and error paths"
    ' The form's Shown routine starts its user controls only after the tab pages have created them: opening the MFU the
    ' program's way starts the internal scope's timer and shows no "variables not initialized - DEBUG" message.
    <Fact>
    Public Sub OpeningTheMFUFormStartsItsUserControls()
        Dim frm As frm_MFU_7_2 = Nothing
        Dim lstCaptions As List(Of String) = Answering(DialogResult.OK, Sub() frm = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2))

        Assert.DoesNotContain("Debug", lstCaptions)
        Assert.True(frm.UserControl_MFUintScope.Timer1s.Enabled)
    End Sub

    ' The set value is limited to +-11 V: 20 V is refused on leaving the box and the limit is sent instead.
    <Fact>
    Public Sub SetValueAboveTheLimitIsClampedTo11V()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim tbo As TextBox = Find(Of TextBox)(frm, "tbo_ControllerSetValueA")
        tbo.Text = "20"
        LeaveBox(tbo)
        Press(frm, "btn_ControllerConfiguration_SendSetValueA")

        Assert.Equal("11,00", tbo.Text)
        Assert.Equal("7FFFFF", Request("WR", "FSP030_SetValue_A").sOptFSPData)
    End Sub
#End Region

End Class
