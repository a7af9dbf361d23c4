Imports System.Linq
Imports System.Reflection
Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants
Imports ZedGraph

' The MFU's internal scope (uc_MFUintScope on frm_MFU_7_x and MFU SE 7.0 to 7.4, uc_MFUintScope_4ch on MFU LWL and
' MFU SE 7.5/7.6) and its internal function generator (uc_intFunctionGenerator), used on their tabs as the user uses
' them. The scope's capture runs on its own 1 s timer (arm the trigger, poll FSP117, read FSP230 and FSP245); the tests
' let that timer tick faster and hand the replies to the program's decoder.
Partial Public Class MFUFamilyTests

    ''' <summary> The module answered the scan with the firmware this program supports (the scope runs only then). </summary>
    Private Shared Sub ModuleIsUpToDate()
        mod_Variables.FriendGlobal_strctModuleInfo(0, 0).iAttributes = 1 Or enum_eModuleAttributes.ModuleUpToDate
    End Sub

    ''' <summary> Lets the control's 1 s timer tick every 20 ms until bDone holds (or 10 s have passed). </summary>
    Private Sub TicksUntil(ByVal uc As Control, ByVal bDone As Func(Of Boolean))
        Dim tm As System.Windows.Forms.Timer = DirectCast(uc.GetType().GetProperty("Timer1s", BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(uc), System.Windows.Forms.Timer)
        tm.Interval = 20
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Not bDone() And sw.ElapsedMilliseconds < 10000
            Application.DoEvents()
            System.Threading.Thread.Sleep(5)
        End While
        Assert.True(bDone(), "the scope did not get there; requests: " & String.Join(", ", lstRequests.Select(Function(r) r.sRDWR & " " & r.sFSPNr).Distinct()))
    End Sub

    Private Function Requested(ByVal sRDWR As String, ByVal sFSP As String) As Boolean
        Return lstRequests.Any(Function(r) r.sRDWR = sRDWR And r.sFSPNr = sFSP)
    End Function

    ''' <summary> The form's scope: uc_MFUintScope (8 channels) or uc_MFUintScope_4ch. </summary>
    Private Shared Function ScopeOf(ByVal frm As Form, ByVal iChannels As Integer) As Control
        Return Find(Of Control)(frm, If(iChannels = 4, "UserControl_MFUintScope_4ch", "UserControl_MFUintScope"))
    End Function

    ''' <summary> The function generator of a newly opened MFU 7.2 form. </summary>
    Private Function FunctionGenerator() As Control
        Return Find(Of Control)(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), "UserControl_intFunctionGenerator")
    End Function

    ''' <summary> The user checks "Oscilloscope capturing" on the scope's tab; the scope arms its trigger and polls it. </summary>
    Private Sub StartCapturing(ByVal uc As Control)
        OnItsTab(Find(Of CheckBox)(uc, "chk_StartStopInternalScope")).Checked = True
        TicksUntil(uc, Function() Requested("RD", "FSP117_intScopeTriggerReadOut"))
    End Sub

    ''' <summary> The MFU reports the trigger (state 8) and answers the download with sSamples, iTimes over (500 samples). </summary>
    Private Sub CaptureOf(ByVal uc As Control, ByVal sSamples As String, Optional ByVal iTimes As Integer = 500)
        HandReply(&H75, "08000000")
        TicksUntil(uc, Function() Requested("RD", "FSP245_SW_intScopeDataStreamReadOut"))
        HandReply(&HF5, String.Concat(Enumerable.Repeat(sSamples, iTimes)))
        TicksUntil(uc, AddressOf DisarmedAfterTheDownload)
    End Sub

    ''' <summary> The capture is done: the trigger was disarmed (FSP241 clears bit 1 of FSP116) after the data was asked for. </summary>
    Private Function DisarmedAfterTheDownload() As Boolean
        Dim iDownload As Integer = lstRequests.FindIndex(Function(r) r.sFSPNr = "FSP245_SW_intScopeDataStreamReadOut")
        Return iDownload >= 0 And lstRequests.FindLastIndex(Function(r) r.sFSPNr = "FSP241_SW_BitManipulation" And r.sOptFSPData = "740100") > iDownload
    End Function

#Region "Internal scope"
    ' Checking "Oscilloscope capturing" writes the scope configuration (FSP116: trigger level, time unit 1 and 2 steps of
    ' the 100 us/DIV shown, trigger position 100, channel, type, trigger state); the next ticks arm the trigger (FSP241
    ' sets bit 1 of FSP116) and poll the trigger state (FSP117). The 8- and the 4-channel scope.
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2", 8)>
    <InlineData("cPCAModuleType_MFU_SE_7_6", 4)>
    Public Sub StartingTheScopeWritesItsConfigurationAndArmsTheTrigger(ByVal sType As String, ByVal iChannels As Integer)
        Dim uc As Control = ScopeOf(OpenMFUForm(sType), iChannels)
        ModuleIsUpToDate()

        StartCapturing(uc)

        Assert.Equal("0000" & "01" & "0002" & "0064" & "0" & "0" & "0" & "0", Request("WR", "FSP116_intScopeSettings").sOptFSPData)
        Assert.Equal("740101", Request("WR", "FSP241_SW_BitManipulation").sOptFSPData)
        Assert.Equal("Waiting for trigger", Find(Of Control)(uc, "MyOwnProgressBar").Text)
    End Sub

    ' A capture end to end: the trigger state 8 (FSP117) starts the download (FSP230 header, FSP245 data), and the 500
    ' samples of the data stream (last channel first) end in the graph's traces: "100" is 2^28 of 2^31 steps of 11 V,
    ' 1,375 V. The 8-channel scope takes its replies from the forms' decoders, the 4-channel one from mod_Events.
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2", 8)>
    <InlineData("cPCAModuleType_MFU_SE_7_6", 4)>
    Public Sub CapturedDataEndsInTheGraph(ByVal sType As String, ByVal iChannels As Integer)
        Dim uc As Control = ScopeOf(OpenMFUForm(sType), iChannels)
        ModuleIsUpToDate()
        StartCapturing(uc)

        CaptureOf(uc, String.Concat(Enumerable.Repeat("000", iChannels - 2)) & "F00" & "100")

        Request("RD", "FSP230_SW_intScopeHeaderReadOut")
        Dim lstCurves As CurveList = uc.Controls.OfType(Of ZedGraphControl)().Single().GraphPane.CurveList
        Dim crvCH1 As CurveItem = lstCurves.First(Function(c) c.Label.Text.StartsWith("CH1:"))
        Assert.Equal(500, crvCH1.Points.Count)
        Assert.Equal(1.375, crvCH1.Points(499).Y, 6)
        Assert.Equal(-1.375, lstCurves.First(Function(c) c.Label.Text.StartsWith("CH2:")).Points(0).Y, 6)
    End Sub

    ' Unchecking "Oscilloscope capturing" takes the trigger bit back (FSP241: bit 1 of FSP116 cleared).
    <Fact>
    Public Sub StoppingTheScopeDisarmsTheTrigger()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        ModuleIsUpToDate()
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope
        StartCapturing(uc)

        uc.chk_StartStopInternalScope.Checked = False

        Assert.Equal("740100", Request("WR", "FSP241_SW_BitManipulation").sOptFSPData)
        Assert.Equal("Oscilloscope capturing disabled", uc.chk_StartStopInternalScope.Text)
    End Sub

    ' A new sample time goes out at once in FSP116 as unit and steps: 500 ms/DIV is 10 steps of 50 ms (unit 2), 2 ms/DIV
    ' 40 steps of 50 us (unit 1); the 8- and the 4-channel scope.
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2", 8, "500ms/DIV", "02000A")>
    <InlineData("cPCAModuleType_MFU_SE_7_6", 4, "2ms/DIV", "010028")>
    Public Sub SampleTimeIsWrittenAsUnitAndSteps(ByVal sType As String, ByVal iChannels As Integer, ByVal sSampleTime As String, ByVal sUnitAndSteps As String)
        Dim uc As Control = ScopeOf(OpenMFUForm(sType), iChannels)

        OnItsTab(Find(Of ComboBox)(uc, "cbo_SampleTime")).SelectedItem = sSampleTime

        Assert.Equal(sUnitAndSteps, Request("WR", "FSP116_intScopeSettings").sOptFSPData.Substring(4, 6))
    End Sub

    ' The trigger type goes out with the TFT settings first (FSP114), then in FSP116's type digit.
    <Fact>
    Public Sub TriggerTypeWritesTFTSettingsThenConfiguration()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope

        OnItsTab(uc.cbo_ScopeTriggerType).SelectedIndex = 2

        Dim r114 = Request("WR", "FSP114_intScopeTFTSettings")
        Dim r116 = Request("WR", "FSP116_intScopeSettings")
        Assert.True(lstRequests.IndexOf(r114) < lstRequests.IndexOf(r116))
        Assert.Equal("2", r116.sOptFSPData.Substring(16, 1))
    End Sub

    ' Dragging the trigger position slider moves the trigger mark (sample 250 of 2 us each at 100 us/DIV: -500us); letting
    ' go writes it: FSP114, then FSP116 with the position.
    <Fact>
    Public Sub TriggerPositionIsWrittenWhenTheSliderIsReleased()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        Dim tba As TrackBar = OnItsTab(frm.UserControl_MFUintScope.tba_ScopeTriggerPositionSlider)

        tba.Value = 250
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tba, New Object() {EventArgs.Empty})
        Assert.Equal("-500us", frm.UserControl_MFUintScope.lbl_TriggerPosition.Text)
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tba, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})

        Request("WR", "FSP114_intScopeTFTSettings")
        Assert.Equal("00FA", Request("WR", "FSP116_intScopeSettings").sOptFSPData.Substring(10, 4))
    End Sub

    ' The "Delta I" tolerance band around channel 3 follows the PSU data: difference multiplier x accuracy base x
    ' 10^exponent x Imax, here 4 x 5 x 0,001 x 20 A = 0,4 V, drawn at plus and minus that value.
    <Fact>
    Public Sub DeltaIBandFollowsThePSUAccuracy()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope
        frm.UserControl_MFUPSUData.tbo_AccuracyBase.Text = "5"
        frm.UserControl_MFUPSUData.tbo_AccuracyExponent.Text = "-3"
        frm.UserControl_MFUPSUData.tbo_ImaxPositive.Text = "20"
        frm.DifferenceMultiplierControl1.piMultiplierSelectedValue = 4
        OnItsTab(uc.chk_ScopeAnalogChannel_3_Delta_I_BandAktive).Checked = True

        uc.chk_ScopeAnalogChannel_4_Active.Checked = False

        Assert.Equal(0.4, uc.zgc_ScopeWindow.GraphPane.CurveList("Delta I MAX").Points(0).Y, 6)
        Assert.Equal(-0.4, uc.zgc_ScopeWindow.GraphPane.CurveList("Delta I NEG").Points(499).Y, 6)
    End Sub

    ' "Average" over channel 3 takes the mean of the next samples (the slider's count, 2): samples of 1,375 V and 0 V in
    ' turn average to 0,6875 V.
    <Fact>
    Public Sub AverageOverChannel3TakesTheMeanOfTheNextSamples()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        ModuleIsUpToDate()
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope
        OnItsTab(uc.chk_Delta_I_AverrageActive).Checked = True
        uc.tba_Delta_I_AverrageValueSlider.Value = 2
        StartCapturing(uc)

        Dim sZeros As String = String.Concat(Enumerable.Repeat("000", 5))
        CaptureOf(uc, sZeros & "100" & "000" & "000" & sZeros & "000" & "000" & "000", 250)

        Dim crvAverage As CurveItem = uc.zgc_ScopeWindow.GraphPane.CurveList.First(Function(c) c.Label.Text.StartsWith("Average 2 times"))
        Assert.Equal(0.6875, crvAverage.Points(0).Y, 6)
        Assert.Equal(0.6875, crvAverage.Points(1).Y, 6)
    End Sub

    ' The header reply (FSP230) carries the time base the MFU samples with; unit 2 and 10 steps select 500 ms/DIV. The 8-
    ' and the 4-channel scope.
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2", 8)>
    <InlineData("cPCAModuleType_MFU_SE_7_6", 4)>
    Public Sub HeaderReplySelectsTheSampleTime(ByVal sType As String, ByVal iChannels As Integer)
        Dim uc As Control = ScopeOf(OpenMFUForm(sType), iChannels)

        HandReply(&HE6, "02000A")

        Assert.Equal("500ms/DIV", Find(Of ComboBox)(uc, "cbo_SampleTime").Text)
    End Sub

    ' The digital channels show the controller status bits that channel 8 carries: the first source (bit 31 of the sample)
    ' set draws digital channel 1 high (0,5 V above its offset), the second source (bit 30) clear draws channel 2 low.
    <Fact>
    Public Sub DigitalChannelsShowTheStatusBits()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        ModuleIsUpToDate()
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope
        OnItsTab(uc.chk_ScopeDigitalChannel_1_Active).Checked = True
        uc.chk_ScopeDigitalChannel_2_Active.Checked = True
        uc.cbo_ScopeDigitalChannel_2_Mux.SelectedIndex = 1
        StartCapturing(uc)

        CaptureOf(uc, "800" & String.Concat(Enumerable.Repeat("000", 7)))

        Assert.Equal(0.5, uc.zgc_ScopeWindow.GraphPane.CurveList("CH8D1: Controller1_I_Part_Disable").Points(0).Y)
        Assert.Equal(0, uc.zgc_ScopeWindow.GraphPane.CurveList("CH8D2: Controller2_I_Part_Disable").Points(0).Y)
    End Sub

    ' On the 4-channel scope the status bits come on channel 4 once DAC4's source is "Controller_Status_Bits" and the DAC
    ' configuration is written: the digital channels are offered then, and channel 1's bit set draws it high.
    <Fact>
    Public Sub FourChannelDigitalChannelsShowTheStatusBitsOfDAC4()
        Dim frm As frm_MFU_SE_7_6 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_6), frm_MFU_SE_7_6)
        ModuleIsUpToDate()
        Dim uc As uc_MFUintScope_4ch = frm.UserControl_MFUintScope_4ch
        OnItsTab(frm.MuxControlDAC4.Controls.OfType(Of ComboBox)().Single()).SelectedItem = "Controller_Status_Bits"
        Press(frm, "btn_MFUModuleWriteDACConfiguartionIntoMFURAM")
        Assert.True(uc.chk_ScopeDigitalChannel_1_Active.Enabled)
        OnItsTab(uc.chk_ScopeDigitalChannel_1_Active).Checked = True
        StartCapturing(uc)

        CaptureOf(uc, "800" & "000" & "000" & "000")

        Assert.Equal(0.5, uc.zgc.GraphPane.CurveList("CH4D1: Controller1_I_Part_Disable").Points(0).Y)
    End Sub

    ' The source of channel 5 goes out in FSP115's lowest digit.
    <Fact>
    Public Sub ChannelSourceIsWrittenToTheMultiplexer()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope

        OnItsTab(uc.cbo_ScopeAnalogChannel_5_Mux).SelectedItem = "SetValue_D"

        Assert.Equal("000003", Request("WR", "FSP115_intScopeSourceSelectionMultiplexer").sOptFSPData)
    End Sub

    ' The scope's TFT settings (FSP114): shown on the TFT (flag 0), TFT channels 3, 2, 1 and the Y scaling.
    <Fact>
    Public Sub ShowOnTFTWritesTheTFTSettings()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope
        Dim chk As CheckBox = OnItsTab(uc.chk_Scope_ShowScopeOnTFT_Active)

        chk.Checked = Not chk.Checked
        chk.Checked = True

        Assert.Equal("00" & "2" & "1" & "0" & "0", Request("WR", "FSP114_intScopeTFTSettings").sOptFSPData)
    End Sub
#End Region

#Region "Internal scope: rules and error paths"
    ' A digital channel takes channel 8 for the controller status bits: its source is set to them, written (FSP115,
    ' source 15 in the highest digit), and channel 8 is switched on and locked.
    <Fact>
    Public Sub DigitalChannelTakesChannel8ForTheStatusBits()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope

        OnItsTab(uc.chk_ScopeDigitalChannel_1_Active).Checked = True

        Assert.Equal("Controller_Status_Bits", uc.cbo_ScopeAnalogChannel_8_Mux.Text)
        Assert.True(uc.chk_ScopeAnalogChannel_8_Active.Checked)
        Assert.False(uc.chk_ScopeAnalogChannel_8_Active.Enabled)
        Assert.Equal("00F000", Request("WR", "FSP115_intScopeSourceSelectionMultiplexer").sOptFSPData)
    End Sub

    ' The "Delta I" band is drawn around 0 V only: with an offset on channel 3 the scope says so and sets the offset back
    ' to 0.
    <Fact>
    Public Sub DeltaIBandWithAnOffsetSetsTheOffsetBack()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope
        OnItsTab(uc.tbo_ScopeAnalogChannel_3_Offset).Text = "2,00"
        uc.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Checked = True

        uc.chk_ScopeAnalogChannel_4_Active.Checked = False

        Assert.Equal("0,00", uc.tbo_ScopeAnalogChannel_3_Offset.Text)
    End Sub

    ' Without a USB connection the scope cannot be started: its next tick disables the start and the trigger settings.
    <Fact>
    Public Sub WithoutAConnectionTheScopeCannotBeStarted()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        ModuleIsUpToDate()
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope
        mod_Variables.ProjectWideVariables.bFT_DeviceOpen = False

        TicksUntil(OnItsTab(uc), Function() Not uc.chk_StartStopInternalScope.Enabled)

        Assert.False(uc.cbo_ScopeTriggerType.Enabled)
        Assert.False(uc.tbo_ScopeTriggerLevel.Enabled)
    End Sub

    ' The scope waits for the trigger as long as the MFU reports another trigger state than 8: no download is asked for.
    <Fact>
    Public Sub NoDownloadBeforeTheTriggerOccurred()
        Dim frm As frm_MFU_7_2 = DirectCast(OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2), frm_MFU_7_2)
        ModuleIsUpToDate()
        Dim uc As uc_MFUintScope = frm.UserControl_MFUintScope
        StartCapturing(uc)

        HandReply(&H75, "02000000")
        TicksUntil(uc, Function() lstRequests.Where(Function(r) r.sFSPNr = "FSP117_intScopeTriggerReadOut").Count() >= 3)

        Assert.False(Requested("RD", "FSP245_SW_intScopeDataStreamReadOut"))
        Assert.Equal("Waiting for trigger", uc.MyOwnProgressBar.Text)
    End Sub
#End Region

#Region "Internal function generator"
    ' "Write function generator configuration into module RAM": FSP120 at the MFU with mode, trigger, ramp step, the
    ' low and high durations (1000 mS each) and the lowermost and top values (-10 V, 10 V).
    <Fact>
    Public Sub WriteFunctionGeneratorConfigurationSendsFSP120()
        Dim uc As Control = FunctionGenerator()

        OnItsTab(Find(Of Button)(uc, "btn_WriteFGConfigurationIntoModuleRAM")).PerformClick()

        Dim r = Request("WR", "FSP120_intFunctionGenerator")
        Assert.Equal(0, r.iUSINr)
        Assert.Equal("00" & "000000" & "0003E8" & "0003E8" & mod_Convert.mod_Convert_DoubleToHexString(-10, 6) & mod_Convert.mod_Convert_DoubleToHexString(10, 6), r.sOptFSPData)
    End Sub

    ' "Read configuration back" asks for FSP120; the MFU's reply fills the controls: 1000 uS low, 2000 mS high, -5 V and 5 V.
    <Fact>
    Public Sub FunctionGeneratorReplyEndsInItsControls()
        Dim uc As Control = FunctionGenerator()
        OnItsTab(Find(Of Button)(uc, "btn_ReadFGConfig")).PerformClick()
        Request("RD", "FSP120_intFunctionGenerator")

        HandReply(&H78, "00" & "000000" & "0103E8" & "0007D0" & mod_Convert.mod_Convert_DoubleToHexString(-5, 6) & mod_Convert.mod_Convert_DoubleToHexString(5, 6))

        Assert.Equal("1000", Find(Of TextBox)(uc, "tbo_FGLowermostValueDurationTime").Text)
        Assert.Equal("µS", Find(Of ComboBox)(uc, "cbo_FGLowermostValueDurationTimeUnit").Text)
        Assert.Equal("2000", Find(Of TextBox)(uc, "tbo_FGTopValueDurationTime").Text)
        Assert.Equal("mS", Find(Of ComboBox)(uc, "cbo_FGTopValueDurationTimeUnit").Text)
        Assert.Equal("-5,00", Find(Of TextBox)(uc, "tbo_FGLowermostValue").Text)
        Assert.Equal("5,00", Find(Of TextBox)(uc, "tbo_FGTopValue").Text)
    End Sub

    ' A configuration written in the stop-oscilloscope mode 2 with trigger source "Internal Scope" (D) reads back with
    ' that trigger source.
    <Fact>
    Public Sub FunctionGeneratorReplyRestoresTheTriggerSource()
        Dim uc As Control = FunctionGenerator()
        OnItsTab(Find(Of Button)(uc, "btn_ReadFGConfig")).PerformClick()
        Request("RD", "FSP120_intFunctionGenerator")

        HandReply(&H78, "2D" & "000000" & "0003E8" & "0003E8" & mod_Convert.mod_Convert_DoubleToHexString(-10, 6) & mod_Convert.mod_Convert_DoubleToHexString(10, 6))

        Assert.Equal("Internal Scope", Find(Of ComboBox)(uc, "cbo_FGTriggerSource").Text)
    End Sub

    ' "Half Period Generation" (trigger source "User button") writes the configuration twice, as rising edge (E) and then
    ' falling edge (F), in the stop-oscilloscope mode 2.
    <Fact>
    Public Sub HalfPeriodGenerationWritesRisingThenFallingEdge()
        Dim uc As Control = FunctionGenerator()
        OnItsTab(Find(Of ComboBox)(uc, "cbo_FGTriggerSource")).SelectedItem = "User button"

        Find(Of Button)(uc, "btn_HalfPeriodGeneration").PerformClick()

        Dim lst = lstRequests.Where(Function(r) r.sFSPNr = "FSP120_intFunctionGenerator").Select(Function(r) r.sOptFSPData.Substring(0, 2)).ToList()
        Assert.Equal({"2E", "2F"}, lst)
    End Sub
#End Region

#Region "Internal function generator: rules and error paths"
    ' The top value must lie above the lowermost value: -12 V is refused and set to lowermost + 1 V.
    <Fact>
    Public Sub TopValueBelowTheLowermostValueIsRaised()
        Dim uc As Control = FunctionGenerator()
        Dim tbo As TextBox = OnItsTab(Find(Of TextBox)(uc, "tbo_FGTopValue"))

        tbo.Text = "-12"
        LeaveBox(tbo)

        Assert.Equal("-9,00", tbo.Text)
    End Sub
#End Region

End Class
