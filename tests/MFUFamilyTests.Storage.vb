Imports System.IO
Imports System.Linq
Imports System.Threading
Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' The storage part of the MFU family: the serial communication tabs (uc_SerialCom_4x on the MFU LWL forms,
' uc_SerialCom_2x on the ADC 24 bits class 2 forms), the data logger channel (uc_DataLogger) as the MFU forms host it,
' and the data storage tab (uc_DataStorage with its uc_DS_Filter_x) on the ADC 24 bits class 2 and ICM III 7.6 forms.
' Timed jobs (status polling, the data storage's state machine) run on the controls' own timers; the tests answer the
' reads that reach the send buffer as the modules would, through the program's decoder.
Partial Public Class MFUFamilyTests

#Region "Storage helpers"
    ' What the simulated MFU and recording module answer to the data storage's reads.
    Private sStorageNiosVersion As String = "7.00010"
    Private sStorageMFUStatus As String = "00020000"           ' unit status 2 (unit off), local
    Private sStorageCPUStatus As String = "00000000"           ' power supply off
    Private sStorageConfiguration As String = "000000000000"
    Private sStorageValues As String = "00000010" & "00000020"
    Private bStorageTriggered As Boolean
    Private bStorageRecorderTriggers As Boolean = True          ' False: the recorder never sees its trigger
    Private iStorageRequestsAnswered As Integer

    ''' <summary> The user restores the (minimized) module form, with the module online (attribute bit 16), so that the
    ''' tab's timer works. </summary>
    Private Shared Sub BringUp(ByVal frm As Form, ByVal iUSINr As Integer, ByVal iModuleNr As Integer)
        frm.WindowState = FormWindowState.Normal
        mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or &H10000
    End Sub

    ''' <summary>
    ''' Lets the data storage run until the condition holds, answering its reads as the MFU (USI 0, module 0) and the
    ''' recording module (the control's parent) would: the recording is triggered once FSP018 bit 8 was written and
    ''' then reports trigger detected and write complete.
    ''' </summary>
    Private Sub RunDataStorageUntil(ByVal ucDS As uc_DataStorage, ByVal bCondition As Func(Of Boolean), ByVal sWhat As String)
        Dim iUSINr As Integer = ucDS.piParentUSINr
        Dim iModuleNr As Integer = ucDS.piParentModuleNr
        RunProgramUntil(Function()
                            While iStorageRequestsAnswered < lstRequests.Count
                                Dim r As ACU_Controls.USICommunication = lstRequests(iStorageRequestsAnswered)
                                iStorageRequestsAnswered += 1
                                If r.sRDWR = "WR" And r.sFSPNr.StartsWith("FSP018") Then
                                    Dim ulConfig As ULong = Convert.ToUInt64(r.sOptFSPData, 16)
                                    If (ulConfig And 1UL) <> 0 Then bStorageTriggered = False
                                    If (ulConfig And &H100UL) <> 0 Then bStorageTriggered = bStorageRecorderTriggers
                                ElseIf r.sRDWR = "RD" Then
                                    Select Case r.sFSPNr.Substring(0, 6)
                                        Case "FSP250" : HandReply(&HFA, sStorageNiosVersion)
                                        Case "FSP001" : HandReply(&H1, sStorageMFUStatus)
                                        Case "FSP242" : HandReply(&HF2, sStorageCPUStatus)
                                        Case "FSP225" : HandReply(&HE1, sStorageValues)
                                        Case "FSP017" : HandReplyOf(iUSINr, iModuleNr, &H11, "0A0" & If(bStorageTriggered, "5", "0") & "0000")
                                        Case "FSP018" : HandReplyOf(iUSINr, iModuleNr, &H12, sStorageConfiguration)
                                    End Select
                                End If
                            End While
                            Return bCondition()
                        End Function, sWhat)
    End Sub

    ''' <summary> The data storage has gone back to idle: on its way it always sets FSP013 bit 1 again (FSP241). </summary>
    Private Function DataStorageBackToIdle() As Boolean
        Return lstRequests.Any(Function(r) r.sFSPNr.StartsWith("FSP241"))
    End Function

    ''' <summary> Starts a measurement and lets it run until the download is offered. </summary>
    Private Sub MeasureUntilTheDownloadIsOffered(ByVal ucDS As uc_DataStorage)
        ucDS.btn_StartStopMeasurement.PerformClick()
        RunDataStorageUntil(ucDS, Function() ucDS.btn_DownloadMeasurements.Enabled, "the download was not offered")
    End Sub

    ''' <summary> The user presses the tab's button; the data storage runs back to idle, the test answering the
    ''' messages on the way. Returns their captions; lstRequests holds the requests from the press on. </summary>
    Private Function PressAndRunDataStorageToIdle(ByVal ucDS As uc_DataStorage, ByVal btn As Button) As List(Of String)
        lstRequests.Clear()
        iStorageRequestsAnswered = 0
        Return Answering(DialogResult.Cancel, Sub()
                                     btn.PerformClick()
                                     RunDataStorageUntil(ucDS, AddressOf DataStorageBackToIdle, "the data storage did not go back to idle")
                                 End Sub)
    End Function

    ''' <summary> Opens the ADC 24 bits class 2 7.1 form at USI 4, module 3 with its data storage tab up and its data
    ''' source chosen. </summary>
    Private Function OpenDataStorage() As uc_DataStorage
        Dim frm As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ADC24BitsClass2_7_1, 4, 3)
        Dim ucDS As uc_DataStorage = OnItsTab(Find(Of uc_DataStorage)(frm, "UserControl_DataStorage"))
        BringUp(frm, 4, 3)
        ucDS.mxc_DataSource.piMuxSelectedIndex = 0
        Return ucDS
    End Function

    ''' <summary> Records and downloads the given stream on the ADC 24 bits class 2 7.1 form (OpenDataStorage); returns
    ''' the data storage control. </summary>
    Private Function DownloadFromADC(ByVal sValues As String) As uc_DataStorage
        Dim ucDS As uc_DataStorage = OpenDataStorage()
        sStorageValues = sValues
        MeasureUntilTheDownloadIsOffered(ucDS)
        PressAndRunDataStorageToIdle(ucDS, ucDS.btn_DownloadMeasurements)
        Return ucDS
    End Function

    ''' <summary> Opens the ICM III 7.6 form at USI 6, module 2 with its data storage tab up, chooses the data source,
    ''' records and downloads the given stream; returns the data storage control. </summary>
    Private Function DownloadFromICMIIISource(ByVal iSource As Integer, ByVal sValues As String) As uc_DataStorage
        Dim frm As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_6, 6, 2)
        Dim ucDS As uc_DataStorage = OnItsTab(Find(Of uc_DataStorage)(frm, "UserControl_DataStorage"))
        BringUp(frm, 6, 2)
        ucDS.mxc_DataSource.piMuxSelectedIndex = iSource
        sStorageValues = sValues
        MeasureUntilTheDownloadIsOffered(ucDS)
        PressAndRunDataStorageToIdle(ucDS, ucDS.btn_DownloadMeasurements)
        Return ucDS
    End Function

#End Region

#Region "Serial communication"
    ' "Write configuration of this tab page into MFU RAM" (MFU LWL 7.0): the send multiplexers of channels 4..1 as one hex
    ' digit each in FSP096, then each channel's error generation in its own register. Channel 2, left as the form sets it
    ' up, sends 0 (Disabled).
    <Fact>
    Public Sub SerialCom4xWriteSendsTheSendMultiplexersThenTheErrorGeneration()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_LWL_7_0)
        Dim uc As uc_SerialCom_4x = Find(Of uc_SerialCom_4x)(frm, "UserControl_SerialCom_4x")
        uc.sc_SerialCom1.piMco_SerialComSendMuxSelectedIndex = 1
        uc.sc_SerialCom3.piMco_SerialComSendMuxSelectedIndex = 8
        uc.sc_SerialCom4.piMco_SerialComSendMuxSelectedIndex = 11
        Press(frm, "btn_WriteConfigurationIntoModuleRAM")

        Dim rMux = Request("WR", "FSP096_SerialComDt2SendSel")
        Assert.Equal("B801", rMux.sOptFSPData)
        Assert.True(lstRequests.IndexOf(rMux) < lstRequests.IndexOf(Request("WR", "FSP108_SerialCom_1_ErrorGenCfg")))
        Request("WR", "FSP111_SerialCom_2_ErrorGenCfg")
        Request("WR", "FSP113_SerialCom_3_ErrorGenCfg")
        Request("WR", "FSP123_SerialCom_4_ErrorGenCfg")
    End Sub

    ' The status of a channel whose "Read status" is ticked is read while its tab is up (MFU LWL 7.1, channel 3: FSP122),
    ' and the module's reply is shown in that channel.
    <Fact>
    Public Sub SerialCom4xPollsTheTickedStatusAndShowsTheReply()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_LWL_7_1)
        Dim uc As uc_SerialCom_4x = OnItsTab(Find(Of uc_SerialCom_4x)(frm, "UserControl_SerialCom_4x"))
        uc.sc_SerialCom1.pbchk_Status = False
        uc.sc_SerialCom3.pbchk_Status = True
        BringUp(frm, 0, 0)

        RunProgramUntil(Function() lstRequests.Any(Function(r) r.sRDWR = "RD" And r.sFSPNr = "FSP122_SerialCom_3_Status"), "FSP122 was not read")
        Assert.DoesNotContain(lstRequests, Function(r) r.sFSPNr = "FSP109_SerialCom_1_Status")
        HandReply(&H7A, "0000BEEF")

        Assert.Equal("0000BEEF", uc.sc_SerialCom3.psDataFrom_FSPXXX_SerialCom_X_Status)
        Assert.Equal("", uc.sc_SerialCom1.psDataFrom_FSPXXX_SerialCom_X_Status)
    End Sub

    ' With the device open and the send buffer partly filled (2 %), the status is still read: every 3rd tick.
    <Fact>
    Public Sub SerialCom4xPollsWhileTheSendBufferIsPartlyFilled()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_LWL_7_1)
        Dim uc As uc_SerialCom_4x = OnItsTab(Find(Of uc_SerialCom_4x)(frm, "UserControl_SerialCom_4x"))
        uc.sc_SerialCom3.pbchk_Status = True
        mod_Variables.FriendGlobal_iUSBSendingBufferFilledInPercent = 2
        BringUp(frm, 0, 0)

        RunProgramUntil(Function() lstRequests.Any(Function(r) r.sFSPNr = "FSP122_SerialCom_3_Status"), "FSP122 was not read")
    End Sub

    ' The two-channel control (ADC 24 bits class 2 7.0 at USI 5, module 1): FSP078 holds channel 2's then channel 1's send
    ' multiplexer, then FSP079 and FSP081 the error generation, all at the form's own slot.
    <Fact>
    Public Sub SerialCom2xWriteSendsTheSendMultiplexersThenTheErrorGeneration()
        Dim frm As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ADC24BitsClass2_7_0, 5, 1)
        Dim uc As uc_SerialCom_2x = Find(Of uc_SerialCom_2x)(frm, "UserControl_SerialCom_2x")
        uc.sc_SerialCom1.piMco_SerialComSendMuxSelectedIndex = 5
        Press(frm, "btn_WriteConfigurationIntoModuleRAM")

        Dim rMux = Request("WR", "FSP078_SerialComDt2SendSel")
        Assert.Equal(5, rMux.iUSINr)
        Assert.Equal(1, rMux.iModuleNr)
        Assert.Equal("05", rMux.sOptFSPData)
        Assert.Equal(1, Request("WR", "FSP079_SerialCom_1_ErrorGenCfg").iModuleNr)
        Assert.Equal(5, Request("WR", "FSP081_SerialCom_2_ErrorGenCfg").iUSINr)
    End Sub

    ' A status reply of the two-channel control's module (ADC 24 bits class 2 7.1, FSP082) ends in channel 2; the same
    ' register of a module at another slot does not.
    <Fact>
    Public Sub SerialCom2xStatusReplyEndsInItsChannel()
        Dim frm As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ADC24BitsClass2_7_1, 4, 3)
        Dim uc As uc_SerialCom_2x = Find(Of uc_SerialCom_2x)(frm, "UserControl_SerialCom_2x")

        HandReplyOf(4, 2, &H52, "11111111")
        HandReplyOf(4, 3, &H52, "0000CAFE")

        Assert.Equal("0000CAFE", uc.sc_SerialCom2.psDataFrom_FSPXXX_SerialCom_X_Status)
    End Sub

    ' The same for the two-channel control (ADC 24 bits class 2 7.1): channel 1, ticked as the form opens, is read.
    <Fact>
    Public Sub SerialCom2xPollsWhileTheSendBufferIsPartlyFilled()
        Dim frm As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ADC24BitsClass2_7_1, 4, 3)
        OnItsTab(Find(Of uc_SerialCom_2x)(frm, "UserControl_SerialCom_2x"))
        mod_Variables.FriendGlobal_iUSBSendingBufferFilledInPercent = 2
        BringUp(frm, 4, 3)

        RunProgramUntil(Function() lstRequests.Any(Function(r) r.sFSPNr = "FSP080_SerialCom_1_Status"), "FSP080 was not read")
    End Sub

    ' "Debug disable" hides and clears every channel's status: nothing is read any more.
    <Fact>
    Public Sub SerialComDebugDisableStopsPolling()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_LWL_7_1)
        Dim uc As uc_SerialCom_4x = OnItsTab(Find(Of uc_SerialCom_4x)(frm, "UserControl_SerialCom_4x"))
        uc.sc_SerialCom3.pbchk_Status = True
        uc.chk_DebugDisable.Checked = True
        BringUp(frm, 0, 0)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < 1500         ' more than two ticks of its 600 ms timer
            Application.DoEvents()
            Thread.Sleep(10)
        End While

        Assert.DoesNotContain(lstRequests, Function(r) r.sRDWR = "RD" And r.sFSPNr.Contains("SerialCom"))
    End Sub
#End Region

#Region "Data logger channel"
    ' A data logger channel chosen on the MFU (LWL 7.0) is marked as this module's; when the data logger asks for data
    ' the form reads the supplies (FSP050), and their reply gives the channel's value: "F209" is -12,00 V.
    <Fact>
    Public Sub DataLoggerChannelChosenOnTheMFUIsReadAndFilled()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_LWL_7_0)
        ChooseAndFetch(frm, 4, "-12,0V supply")
        Assert.True(mod_Variables.FriendGlobal_strctDataLogger(4).bDLChannelInUse)
        Assert.Equal(vbCrLf & vbCrLf & "This channel is used by this module.", Find(Of Label)(Find(Of uc_DataLogger)(frm, "UserControl_DataLogger"), "lbl_mxctrl_DataLogger04").Text)
        Request("RD", "FSP050_SupplyMonitoring")
        HandReply(&H32, "F209" & New String("0"c, 28))

        Assert.Equal("-12,00", mod_Variables.FriendGlobal_strctDataLogger(4).dDLCurrentChannelValue.ToString("0.00"))
        Assert.Equal("V", mod_Variables.FriendGlobal_strctDataLogger(4).sDLChannelUnit)
    End Sub

    ' A channel another module uses is locked on the MFU form (7.2), showing that module's type and slot.
    <Fact>
    Public Sub DataLoggerChannelOfAnotherModuleIsLocked()
        mod_Variables.FriendGlobal_strctDataLogger(5).bDLChannelInUse = True
        mod_Variables.FriendGlobal_strctDataLogger(5).sDLChannelInUseByThisForm = "ADC II - USI No.:01 - Module No.:02"
        mod_Variables.FriendGlobal_strctDataLogger(5).sDLCurrentChannelName = "Output current"
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As uc_DataLogger = Find(Of uc_DataLogger)(frm, "UserControl_DataLogger")

        Assert.False(Find(Of ACU_Controls.MuxControl)(uc, "mxctrl_DataLogger05").Enabled)
        Assert.Equal(vbCrLf & vbCrLf & "ADC II" & vbCrLf & "USI No.:01 - Module No.:02", Find(Of Label)(uc, "lbl_mxctrl_DataLogger05").Text)
        Assert.True(Find(Of ACU_Controls.MuxControl)(uc, "mxctrl_DataLogger06").Enabled)
    End Sub

    ' Closing the MFU form (SE 7.6) for good frees the data logger channels it used.
    <Fact>
    Public Sub ClosingTheMFUFormFreesItsDataLoggerChannels()
        mod_Variables.ProjectWideVariables.bApplicationIsTerminated = False     ' the program runs on (an earlier test closed its main window)
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_6)
        Dim uc As uc_DataLogger = Find(Of uc_DataLogger)(frm, "UserControl_DataLogger")
        OnItsTab(Find(Of ACU_Controls.MuxControl)(uc, "mxctrl_DataLogger07")).piMuxSelectedIndex = 1
        Assert.True(mod_Variables.FriendGlobal_strctDataLogger(7).bDLChannelInUse)

        mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
        frm.Close()
        lstOpenedForms.Remove(frm)

        Assert.False(mod_Variables.FriendGlobal_strctDataLogger(7).bDLChannelInUse)
        Assert.Equal("", mod_Variables.FriendGlobal_strctDataLogger(7).sDLChannelInUseByThisForm)
    End Sub
#End Region

#Region "Data storage"
    ' "Start measurement": the MFU's Nios version and status are read, the module's recorder configured from the tab
    ' (FSP018), reset (bit 0 set and cleared), triggered (bit 8 set and cleared) and watched (FSP017) until its write is
    ' complete; with the power supply off the download is then offered. "0A" in FSP017 means 2^10 values.
    <Fact>
    Public Sub DataStorageMeasurementRecordsUntilTheDownloadIsOffered()
        Dim ucDS As uc_DataStorage = OpenDataStorage()
        ucDS.tbo_PreTriggerValues.Text = "10"

        MeasureUntilTheDownloadIsOffered(ucDS)

        Dim lstConfig As List(Of String) = lstRequests.Where(Function(r) r.sRDWR = "WR" And r.sFSPNr = "FSP018_DataStorageCfg").Select(Function(r) r.sOptFSPData).ToList()
        Assert.Equal({"000100000000", "000100000001", "000100000000", "000100000100", "000100000000"}, lstConfig)
        Assert.Equal(4, Request("RD", "FSP017_DataStorageStatus").iUSINr)
        Request("RD", "FSP242_SW_CPU_Status")
        Assert.Equal("1024", ucDS.lbl_NumberOfMeasuredValues.Text)
    End Sub

    ' "Download measurements": the recorder's read is enabled (FSP018 bit 4), the MFU told which USI to stream (FSP225
    ' "04") and the stream read; its values go to the data source's filter, whose CSV file lists them (24 bits each,
    ' times 11 V / 2^23).
    <Fact>
    Public Sub DataStorageDownloadHandsTheValuesToTheFilterAndItsCSVFile()
        Dim ucDS As uc_DataStorage = DownloadFromADC("00000010" & "00000020")

        Assert.Equal("000000000010", lstRequests.First(Function(r) r.sRDWR = "WR" And r.sFSPNr = "FSP018_DataStorageCfg").sOptFSPData)
        Assert.Equal("04", Request("WR", "FSP225_SW_HighSpeedStream_Synchronized").sOptFSPData)
        Request("RD", "FSP225_SW_HighSpeedStream_Synchronized")

        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "PCA_DataStorage_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        mod_Variables.ProjectWideVariables.sDataStorageValuesFile_Path = sFolder
        Dim ucFilter As uc_DS_Filter_1 = Find(Of uc_DS_Filter_1)(ucDS, "uc_DS_Filter_1")
        Answering(DialogResult.Cancel, Sub()
                              ucFilter.btn_WriteMeasuredValuesIntoCSVFile.PerformClick()
                          End Sub)

        Dim asLines() As String = File.ReadAllLines(Directory.GetFiles(sFolder, "DataStorage_*.csv").Single())
        Assert.Equal({"0;00000010H;00,000021", "1;00000020H;00,000042"}, asLines.Skip(2).ToArray())
    End Sub

    ' The ADC filter's histogram leaves out the values seen fewer times than the user asks ("Update histogram"): of
    ' 16, 16 and 32 counts both bars show at 1, only the bar of 16 at 2.
    <Fact>
    Public Sub DataStorageHistogramHidesRareValues()
        Dim ucFilter As uc_DS_Filter_1 = Find(Of uc_DS_Filter_1)(DownloadFromADC("00000010" & "00000010" & "00000020"), "uc_DS_Filter_1")
        ucFilter.tbo_DontShowBarsWithLessThanXValues.Text = "1"
        ucFilter.btn_UpdateHistogram.PerformClick()
        Assert.Equal(2, ucFilter.zgc_ZedGraphControl.GraphPane.CurveList(0).Points.Count)

        ucFilter.tbo_DontShowBarsWithLessThanXValues.Text = "2"
        ucFilter.btn_UpdateHistogram.PerformClick()

        Assert.Equal(1, ucFilter.zgc_ZedGraphControl.GraphPane.CurveList(0).Points.Count)
        Assert.Equal(2.0, ucFilter.zgc_ZedGraphControl.GraphPane.CurveList(0).Points(0).Y)
    End Sub

    ' No more values can be asked for than were downloaded: 5 of 3 is set back to 3, with a message.
    <Fact>
    Public Sub DataStorageHistogramLimitIsTheNumberOfValues()
        Dim ucFilter As uc_DS_Filter_1 = Find(Of uc_DS_Filter_1)(DownloadFromADC("00000010" & "00000010" & "00000020"), "uc_DS_Filter_1")
        ucFilter.tbo_DontShowBarsWithLessThanXValues.Text = "5"

        Dim lstCaptions As List(Of String) = Answering(DialogResult.Cancel, Sub() LeaveBox(ucFilter.tbo_DontShowBarsWithLessThanXValues))

        Assert.Equal("3", ucFilter.tbo_DontShowBarsWithLessThanXValues.Text)
        Assert.Single(lstCaptions)
    End Sub

    ' Downloaded into a four-channel source (ICM III 7.6 "ExtSPI_3_ADC_Ch_1/2/3/4", uc_DS_Filter_2): each stream value
    ' holds two signed 16 bit channels, CH1/CH2 then CH3/CH4; each channel's histogram tells its average (counts times
    ' the IO hub's LSB), and the tabs carry the channels' names.
    <Fact>
    Public Sub DataStorageDownloadSortsFourChannelsIntoTheirHistograms()
        Dim ucDS As uc_DataStorage = DownloadFromICMIIISource(1, "7FFF8000" & "00010002")

        Dim ucFilter As uc_DS_Filter_2 = ucDS.Controls.OfType(Of uc_DS_Filter_2)().Single()
        Assert.Equal("ExtSPI_3 Ch1", ucFilter.tp1.Text)
        Assert.Equal({"Average value: 10,999664V", "Average value: -11,000000V", "Average value: 00,000336V", "Average value: 00,000671V"},
                     {ucFilter.zgc_CH1, ucFilter.zgc_CH2, ucFilter.zgc_CH3, ucFilter.zgc_CH4}.Select(Function(z) z.GraphPane.GraphObjList.OfType(Of ZedGraph.TextObj)().First().Text))
    End Sub

    ' Downloaded into the water flow source (uc_DS_Filter_3), the four channels are listed as raw counts, one row per two
    ' stream values, under the channels' names.
    <Fact>
    Public Sub DataStorageDownloadListsTheWaterFlowChannels()
        Dim ucDS As uc_DataStorage = DownloadFromICMIIISource(3, "7FFF8000" & "00010002")

        Dim dt As DataTable = DirectCast(ucDS.Controls.OfType(Of uc_DS_Filter_3)().Single().dgv.DataSource, DataTable)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(New Object() {0, 32767L, 32768L, 1L, 2L}, dt.Rows(0).ItemArray)
        Assert.Equal("WaterFlow2 ICM", dt.Columns(1).ColumnName)
    End Sub

    ' "Read data storage settings" (ICM III 7.6, 64 bits an address): FSP017 gives the number of values (2^10 x 32 / 64),
    ' FSP018 the data source, the pre-trigger and the skipped values, shown in hex; the chosen source's filter shows.
    <Fact>
    Public Sub DataStorageReadSettingsShowsTheModuleConfiguration()
        Dim frm As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_6, 6, 2)
        Dim ucDS As uc_DataStorage = OnItsTab(Find(Of uc_DataStorage)(frm, "UserControl_DataStorage"))
        BringUp(frm, 6, 2)
        sStorageConfiguration = "3" & "001A" & "0004" & "000"

        PressAndRunDataStorageToIdle(ucDS, ucDS.btn_ReadDataStorageSettings)

        Assert.Equal(3, ucDS.mxc_DataSource.piMuxSelectedIndex)
        Assert.Equal("1A", ucDS.tbo_PreTriggerValues.Text)
        Assert.Equal("4", ucDS.tbo_SkippableValues.Text)
        Assert.Equal("512", ucDS.lbl_NumberOfMeasuredValues.Text)
        Assert.Single(ucDS.Controls.OfType(Of uc_DS_Filter_3)())
        Assert.DoesNotContain(lstRequests, Function(r) r.sRDWR = "WR" And r.sFSPNr = "FSP018_DataStorageCfg")
    End Sub

    ' With the data source "Disabled" (no filter) no measurement can be started.
    <Fact>
    Public Sub DataStorageWithoutDataSourceCannotStart()
        Dim frm As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_6, 6, 2)
        Dim ucDS As uc_DataStorage = OnItsTab(Find(Of uc_DataStorage)(frm, "UserControl_DataStorage"))
        ucDS.mxc_DataSource.piMuxSelectedIndex = 3
        Assert.True(ucDS.btn_StartStopMeasurement.Enabled)

        ucDS.mxc_DataSource.piMuxSelectedIndex = 0

        Assert.False(ucDS.btn_StartStopMeasurement.Enabled)
    End Sub

    ' "Stop measurement" while the recorder waits for its trigger: the user is told, the recorder's configuration is
    ' written again without the trigger and reset commands, and no download is offered.
    <Fact>
    Public Sub DataStorageMeasurementStoppedByTheUserIsAborted()
        Dim ucDS As uc_DataStorage = OpenDataStorage()
        bStorageRecorderTriggers = False
        ucDS.btn_StartStopMeasurement.PerformClick()
        RunDataStorageUntil(ucDS, Function() lstRequests.Any(Function(r) r.sFSPNr = "FSP018_DataStorageCfg" And r.sOptFSPData = "000000000100"), "the recorder was not triggered")
        Assert.Equal("Stop measurement", ucDS.btn_StartStopMeasurement.Text)

        Dim lstCaptions As List(Of String) = PressAndRunDataStorageToIdle(ucDS, ucDS.btn_StartStopMeasurement)

        Assert.Equal({"Stopped manually"}, lstCaptions)
        Assert.Equal("000000000000", Request("WR", "FSP018_DataStorageCfg").sOptFSPData)
        Assert.False(ucDS.btn_DownloadMeasurements.Enabled)
        Assert.Equal("Start measurement", ucDS.btn_StartStopMeasurement.Text)
    End Sub

    ' A measurement stops with a message where the MFU's state forbids it: Nios software older than 7.00007 (before the
    ' recorder is touched), or the power supply switched on (FSP242 bit 0) once the data are recorded.
    <Theory>
    <InlineData("7.00006", "00000000", "Nios software version doesn't fit", False)>
    <InlineData("7.00010", "00000001", "PSU is switched ON", True)>
    Public Sub DataStorageMeasurementStopsWhereTheMFUForbidsIt(ByVal sNiosVersion As String, ByVal sCPUStatus As String, ByVal sCaption As String, ByVal bRecorderUsed As Boolean)
        Dim ucDS As uc_DataStorage = OpenDataStorage()
        sStorageNiosVersion = sNiosVersion
        sStorageCPUStatus = sCPUStatus

        Dim lstCaptions As List(Of String) = PressAndRunDataStorageToIdle(ucDS, ucDS.btn_StartStopMeasurement)

        Assert.Equal({sCaption}, lstCaptions)
        Assert.Equal(bRecorderUsed, lstRequests.Any(Function(r) r.sFSPNr = "FSP018_DataStorageCfg"))
    End Sub

    ' The download needs the unit switched off (FSP001 unit status 2): with status 3 it is refused before the recorder's
    ' read is enabled.
    <Fact>
    Public Sub DataStorageDownloadIsRefusedWhileTheUnitIsNotOff()
        Dim ucDS As uc_DataStorage = OpenDataStorage()
        MeasureUntilTheDownloadIsOffered(ucDS)
        sStorageMFUStatus = "00030000"

        Dim lstCaptions As List(Of String) = PressAndRunDataStorageToIdle(ucDS, ucDS.btn_DownloadMeasurements)

        Assert.Equal({"Incorrect device status"}, lstCaptions)
        Assert.DoesNotContain(lstRequests, Function(r) r.sFSPNr.StartsWith("FSP225") Or r.sFSPNr = "FSP018_DataStorageCfg")
    End Sub
#End Region

End Class
