Imports System.Globalization
Imports System.Linq
Imports System.Threading
Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' The ADC, ADC 24 bits, ADIOM, AIM, 40xDIM, FPGA QuD and sextupole/gamma-t module forms, opened the way the
' program opens them: the module type is set for a USI/module slot and mod_Functions_OpenSlaveModuleForm
' creates the form. Requests are taken where the forms hand them on (mod_Events' event to frm_Main's USB send
' buffer); replies go in through the program's own decoder entry, mod_USIDecoder.DecodeUSIString.
' The program formats and parses numbers with a comma as decimal mark, so the tests run under de-DE.
Public Class ADCFamilyTests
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
    ' Each form's write button puts its request, for the form's own slot, into the send buffer. Where the
    ' value is given: set value 1 V as 6 hex digits of 11 V / 2^31 steps ("0BA2E8"), 100 as 4 hex digits ("0064").
    <Theory>
    <InlineData("cPCAModuleType_ADIOMII_7_0", 1, 1, "tbo_SetValueA", "1,00", "btn_WriteSetValueA", "FSP030_SetValue_A", "0BA2E8")>
    <InlineData("cPCAModuleType_ADIOMII_7_1", 1, 2, "tbo_SetValueA", "1,00", "btn_WriteSetValueA", "FSP030_SetValue_A", "0BA2E8")>
    <InlineData("cPCAModuleType_ADIOM_7_0", 1, 4, "tbo_SetValueA", "1,00", "btn_WriteSetValueA", "FSP030_SetValue_A", "0BA2E8")>
    <InlineData("cPCAModuleType_ADCII_7_0", 1, 5, "tbo_SetValue_A", "1,00", "btn_SendSetValueA", "FSP030_SetValue_A", "")>
    <InlineData("cPCAModuleType_ADC24BitsClass2_7_0", 1, 8, "tbo_SetValue_A", "1,00", "btn_SendSetValueA", "FSP030_SetValue_A", "")>
    <InlineData("cPCAModuleType_ADC24BitsClass2_7_1", 5, 1, "tbo_SetValue_A", "1,00", "btn_SendSetValueA", "FSP030_SetValue_A", "")>
    <InlineData("cPCAModuleType_AIM_7_0", 5, 2, "", "", "btn_WriteDACSettingsIntoModuleRAM", "FSP062_DACGain_Offset", "")>
    <InlineData("cPCAModuleType_40xDIM_7_0", 5, 4, "", "", "btn_WriteInterlockConfigIntoModuleRAM", "FSP011_ModuleInterlocksMask_n", "")>
    <InlineData("cPCAModuleType_FPGA_QuD_7_0", 5, 6, "tbo_FSP030_SetValue_A_ForTripline_Emultation", "100", "btn_FSP030_SetValue_A_ForTripline_Emultation", "FSP030_SetValue_A_ForTripline_Emultation", "0064")>
    <InlineData("cPCAModuleType_ChromaticitySextupole_7_0", 2, 1, "", "", "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM", "FSP071_HighSpeed_ReturnChannel_SourceSelectionMux", "")>
    <InlineData("cPCAModuleType_Gamma_t_Jump_7_0", 2, 2, "", "", "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM", "FSP071_HighSpeed_ReturnChannel_SourceSelectionMux", "")>
    <InlineData("cPCAModuleType_ResonanceSextupole_7_1", 2, 3, "", "", "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM", "FSP071_HighSpeed_ReturnChannel_SourceSelectionMux", "")>
    Public Sub WriteButtonPutsItsRequestIntoTheSendBuffer(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer,
                                                          ByVal sTextBox As String, ByVal sText As String, ByVal sButton As String,
                                                          ByVal sFSP As String, ByVal sExpectedData As String)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        If sTextBox <> "" Then Find(Of TextBox)(frm, sTextBox).Text = sText
        Press(frm, sButton)

        Dim r = Request("WR", sFSP)
        Assert.Equal(iUSINr, r.iUSINr)
        Assert.Equal(iModuleNr, r.iModuleNr)
        Assert.False(String.IsNullOrEmpty(r.sOptFSPData))
        If sExpectedData <> "" Then Assert.Equal(sExpectedData, r.sOptFSPData)
    End Sub
#End Region

#Region "Temperature controller, calibration control and interlock masks"
    ' The temperature controller's send button sends what its PI configuration button sends, starting with the set
    ' value: 25 °C is (25 + 40) / 165 * 65536 = 0x64D9.
    <Fact>
    Public Sub ADC24BitClass2_7_1_SendsTheTemperatureControllerConfiguration()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ADC24BitsClass2_7_1", 6, 1)
        Find(Of TextBox)(frm, "tbo_SetValue_A").Text = "25"
        Press(frm, "btn_SendTempContrConfig")
        Assert.Equal("64D900", Request("WR", "FSP030_SetValue_A").sOptFSPData)
        Assert.Equal(6, Request("WR", "FSP073_Controller1_Limits").iUSINr)
        Assert.Equal(1, Request("WR", "FSP074_Controller1_PI_Settings").iModuleNr)
        Request("WR", "FSP075_Controller1_I_Part_ComparatorLimits")
    End Sub

    ' The calibration control's requests reach the send buffer: 8x average (3) with outliers removed (16) is 0x13.
    <Fact>
    Public Sub ADC24BitClass1CalibrationControlSendsItsAverageSettings()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ADC24BitsClass1_7_0", 6, 2)
        Find(Of ComboBox)(frm, "cbo_ADCAverageDetermination").SelectedIndex = 3
        Find(Of CheckBox)(frm, "chk_RemoveOutliers").Checked = True
        Press(frm, "btn_SetAverageDeterminationSettings")
        Dim r = Request("WR", "FSP060_ADC_Configuration")
        Assert.Equal("13", r.sOptFSPData)
        Assert.Equal(2, r.iModuleNr)
    End Sub

    ' The interlock masks of the sextupole and gamma-t forms: memorized, then pending, one bit an interlock of the list
    ' (192, 128 and 80); all interlocks are captured at the start, so no bit is set.
    <Theory>
    <InlineData("cPCAModuleType_ResonanceSextupole_7_1", 6, 3, 192)>
    <InlineData("cPCAModuleType_ChromaticitySextupole_7_0", 6, 4, 128)>
    <InlineData("cPCAModuleType_Gamma_t_Jump_7_0", 6, 5, 80)>
    Public Sub SextupoleAndGammaFormsWriteTheirInterlockMasks(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iInterlocks As Integer)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        Press(frm, "btn_WriteInterlockConfigurationIntoModuleRAM")
        Dim r = Request("WR", "FSP011_ModuleInterlocksMask_n")
        Assert.Equal(New String("0"c, 2 * iInterlocks \ 4), r.sOptFSPData)
        Assert.Equal(iModuleNr, r.iModuleNr)
    End Sub
#End Region

#Region "Decoders"
    ' mod_USIDecoder_FPGAQuD_7_0: FSP070 carries the DAC 1 threshold in 5 hex digits of 5 V / (2^20 - 1); &H80000 is 2.5 V.
    <Fact>
    Public Sub FPGAQuDDecoderShowsTheDACThreshold()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_FPGA_QuD_7_0", 3, 1)

        HandReply(3, 1, 70, "80000")

        Assert.Equal("2,500V", Find(Of TextBox)(frm, "tbo_FSP070_OnCarriereBoard_DAC1ThrsVal").Text)
    End Sub

    ' mod_USIDecoder_ADC24BitClass1_7_0: FSP050 carries the +2.75 V rail first, 4 hex digits of 10 V / 2^15; &H2000 is 2.5 V.
    <Fact>
    Public Sub ADC24BitClass1DecoderTakesTheSupplyRail()
        Dim frm As frm_ADC_24Bits_Class1_7_0 = DirectCast(OpenModuleForm("cPCAModuleType_ADC24BitsClass1_7_0", 3, 2), frm_ADC_24Bits_Class1_7_0)

        HandReply(3, 2, 50, "2000" & New String("0"c, 28))

        Assert.Equal(2.5, frm.FriendClass_dModuleAnalogPowerPos2_75V, 6)
    End Sub

    ' The reply decoder the ADIOM II 7.1 form got after 7.2: FSP009 shows the 8 serial number digits after the first four.
    <Theory>
    <InlineData("cPCAModuleType_ADIOMII_7_1", 3, 3)>
    <InlineData("cPCAModuleType_ADIOMII_7_0", 3, 4)>
    Public Sub ADIOMIISerialNumberReplyEndsInTheEnvironmentTab(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)

        HandReply(iUSINr, iModuleNr, 9, "0000ABCD1234")

        Assert.Equal("ABCD1234", Find(Of Label)(frm, "lbl_ModuleSerialNumber").Text)
    End Sub

    ' The resonance sextupole decodes 16 power stage currents (250 A full scale); stage 01 is the last group.
    <Fact>
    Public Sub ResonanceSextupoleShowsAllSixteenPowerStages()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ResonanceSextupole_7_1", 3, 5)
        Find(Of CheckBox)(frm, "chk_FSP060_CurrentPowerStages_LiveView").Checked = True

        HandReply(3, 5, 60, "0200" & New String("0"c, 56) & "0100")

        Assert.Equal("1,953A", Find(Of Label)(frm, "lbl_FSP060_CurrentPowerStage01").Text)
        Assert.Equal("3,906A", Find(Of Label)(frm, "lbl_FSP060_CurrentPowerStage16").Text)
    End Sub

    ' FSP064: meter 1 is the last 6 hex digits, its time between two pulses in µs; at 100 pulses per litre 1000 µs
    ' is 600 l/min. Meter n's "too low" interlock is bit 2(n-1), so meter 1's value stands in row 0.
    <Fact>
    Public Sub FortyDIMShowsAWaterFlowInItsMetersInterlockRow()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_40xDIM_7_0", 6, 6)
        Dim ctlMeter As ACU_Controls.WaterMeasurementControl = Find(Of ACU_Controls.WaterMeasurementControl)(frm, "WaterMeasurementControl01")
        ctlMeter.piWaterFlowMeterType = ACU_Controls.WaterMeasurementControl.e_WaterFlowMeterType.PulseOutput
        ctlMeter.pdPulsesPerLiter = 100
        Dim ctlInterlocks As ACU_Controls.InterlocklistControlVII = Find(Of ACU_Controls.InterlocklistControlVII)(frm, "InterlocklistControl")
        ctlInterlocks.pbchk_LiveView_Checked = True

        HandReply(6, 6, 64, New String("0"c, 114) & "0003E8")

        Assert.Equal("600,00", ctlInterlocks.Controls.OfType(Of ListView)().Single().Items(0).SubItems(13).Text)
    End Sub

    ' A reply for another module position leaves the form's fields alone.
    <Fact>
    Public Sub ReplyForAnotherModuleIsNotShown()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ADIOMII_7_2", 3, 6)
        Dim sBefore As String = Find(Of Label)(frm, "lbl_ModuleSerialNumber").Text

        HandReply(3, 7, 9, "0000ABCD1234")

        Assert.Equal(sBefore, Find(Of Label)(frm, "lbl_ModuleSerialNumber").Text)
    End Sub
#End Region

#Region "Rules and error paths"
    ' The FPGA QuD pins are written bit by bit (FSP227 with USI, module, FSP 084, bit, value) once the
    ' read-back of FSP084 and FSP088 has come in; the pins the read-back sets are not written back.
    <Fact>
    Public Sub FPGAQuDPinIsWrittenOnlyAfterTheReadBack()
        Dim frm As frm_FPGA_QuD_7_0 = DirectCast(OpenModuleForm("cPCAModuleType_FPGA_QuD_7_0", 4, 3), frm_FPGA_QuD_7_0)
        HandReply(4, 3, 84, "04")
        Assert.DoesNotContain(lstRequests, Function(r) r.sFSPNr = "FSP227_SW_BitManipulationEnhanced")

        HandReply(4, 3, 88, "00")
        Find(Of CheckBox)(frm, "chk_FSP084_QuD_2_QuA_Pin1").Checked = True

        Assert.Equal("4354011", Request("WR", "FSP227_SW_BitManipulationEnhanced").sOptFSPData)
    End Sub

    ' The EEPROM button programs FSP070 to FSP073 as uc_ADCCalibration programs the module flash: FSP043 takes 000000,
    ' 000004, "00" + the FSP number in hex + 00, 02, 00 for each, 000001 and 000000, each after FSP044 has reported bit 0.
    <Fact>
    Public Sub FPGAQuDWritesTheDACThresholdsIntoTheEEPROM()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_FPGA_QuD_7_0", 4, 4)
        Dim fnSteps As Func(Of List(Of ACU_Controls.USICommunication)) = Function() lstRequests.Where(Function(r) r.sFSPNr.StartsWith("FSP04")).ToList()

        Dim lstCaptions As List(Of String) = MFUFamilyTests.Answering(DialogResult.OK,
            Sub()
                Press(frm, "btn_WriteEEPROM")
                Dim sw As Stopwatch = Stopwatch.StartNew()
                While fnSteps().Count < 31 And sw.ElapsedMilliseconds < 20000
                    If fnSteps().Count > 0 AndAlso fnSteps().Last().sRDWR = "RD" Then HandReply(4, 4, 44, "01")
                    Application.DoEvents()
                End While
            End Sub)

        Assert.Equal("000000 FSP044 000004 FSP044 004600 FSP044 004602 FSP044 004600 FSP044 004700 FSP044 004702 FSP044 004700 FSP044 " &
                     "004800 FSP044 004802 FSP044 004800 FSP044 004900 FSP044 004902 FSP044 004900 FSP044 000001 FSP044 000000",
                     String.Join(" ", fnSteps().Select(Function(r) If(r.sRDWR = "RD", r.sFSPNr.Substring(0, 6), r.sOptFSPData))))
        Assert.Equal("Write EEPROM", Assert.Single(lstCaptions))
    End Sub
#End Region

#Region "Interlock thresholds and sent configuration"
    ' The interlock list's thresholds: the positive comparator of channel 1 (bit 3) trips above +10.2 V like channel 2's;
    ' the AIM's comparator 0 negative threshold (bit 1) is -10 V.
    <Theory>
    <InlineData("cPCAModuleType_ADCII_7_0", 7, 1, 3, 10.2)>
    <InlineData("cPCAModuleType_ADCII_7_1", 7, 2, 3, 10.2)>
    <InlineData("cPCAModuleType_ADC24BitsClass1_7_0", 7, 3, 3, 10.2)>
    <InlineData("cPCAModuleType_AIM_7_0", 7, 4, 1, -10.0)>
    <InlineData("cPCAModuleType_AIM_7_1", 7, 5, 1, -10.0)>
    Public Sub InterlockListShowsTheComparatorThreshold(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iBit As Integer, ByVal dThreshold As Double)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        Dim ctl As ACU_Controls.InterlocklistControlBase = Find(Of ACU_Controls.InterlocklistControlBase)(frm, "InterlocklistControl")
        Assert.Equal(dThreshold, ctl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(iBit), 6)
    End Sub

    ' The second FSP109 write ends in &H10 outside high-precision mode, whatever controller 2's mux inversion is.
    <Fact>
    Public Sub ADIOMII_7_0_SecondPhaseShiftWriteIgnoresTheMuxInversion()
        Dim frm As frm_ADIOMII_7_0 = DirectCast(OpenModuleForm("cPCAModuleType_ADIOMII_7_0", 7, 6), frm_ADIOMII_7_0)
        Find(Of TextBox)(frm, "tbo_ChargingTimeForTheCapacitorBank").Text = "5"
        frm.MuxControlSetValue2.pbInvertedOutput = True
        frm.PwmControl1.pbHighPresicionModeActive = False
        Press(frm, "btn_WriteConfigurationIntoModuleRAM")
        Assert.EndsWith("10", Request("WR", "FSP109_PWM_PhaseShift_Reconf").sOptFSPData)
    End Sub

    ' With no charging time, answering Yes to the standard 5 seconds sends 5 (the last field of FSP066).
    <Fact>
    Public Sub ADIOM_7_0_SendsTheStandardChargingTimeTheUserAccepts()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_ADIOM_7_0", 7, 7)
        Find(Of TextBox)(frm, "tbo_ChargingTimeForTheCapacitorBank").Text = "0"
        MFUFamilyTests.Answering(DialogResult.Yes, Sub() Press(frm, "btn_WriteConfigurationIntoModuleRAM"))
        Assert.EndsWith("05", Request("WR", "FSP066_ValCounter").sOptFSPData)
    End Sub
#End Region

End Class
