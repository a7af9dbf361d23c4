Imports Power_Config_Advanced

' The TS1MU1, SR injection septa, ZFC, WICM forms and their decoders, run the way the program runs
' them: mod_Functions_OpenSlaveModuleForm opens the form for the module type set at a USI slot, the
' write buttons put their requests through mod_Events_WriteIntoUSBSendBuffer (the event frm_Main
' fills the USB send buffer from), and DecodeUSIString takes a frame as the USB receive path hands
' it on.
Public Class TS1ZFCFamilyTests
    Implements IDisposable

    Private ReadOnly lstRequests As New List(Of ACU_Controls.USICommunication)
    Private ReadOnly lstOpenedForms As New List(Of Form)

    Public Sub New()
        ' The forms mark unsaved changes in the main window's title too, so it has to be open.
        TestProgram.OpenMainWindowOnce()
        mod_Constants_SetModulDefinition()
        ProjectWideVariables.bFT_DeviceOpen = True
        ProjectWideVariables.bCurrentlyLoadingFile = False
        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf RecordRequest
        For Each frm As Form In lstOpenedForms
            FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
            frm.Close()
        Next
        TestProgram.CloseMainWindow()
        ProjectWideVariables.bFT_DeviceOpen = False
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
        lstOpenedForms.Add(frm)
        lstRequests.Clear()
        Return frm
    End Function

    ''' <summary>Selects the tab the button sits on, then presses it.</summary>
    Private Shared Sub Press(ByVal btn As Button)
        Dim ctl As Control = btn
        While ctl IsNot Nothing
            If TypeOf ctl Is TabPage Then DirectCast(ctl.Parent, TabControl).SelectedTab = DirectCast(ctl, TabPage)
            ctl = ctl.Parent
        End While
        btn.PerformClick()
    End Sub

    ''' <summary>A read answer as the module sends it: start character, USI, module, FSP, data, checksum.</summary>
    Private Shared Function Frame(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sData As String) As String
        Return "*" & iUSINr.ToString("X1") & iModuleNr.ToString("X1") & iFSPNr.ToString("X2") & sData & "000"
    End Function

    ''' <summary>The serial number field of FSP009: eight characters on a stride of twelve, X28 first.</summary>
    Private Shared Function SerialNumberData(ByVal asSerialNumbers() As String) As String
        Dim sData As String = ""
        For Each sSN As String In asSerialNumbers
            sData &= "0000" & sSN
        Next
        Return sData
    End Function

    Private Function Request(ByVal sFSPStart As String) As ACU_Controls.USICommunication
        Dim oFound As ACU_Controls.USICommunication = lstRequests.Find(Function(r) r.sFSPNr.StartsWith(sFSPStart))
        Assert.NotNull(oFound)
        Return oFound
    End Function
#End Region

#Region "write jobs"
    <Fact>
    Public Sub TS1MU1_7_0_WritesInterlockMasks()
        Dim frm As frm_TS1MU1PortA_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_0, 1, 1)
        Press(frm.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Dim oReq As ACU_Controls.USICommunication = Request("FSP011_ModuleInterlocksMask_n")
        Assert.Equal("WR", oReq.sRDWR)
        Assert.Equal(1, oReq.iUSINr)
        Assert.Equal(1, oReq.iModuleNr)
    End Sub

    <Fact>
    Public Sub TS1MU1_7_1_WritesInterlockMasks()
        Dim frm As frm_TS1MU1PortA_7_1 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_1, 1, 2)
        Press(frm.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Assert.Equal(24, Request("FSP011_ModuleInterlocksMask_n").sOptFSPData.Length)
    End Sub

    <Fact>
    Public Sub TS1MU1_7_2_WritesInterlockMasksAndDigitalFilters()
        Dim frm As frm_TS1MU1PortA_7_2 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_2, 1, 3)
        Press(frm.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Assert.Equal(24, Request("FSP011_ModuleInterlocksMask_n").sOptFSPData.Length)
        ' 32 filter bits and the delay code.
        Assert.Equal(12, Request("FSP065_InputFilterDelay").sOptFSPData.Length)
    End Sub

    <Fact>
    Public Sub SR_InjSepta_7_0_WritesInterlockMasksOf32Interlocks()
        Dim frm As frm_SR_InjSeptaPortA_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_InjSepta_7_0, 1, 4)
        Press(frm.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Assert.Equal(24, Request("FSP011_ModuleInterlocksMask_n").sOptFSPData.Length)
        Assert.Equal(12, Request("FSP065_InputFilterDelay").sOptFSPData.Length)
    End Sub

    <Fact>
    Public Sub SR_InjSepta_7_1_WritesInterlockMasksOf40Interlocks()
        Dim frm As frm_SR_InjSeptaPortA_7_1 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_InjSepta_7_1, 1, 5)
        Press(frm.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Assert.Equal(30, Request("FSP011_ModuleInterlocksMask_n").sOptFSPData.Length)
    End Sub

    <Fact>
    Public Sub ZFC_7_0_To_7_3_SendUSIHighSpeedConfiguration()
        Dim aeTypes() As enum_PCAModuleTypeNumber = {enum_PCAModuleTypeNumber.cPCAModuleType_ZFCPortA_7_0, enum_PCAModuleTypeNumber.cPCAModuleType_ZFCPortA_7_1,
                                                     enum_PCAModuleTypeNumber.cPCAModuleType_ZFCPortA_7_2, enum_PCAModuleTypeNumber.cPCAModuleType_ZFCPortA_7_3}
        For i As Integer = 0 To aeTypes.Length - 1
            Dim frm As Form = OpenForm(aeTypes(i), 2, i + 1)
            Press(DirectCast(frm.Controls.Find("btn_SendUSIHighSpeedConfigurationIntoModuleRAM", True)(0), Button))
            Assert.Equal(i + 1, Request("FSP070").iModuleNr)
            Assert.Equal(2, Request("FSP071").iUSINr)
        Next
    End Sub

    <Fact>
    Public Sub WICM_WritesInterlockSettingsOf24Interlocks()
        Dim frm As frm_WICM_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_WICM_7_0, 2, 6)
        Press(frm.btn_WriteInterlockSettingsIntoRAM)
        ' Conditional enable, memorized and pending masks, six hex digits each; the odd ("too high")
        ' water flow interlocks start out not captured.
        Assert.Equal("000000" & "0AAAAA" & "0AAAAA", Request("FSP011_ModuleInterlocksMask_n").sOptFSPData)
    End Sub

    <Fact>
    Public Sub WICM_WritesSetValuesAndTheControllerTab()
        Dim frm As frm_WICM_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_WICM_7_0, 8, 1)
        frm.tbo_SetValueA.Text = "5"
        frm.tbo_SetValueB.Text = "-5"
        frm.MuxControlActualValue1.piMuxSelectedIndex = 5
        frm.MuxControlSetValue1.piMuxSelectedIndex = 2
        Press(frm.btn_WriteSetValueA)
        Press(frm.btn_WriteSetValueB)
        Press(frm.btn_WriteControllerConfigurationIntoRAM)
        ' 5 V and -5 V on the 32-bit scale of 11 V / 2^31 are 0x3A2E8BA3 and 0xC5D1745D; the top six digits go out.
        Assert.Equal("3A2E8B", Request("FSP030_SetValue_A").sOptFSPData)
        Assert.Equal("C5D174", Request("FSP031_SetValue_B").sOptFSPData)
        ' No inversion, then the actual value's and the set value's source.
        Assert.Equal("0052", Request("FSP070_Controller_1_InputSourceSelectionMultiplexer").sOptFSPData)
        Assert.Equal("WR", Request("FSP102_WaterValve_Config").sRDWR)
        ' The controller tab only: no interlock masks.
        Assert.DoesNotContain(lstRequests, Function(r) r.sFSPNr.StartsWith("FSP011"))
    End Sub
#End Region

#Region "decoders"
    <Fact>
    Public Sub TS1MU1_Decoders_ShowSerialNumbers()
        Dim aeTypes() As enum_PCAModuleTypeNumber = {enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_0, enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_1,
                                                     enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_2}
        For i As Integer = 0 To aeTypes.Length - 1
            Dim frm As Form = OpenForm(aeTypes(i), 3, i + 1)
            DecodeUSIString(Frame(3, i + 1, 9, SerialNumberData({"0000X28A", "0000X25B", "00000007", "00000006", "00000005", "00000004", "00000003", "00000002", "00000001", "0000TS1M"})))
            Assert.Equal("0000X28A", frm.Controls.Find("lbl_ExtesnionModuleSN_X28", True)(0).Text)
            Assert.Equal("00000001", frm.Controls.Find("lbl_ComparatorModuleSN1", True)(0).Text)
        Next
    End Sub

    <Fact>
    Public Sub SR_InjSepta_Decoders_ShowSerialNumbers()
        Dim aeTypes() As enum_PCAModuleTypeNumber = {enum_PCAModuleTypeNumber.cPCAModuleType_InjSepta_7_0, enum_PCAModuleTypeNumber.cPCAModuleType_InjSepta_7_1}
        For i As Integer = 0 To aeTypes.Length - 1
            Dim frm As Form = OpenForm(aeTypes(i), 3, i + 5)
            DecodeUSIString(Frame(3, i + 5, 9, SerialNumberData({"0000X28A", "0000X25B", "00000007", "00000006", "00000005", "00000004", "00000003", "00000002", "00000001", "0000SEPT"})))
            Assert.Equal("0000X28A", frm.Controls.Find("lbl_ExtesionModuleID_X28", True)(0).Text)
            Assert.Equal("00000007", frm.Controls.Find("lbl_ComparatorModuleSN7", True)(0).Text)
        Next
    End Sub

    <Fact>
    Public Sub WICM_LiveViewAsksForTheTemperaturesAndShowsThem()
        Dim frm As frm_WICM_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_WICM_7_0, 8, 2)
        ' Live view runs for a connected module that matches its definition, in a window that is not minimized.
        FriendGlobal_strctModuleInfo(8, 2).iAttributes = enum_eModuleAttributes.ModuleUpToDate
        FriendGlobal_iUSBSendingBufferFilledInPercent = 0
        frm.WindowState = FormWindowState.Normal
        frm.Tab_Control_Select.SelectedTab = frm.TabEnvironmentData
        frm.chk_EnvironmentLiveView.Checked = True
        Dim swWaited As Stopwatch = Stopwatch.StartNew()
        While Not lstRequests.Exists(Function(r) r.sFSPNr = "FSP053_ModuleTemperatures") And swWaited.ElapsedMilliseconds < 3000
            Application.DoEvents()
        End While
        Assert.Equal("RD", Request("FSP053_ModuleTemperatures").sRDWR)
        ' Environment, FPGA and regulator temperature: 30, 40 and 50 °C.
        DecodeUSIString(Frame(8, 2, 53, "001E2832"))
        Assert.Equal("30°C", frm.lbl_EnvironmentTemperatureValue.Text)
        Assert.Equal("50°C", frm.lbl_RegulatorTemperatureValue.Text)
    End Sub
#End Region

#Region "rules and error paths"
    <Fact>
    Public Sub TS1MU1_MigratesReadSerialNumbersIntoExpectedOnes()
        Dim frm As frm_TS1MU1PortA_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_0, 4, 1)
        DecodeUSIString(Frame(4, 1, 9, SerialNumberData({"0000X28A", "0000X25B", "00000007", "00000006", "00000005", "00000004", "00000003", "00000002", "00000001", "0000TS1M"})))
        Press(frm.btn_MigrateReadModuleSNIntoExpectedModuleSN)
        Assert.Equal("00000001", frm.tbo_ExpectedComparatorModuleSN1.Text)
        Assert.Equal("00000005", frm.tbo_ExpectedComparatorModuleSN5.Text)
        Assert.Equal("0000X25B", frm.tbo_ExpectedExtensionModuleSN_X25.Text)
    End Sub

    <Fact>
    Public Sub WICM_SwapsEvenAndOddInterlockSettings()
        Dim frm As frm_WICM_7_0 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_WICM_7_0, 4, 2)
        Press(frm.btn_SwapEvenAndOddInterlockBitSettings)
        Press(frm.btn_WriteInterlockSettingsIntoRAM)
        ' After the swap the even bits are the uncaptured ("too high") ones.
        Assert.Equal("000000" & "055555" & "055555", Request("FSP011_ModuleInterlocksMask_n").sOptFSPData)
    End Sub

    ' A charging time of 0 that the user lets the prompt replace by 5 s goes out with FSP060; 00 keeps the module off.
    <Fact>
    Public Sub TS1MU1_AcceptedChargingTimeGoesOutWithFSP060()
        Dim aeTypes() As enum_PCAModuleTypeNumber = {enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_0, enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_1,
                                                     enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_2}
        For i As Integer = 0 To aeTypes.Length - 1
            Dim frm As Form = OpenForm(aeTypes(i), 5, i + 1)
            frm.Controls.Find("tbo_ChargingTimeForTheCapacitorBank", True)(0).Text = "0"
            MFUFamilyTests.Answering(DialogResult.Yes, Sub() DirectCast(frm, ISendModuleConfiguration).SendModuleParameters(False))
            Dim lstFSP060 As List(Of ACU_Controls.USICommunication) = lstRequests.FindAll(Function(r) r.sFSPNr.StartsWith("FSP060"))
            Assert.NotEmpty(lstFSP060)
            Assert.All(lstFSP060, Sub(r) Assert.EndsWith("05", r.sOptFSPData))
        Next
    End Sub

    <Fact>
    Public Sub ZFC_7_3_DigitalComparatorsLiveViewBoxShowsItIsOn()
        Dim frm As frm_ZFCPortA_7_3 = OpenForm(enum_PCAModuleTypeNumber.cPCAModuleType_ZFCPortA_7_3, 5, 4)
        frm.chk_DigitalComparatorsLiveView.Checked = True
        Assert.Equal("Live View Enabled", frm.chk_DigitalComparatorsLiveView.Text)
    End Sub
#End Region

End Class
