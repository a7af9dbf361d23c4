Imports System.Linq
Imports System.Xml.Linq
Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' The MFU logbook (uc_MFULogbook: download from the MFU, the filters, save and open .xlog files, the entry texts of
' LogbookIni.xml), the MFU real-time clock (btn_SetMFURealTimeClock and the clock label MFULocalTime) and the PSU data
' (uc_MFUPSUData), run through the MFU forms as the program opens them.
' A logbook reply (FSP235) is entries of 16 hex digits: date and time packed into the first 10 (day 5 bits, month 4,
' year - 2000 7, hour 5, minute 6, second 6, from the top bit down), the type in 2 (0 normal, 1 error, 2 warning,
' 3 interlock) and the data in 4.
Partial Public Class MFUFamilyTests

    ''' <summary> 13.12.2026 08:05:00, normal entry, data 0012h. </summary>
    Private Const csLogbookEntryNormal As String = "6E1A40A000" & "00" & "0012"
    ''' <summary> 14.12.2026 15:30:45, interlock entry: USI 2, module 3, interlock bit 05. </summary>
    Private Const csLogbookEntryInterlock As String = "761A7BD680" & "03" & "2305"

    ''' <summary> The entries the logbook list shows (indices into the decoded list, newest first). </summary>
    Private Shared Function LogbookList(ByVal frm As Form) As ListBox
        Return Find(Of ListBox)(Find(Of Control)(frm, "UserControl_MFULogbook"), "fflb_LogbookEntries")
    End Function

    Private Shared Function NewTempFolder() As String
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "PCA_LogbookTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        Return sFolder
    End Function

    ''' <summary>
    ''' The MFU answers the download with sEntries, then the user saves the logbook into a new file and answers the
    ''' question that follows with eAnswer. Returns the file; lstCaptions gets the messages' captions.
    ''' </summary>
    Private Shared Function SaveLogbook(ByVal frm As Form, ByVal sEntries As String, ByVal eAnswer As DialogResult,
                                        Optional ByRef lstCaptions As List(Of String) = Nothing) As String
        HandReply(&HEB, sEntries)
        Dim sFile As String = Path.Combine(NewTempFolder(), "saved.xlog")
        ProjectWideVariables.sMFULogBookFile_PathAndName = sFile     ' the save dialog starts in the folder of the last file
        lstCaptions = Answering(eAnswer, Sub() Press(frm, "btn_SaveLogbookToFile"), sFile)
        Return sFile
    End Function

#Region "Logbook"
    ' "Download logbook from MFU" reads FSP235 of the MFU, at USI 0, module 0 (the logbook tab, uc_MFULogbook, is one for all
    ' MFU forms).
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2")>
    Public Sub DownloadLogbookReadsFSP235OfTheMFU(ByVal sType As String)
        Dim frm As Form = OpenMFUForm(sType)
        Press(frm, "btn_DownloadLogbookFromMFU")

        Dim r = Request("RD", "FSP235_Logbook")
        Assert.Equal(0, r.iUSINr)
        Assert.Equal(0, r.iModuleNr)
    End Sub

    ' The logbook reply ends in the list, newest entry first; choosing an entry explains its data field.
    <Fact>
    Public Sub LogbookReplyEndsInTheListNewestFirst()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)

        HandReply(&HEB, csLogbookEntryNormal & csLogbookEntryInterlock)

        Dim lb As ListBox = OnItsTab(LogbookList(frm))
        Assert.Equal(New Object() {1, 0}, lb.Items.Cast(Of Object)().ToArray())
        lb.SelectedIndex = 0
        Assert.StartsWith("umiiH", Find(Of Label)(frm, "lbl_Help").Text)
    End Sub

    ' "Save logbook to file" writes the entries with their date, time and text, then asks whether to clear the
    ' logbook inside the MFU: Yes sets the MFU clock and empties the logbook (FSP235 "00").
    <Fact>
    Public Sub SaveLogbookWritesTheEntriesAndClearsTheMFUOnYes()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim lstCaptions As List(Of String) = Nothing

        Dim sFile As String = SaveLogbook(frm, csLogbookEntryNormal & csLogbookEntryInterlock, DialogResult.Yes, lstCaptions)

        Assert.Contains("Clear Logbook inside MFU", lstCaptions)
        Dim xeInterlock As XElement = XDocument.Load(sFile).Descendants("LOGBOOK_ENTRY").First(Function(x) x.Element("LOGBOOK_ENTRY_SPEC").Value = "3")
        Assert.Equal("Interlock_tiggered_USINr_2_ModuleNr_3_InterlockBit_05", xeInterlock.Element("LOGBOOK_ENTRY_TEXT").Value)
        Assert.Equal("14.12.2026", xeInterlock.Element("LOGBOOK_ENTRY_DATE").Value)
        Assert.Equal("15:30:45", xeInterlock.Element("LOGBOOK_ENTRY_TIME").Value)
        Request("WR", "FSP240_SW_RealTimeClock")
        Assert.Equal("00", Request("WR", "FSP235_SW_Logbook").sOptFSPData)
    End Sub

    ' "Open logbook from file" shows the entries of a saved .xlog file, newest first.
    <Fact>
    Public Sub OpenLogbookShowsTheEntriesOfTheFile()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim sFile As String = SaveLogbook(frm, csLogbookEntryNormal & csLogbookEntryInterlock, DialogResult.No)
        HandReply(&HEB, csLogbookEntryNormal)       ' the MFU's logbook holds one entry now

        Answering(DialogResult.No, Sub() Press(frm, "btn_OpenLogbookFromFile"), sFile)

        Dim lb As ListBox = OnItsTab(LogbookList(frm))
        Assert.Equal(2, lb.Items.Count)
        lb.SelectedIndex = 0
        Assert.StartsWith("umiiH", Find(Of Label)(frm, "lbl_Help").Text)
    End Sub

    ' The entry texts of LogbookIni.xml (read at start by frm_Main) name the entries of a saved logbook.
    <Fact>
    Public Sub LogbookIniTextsNameTheSavedEntries()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim sFolder As String = NewTempFolder()
        File.WriteAllLines(Path.Combine(sFolder, "LogbookIni.xml"), {"<LOGBOOK_INI>", "  <LOGBOOK_NORMAL_ENTRY>",
                           "    <LOGBOOK_ENTRY_NR>18</LOGBOOK_ENTRY_NR>", "    <LOGBOOK_ENTRY_TITLE>Test text 18</LOGBOOK_ENTRY_TITLE>",
                           "  </LOGBOOK_NORMAL_ENTRY>", "</LOGBOOK_INI>"})
        Dim sTextBefore As String = mod_Variables.FriendGlobal_sLogBookEncoder(0, 18)
        mod_XMLFileHandling.mod_XMLHandling_LoadLogbookIniFile(Path.Combine(sFolder, "LogbookIni.xml"))
        Try
            Dim sFile As String = SaveLogbook(frm, csLogbookEntryNormal, DialogResult.No)

            Assert.Equal("Test text 18", XDocument.Load(sFile).Descendants("LOGBOOK_ENTRY_TEXT").Single().Value)
        Finally
            mod_Variables.FriendGlobal_sLogBookEncoder(0, 18) = sTextBefore
        End Try
    End Sub
#End Region

#Region "Logbook rules and error paths"
    ' The filter check boxes hide the entries of their type.
    <Fact>
    Public Sub LogbookFilterHidesTheEntriesOfItsType()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        HandReply(&HEB, csLogbookEntryNormal & csLogbookEntryInterlock)

        OnItsTab(Find(Of CheckBox)(frm, "chk_LogbookFilterInterlock")).Checked = False

        Assert.Equal(New Object() {0}, LogbookList(frm).Items.Cast(Of Object)().ToArray())
    End Sub

    ' An entry whose data field is 0 is an empty slot of the MFU and is not listed.
    <Fact>
    Public Sub EmptyLogbookSlotsAreNotListed()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)

        HandReply(&HEB, "0880000000" & "00" & "0000" & csLogbookEntryNormal)

        Assert.Equal(New Object() {1}, LogbookList(frm).Items.Cast(Of Object)().ToArray())
    End Sub

    ' A logbook reply without entries (the MFU's logbook was cleared) empties the list: only the hint is left.
    <Fact>
    Public Sub EmptyLogbookReplyEmptiesTheList()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        HandReply(&HEB, csLogbookEntryNormal & csLogbookEntryInterlock)

        HandReply(&HEB, "")

        Assert.Equal(New Object() {String.Empty}, OnItsTab(LogbookList(frm)).Items.Cast(Of Object)().ToArray())
    End Sub

    ' An entry with a date out of range (day 0, month 13) is reported, and still listed.
    <Fact>
    Public Sub CorruptedLogbookEntryIsReportedAndListed()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)

        Dim lstCaptions = Answering(DialogResult.No, Sub() HandReply(&HEB, "069A40A000" & "01" & "2101"))

        Assert.Equal(New String() {"Corrupted logbook entry", "Curruptes logbook entries"}, lstCaptions.ToArray())
        Assert.Equal(New Object() {0}, LogbookList(frm).Items.Cast(Of Object)().ToArray())
    End Sub

    ' An entry dated 31 April (a day its month does not have) is reported like the other corrupted dates, and the
    ' download still ends in the list.
    <Fact>
    Public Sub LogbookEntryWithADayItsMonthLacksIsReportedAndListed()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)

        Dim lstCaptions = Answering(DialogResult.No, Sub() HandReply(&HEB, "FA1A40A000" & "00" & "0012" & csLogbookEntryInterlock))

        Assert.Equal(New String() {"Corrupted logbook entry", "Curruptes logbook entries"}, lstCaptions.ToArray())
        Assert.Equal(New Object() {1, 0}, OnItsTab(LogbookList(frm)).Items.Cast(Of Object)().ToArray())
    End Sub

    ' A second download whose reply holds an erased slot (all zero, so its date is not valid): the list, repainted under
    ' the "corrupted entry" question, no longer names the entries of the first download, and only the two questions come.
    <Fact>
    Public Sub SecondDownloadWithAnErasedSlotEmptiesTheOldList()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_1)
        HandReply(&HEB, csLogbookEntryNormal & csLogbookEntryInterlock)
        Dim lb As ListBox = OnItsTab(LogbookList(frm))

        Dim lstCaptions = Answering(DialogResult.No, Sub() HandReply(&HEB, New String("0"c, 16)))

        Assert.Equal(New String() {"Corrupted logbook entry", "Curruptes logbook entries"}, lstCaptions.ToArray())
        Assert.Equal(New Object() {String.Empty}, lb.Items.Cast(Of Object)().ToArray())
    End Sub

    ' Saving the logbook without clearing it (No) sends nothing to the MFU.
    <Fact>
    Public Sub SaveLogbookSendsNothingOnNo()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)

        Dim sFile As String = SaveLogbook(frm, csLogbookEntryNormal, DialogResult.No)

        Assert.True(File.Exists(sFile))
        Assert.Empty(lstRequests)
    End Sub
#End Region

#Region "Real-time clock"
    ' "Set MFU real-time clock", answered Yes, writes the PC's time into FSP240: weekday, day, month, year (2 digits),
    ' hour, minute, second, two digits each.
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2")>
    Public Sub SetRealTimeClockWritesThePCTimeOnYes(ByVal sType As String)
        Dim frm As Form = OpenMFUForm(sType)

        Dim lstCaptions = Answering(DialogResult.Yes, Sub() Press(frm, "btn_SetMFURealTimeClock"))

        Assert.Equal(New String() {"Set MFU real time clock"}, lstCaptions.ToArray())
        Dim r = Request("WR", "FSP240_SW_RealTimeClock")
        Assert.Equal(0, r.iUSINr)
        Assert.Equal(0, r.iModuleNr)
        Dim dtSent As Date = Date.ParseExact(r.sOptFSPData.Substring(2), "ddMMyyHHmmss", Globalization.CultureInfo.InvariantCulture)
        Assert.InRange((Date.Now - dtSent).TotalSeconds, 0, 30)
        Assert.Equal(CInt(dtSent.DayOfWeek).ToString("00"), r.sOptFSPData.Substring(0, 2))
    End Sub

    ' Any answer but Yes leaves the MFU clock as it is.
    <Fact>
    Public Sub SetRealTimeClockAnsweredNoSendsNothing()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_6)

        Answering(DialogResult.No, Sub() Press(frm, "btn_SetMFURealTimeClock"))

        Assert.Empty(lstRequests)
    End Sub

    ' The clock reply (FSP240: weekday, day, month, year, hour, minute, second as decimal pairs) ends in the clock label,
    ' in the format of the forms that decode their own replies (the decoders' format: frm_MFU_7_2's in MFUFamilyTests.vb).
    <Theory>
    <InlineData("cPCAModuleType_MFU_SE_7_6", "14.12.2026 - 15:30:45 ")>
    Public Sub RealTimeClockReplyEndsInEachFormsClockLabel(ByVal sType As String, ByVal sShown As String)
        Dim frm As Form = OpenMFUForm(sType)

        HandReply(&HF0, "01141226153045")

        Assert.Equal(sShown, Find(Of Label)(frm, "MFULocalTime").Text)
    End Sub
#End Region

#Region "PSU data"
    ' The physical quantity chosen for set value B is shown as its unit beside set value B on the remote control tab.
    <Fact>
    Public Sub SetValuePhysicalQuantityShowsItsUnitOnTheRemoteControl()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim ucPSU As Control = Find(Of Control)(frm, "UserControl_MFUPSUData")

        OnItsTab(Find(Of ComboBox)(ucPSU, "cbo_SetValue_PhysicalQuantity_B")).SelectedItem = "Voltage in V"

        Dim ucRemote As Control = Find(Of Control)(frm, "UserControl_MFURemoteControl")
        Assert.Equal("V", Find(Of TextBox)(ucRemote, "tbo_SetValue_PhysicalQuantity_B").Text)
    End Sub

    ' "Adopt factor B from A": the actual value B factor follows factor A (DCCT 10 V / Imax) and cannot be edited;
    ' the factors reach the program's correction factors.
    <Fact>
    Public Sub CopyFactorMakesFactorBFollowFactorA()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim ucPSU As Control = Find(Of Control)(frm, "UserControl_MFUPSUData")
        Dim tboB As TextBox = Find(Of TextBox)(ucPSU, "tbo_ActualValueBFactor")

        OnItsTab(Find(Of CheckBox)(ucPSU, "chk_CopyFactor")).Checked = True
        Find(Of TextBox)(ucPSU, "tbo_ImaxPositive").Text = "500"

        Assert.Equal("0,020000", tboB.Text)
        Assert.False(tboB.Enabled)
        Assert.Equal("0,020000", ProjectWideVariables.sCorrectionFactor_B)
    End Sub

    ' "Don't adopt factor B from A": leaving a field of the tab while the user has emptied factor B leaves the box as it
    ' is (and the form usable); a number typed there afterwards is written with six decimals as before.
    <Fact>
    Public Sub LeavingAFieldWithFactorBEmptiedKeepsTheBox()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim ucPSU As Control = Find(Of Control)(frm, "UserControl_MFUPSUData")
        Dim tboB As TextBox = Find(Of TextBox)(ucPSU, "tbo_ActualValueBFactor")
        OnItsTab(Find(Of CheckBox)(ucPSU, "chk_CopyFactor")).Checked = False

        tboB.Text = ""
        LeaveBox(tboB)
        Assert.Equal("", tboB.Text)

        tboB.Text = "1,5"
        LeaveBox(tboB)
        Assert.Equal("1,500000", tboB.Text)
        Assert.Equal("1,500000", ProjectWideVariables.sCorrectionFactor_B)
    End Sub
#End Region

End Class
