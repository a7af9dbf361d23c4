Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' The module forms that the dispatch (mod_Functions_OpenSlaveModuleForm) creates and the decoders write into.
<Collection("Module forms")>
Public Class MissingModuleFormsTests

    ''' <summary>
    ''' Opens module forms through the program's own dispatch and feeds them replies directly
    ''' through mod_USIDecoder.DecodeUSIString, with no device involved. Each test puts a module
    ''' type into a USI/module slot of FriendGlobal_strctModuleInfo, lets
    ''' mod_Functions_OpenSlaveModuleForm create the form, and fetches it again by slot. It then
    ''' hands the form frames or asks it to send, checks its controls, and closes it. The slot
    ''' tables, the close flag and the send-buffer event are shared globals, so each test uses its
    ''' own slot; the two loops reuse one slot and close each form before the next type takes it.
    ''' </summary>
    Private Shared Function OpenModuleForm(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iType As enum_PCAModuleTypeNumber) As Form
        mod_Constants_SetModulDefinition()
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber = iType
        Assert.True(mod_Functions_OpenSlaveModuleForm(iUSINr, iModuleNr, False))
        Return mod_Functions_FormSelect(iUSINr, iModuleNr)
    End Function

    Private Shared Sub CloseModuleForm(ByVal frm As Form)
        ' This flag is set before every Close, as the other test classes do, and is left set
        ' afterwards.
        FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
        frm.Close()
    End Sub

    ' A reply frame as frm_Main hands it on: STX, USI, module, FSP as two hex digits, data.
    Private Shared Sub Receive(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sData As String)
        ' Receive(1, 2, 53, d) builds STX "1" "2" "35" d "00" ETX. The "X" format gives USI and
        ' module one digit only up to 15. The "00" sits where the device frames in MainWindowTests
        ' carry a checksum.
        mod_USIDecoder.DecodeUSIString(ChrW(2) & iUSINr.ToString("X") & iModuleNr.ToString("X") & iFSPNr.ToString("X2") & sData & "00" & ChrW(3))
    End Sub

    <Fact>
    Public Sub AcmFormShowsSerialNumberAndInterlocksFromItsDecoder()
        Dim frm As frm_ACM_7_0 = OpenModuleForm(1, 1, enum_PCAModuleTypeNumber.cPCAModuleType_ACM_7_0)
        Receive(1, 1, 9, "ACM000000042")
        ' 0005 has bits 0 and 2 set, and FFFE has every bit set except bit 0. The asserts check
        ' which of interlocks 0 to 2 the decoder marks from those bits.
        Receive(1, 1, 4, "0005" & "FFFE")
        Assert.Equal("ACM000000042", frm.tboSerialNumber.Text)
        Assert.True(frm.FriendClass_strctInterlockData(2).bInterlockNotMemorized)
        Assert.False(frm.FriendClass_strctInterlockData(1).bInterlockNotMemorized)
        Assert.False(frm.FriendClass_strctInterlockData(0).bInterlockNotPending)
        CloseModuleForm(frm)
    End Sub

    <Fact>
    Public Sub WmePsuFormShowsEachTemperatureInItsOwnField()
        Dim frm As frm_WMEPSU = OpenModuleForm(1, 2, enum_PCAModuleTypeNumber.cPCAModuleType_WMEPSU)
        ' Eight sensors, 16 bits each, 255/65536 °C per step: 1A00 is 25.90 °C, 0D00 is 12.95 °C.
        Receive(1, 2, 53, "0000000000000000000000001A000D00")
        ' 1A00 and 0D00 are the last two of the eight words, yet they land in master sensors 1 and
        ' 2. The expected text is built with Format under the running culture, so its decimal mark
        ' follows whatever culture runs the test.
        Assert.Equal(Format(25.9, "0.00°C"), frm.lbl_Temperatur_Master_Sensor_1.Text)
        Assert.Equal(Format(12.95, "0.00°C"), frm.lbl_Temperatur_Master_Sensor_2.Text)
        CloseModuleForm(frm)
    End Sub

    <Fact>
    Public Sub MonitoringModuleOpensForItsTypeAndShowsMeasuredValues()
        Dim frm As frm_MonitoringModule_7_0 = OpenModuleForm(1, 3, enum_PCAModuleTypeNumber.cPCAModuleType_SMM_7_0)
        ' Bit 5 of the status word: no interlock.
        Receive(1, 3, 1, "0020")
        Receive(1, 3, 9, "MM0000000007")
        Assert.Equal("No Interlock", frm.lbl_NoInterlock.Text)
        Assert.Equal("MM0000000007", frm.lbl_MMReadModuleSN.Text)
        CloseModuleForm(frm)
    End Sub

    <Fact>
    Public Sub MonitoringModuleSendsItsInterlockMasksAsParameters()
        Dim frm As frm_MonitoringModule_7_0 = OpenModuleForm(1, 4, enum_PCAModuleTypeNumber.cPCAModuleType_SMM_7_0)
        Dim lstSent As New List(Of String)
        ' Each request is recorded as "FSP name:data", which is the shape the Contains assert
        ' compares against.
        Dim hSent As mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBufferEventHandler = Sub(sender, request) lstSent.Add(request.sFSPNr & ":" & request.sOptFSPData)
        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, hSent
        ' The device is marked open only for the send. Finally resets the flag and detaches the
        ' handler even if the send throws, so no later test inherits either.
        ProjectWideVariables.bFT_DeviceOpen = True
        Try
            CType(frm, ISendModuleConfiguration).SendModuleParameters(False)
        Finally
            ProjectWideVariables.bFT_DeviceOpen = False
            RemoveHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, hSent
        End Try
        ' All eight interlocks captured: both masks are clear.
        Assert.Contains("FSP011_ModuleInterlocksMask_n:0000", lstSent)
        CloseModuleForm(frm)
    End Sub

    <Fact>
    Public Sub InterlockListsShowTheirEntriesOnceOpened()
        ' Each module type with the name its list gives interlock 5.
        For Each oType In {(enum_PCAModuleTypeNumber.cPCAModuleType_ACM_7_0, "Interlock_05"), (enum_PCAModuleTypeNumber.cPCAModuleType_WMEPSU, "Interlock_05"), (enum_PCAModuleTypeNumber.cPCAModuleType_SMM_7_0, "Interlock_05"),
                           (enum_PCAModuleTypeNumber.cPCAModuleType_ResonanceSextupole_7_1, "Load over temperature"), (enum_PCAModuleTypeNumber.cPCAModuleType_ChromaticitySextupole_7_0, "Load over temperature"),
                           (enum_PCAModuleTypeNumber.cPCAModuleType_Gamma_t_Jump_7_0, "Load over temperature"), (enum_PCAModuleTypeNumber.cPCAModuleType_WICM_7_0, "H2OFlowRateIsTooHigh_05"),
                           (enum_PCAModuleTypeNumber.cPCAModuleType_40xDIM_7_0, "H2OFlowRateIsTooHigh_05"), (enum_PCAModuleTypeNumber.cPCAModuleType_40xDIM_7_1, "H2OFlowRateIsTooHigh_05")}
            Dim frm As Form = OpenModuleForm(1, 6, oType.Item1)
            ' A form carries one of two list control names. Single fails if neither or both are
            ' found, and it then demands exactly one ListView inside.
            Dim ctlInterlocks As Control = frm.Controls.Find("InterlocklistControl", True).Concat(frm.Controls.Find("InterlocklistControlVII_7_1", True)).Single()
            Dim lvwInterlocks As ListView = ctlInterlocks.Controls.OfType(Of ListView)().Single()
            Assert.Equal(oType.Item2, lvwInterlocks.Items(5).SubItems(1).Text)
            CloseModuleForm(frm)
        Next
    End Sub

    <Fact>
    Public Sub PlainModuleFormsNameThemselvesAsTheDispatchDoes()
        For Each iType As enum_PCAModuleTypeNumber In {enum_PCAModuleTypeNumber.cPCAModuleType_GE_SIS100, enum_PCAModuleTypeNumber.cPCAModuleType_HSDataChannel_7_0}
            Dim frm As Form = OpenModuleForm(1, 5, iType)
            ' Positions appear as two digits, so module 5 reads "05". StartsWith allows any text
            ' after the position.
            Assert.StartsWith(FriendGlobal_strctAvailableModulesDefinition(iType).sPCADescriptionLong & " - USI No.:01 - Module No.:05", frm.Text)
            CloseModuleForm(frm)
        Next
    End Sub

End Class
