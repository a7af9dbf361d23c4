Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports Power_Config_Advanced

' The ICM SR, ICM primary controller and NC test facility forms, run the way the program runs them:
' mod_Functions_OpenSlaveModuleForm opens the form for the module type set at a USI slot, the write
' buttons put their requests through mod_Events_WriteIntoUSBSendBuffer (the event frm_Main fills the
' USB send buffer from), and DecodeUSIString takes a frame as the USB receive path hands it on.
Public Class ICMSRFamilyTests
    Implements IDisposable

    Private ReadOnly lstRequests As New List(Of ACU_Controls.USICommunication)
    Private ReadOnly lstOpenedForms As New List(Of Form)
    Private ReadOnly ciPrevious As CultureInfo

    Public Sub New()
        ' The program reads and writes its numbers with the decimal comma.
        ciPrevious = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        ' The forms mark unsaved changes in the main window's title too, so it is open as in the program;
        ' the message boxes the forms' own checks show are closed there as the user would close them.
        TestProgram.OpenMainWindowOnce()
        mod_Constants_SetModulDefinition()
        mod_Functions_InitDataLoggerArray()       ' as the program does at start
        ProjectWideVariables.bFT_DeviceOpen = True
        ProjectWideVariables.bCurrentlyLoadingFile = False
        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
        For Each frm As Form In lstOpenedForms
            FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
            frm.Close()
            frm.Dispose()
        Next
        TestProgram.CloseMainWindow()
        ProjectWideVariables.bFT_DeviceOpen = False
        Thread.CurrentThread.CurrentCulture = ciPrevious
    End Sub

#Region "helpers"
    Private Sub RecordRequest(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)
        lstRequests.Add(e)
    End Sub

    ''' <summary>Puts the module type into the USI slot and opens its form as frm_Setup does.</summary>
    Private Function OpenForm(ByVal eType As enum_PCAModuleTypeNumber, ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Form
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber = eType
        Assert.True(mod_Functions_OpenSlaveModuleForm(iUSINr, iModuleNr, False))
        Dim frm As Form = mod_Functions_FormSelect(iUSINr, iModuleNr)
        Assert.NotNull(frm)
        lstOpenedForms.Add(frm)
        lstRequests.Clear()
        Return frm
    End Function

    ''' <summary>Selects the tab the control sits on.</summary>
    Private Shared Sub BringToFront(ByVal ctlOnTab As Control)
        Dim ctl As Control = ctlOnTab
        While ctl IsNot Nothing
            If TypeOf ctl Is TabPage Then DirectCast(ctl.Parent, TabControl).SelectedTab = DirectCast(ctl, TabPage)
            ctl = ctl.Parent
        End While
    End Sub

    ''' <summary>Selects the tab the button sits on, then presses it.</summary>
    Private Shared Sub Press(ByVal btn As Button)
        BringToFront(btn)
        btn.PerformClick()
    End Sub

    ''' <summary>A read answer as the module sends it: start character, USI, module, FSP, data, checksum.</summary>
    Private Shared Function Frame(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sData As String) As String
        Return "*" & iUSINr.ToString("X1") & iModuleNr.ToString("X1") & iFSPNr.ToString("X2") & sData & "000"
    End Function

    ''' <summary>FSP009 of the ICM modules: extension module serial number at 4, module serial number at 16.</summary>
    Private Shared Function SerialNumberData(ByVal sExtensionModuleSN As String, ByVal sModuleSN As String) As String
        Return "0000" & sExtensionModuleSN & "0000" & sModuleSN
    End Function

    Private Function Request(ByVal sFSPStart As String) As ACU_Controls.USICommunication
        Dim oFound As ACU_Controls.USICommunication = lstRequests.Find(Function(r) r.sFSPNr.StartsWith(sFSPStart))
        Assert.NotNull(oFound)
        Return oFound
    End Function

    Private Shared Sub RaiseTick(ByVal tmr As System.Windows.Forms.Timer)
        GetType(System.Windows.Forms.Timer).GetMethod("OnTick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tmr, {EventArgs.Empty})
    End Sub
#End Region

#Region "write jobs"
    <Fact>
    Public Sub ICM_SR_7_0_SendsSetValueA()
        Dim frm As frm_ICM_SR_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_0, 5, 1)
        frm.tbo_SetValueA.Text = "5"
        Press(frm.btn_SendSetValueA)
        Dim oReq As ACU_Controls.USICommunication = Request("FSP030_SetValue_A")
        Assert.Equal("WR", oReq.sRDWR)
        Assert.Equal(5, oReq.iUSINr)
        Assert.Equal(1, oReq.iModuleNr)
        ' 5 V on the 32-bit scale of 11 V / 2^31 is 0x3A2E8BA3, of which the top six digits go out.
        Assert.Equal("3A2E8B", oReq.sOptFSPData)
    End Sub

    <Fact>
    Public Sub ICM_SR_7_1_WritesInterlockConfiguration()
        Dim frm As frm_ICM_SR_7_1 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_1, 5, 2)
        Press(frm.btn_WriteInterlockConfigurationIntoModuleRAM)
        ' Enable, memorized and pending masks of 48 interlocks, twelve hex digits each.
        Assert.Equal(36, Request("FSP011_ModuleInterlocksMask_n").sOptFSPData.Length)
        Assert.Equal("WR", Request("FSP064").sRDWR)
        Assert.Equal(2, Request("FSP094").iModuleNr)
    End Sub

    <Fact>
    Public Sub ICM_SR_7_2_WritesOnBoardADCUserOffsetAndGain()
        Dim frm As frm_ICM_SR_7_2 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_2, 5, 3)
        For iCH As Integer = 1 To 4
            frm.Controls.Find("tbo_OnBoardADC_UserOffsetCH" & iCH, True)(0).Text = If(iCH = 1, "0,1", "0")
            frm.Controls.Find("tbo_OnBoardADC_UserGainCH" & iCH, True)(0).Text = If(iCH = 2, "1,5", "1")
        Next
        Press(frm.btn_WriteOnBoardADCUserOffsetGain)
        ' Channel 4 first; 0.1 V is 298 counts of 1.375 V / 4096, a gain of 1 is 0x4000.
        Assert.Equal("000000000000012A", Request("FSP124_OnBoard_ADCUserOffset").sOptFSPData)
        Assert.Equal("4000400060004000", Request("FSP125_OnBoard_ADCUserGain").sOptFSPData)
    End Sub

    <Fact>
    Public Sub ICM_PrimCtrl_7_0_SendsSetValueB()
        Dim frm As frm_ICM_PrimCtrl_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_PrimCtrl_7_0, 5, 4)
        frm.tbo_SetValueB.Text = "-2,5"
        Press(frm.btn_SendSetValueB)
        Dim oReq As ACU_Controls.USICommunication = Request("FSP031_SetValue_B")
        Assert.Equal(4, oReq.iModuleNr)
        ' -2.5 V is 0xE2E8BA2F in two's complement.
        Assert.Equal("E2E8BA", oReq.sOptFSPData)
    End Sub

    <Fact>
    Public Sub NC_TestFacility_7_1_WritesTemperatureThresholdsOnceReadBack()
        Dim frm As frm_NC_TestFacility_7_1 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_NC_TestFacility_7_1, 5, 5)
        ' The write button stays off until the module's thresholds have been read back.
        Press(frm.btn_WriteTemperatureThresholds)
        Assert.Empty(lstRequests)
        DecodeUSIString(Frame(5, 5, 54, "505A64"))
        Assert.Equal("80°C", frm.tbo_EnvironmentTemperatureValueThreshold.Text)
        frm.tbo_EnvironmentTemperatureValueThreshold.Text = "85°C"
        Press(frm.btn_WriteTemperatureThresholds)
        Assert.Equal("555A64", Request("FSP054_ModuleTemperaturesComparationThresholds").sOptFSPData)
        Assert.True(frm.chk_AddConfigurationToParameters.Enabled)
    End Sub

    <Fact>
    Public Sub NC_TestFacility_7_1_WritesCrowBarTimesInTheirUnits()
        Dim frm As frm_NC_TestFacility_7_1 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_NC_TestFacility_7_1, 5, 6)
        BringToFront(frm.tbo_CrowBarPulsePeriodValue)
        frm.tbo_CrowBarPulsePeriodValue.Text = "5"
        frm.tbo_CrowBarT_OnValue.Text = "2"
        frm.cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex = 2     ' ms
        frm.cbo_CrowBarT_OnValueTimeUnit.SelectedIndex = 2
        Press(frm.bnt_WriteCrowBarSettingsIntoModuleRAM)
        ' In 10 ns ticks: 5 ms is 500000 (0x07A120), 2 ms is 200000 (0x030D40).
        Assert.Equal("07A120", Request("FSP067_Crowbar_PulsePeriod").sOptFSPData)
        Assert.Equal("030D40", Request("FSP068_Crowbar_T_on").sOptFSPData)
    End Sub
#End Region

#Region "decoders"
    <Fact>
    Public Sub ICM_SR_Decoders_ShowSerialNumbers()
        Dim aeTypes() As enum_PCAModuleTypeNumber = {enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_0, enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_1,
                                                     enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_2}
        For i As Integer = 0 To aeTypes.Length - 1
            Dim frm As Form = OpenForm(aeTypes(i), 6, i + 1)
            DirectCast(frm.Controls.Find("chk_EnvironmentLiveView", True)(0), CheckBox).Checked = True
            DecodeUSIString(Frame(6, i + 1, 9, SerialNumberData("0000E0X1", "00ICMSR" & i)))
            Assert.Equal("0000E0X1", frm.Controls.Find("lbl_ExtensionModuleReadSN", True)(0).Text)
            Assert.Equal("00ICMSR" & i, frm.Controls.Find("lbl_ReadSN", True)(0).Text)
        Next
    End Sub

    <Fact>
    Public Sub ICM_PrimCtrl_7_0_Decoder_ShowsSerialNumberAndSupplies()
        Dim frm As frm_ICM_PrimCtrl_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_PrimCtrl_7_0, 6, 4)
        frm.chk_EnvironmentLiveView.Checked = True
        frm.tbo_ExpectedICM_SN.Text = "0000PRIM"
        DecodeUSIString(Frame(6, 4, 9, SerialNumberData("00000000", "0000PRIM")))
        Assert.Equal("0000PRIM", frm.lbl_ICMReadSN.Text)
        Assert.Equal(ProjectWideConstants.cColorLightGreen, frm.lbl_ICMReadSN.BackColor)
        ' The 5 V rail at digits 16 to 19: 0x4000 counts of 10 V / 32768.
        DecodeUSIString(Frame(6, 4, 50, "0000000000000000" & "4000" & "000000000000"))
        Assert.Equal("5,00V", frm.lbl_ModuleDigitalPowerPos5_0V.Text)
    End Sub

    <Fact>
    Public Sub NC_TestFacility_7_1_Decoder_ShowsExternalTemperatures()
        Dim frm As frm_NC_TestFacility_7_1 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_NC_TestFacility_7_1, 6, 5)
        frm.chk_EnvironmentLiveView.Checked = True
        ' Sensor A at digits 14 to 17: 0x0C80 counts of 0.0078 °C.
        DecodeUSIString(Frame(6, 5, 66, "00" & "0000" & "0000" & "0000" & "0C80"))
        Assert.Equal("24,9°C", frm.lbl_ExtTempSensor_A.Text)
    End Sub

    <Fact>
    Public Sub NC_TestFacility_7_1_ComparatorNameFollowsARenamedInterlock()
        Dim frm As frm_NC_TestFacility_7_1 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_NC_TestFacility_7_1, 7, 7)
        BringToFront(frm.InterlocklistControl)
        ' The user selects the first entry (comparator channel 1) and types its new displayed name.
        frm.InterlocklistControl.Controls.OfType(Of ListView)().Single().Items(0).Selected = True
        frm.InterlocklistControl.Controls.OfType(Of Panel)().SelectMany(Function(pnl) pnl.Controls.OfType(Of TextBox)()).First().Text = "Coolant in"
        Assert.Equal("Coolant in", frm.lbl_ComparatorNameCH1.Text)
    End Sub
#End Region

#Region "rules and error paths"
    <Fact>
    Public Sub ICM_SR_7_2_MigratesReadSerialNumbersIntoExpectedOnes()
        Dim frm As frm_ICM_SR_7_2 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_2, 7, 1)
        frm.chk_EnvironmentLiveView.Checked = True
        DecodeUSIString(Frame(7, 1, 9, SerialNumberData("0000E0X2", "0000SR72")))
        Press(frm.btn_MigrateReadModuleSNIntoExpectedModuleSN)
        Assert.Equal("0000SR72", frm.tbo_ExpectedModule_SN.Text)
        Assert.Equal("0000E0X2", frm.tbo_ExpectedExtensionModuleSN.Text)
    End Sub

    <Fact>
    Public Sub ICM_SR_7_2_AddsItsConfigurationToTheParameters()
        Dim frm As frm_ICM_SR_7_2 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_2, 7, 6)
        frm.tbo_ChargingTimeForTheCapacitorBank.Text = "5"
        frm.SendModuleParameters(False)
        Assert.Equal(36, Request("FSP011_ModuleInterlocksMask_n").sOptFSPData.Length)
        Assert.Equal(16, Request("FSP124_OnBoard_ADCUserOffset").sOptFSPData.Length)
        Assert.Equal("WR", Request("FSP086_SPI_Ext_Cfg").sRDWR)
        Assert.Equal(6, Request("FSP113").iModuleNr)
    End Sub

    <Fact>
    Public Sub NC_TestFacility_7_1_PollsTheEnvironmentLiveView()
        Dim frm As frm_NC_TestFacility_7_1 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_NC_TestFacility_7_1, 7, 4)
        FriendGlobal_strctModuleInfo(7, 4).iAttributes = enum_eModuleAttributes.ModuleUpToDate
        FriendGlobal_iUSBSendingBufferFilledInPercent = 0
        frm.WindowState = FormWindowState.Normal      ' the user restores the form, which opens minimized
        BringToFront(frm.chk_EnvironmentLiveView)
        frm.chk_EnvironmentLiveView.Checked = True
        RaiseTick(frm.Timer1000ms)
        Assert.Equal("RD", Request("FSP066_ADT7410Temperatures").sRDWR)
        Assert.Equal(4, Request("FSP053_ModuleTemperatures").iModuleNr)
    End Sub

    <Fact>
    Public Sub NothingIsSentWhileTheDeviceIsClosed()
        Dim frm As frm_ICM_PrimCtrl_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_PrimCtrl_7_0, 7, 5)
        ProjectWideVariables.bFT_DeviceOpen = False
        Press(frm.btn_SendSetValueA)
        Assert.Empty(lstRequests)
    End Sub
#End Region

End Class
